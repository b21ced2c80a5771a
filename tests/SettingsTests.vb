''' <summary>
''' Opens Form_Settings from the main window and checks that closing it writes settings.ini only
''' after a change, that saved options load back through loadOption, and that picking the current
''' window position saves it at once. A settings file that is deleted mid-run and never recreated
''' shows that an unchanged close writes nothing.
''' </summary>
Public Class SettingsTests
    ' Opens Form_Settings from the main window, as its button does.
    Private Function OpenSettings() As Global.KBoost.Form_Settings
        UI.Raise(UI.StartMain().Btn_Settings, "OnClick")
        Return Global.KBoost.My.Forms.Form_Settings
    End Function

    <Fact>
    Public Sub ClosingAfterAChangeSavesAllOptionsAndSaysSo()
        UI.Settings(UI.Quiet)
        UI.Run(
            Sub()
                Dim settings = OpenSettings()
                ' The keys that Quiet leaves out show their defaults.
                Assert.True(settings.CB_AskBeforeKill.Checked)
                Assert.Equal("시스템 기본", settings.CB_LocationOnStart.SelectedItem)
                ' Any change makes closing write every option. SaveLog is stored under the key
                ' show_log, and check_update keeps the False that Quiet gave it.
                settings.CB_SaveLog.Checked = False
                settings.CB_LocationOnStart.SelectedItem = "화면 정중앙"
                UI.Raise(settings.Btn_Close, "OnClick")
                Assert.True(settings.IsDisposed)
            End Sub)
        Assert.Equal("설정을 성공적으로 저장했습니다.", UI.Messages.Single())
        Dim ini = File.ReadAllText(UI.SettingsIni)
        Assert.Contains("show_log=False", ini)
        Assert.Contains("location_on_start=화면 정중앙", ini)
        Assert.Contains("check_update=False", ini)
        ' SaveLog is reset in memory so that only loadOption reading the file can make it False
        ' again.
        Global.KBoost.Database.SaveLog = True
        Global.KBoost.Module1.loadOption()
        Assert.False(Global.KBoost.Database.SaveLog)
        Assert.Equal("화면 정중앙", Global.KBoost.Database.LocationOnStart)
    End Sub

    <Fact>
    Public Sub ClosingUnchangedSavesNothingAndTheLinkOpensTheLogFolder()
        UI.Settings(UI.Quiet)
        UI.Run(
            Sub()
                Dim settings = OpenSettings()
                ' With settings.ini deleted, any write would recreate it, which the final
                ' assertion rules out.
                File.Delete(UI.SettingsIni)
                ' A key typed into the start location box, where it takes typing, leaves none of its places picked.
                Dim typed As Control = GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(settings.CB_LocationOnStart)
                ' If the platform's ComboBox has no such inner text box, the typing step is
                ' skipped.
                If typed IsNot Nothing Then UI.Raise(typed, "OnKeyPress", New KeyPressEventArgs("a"c))
                Assert.Equal(UI.Folder.TrimEnd("/"c) & "\KBData\logs", UI.Opened(Sub() UI.Raise(settings.Btn_OpenLogFolder, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(settings.Btn_OpenLogFolder.Links(0)))))
                UI.Raise(settings.Btn_Close, "OnClick")
                Assert.True(settings.IsDisposed)
            End Sub)
        Assert.Empty(UI.Messages)
        Assert.False(File.Exists(UI.SettingsIni))
    End Sub

    <Fact>
    Public Sub PickingTheCurrentPositionSavesItAtOnceAndTheNextStartOpensThere()
        UI.Settings(UI.Quiet)
        UI.Run(
            Sub()
                Dim settings = OpenSettings()
                ' The main window is moved so that picking the current position has a known point
                ' to store.
                Global.KBoost.My.Forms.Form_Main.Location = New Drawing.Point(123, 234)
                settings.CB_LocationOnStart.SelectedItem = "현재 부스트 창 위치"
                UI.Raise(settings.CB_LocationOnStart, "OnSelectionChangeCommitted")
                UI.Raise(settings.Btn_Close, "OnClick")
            End Sub)
        Assert.Equal("프로그램 시작 위치가" & vbCrLf & "현재 부스트 창 위치로 설정되었습니다.", UI.Messages.First())
        ' In a fresh run, the main window opens at the stored point.
        UI.Run(Sub() Assert.Equal(New Drawing.Point(123, 234), UI.StartMain().Location))
    End Sub
End Class
