Imports System.ServiceProcess
Imports Microsoft.Win32

Module Module1
    ''' <summary>
    ''' The Unicode modifier binds these to the wide-character entry points, so section names, keys,
    ''' values and paths pass as UTF-16.
    ''' </summary>
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpfileName As String) As Int32
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpfileName As String) As Integer


    Public Sub writeIni(ByVal inifileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String)
        WritePrivateProfileString(Section, ParamName, ParamVal, inifileName)
    End Sub
    ''' <summary>
    ''' GetPrivateProfileString fills the 1024-space buffer in place and returns how many characters
    ''' it copied, not counting the terminator, so Left cuts off the padding. A key holding True
    ''' gives 4 and the string True, and a missing key gives the default instead. Values longer than
    ''' 1023 characters come back cut short.
    ''' </summary>
    Public Function ReadIni(ByVal InifileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim ParamVal As String
        ParamVal = Space(1024)
        Dim Result As Long
        Result = GetPrivateProfileString(Section, ParamName, ParamDefault, ParamVal, Len(ParamVal), InifileName)
        ReadIni = Left(ParamVal, Result)
    End Function

    ''' <summary>
    ''' Ends every process whose name matches, given without the .exe extension as
    ''' GetProcessesByName expects. With no match the array is empty and nothing happens, and any
    ''' failure around the listing is swallowed.
    ''' </summary>
    Public Sub kill_Process(Processname As String)
        Try
            ' Kill the process.
            Dim processes() As Process
            Dim i As Integer
            processes = Process.GetProcessesByName(Processname)

            For i = 0 To processes.Length - 1
                ' One process that cannot be ended (denied, or already gone) leaves the others to be ended.
                Try
                    processes(i).Kill()
                    ' Kill only starts the end; waiting for it lets the processes and free memory read next see it gone.
                    Threading.SpinWait.SpinUntil(Function() processes(i).HasExited, 1000)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ' The running processes. Mono reads a process's name only when it is asked for, and refuses it
    ' once the process has ended (a zombie, or one ended since the listing), so those are left out.
    Public Function GetProcesses() As Process()
        Dim running As New List(Of Process)
        For Each p In Process.GetProcesses()
            Try
                If p.ProcessName IsNot Nothing Then running.Add(p)
            Catch ex As InvalidOperationException
            End Try
        Next
        Return running.ToArray()
    End Function

    ''' <summary>
    ''' Reads each setting from the Settings section, falling back to the given default when the key
    ''' is absent. Boolean defaults reach ReadIni as the text True or False through implicit
    ''' conversion.
    ''' </summary>
    Public Sub loadOption()
        ' Boolean.Parse accepts True or False in any letter case, and throws FormatException for
        ' any other stored text.
        AskBeforeKill = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "ask_before_kill", True))
        ShowResult = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "show_result", True))
        ' SaveLog is stored under the key show_log, the same key saveOption writes, so it
        ' round-trips.
        SaveLog = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "show_log", True))
        CheckUpdate = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "check_update", True))
        KillOnStart = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "kill_on_start", False))
        KillServices = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "terminate_service", False))
        LoadDescription = Boolean.Parse(ReadIni(SettingsINILocation, "Settings", "loadDesc", False))

        ' These are assigned as the text read, leaving any conversion to the declared types of the
        ' targets; the 4.0 default below reaches ReadIni as the text 4.
        CheckNotice = ReadIni(SettingsINILocation, "Settings", "CheckNotice", True)
        LastBoost = ReadIni(SettingsINILocation, "Settings", "last_boost_time", "없음")

        FormLocationLeft = ReadIni(SettingsINILocation, "Settings", "FormLocationLeft", 0)
        FormLocationTop = ReadIni(SettingsINILocation, "Settings", "FormLocationTop", 0)

        LastSeenNotice = ReadIni(SettingsINILocation, "Settings", "LastSeenNotice", 2017122301)
        LocationOnStart = ReadIni(SettingsINILocation, "Settings", "location_on_start", "시스템 기본")
        LastRunVersion = ReadIni(SettingsINILocation, "Settings", "LastRunVersion", 4.0)

    End Sub

    ''' <summary>
    ''' Writes nine settings as text. The last boost time, form position, last seen notice and last
    ''' run version, which loadOption reads, are not written here.
    ''' </summary>
    Public Sub saveOption()
        writeIni(SettingsINILocation, "Settings", "ask_before_kill", AskBeforeKill.ToString)
        writeIni(SettingsINILocation, "Settings", "show_result", ShowResult.ToString)
        writeIni(SettingsINILocation, "Settings", "show_log", SaveLog.ToString)
        writeIni(SettingsINILocation, "Settings", "check_update", CheckUpdate.ToString)
        writeIni(SettingsINILocation, "Settings", "kill_on_start", KillOnStart.ToString)
        writeIni(SettingsINILocation, "Settings", "terminate_service", KillServices.ToString)
        writeIni(SettingsINILocation, "Settings", "loadDesc", LoadDescription.ToString)
        writeIni(SettingsINILocation, "Settings", "location_on_start", LocationOnStart.ToString)
        writeIni(SettingsINILocation, "Settings", "CheckNotice", CheckNotice.ToString)

    End Sub
End Module
