' Shows a read-only summary of the running application, the operating system and the machine's
' hardware in two two-column grids, filled once when the form loads. Load styles both grids first,
' then writes the app version and bitness to labels, then rebuilds the OS grid and the hardware
' grid. Each value is written into a fixed row index, so the label rows must exist before any
' value is written. Most values come from WMI queries through System.Management, while screens,
' drives and the default printer come from Windows Forms and System.IO. The hardware steps hand
' results to each other through shared class fields rather than return values, and Option Compare
' Text makes the string equality tests case-insensitive.
Option Compare Text

Imports System.Management
Imports System.Drawing.Printing

Public Class frm_Infomation

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                マネージドオブジェクト変数                            　
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim oSearcher As New ManagementObjectSearcher()
    ''' <summary>
    ''' Shared by every hardware query: each section replaces the searcher and collection before
    ''' reading, and prc_Store_dgv_Hardware sets both to Nothing at the end.
    ''' </summary>
    Dim oManagementCollection As ManagementObjectCollection
    Dim oManagement As ManagementObject

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '               size(resolution)情報用変数
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim monitorCnt As Integer
    ''' <summary>
    ''' Filled by prc_Get_Screen_Resolution and read by prc_Store_dgv_Hardware right after the call;
    ''' the second and third sizes stay 0 when those screens are absent.
    ''' </summary>
    Dim primaryWidth As Integer
    Dim primaryHeight As Integer
    Dim secondaryWidth As Integer
    Dim secondaryHeight As Integer
    Dim thirdWidth As Integer
    Dim thirdHeight As Integer

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '               Drive情報用変数
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim aryDriveLetter() As String
    ''' <summary>
    ''' Set by prc_Get_DriveType for the current index and read straight after it in
    ''' prc_Get_Drive_Info, so the call must come before the row text is built.
    ''' </summary>
    Dim driveType As String
    Dim driveSize As String
    Dim driveFreeSpace As String

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '               汎用変数/配列
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim myVerBuild As String
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                           定数                              　
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Dim color_MouseEnter As Color = Color.Yellow
    Dim color_MouseLeave As Color = Color.PaleGreen
    Dim color_Background As Color = Color.WhiteSmoke
    Public formOpacity As Single = 0.9

    ''' <summary>
    ''' Order matters: styling needs the designer columns, and prc_Prepare_dgv_Hardware must add
    ''' rows 0–8 before prc_Store_dgv_Hardware writes into them by index. Clearing selection
    ''' afterwards stops the first row showing as highlighted.
    ''' </summary>
    Private Sub frm_Infomation_Load(sender As Object, e As EventArgs) Handles Me.Load
        prc_Set_dgv()
        prc_Get_App_Info()
        prc_Store_dgv_OS()
        prc_Prepare_dgv_Hardware()
        prc_Store_dgv_Hardware()
        dgv_OS.ClearSelection()
        dgv_Hardware.ClearSelection()
        prc_Adjust_Controls()
    End Sub
    Private Sub prc_Set_dgv()
        With dgv_OS
            ' Turning off header visual styles is what lets the ColumnHeadersDefaultCellStyle back
            ' colour actually show.
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = color_MouseLeave
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .BackgroundColor = Color.White
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .GridColor = Color.Gray
            .AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
            .AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersVisible = True
            .ColumnHeadersHeight = 30
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .ScrollBars = ScrollBars.Vertical
            .RowTemplate.Height = 26
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Freezing the label column keeps it visible while the value column scrolls
            ' horizontally.
            .Columns(0).Frozen = True
            .Columns(0).HeaderText = ""
            .Columns(1).HeaderText = "ＯＳ情報"
            .Columns(0).Width = 160
            .Columns(1).Width = 300
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        With dgv_Hardware
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = color_MouseLeave
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersVisible = True
            .ColumnHeadersHeight = 30
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .BackgroundColor = Color.White
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .GridColor = Color.Gray
            .AdvancedCellBorderStyle.Left = DataGridViewAdvancedCellBorderStyle.None
            .AdvancedCellBorderStyle.Right = DataGridViewAdvancedCellBorderStyle.None
            ' Both scroll bars are needed because prc_Adjust_Controls fixes the value column at
            ' 1000 pixels, wider than the grid, for long drive lines.
            .ScrollBars = ScrollBars.Both
            .RowTemplate.Height = 26
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(0).Frozen = True
            .Columns(0).HeaderText = ""
            .Columns(1).HeaderText = "ハードウェア情報"
            .Columns(0).Width = 160
            .Columns(1).Width = 300
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        End With
    End Sub
    Private Sub prc_Get_App_Info()
        lbl_Local_Version.Text = Application.ProductVersion
        ' IntPtr.Size reflects the bitness of this process, not of the OS; OS bitness is shown
        ' separately in row 3 of the OS grid.
        If IntPtr.Size = 4 Then
            lbl_App_IntPtr.Text = "32-bit"
        Else
            lbl_App_IntPtr.Text = "64-bit"
        End If
    End Sub
    Private Sub prc_Store_dgv_OS()
        Dim oManagementClass As New ManagementClass("Win32_OperatingSystem")
        Dim queryCollection As ManagementObjectCollection = oManagementClass.GetInstances

        ' The bound is evaluated once, so removing row 0 RowCount times empties the grid and lets
        ' this method run again without duplicating rows.
        For i As Integer = 0 To dgv_OS.RowCount - 1
            dgv_OS.Rows.RemoveAt(0)
        Next

        dgv_OS.Rows.Add()
        dgv_OS(0, 0).Value = "ＯＳ"
        dgv_OS.Rows.Add()
        dgv_OS(0, 1).Value = "バージョン（ビルド）"
        dgv_OS.Rows.Add()
        dgv_OS(0, 2).Value = "サービスパック"
        dgv_OS.Rows.Add()
        dgv_OS(0, 3).Value = "動作"
        dgv_OS.Rows.Add()
        dgv_OS(0, 4).Value = "ディレクトリー"
        dgv_OS.Rows.Add()
        dgv_OS(0, 5).Value = "プロダクトＩＤ"
        dgv_OS.Rows.Add()
        dgv_OS(0, 6).Value = "インストール日"

        ' Bitness comes from Environment rather than WMI, so row 3 is set before the WMI loop.
        If Environment.Is64BitOperatingSystem = True Then
            dgv_OS(1, 3).Value = "64-bit"
        Else
            dgv_OS(1, 3).Value = "32-bit"
        End If


        For Each oManagementObject As ManagementObject In queryCollection

            dgv_OS(1, 0).Value = oManagementObject.Item("Caption")

            ' Splits the version at its last dot, for example "10.0.19045" gives lastDotPos 4 and
            ' length 10-4-1 = 5, shown as "10.0  (Build 19045)". The string is expected to contain
            ' at least one dot.
            Dim myVerBuild As String = oManagementObject("Version").ToString

            Dim lastDotPos As Integer = myVerBuild.LastIndexOf(".")

            Dim myBuildLen As Integer = myVerBuild.Length - lastDotPos - 1

            dgv_OS(1, 1).Value = myVerBuild.Substring(0, lastDotPos)
            dgv_OS(1, 1).Value += "  (Build " & myVerBuild.Substring(lastDotPos + 1, myBuildLen) & ")"

            ' Under VB semantics a Nothing value also equals "", so both a missing and an empty
            ' service-pack string show as "-".
            If oManagementObject.Item("CSDVersion") = "" _
            OrElse IsDBNull(oManagementObject.Item("CSDVersion")) Then
                dgv_OS(1, 2).Value = "-"
            Else
                dgv_OS(1, 2).Value = oManagementObject.Item("CSDVersion")
            End If

            dgv_OS(1, 4).Value = oManagementObject.Item("WindowsDirectory")
            dgv_OS(1, 5).Value = oManagementObject.Item("SerialNumber")

            ' The WMI datetime string starts with YYYYMMDD; its first eight characters are
            ' reformatted as YYYY/MM/DD and the time part is dropped.
            dgv_OS(1, 6).Value = oManagementObject.Item("InstallDate").ToString.Substring(0, 4) _
                & "/" & oManagementObject.Item("InstallDate").ToString.Substring(4, 2) _
                    & "/" & oManagementObject.Item("InstallDate").ToString.Substring(6, 2)
            ' Each WMI object, the collection and the class are disposed here once their values
            ' have been copied into the grid.
            oManagementObject.Dispose()
        Next

        queryCollection.Dispose()
        oManagementClass.Dispose()

    End Sub
    ''' <summary>
    ''' Row indices 0–8 fixed here are the ones prc_Store_dgv_Hardware writes to; row 8 holds the
    ''' first drive and further drives get rows added after it.
    ''' </summary>
    Private Sub prc_Prepare_dgv_Hardware()
        For i As Integer = 0 To dgv_Hardware.RowCount - 1
            dgv_Hardware.Rows.RemoveAt(0)
        Next
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 0).Value = "メーカー"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 1).Value = "モデル（S/N）"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 2).Value = "コンピューター名"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 3).Value = "ＣＰＵ"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 4).Value = "グラフィック"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 5).Value = "メモリー"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 6).Value = "画面解像度"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 7).Value = "標準プリンター"
        dgv_Hardware.Rows.Add()
        dgv_Hardware(0, 8).Value = "ドライブ"
    End Sub
    Private Sub prc_Store_dgv_Hardware()
        '
        'メーカー
        '
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_ComputerSystem"
        oManagementCollection = oSearcher.Get

        ' With several results each pass overwrites the cells, so the last object's values remain.
        For Each oManagementObject As ManagementObject In oManagementCollection
            dgv_Hardware(1, 0).Value = oManagementObject.Item("Manufacturer")
            dgv_Hardware(1, 1).Value = oManagementObject.Item("Model")
        Next

        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_BIOS"
        oManagementCollection = oSearcher.Get

        For Each oManagementObject As ManagementObject In oManagementCollection
            ' Appends the BIOS serial in brackets to the model text already in row 1, so this
            ' query must follow the Win32_ComputerSystem one.
            dgv_Hardware(1, 1).Value += "（S/N: " & oManagementObject.Item("SerialNumber") & "）"
        Next
        '
        'コンピューター名
        '
        dgv_Hardware(1, 2).Value = System.Net.Dns.GetHostName()

        '
        'CPU
        '
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_Processor"
        oManagementCollection = oSearcher.Get

        For Each oManagementObject As ManagementObject In oManagementCollection

            dgv_Hardware(1, 3).Value = oManagementObject.Item("Name")

            ' Architecture codes not listed here add no tag, leaving only the name and core count.
            Select Case CInt(oManagementObject.Item("Architecture"))
                Case 0
                    dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & " [x86]"
                Case 1
                    dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & " [MIPS]"
                Case 2
                    dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & " [Alpha]"
                Case 3
                    dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & " [PowerPC]"
                Case 6
                    dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & " [IA64]"
                Case 9
                    dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & " [x64]"
            End Select

            ' With more than one processor, each pass resets the cell to that processor's name, so
            ' only the last one is shown.
            dgv_Hardware(1, 3).Value = dgv_Hardware(1, 3).Value & ", " & oManagementObject.Item("NumberOfCores") & " Core(s)"

        Next
        '
        'グラフィック
        '
        Call prc_Get_VideoController()
        '
        'メモリー
        '
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_OperatingSystem"
        oManagementCollection = oSearcher.Get

        For Each oManagementObject As ManagementObject In oManagementCollection
            ' The size is in kilobytes, so one division gives MB and two give GB. For example
            ' 8,300,000 KB gives "8,105 MB（8 GB ）", each part rounded by the format.
            dgv_Hardware(1, 5).Value =
                Format((CInt(oManagementObject.Item("TotalVisibleMemorySize")) / 1024), "#,##0") & " MB（" _
                    & Format((CInt(oManagementObject.Item("TotalVisibleMemorySize")) / 1024 / 1024), "#,##0") & " GB" & " ）"
        Next
        '
        '画面解像度
        '
        Call prc_Get_Screen_Resolution()
        ' monitorCnt is only current after prc_Get_Screen_Resolution, so that call must come
        ' first; for example three screens give "[1] w x h  [2] w x h  [3] w x h".
        dgv_Hardware(1, 6).Value = "[1] " & primaryWidth & " x " & primaryHeight
        If monitorCnt > 1 Then
            dgv_Hardware(1, 6).Value += "  [2] " & secondaryWidth & " x " & secondaryHeight
            If monitorCnt > 2 Then
                dgv_Hardware(1, 6).Value += "  [3] " & thirdWidth & " x " & thirdHeight
            End If
        End If

        '
        '標準プリンター
        '
        Dim psPosPrinter As New PrintDocument()
        dgv_Hardware(1, 7).Value = psPosPrinter.PrinterSettings.PrinterName
        '
        'ドライブ
        '
        Call prc_Get_Drive_Info()

        ' Drops the shared WMI references once all sections are filled.
        oSearcher = Nothing
        oManagementCollection = Nothing
        oManagement = Nothing
    End Sub
    ''' <summary>
    ''' Appends to row 4 instead of assigning, producing "[1] desc  [2] desc  " for several
    ''' adapters; an empty result sizes the array at zero and leaves the cell empty.
    ''' </summary>
    Private Sub prc_Get_VideoController()
        ' グラフィック情報取得（複数有りの時の対応）
        Dim i As Integer = 0
        oSearcher = New ManagementObjectSearcher()
        oSearcher.Query.QueryString = "SELECT * FROM Win32_VideoController"
        oManagementCollection = oSearcher.Get
        Dim ary(oManagementCollection.Count - 1) As String
        For Each oManagementObject As ManagementObject In oManagementCollection
            ary(i) = "[" & i + 1 & "] " & oManagementObject.Item("Description") & "  "
            dgv_Hardware(1, 4).Value += ary(i)
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Resets the second and third sizes each call, so only screens present now are filled. A count
    ''' of 2 fills the second, and 3 or more fill both.
    ''' </summary>
    Private Sub prc_Get_Screen_Resolution()
        primaryWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        primaryHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        secondaryWidth = 0
        secondaryHeight = 0
        thirdWidth = 0
        thirdHeight = 0
        Dim monitors() As Screen = Screen.AllScreens
        monitorCnt = monitors.Length
        Select Case monitorCnt
            Case 2
                secondaryWidth = monitors(1).Bounds.Width
                secondaryHeight = monitors(1).Bounds.Height
            Case Is >= 3
                secondaryWidth = monitors(1).Bounds.Width
                secondaryHeight = monitors(1).Bounds.Height
                thirdWidth = monitors(2).Bounds.Width
                thirdHeight = monitors(2).Bounds.Height
        End Select
    End Sub
    ''' <summary>
    ''' Copies the logical drive roots into the shared aryDriveLetter because prc_Get_DriveType
    ''' reads its drive by index from that field.
    ''' </summary>
    Private Sub prc_Get_Drive_Info()
        Dim strDrives() As String = System.IO.Directory.GetLogicalDrives()
        Dim myAryCount As Integer = strDrives.Length
        ReDim aryDriveLetter(myAryCount - 1)
        Dim idx As Integer = 0
        For Each strDriveName As String In strDrives
            aryDriveLetter(idx) = strDriveName
            idx += 1
        Next

        For idx = 0 To aryDriveLetter.Length - 1
            Call prc_Get_DriveType(idx)

            ' Turns a root such as "C:\" into "C:", the form Win32_LogicalDisk uses for DeviceID;
            ' Get loads the properties before they are read.
            Dim myDeviceName As String = aryDriveLetter(idx).Replace("\", "")
            Dim drive As New ManagementObject("Win32_LogicalDisk.DeviceID=""" & myDeviceName & """")
            drive.Get()

            If IsDBNull(drive.Properties("Size").Value) Then
                driveSize = ""
            Else
                ' Bytes are shown in MB, and GB is added only above 1024 MB. For example
                ' 500,000,000,000 bytes gives "476,837MB（466GB）". A null size leaves the text
                ' empty.
                driveSize = Format(CLng(drive.Properties("Size").Value) / 1024 / 1024, "0,0") & "MB"
                If CLng(drive.Properties("Size").Value) / 1024 / 1024 > 1024 Then
                    driveSize &= "（" & Format(CLng(drive.Properties("Size").Value) / 1024 / 1024 / 1024, "0,0") & "GB）"
                End If
            End If
            If IsDBNull(drive.Properties("FreeSpace").Value) Then
                driveFreeSpace = ""
            Else
                driveFreeSpace = Format(CLng(drive.Properties("FreeSpace").Value) / 1024 / 1024, "0,0") & "MB"
                If CLng(drive.Properties("FreeSpace").Value) / 1024 / 1024 > 1024 Then
                    driveFreeSpace &= "（" & Format(CLng(drive.Properties("FreeSpace").Value) / 1024 / 1024 / 1024, "0,0") & "GB）"
                End If
            End If

            ' Row 8 already exists for the first drive, so a new row is added only for each
            ' further drive, keeping row 8+idx valid.
            If idx > 0 Then
                dgv_Hardware.Rows.Add()
            End If

            ' A size that formats to "00MB" under the "0,0" pattern, as a zero size does, is shown
            ' as no media without volume name or space.
            If driveSize = "00MB" Then
                dgv_Hardware(1, 8 + idx).Value = "(" & myDeviceName & ")   " _
                    & driveType & "  (no media)"
            Else
                dgv_Hardware(1, 8 + idx).Value = "(" & myDeviceName & ")   " _
                    & driveType & "   [" _
                    & drive.Properties("VolumeName").Value & "]" _
                    & "   容量=" & driveSize _
                    & "   空き容量=" & driveFreeSpace
            End If
            drive.Dispose()
        Next
    End Sub
    Private Sub prc_Get_DriveType(ByVal idx As Integer)
        ' DriveInfo is built from the drive letter alone; every DriveType value has a case, so
        ' driveType is always replaced for the current drive.
        Dim device As New System.IO.DriveInfo(aryDriveLetter(idx).Substring(0, 1))
        Select Case device.DriveType
            Case IO.DriveType.CDRom
                driveType = "光学ドライブ"
            Case IO.DriveType.Fixed
                driveType = "固定ディスク"
            Case IO.DriveType.Network
                driveType = "ネットワークドライブ"
            Case IO.DriveType.NoRootDirectory
                driveType = "ルートディレクトリがない"
            Case IO.DriveType.Ram
                driveType = "RAMディスク"
            Case IO.DriveType.Removable
                driveType = "リムーバブルドライブ"
            Case IO.DriveType.Unknown
                driveType = "不明"
        End Select
    End Sub
    Private Sub frm_Infomation_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Call prc_Adjust_Controls()
    End Sub
    Private Sub prc_Adjust_Controls()
        ' The value column takes whatever width remains after the 160-pixel label column, so it
        ' tracks form resizes; the hardware value column stays at a fixed 1000 and relies on
        ' horizontal scrolling.
        dgv_OS.Columns(1).Width = dgv_OS.Width - 160
        dgv_Hardware.Columns(1).Width = 1000
    End Sub
    ''' <summary>
    ''' Clicking in one grid clears the other's selection so only one highlighted row is visible at
    ''' a time.
    ''' </summary>
    Private Sub dgv_OS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_OS.CellClick
        dgv_Hardware.ClearSelection()
    End Sub
    Private Sub dgv_Hardware_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Hardware.CellClick
        dgv_OS.ClearSelection()
    End Sub
End Class
