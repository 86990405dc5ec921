' Shows an alarm popup with a live clock and a countdown; when the countdown runs out, the form
' fades out and closes if nobody responds. Both timers use the same interval, and that interval is
' also what each tick subtracts from the countdown. The fade ending, OK and the no-alarm button
' each stop the media player on frm_Main before closing.
Option Compare Text

Public Class frm_Alarm
    Dim タイマー間隔 As Integer = 50            '初期設定
    ''' <summary>
    ''' Milliseconds left before fading starts; at 50 ms per tick, 10000 lasts 200 ticks.
    ''' </summary>
    Dim 待ち時間 As Integer = 10000             '初期設定

    Sub frm_Alarm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '===========================================================================
        'フォームのロード処理
        '===========================================================================
        '初期設定
        Close_Timer.Interval = タイマー間隔
        Now_Timer.Interval = タイマー間隔

        Close_Timer.Start()
        Now_Timer.Start()
    End Sub

    Private Sub Close_Timer_Tick(sender As Object, e As EventArgs) Handles Close_Timer.Tick
        '===========================================================================
        '一定時間が過ぎると自動で閉じる機能
        '===========================================================================

        待ち時間 = 待ち時間 - タイマー間隔

        If 待ち時間 <= 0 Then
            ' Once the countdown reaches zero, each tick removes 0.05 opacity, so starting from
            ' 1.0 about 20 more ticks (about one second) pass before the form closes.
            If Me.Opacity <= 0 Then
                Me.Close_Timer.Stop()
                frm_Main.AxWindowsMediaPlayer1.Ctlcontrols.stop()
                Me.Close()
            End If
            Me.Opacity = (Me.Opacity - 0.05)         'フェードアウト
        End If
    End Sub

    Private Sub Now_Timer_Tick(sender As Object, e As EventArgs) Handles Now_Timer.Tick
        '===========================================================================
        '現時刻の表示
        '===========================================================================
        lbl_TimeNow.Text = TimeString
    End Sub

    ''' <summary>
    ''' Stops the sound only and leaves frm_Main.is_Continue_Alarm unchanged, unlike cmd_NoAlarm.
    ''' </summary>
    Private Sub cmd_OK_Click(sender As Object, e As EventArgs) Handles cmd_OK.Click
        '===========================================================================
        'OKボタンが押された時の処理
        '===========================================================================
        frm_Main.AxWindowsMediaPlayer1.Ctlcontrols.stop()       'アラームが終わる
        Me.Close()                                              'フォームが閉じる
    End Sub

    Private Sub cmd_NoAlarm_Click(sender As Object, e As EventArgs) Handles cmd_NoAlarm.Click
        '===========================================================================
        '「通知不要」ボタンが押された時の処理
        '===========================================================================
        frm_Main.is_Continue_Alarm = False        'アラーム停止
        ' Puts 通知不要 in the main form's status label, next to clearing is_Continue_Alarm.
        frm_Main.slbl_AlarmTime.Text = "通知不要"
        frm_Main.AxWindowsMediaPlayer1.Ctlcontrols.stop()       'アラームが終わる
        Me.Close()                                              'フォームが閉じる
    End Sub
End Class
