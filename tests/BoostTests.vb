''' <summary>
''' Tests the boost started by a double-click on the main window and by separate runs of KBoost,
''' checking which processes end, what the message boxes say, and what reaches the log and
''' settings.ini. Each test rebuilds KBData with UI.Settings and starts its victims with Detach, so
''' they are not children of the test. In-process tests run the forms through UI.Run with queued
''' message-box answers, then count processes by name and end any survivors with kill_Process. Tests
''' that start KBoost itself find its message boxes as X windows and answer them with Enter.
''' </summary>
Public Class BoostTests
    <Fact>
    Public Sub DoubleClickEndsAllButTheExceptedAndLogsAndShowsTheResult()
        UI.Settings(UI.Quiet.Concat({"terminate_service=True"}).ToArray())
        ' tail is the only excepted name, so of the detached programs only tail should outlive the
        ' boost by this rule.
        File.WriteAllText(UI.ExceptionFile, "tail" & vbCrLf)
        ' The svchost program is a renamed copy of sleep. Its process name is in Proclist, so it
        ' survives, and it is not counted under "sleep".
        Detach("sleep 300 & sleep 301 & tail -f /dev/null & " & SleepNamed("svchost") & " 300")
        UI.Run(
            Sub()
                Dim main = UI.StartMain()
                ' Quiet leaves ask_before_kill unset, so AskBeforeKill keeps its True default and
                ' the confirmation box appears; the queued Yes answers it.
                UI.Raise(main, "OnDoubleClick")
                Assert.Equal(Drawing.Color.FromArgb(39, 174, 96), main.BackColor)
                Assert.Equal("최근 부스트 : " & Global.KBoost.Database.LastBoost, main.Label_Last_Boost.Text)
                Assert.Contains(Now.Year.ToString(), Global.KBoost.Database.LastBoost)
                ' Two processes are ended: the two sleeps. tail and the svchost copy are spared,
                ' so they are not counted.
                Assert.Equal("2개", Global.KBoost.My.Forms.Form_Result.Label_ProcCount.Text)
                ' The amount of freed RAM can be negative, because available memory may drop
                ' during the boost.
                Assert.Matches("^-?\d+MB$", Global.KBoost.My.Forms.Form_Result.Label_MB.Text)
            End Sub, MsgBoxResult.Yes)
        Assert.Equal("실행 중인 모든 프로그램이 종료됩니다." & vbCrLf & "그래도 계속하시겠습니까?", UI.Messages.Single())
        Assert.Equal(0, Running("sleep"))
        Assert.Equal(1, Running("tail"))
        Assert.Equal(1, Running("svchost"))
        ' The survivors are ended here so later tests find no stray tail or svchost.
        Global.KBoost.Module1.kill_Process("tail")
        Global.KBoost.Module1.kill_Process("svchost")
        Dim log = File.ReadAllText(Directory.GetFiles(Path.Combine(UI.KBData, "logs"), "*.log").Single())
        ' The log lists each ended name on its own line, then a blank line, then the RAM change.
        Assert.Matches("^종료된 프로세스 목록 :\r?\nsleep\r?\nsleep\r?\n\r?\n사용가능 RAM 수치 증가량 : -?\d+MB$", log)
        Assert.Contains("last_boost_time=" & Global.KBoost.Database.LastBoost, File.ReadAllText(UI.SettingsIni))
    End Sub

    <Fact>
    Public Sub AnsweringNoEndsNothing()
        UI.Settings(UI.Quiet)
        Detach("sleep 300")
        UI.Run(
            Sub()
                Dim main = UI.StartMain()
                UI.Raise(main, "OnDoubleClick")
                ' When the answer is No, the back colour stays this red rather than turning the
                ' green of a finished boost.
                Assert.Equal(Drawing.Color.FromArgb(192, 57, 43), main.BackColor)
                Assert.Equal("최근 부스트 : 없음", main.Label_Last_Boost.Text)
            End Sub, MsgBoxResult.No)
        Assert.Equal(1, Running("sleep"))
        Global.KBoost.Module1.kill_Process("sleep")
        ' Nothing was ended, so no log file is written.
        Assert.Empty(Directory.GetFiles(Path.Combine(UI.KBData, "logs")))
    End Sub

    <Fact>
    Public Sub BoostOnStartBoostsAndClosesOnYesAndOpensTheMainWindowOnNo()
        ' kill_on_start prompts as the main window starts. ask_before_kill=False and
        ' show_result=False leave that prompt as the only box before the boost.
        UI.Settings(UI.Quiet.Concat({"kill_on_start=True", "ask_before_kill=False", "show_result=False"}).ToArray())
        Detach("sleep 300")
        UI.Run(Sub() Assert.True(UI.StartMain().Visible), MsgBoxResult.No)
        Assert.Equal("부스트 하시겠습니까?" & vbCrLf & "아니오를 누르면 메인으로 이동합니다.", UI.Messages.Single())
        Assert.Equal(1, Running("sleep"))
        ' Yes boosts and closes the main window, and the completion box that follows is answered
        ' with OK.
        UI.Run(Sub() Assert.False(UI.StartMain().Visible), MsgBoxResult.Yes, MsgBoxResult.Ok)
        Assert.Equal("부스트가 완료되었습니다.", UI.Messages.Last())
        Assert.Equal(0, Running("sleep"))
    End Sub

    <Fact>
    Public Sub InstantKillBoostsSaysSoAndCloses()
        UI.Settings(UI.Quiet.Concat({"ask_before_kill=False", "show_result=False"}).ToArray())
        ' The test's own tools go on the exception list so the real program's boost leaves the
        ' test runner alive.
        File.WriteAllText(UI.ExceptionFile, TestTools)
        Detach("sleep 300")
        Dim kboost = StartKBoost("-instantkill")
        Assert.True(Gone("sleep"))
        ' The completion box is the window titled exactly KBoost. The main window's title starts
        ' with "KBoost - ".
        Dim box = WindowShows("^KBoost$")
        Assert.NotNull(box)
        PressEnter(box)
        Assert.True(Ends(kboost))
        Assert.Single(Directory.GetFiles(Path.Combine(UI.KBData, "logs")))
    End Sub

    <Fact>
    Public Sub ASecondKBoostSaysOneIsRunningAndEnds()
        UI.Settings(UI.Quiet)
        Dim first = StartKBoost()
        Try
            Assert.NotNull(WindowShows("^KBoost - "))
            Dim second = StartKBoost()
            Dim box = WindowShows("^KBoost$")
            Assert.NotNull(box)
            ' The second instance waits on its box until it is answered.
            Assert.False(second.HasExited)
            PressEnter(box)
            Assert.True(Ends(second))
            ' Only the second instance ends; the first keeps running until the Finally block kills
            ' it.
            Assert.False(first.HasExited)
        Finally
            first.Kill()
        End Try
    End Sub
End Class
