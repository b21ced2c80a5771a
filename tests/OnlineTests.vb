''' <summary>
''' Starts the main window with the update check and the notice check set through settings.ini, with
''' files placed where the program downloads them. It then checks the update dialog, the notice
''' balloon and the tip balloon, and what each opens when clicked. StartClosingUpdate records and
''' closes any update dialog that appears while the main window starts, and UpdateShown wraps it for
''' one served version. What a click opens is read through UI.Opened. settings.ini is checked
''' afterwards to confirm that a seen notice or version is stored, so each shows only once.
''' </summary>
Public Class OnlineTests
    ' Starts the main window, closing an update dialog by the named button; gives the update text that
    ' the dialog showed, or Nothing when none opened.
    Private Function StartClosingUpdate(button As String, ByRef main As Global.KBoost.Form_Main) As String
        Dim shown As String = Nothing
        Dim watcher As New System.Windows.Forms.Timer With {.Interval = 100}
        ' A Windows Forms timer ticks on this same UI thread, so it can only act while the thread
        ' pumps messages, such as during the update dialog's wait or DoEvents. It records the
        ' dialog's text before pressing the button.
        AddHandler watcher.Tick,
            Sub()
                For Each dialog In Application.OpenForms.OfType(Of Global.KBoost.Form_Update).Where(Function(f) f.Visible).ToList()
                    shown = dialog.TB_UpdateInfo.Text
                    UI.Raise(dialog.Controls(button), "OnClick")
                Next
            End Sub
        watcher.Start()
        main = UI.StartMain()
        Assert.True(main.Visible)
        watcher.Dispose()
        Return shown
    End Function

    Private Function UpdateShown(version As String, button As String) As String
        ' The running version stores 4.11 as LastRunVersion, so a served 4.2 counts as newer and a
        ' served 4.11 does not.
        UI.Settings("check_update=True", "CheckNotice=False", "LastRunVersion=4.11")
        UI.Serve("version_new.txt", version, "update_info.txt", "새 버전이 나왔습니다." & vbCrLf & "- 고친 점")
        Dim shown As String = Nothing
        ' The main window goes unused here, so Nothing fills the ByRef slot.
        UI.Run(Sub() shown = StartClosingUpdate(button, Nothing))
        Return shown
    End Function

    <Fact>
    Public Sub ANewerVersionShowsTheUpdateTextAndTheButtonsClose()
        Assert.Equal("새 버전이 나왔습니다." & vbCrLf & "- 고친 점", UpdateShown("4.2", "BtnNo"))
        Assert.Equal("새 버전이 나왔습니다." & vbCrLf & "- 고친 점", UpdateShown("4.2", "Btn_Close"))
        Assert.Null(UpdateShown("4.11", "BtnNo"))
    End Sub

    <Fact>
    Public Sub ANewerNoticeShowsOnceAndItsBalloonOpensItsLink()
        UI.Settings("check_update=True", "CheckNotice=True", "LastRunVersion=4.11")
        ' notice.txt holds the title, the link and the body on separate lines, and its version
        ' number is above the default LastSeenNotice.
        UI.Serve("version_new.txt", "4.2", "update_info.txt", "새 버전", "notice_version.txt", "2026121501", "notice.txt", "공지 제목" & vbCrLf & "http://support.example/1" & vbCrLf & "공지 내용" & vbCrLf)
        UI.Run(
            Sub()
                Dim main As Global.KBoost.Form_Main = Nothing
                Assert.Equal("새 버전", StartClosingUpdate("BtnNo", main))
                Assert.Equal("공지 제목", main.Notice.BalloonTipTitle)
                Assert.Equal("공지 내용", main.Notice.BalloonTipText)
                Assert.Equal("http://support.example/1", UI.Opened(Sub() UI.Raise(main.Notice, "OnBalloonTipClicked")))
            End Sub)
        ' The notice number is saved as seen, so in the run that follows no balloon is set and its
        ' title stays empty.
        Assert.Contains("LastSeenNotice=2026121501", File.ReadAllText(UI.SettingsIni))
        UI.Run(
            Sub()
                Dim main As Global.KBoost.Form_Main = Nothing
                StartClosingUpdate("Btn_Close", main)
                Assert.Equal("", main.Notice.BalloonTipTitle)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTipShowsOncePerVersionAndOpensTheHelpPage()
        ' A stored LastRunVersion of 4.1 is older than the running version, so the tip balloon
        ' shows once; afterwards the running version is saved.
        UI.Settings("check_update=False", "CheckNotice=False", "LastRunVersion=4.1")
        UI.Run(Sub() Assert.Equal("http://support.example/178", UI.Opened(Sub() UI.Raise(UI.StartMain().ProTip, "OnBalloonTipClicked"))))
        Assert.Contains("LastRunVersion=4.11", File.ReadAllText(UI.SettingsIni))
        ' LastRunVersion is a Single, so the comparison uses 4.11F.
        Assert.Equal(4.11F, Global.KBoost.Database.LastRunVersion)
    End Sub

    <Fact>
    Public Sub ReportAsksForACommentAndOpensTheSupportPage()
        UI.Settings(UI.Quiet)
        UI.Run(Sub() Assert.Equal("http://support.example/306", UI.Opened(Sub() UI.Raise(UI.StartMain().Btn_Report, "OnClick"))))
        Assert.Equal("덧글로 버그리포트를 작성해 주세요!", UI.Messages.Single())
    End Sub
End Class
