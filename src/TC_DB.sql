-- Schema and first rows of TC_DB.accdb (a SQLite file through the Access stand-in in stubs/).
-- Dates are yyyy/MM/dd texts and times HH:mm texts, as the program compares them.
CREATE TABLE TC_User (UserID TEXT NOT NULL PRIMARY KEY, Role TEXT, UserName TEXT, Password TEXT, Comment TEXT);
CREATE TABLE TC_Setting (UserID TEXT, Set_Name TEXT, Set_YesNo TEXT, Set_Integer1 INTEGER, Set_Integer2 INTEGER,
  Set_Text1 TEXT, Set_Text2 TEXT, Comment TEXT);
CREATE TABLE TC_Task (ID INTEGER PRIMARY KEY, UserID TEXT, TaskID TEXT, TaskName TEXT, Display INTEGER, Alarm TEXT,
  AlarmTime_HH TEXT, AlarmTime_mm TEXT, Alarm_Interval TEXT, Comment TEXT);
CREATE TABLE TC_Log (UserID TEXT, Target TEXT, TaskID TEXT, TaskName TEXT, StartDate TEXT, StartTime TEXT,
  StopDate TEXT, StopTime TEXT, Elapse TEXT, Comment TEXT);
CREATE TABLE TC_Schedule (PKY INTEGER PRIMARY KEY, UserID TEXT, ScheduleName TEXT, S_Date TEXT, S_Time TEXT,
  E_Date TEXT, E_Time TEXT, Remarks TEXT);
INSERT INTO TC_User VALUES ('1', 'User', '試用者', '', '');
INSERT INTO TC_Setting VALUES ('1', 'StartUp', '0', 0, 0, '', '', '');
INSERT INTO TC_Setting VALUES ('1', 'Schedule_Display', '0', 0, 0, '', '', '');
INSERT INTO TC_Setting VALUES ('1', 'Minimum_Rec', '0', 10, 0, '', '', '');
INSERT INTO TC_Setting VALUES ('1', 'Log_Delete', '0', 999, 0, '', '', '');
INSERT INTO TC_Setting VALUES ('1', 'Alarm_File', '0', 0, 0, '', '', '');
INSERT INTO TC_Setting VALUES ('1', 'Setting_Location', '0', 100, 100, '', '', '');
INSERT INTO TC_Task VALUES (1, '1', '001', '会議', 1, '', '', '', '', '');
INSERT INTO TC_Task VALUES (2, '1', '002', '資料作成', 1, '', '', '', '', '');
