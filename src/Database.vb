Module Database
    'Files
    Public SettingsINILocation As String = Application.StartupPath & "\KBData\settings.ini"
    Public ExceptionTXTLocation As String = Application.StartupPath & "\KBData\exception.txt"

    'Options, with the defaults that loadOption gives
    Public AskBeforeKill As Boolean = True
    Public ShowResult As Boolean = True
    Public SaveLog As Boolean = True
    Public CheckUpdate As Boolean = True
    Public KillOnStart As Boolean = False
    Public KillServices As Boolean = False
    Public LoadDescription As Boolean = False
    Public CheckNotice As Boolean = True
    Public LastBoost As String = "없음"
    Public FormLocationLeft As Integer = 0
    Public FormLocationTop As Integer = 0
    Public LastSeenNotice As Long = 2017122301
    Public LocationOnStart As String = "시스템 기본"
    Public LastRunVersion As Single = 4.0
    ' The value of the "부스트 모드" combo, which is not in use yet.
    Public BoostMode As String = "일반 모드"

    'Windows system processes that a boost never ends and the manager never lists
    Public Proclist As String() = {"Idle", "System", "Registry", "Memory Compression", "smss", "csrss", "wininit", "winlogon", "services", "lsass", "lsm", "svchost", "spoolsv", "explorer", "dwm", "taskhost", "taskhostw", "taskhostex", "sihost", "ctfmon", "conhost", "fontdrvhost", "audiodg", "dllhost", "RuntimeBroker", "SearchIndexer", "SearchUI", "SearchApp", "ShellExperienceHost", "StartMenuExperienceHost", "SecurityHealthService", "MsMpEng", "NisSrv", "WmiPrvSE", "wudfhost", "smartscreen", "LogonUI", "userinit"}

    'Rarely used Windows services that a boost stops when terminate_service is on
    Public KillSvcList As String() = {"Fax", "RemoteRegistry", "TabletInputService", "WMPNetworkSvc", "WbioSrvc", "SCardSvr", "lfsvc", "MapsBroker", "RetailDemo", "XblAuthManager", "XblGameSave", "XboxNetApiSvc", "DiagTrack", "dmwappushservice"}
End Module
