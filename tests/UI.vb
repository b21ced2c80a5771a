Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs a test's steps as the program runs them: on a UI thread of their own, with each message box
' answered and its text kept.
Module UI
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly KBData As String = Path.Combine(Folder, "KBData")
    Public ReadOnly SettingsIni As String = Path.Combine(KBData, "settings.ini")
    Public ReadOnly ExceptionFile As String = Path.Combine(KBData, "exception.txt")
    ' The texts of the message boxes shown during the last Run, in order.
    Public Messages As New List(Of String)

    ' Runs steps, answering the message boxes with answers in turn, then with OK.
    Public Sub Run(steps As Action, ParamArray answers() As MsgBoxResult)
        Dim failure As Exception = Nothing
        Messages.Clear()
        Dim ui As New Thread(
            Sub()
                Dim pending As New Queue(Of MsgBoxResult)(answers)
                Dim answerer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler answerer.Tick,
                    Sub()
                        For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                            Messages.Add(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                            box.DialogResult = If(pending.Count > 0, pending.Dequeue(), MsgBoxResult.Ok)
                        Next
                    End Sub
                answerer.Start()
                Try
                    steps()
                Catch ex As Exception
                    failure = ex
                End Try
                answerer.Dispose()
                ' Closed as a user closes them (Form_Main's Closing hides its tray icon), then disposed.
                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Assembly Is GetType(Global.KBoost.Form_Main).Assembly).ToList()
                    f.Close()
                Next
                With Global.KBoost.My.Forms
                    .Form_Main = Nothing
                    .Form_Settings = Nothing
                    .Form_Manager = Nothing
                    .Form_Result = Nothing
                    .Form_Update = Nothing
                End With
                Application.DoEvents()
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    ' Raises an event of control as a user's action does, e.g. Raise(button, "OnClick").
    Public Sub Raise(control As Object, method As String, Optional args As EventArgs = Nothing)
        control.GetType.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {If(args, EventArgs.Empty).GetType}, Nothing).Invoke(control, {If(args, EventArgs.Empty)})
    End Sub

    ' A fresh KBData holding settings.ini with the given lines, or none when no line is given.
    Public Sub Settings(ParamArray lines() As String)
        If Directory.Exists(KBData) Then Directory.Delete(KBData, True)
        If lines.Length = 0 Then Return
        Directory.CreateDirectory(KBData)
        File.WriteAllText(SettingsIni, "[Settings]" & vbCrLf & String.Join(vbCrLf, lines) & vbCrLf)
    End Sub

    ' The settings of a start that opens no dialog, shows no tip and looks for nothing online.
    Public ReadOnly Quiet As String() = {"check_update=False", "CheckNotice=False", "LastRunVersion=4.11"}

    ' Serves the given files, name then text, from the update server stand-in's folder, and no others.
    ' update_info.txt is kept in CP949, as the program reads it.
    Public Sub Serve(ParamArray nameAndText() As String)
        Dim folder = "/tmp/kboost-server/Apps/KBoost"
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        For i = 0 To nameAndText.Length - 1 Step 2
            File.WriteAllText(Path.Combine(folder, nameAndText(i)), nameAndText(i + 1), If(nameAndText(i) = "update_info.txt", Text.Encoding.GetEncoding(949), New Text.UTF8Encoding(False)))
        Next
    End Sub

    Public ReadOnly ExplorerLog As String = If(Environment.GetEnvironmentVariable("EXPLORER_LOG"), "/tmp/explorer.log")

    ' What the explorer stand-in is asked to open while steps run, or Nothing.
    Public Function Opened(steps As Action) As String
        File.Delete(ExplorerLog)
        steps()
        For i = 1 To 50
            Threading.Thread.Sleep(200)
            If File.Exists(ExplorerLog) Then Return File.ReadAllText(ExplorerLog).Trim()
        Next
        Return Nothing
    End Function

    ' Starts the program's main window as My.Application does.
    Public Function StartMain() As Global.KBoost.Form_Main
        Dim main = Global.KBoost.My.Forms.Form_Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function
End Module

' Processes that a test starts beside the program, as a user's programs run beside it.
Module Processes
    Public Function Spawn(program As String, arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
    End Function

    ' Starts a command line as a user's program: not the test's child, but the namespace's init's.
    Public Sub Detach(commandLine As String)
        Spawn("sh", "-c """ & commandLine & " &""").WaitForExit()
    End Sub

    ' A copy of sleep whose processes are named name.
    Public Function SleepNamed(name As String) As String
        Directory.CreateDirectory("/tmp/kboost-test")
        File.Copy("/bin/sleep", "/tmp/kboost-test/" & name, True)
        Return "/tmp/kboost-test/" & name
    End Function

    ' How many processes named name run, half a second on.
    Public Function Running(name As String) As Integer
        Threading.Thread.Sleep(500)
        Return Process.GetProcessesByName(name).Length
    End Function

    ' Whether every process named name ends within 10 seconds.
    Public Function Gone(name As String) As Boolean
        Return Threading.SpinWait.SpinUntil(Function() Process.GetProcessesByName(name).Length = 0, 10000)
    End Function

    ' Whether p has ended within the given seconds.
    Public Function Ends(p As Process, Optional seconds As Integer = 10) As Boolean
        Return p.WaitForExit(seconds * 1000)
    End Function

    ' The test's own programs, which a KBoost that the test starts must not end: written to the exception list.
    Public Const TestTools As String = "mono-sgen" & vbCrLf & "timeout" & vbCrLf & "xdotool"

    ' Starts KBoost.exe as the README does.
    Public Function StartKBoost(Optional arguments As String = "") As Process
        Return Spawn("./KBoost", "KBoost.exe " & arguments)
    End Function

    ' The visible X window whose name matches the pattern, once it shows; Nothing when none does within 20 seconds.
    Public Function WindowShows(pattern As String) As String
        Dim search = Process.Start(New ProcessStartInfo("timeout", "20 xdotool search --sync --onlyvisible --name """ & pattern & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim window = search.StandardOutput.ReadLine()
        search.WaitForExit()
        Threading.Thread.Sleep(500)
        Return window
    End Function

    ' Presses Enter in the window, as a user answers a message box.
    Public Sub PressEnter(window As String)
        Spawn("xdotool", "windowfocus " & window & " key Return").WaitForExit()
    End Sub
End Module
