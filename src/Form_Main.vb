' Runs a single-window memory "boost": it ends every running process whose name is not on an
' allowed list, optionally stops the configured services, and then reports how much available RAM
' was gained. On load, the form reads or creates its settings, can check for an update and a
' notice, and can boost at once from a command-line switch or after asking. Do_Boost is the one
' path that boosts, whether from that switch, the start-up prompt or a double-click. It shares its
' results with Form_Result, writes the log files under KBData\logs, and stores the last boost time
' in the settings file.
Imports System.IO
Imports System.ServiceProcess
Imports System.Net
Imports System.ComponentModel
Public Class Form_Main
    'Form Movement Declaration
    Private IsFormBeingDragged As Boolean = False
    ''' <summary>
    ''' Cursor position in client coordinates at the left-button press; MouseMove uses it as the
    ''' anchor for dragging the borderless form.
    ''' </summary>
    Private MouseDownX As Integer
    Private MouseDownY As Integer
    ''' <summary>
    ''' Compared with the downloaded version text and with LastRunVersion to decide whether to show
    ''' the update dialog and the one-time tip.
    ''' </summary>
    Dim KBoostVersion As Single = 4.11
    ''' <summary>
    ''' Link read from the second non-empty line of the notice file; Notice_BalloonTipClicked opens
    ''' it.
    ''' </summary>
    Dim NotifyHref As String
    'Form Movement
    Private Sub Form_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub
    Private Sub Form_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub
    Private Sub Form_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If IsFormBeingDragged Then
            Dim NewPoint As New Point
            ' Shifts the form by how far the cursor has moved from the press point, so the grabbed
            ' spot stays under the cursor. For example, pressing at (10,10) and moving to (15,12)
            ' moves the form by (5,2).
            NewPoint.X = Me.Location.X + (e.X - MouseDownX)
            NewPoint.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = NewPoint
            NewPoint = Nothing
        End If
    End Sub
    'About Double Click Action
    Private Sub Form_Main_DoubleClick(sender As Object, e As EventArgs) Handles MyBase.DoubleClick
        Do_Boost()
    End Sub
    'Load Form
    Sub Form_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Deny Multiple Instance
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("이미 KBoost가 실행 중입니다.", MsgBoxStyle.Information)
            End
        End If
        'Set Some Icons, Create Some Files
        Me.Icon = My.Resources.KBoost
        Me.Notice.Icon = My.Resources.KBoost
        If Not My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\KBData") Then My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\KBData")
        If Not My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\KBData\logs") Then My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\KBData\logs")
        ' Loading settings before anything else matters, because every Database value read below
        ' comes from this file. If the file is missing, saving the defaults creates it.
        If My.Computer.FileSystem.FileExists(Database.SettingsINILocation) Then
            Module1.loadOption()
        Else
            Module1.saveOption()
        End If
        ' Do_Boost reads this exceptions file every time, so an empty one is created here to keep
        ' that read from failing.
        If Not My.Computer.FileSystem.FileExists(Database.ExceptionTXTLocation) Then My.Computer.FileSystem.WriteAllText(Database.ExceptionTXTLocation, "", False)
        'Location On Start
        Select Case Database.LocationOnStart
            Case "현재 부스트 창 위치"
                Me.Left = Database.FormLocationLeft
                Me.Top = Database.FormLocationTop
            Case "화면 정중앙"
                ' Centres the form in the primary working area. For example, a width of 1920 and a
                ' form 400 wide gives Left = 760.
                Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
                Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        End Select
        'Update Check
        If Database.CheckUpdate Then
            Try
                Dim wc As New WebClient
                Dim reader As New StreamReader(wc.OpenRead("http://updates.example/Apps/KBoost/version_new.txt"))
                ' The downloaded text is compared with the numeric version, so it must parse as a
                ' number. If it does not, or the download fails, the Catch below skips the update
                ' check without any message.
                If (KBoostVersion < reader.ReadToEnd()) Then Form_Update.ShowDialog()
                reader.Close()
            Catch ex As Exception
                'No Interface
            End Try
        End If
        'Instant Killing
        If Environment.GetCommandLineArgs().Count > 1 Then
            If Environment.GetCommandLineArgs()(1) = "-instantkill" Then
                ' Instant mode closes the window whether or not the boost went ahead. The Exit Sub
                ' stops the rest of the start-up steps from running.
                If Do_Boost() Then
                    MsgBox("부스트가 완료되었습니다.", MsgBoxStyle.Information)
                    If Database.ShowResult Then Form_Result.Show()
                End If
                Me.Close()
                Exit Sub
            End If
        End If
        'Pro Tip Show
        If Database.LastRunVersion < KBoostVersion Then
            Me.ProTip.Icon = My.Resources.KBoost
            Me.ProTip.ShowBalloonTip(2000)
            Database.LastRunVersion = KBoostVersion
            Module1.writeIni(Database.SettingsINILocation, "Settings", "LastRunVersion", Database.LastRunVersion.ToString())
        End If
        'Notice
        If Database.CheckNotice Then
            Try
                Dim wc As New WebClient
                Dim reader As New StreamReader(wc.OpenRead("http://updates.example/Apps/KBoost/notice_version.txt"))
                Dim newNoticeVersion As String = reader.ReadToEnd()
                reader.Close()
                ' Only a notice version newer than the last one seen triggers the download, so
                ' each notice is shown once.
                If Database.LastSeenNotice < newNoticeVersion Then
                    My.Computer.Network.DownloadFile("http://updates.example/Apps/KBoost/notice.txt", Application.StartupPath & "\KBData\notice.txt", "", "", False, 100, True)
                    ' The split drops empty entries, so blank lines are skipped. The first
                    ' remaining line is the title, the second the link and the third the body
                    ' text.
                    Dim d() As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\KBData\notice.txt", System.Text.Encoding.UTF8).Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    Me.Notice.BalloonTipTitle = d(0)
                    Me.Notice.BalloonTipText = d(2)
                    Me.NotifyHref = d(1)
                    Database.LastSeenNotice = newNoticeVersion
                    Module1.writeIni(Database.SettingsINILocation, "Settings", "LastSeenNotice", Database.LastSeenNotice.ToString())
                    Me.Notice.ShowBalloonTip(2000)
                End If
            Catch ex As Exception
                'No Interface
            End Try
        End If
        'ASK or Kill On Start
        If Database.KillOnStart AndAlso MsgBox("부스트 하시겠습니까?" & vbCrLf & "아니오를 누르면 메인으로 이동합니다.", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes AndAlso Do_Boost() Then
            MsgBox("부스트가 완료되었습니다.", MsgBoxStyle.Information)
            If Database.ShowResult Then Form_Result.Show()
            Me.Close()
        End If
        'Set Some Colors and Last Boost Datetime
        Label_Last_Boost.Text = "최근 부스트 : " & Database.LastBoost
        Me.BackColor = Color.FromArgb(192, 57, 43)
    End Sub
    'Form Design
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Btn_Settings_Click(sender As Object, e As EventArgs) Handles Btn_Settings.Click
        Form_Settings.Show()
    End Sub
    Private Sub Btn_Report_Click(sender As Object, e As EventArgs) Handles Btn_Report.Click
        MsgBox("덧글로 버그리포트를 작성해 주세요!", MsgBoxStyle.Information)
        Shell("explorer http://support.example/306", AppWinStyle.NormalFocus)
    End Sub
    Private Sub Btn_Manager_Click(sender As Object, e As EventArgs) Handles Btn_Manager.Click
        Form_Manager.Show()
    End Sub
    Private Sub Form_Main_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Hides the notice tray icon when the form closes, so it does not stay in the tray after
        ' exit.
        Me.Notice.Visible = False
    End Sub
    Private Sub ProTip_BalloonTipClicked(sender As Object, e As EventArgs) Handles ProTip.BalloonTipClicked
        Shell("explorer http://support.example/178", AppWinStyle.NormalFocus)
    End Sub
    ' The tip's icon is hidden once its balloon is gone; hiding it sooner takes the balloon with it.
    Private Sub ProTip_BalloonTipClosed(sender As Object, e As EventArgs) Handles ProTip.BalloonTipClosed, ProTip.BalloonTipClicked
        Me.ProTip.Visible = False
    End Sub
    Private Sub Notice_BalloonTipClicked(sender As Object, e As EventArgs) Handles Notice.BalloonTipClicked
        Shell("explorer " & NotifyHref, AppWinStyle.NormalFocus)
    End Sub
    'Partial Sub: KILL. False when the user declines.
    Private Function Do_Boost() As Boolean
        'Aborts
        If Database.AskBeforeKill AndAlso MsgBox("실행 중인 모든 프로그램이 종료됩니다." & vbCrLf & "그래도 계속하시겠습니까?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            ' Declining resets the window to its idle red look and returns False, so callers skip
            ' the completion message.
            Me.BackColor = Color.FromArgb(192, 57, 43)
            Me.BackgroundImage = My.Resources.Unboosted
            Return False
        End If
        'Process Window
        Me.BackColor = Color.FromArgb(230, 126, 34)
        Me.BackgroundImage = My.Resources.Processing
        ' Lets the orange "processing" look paint before the kill loop below blocks the UI thread.
        Application.DoEvents()
        'Declarations
        Dim processlist As Array
        Dim freeram As Integer
        Dim killProcessList As New List(Of String)
        Dim allowedProcessList As New List(Of String)
        Dim exceptionProcessList As Array
        Dim killServiceList As New List(Of String)
        'Start
        For Each t In Database.Proclist
            allowedProcessList.Add(t)
        Next
        ' Adding the program's own name keeps the boost from ending itself.
        allowedProcessList.Add(Process.GetCurrentProcess.ProcessName)
        ' Each non-empty line of the exceptions file is one more process name to spare.
        exceptionProcessList = My.Computer.FileSystem.ReadAllText(Database.ExceptionTXTLocation).Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        For Each t In exceptionProcessList
            allowedProcessList.Add(t)
        Next
        processlist = Module1.GetProcesses()
        For Each t In processlist
            ' The match is an exact, case-sensitive name comparison. The kill list gets one entry
            ' per running process, so a name with several instances is listed several times.
            If allowedProcessList.IndexOf(t.ProcessName) >= 0 Then Continue For
            killProcessList.Add(t.ProcessName)
        Next
        ' Free memory in whole megabytes, taken before any process is ended, to serve as the
        ' baseline for the gain.
        freeram = Int(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024)
        For Each proc In killProcessList
            kill_Process(proc)
        Next
        'Partial Boost: Services
        If Database.KillServices Then
            For Each t In Database.KillSvcList
                killServiceList.Add(t)
            Next
            For Each svc As String In killServiceList
                StopService(svc)
            Next
        End If
        'Save Log and Show Result
        If Database.SaveLog Or Database.ShowResult Then
            Dim renewram As Integer = Int(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024)
            Dim nowText As String = Now.ToString("yyyy-MM-dd-HH-mm-ss")
            Dim renewprocesslist As New List(Of String)
            Dim killedprocesslist As New List(Of String)
            ' Lists the processes again after the kills. Any name from the kill list that is no
            ' longer running counts as killed, so the reported count counts process entries rather
            ' than distinct names.
            processlist = Module1.GetProcesses()
            For Each p In processlist
                renewprocesslist.Add(p.ProcessName)
            Next
            For Each w In killProcessList
                If renewprocesslist.IndexOf(w) >= 0 Then Continue For
                killedprocesslist.Add(w)
            Next
            'Save Log
            If Database.SaveLog Then
                Dim logText As String = "종료된 프로세스 목록 :"
                For Each r In killedprocesslist
                    logText = logText & vbNewLine & r
                Next
                ' The gain is the difference in free megabytes, which can be zero or negative. For
                ' example, going from 2048 to 2560 free reports 512MB.
                logText = logText & vbNewLine & vbNewLine & "사용가능 RAM 수치 증가량 : " & (renewram - freeram).ToString & "MB"
                ' The timestamp file name gives each boost its own log. The same path is handed to
                ' Form_Result below.
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\KBData\logs\" & nowText & ".log", logText, False)
            End If
            'Show Result
            If Database.ShowResult Then
                Form_Result.Label_ProcCount.Text = killedprocesslist.Count.ToString() & "개"
                Form_Result.Label_MB.Text = (renewram - freeram).ToString() & "MB"
                Form_Result.logLocation = Application.StartupPath & "\KBData\logs\" & nowText & ".log"
                Form_Result.Show()
            End If
        End If

        'End
        Me.BackColor = Color.FromArgb(39, 174, 96)
        Me.BackgroundImage = My.Resources.Boosted
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        'SAVE LAST_BOOST_TIME
        Database.LastBoost = Now
        Label_Last_Boost.Text = "최근 부스트 : " & Database.LastBoost
        writeIni(Database.SettingsINILocation, "Settings", "last_boost_time", Database.LastBoost.ToString())
        Return True
    End Function
    'Sub for Stopping Services
    Private Sub StopService(servicename As String)
        Try
            ' Takes the first service whose name matches exactly. If none matches, indexing the
            ' empty array throws, and the Catch makes that a silent no-op.
            Dim svc As ServiceController = ServiceController.GetServices().Where(Function(s) s.ServiceName = servicename).ToArray()(0)
            ' Only a running, stoppable service is asked to stop. Stop is requested without
            ' waiting for the service to finish stopping.
            If svc.Status = ServiceControllerStatus.Running And svc.CanStop Then svc.Stop()
        Catch ex As Exception
            Return
        End Try
    End Sub
End Class
