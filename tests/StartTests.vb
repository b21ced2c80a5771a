''' <summary>
''' A first start with no KBData and nothing to download creates the logs folder, an empty exception
''' file and a settings.ini holding every default. A later start reads an edited file back. With
''' location_on_start set to the screen centre, the main window is placed in the middle of the
''' primary working area. For example, a working width of 1920 and a form width of 400 give a Left
''' of 760.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartMakesTheDataFolderAndLaterStartsReadItBack()
        UI.Settings()
        UI.Serve()
        Dim first = StartKBoost()
        Assert.NotNull(WindowShows("^KBoost - "))
        ' Killing the first instance still leaves its files behind for checking.
        first.Kill()
        Assert.True(Directory.Exists(Path.Combine(UI.KBData, "logs")))
        Assert.Equal("", File.ReadAllText(UI.ExceptionFile))
        Dim ini = File.ReadAllText(UI.SettingsIni)
        For Each key In {"[Settings]", "ask_before_kill=True", "show_result=True", "show_log=True", "check_update=True", "kill_on_start=False", "terminate_service=False", "loadDesc=False", "location_on_start=시스템 기본", "CheckNotice=True"}
            Assert.Contains(key, ini)
        Next

        File.WriteAllText(UI.SettingsIni, ini.Replace("location_on_start=시스템 기본", "location_on_start=화면 정중앙").Replace("ask_before_kill=True", "ask_before_kill=False").Replace("check_update=True", "check_update=False"))
        UI.Run(
            Sub()
                Dim main = UI.StartMain()
                Dim area = Screen.PrimaryScreen.WorkingArea
                Assert.Equal(CInt((area.Width - main.Width) / 2), main.Left)
                Assert.Equal(CInt((area.Height - main.Height) / 2), main.Top)
                Assert.Equal("최근 부스트 : 없음", main.Label_Last_Boost.Text)
            End Sub)
        ' The edited ask_before_kill value has been loaded into the shared option.
        Assert.False(Global.KBoost.Database.AskBeforeKill)
    End Sub
End Class
