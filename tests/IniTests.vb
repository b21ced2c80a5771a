''' <summary>
''' Checks ReadIni and writeIni on settings.ini. A missing key, or a key asked for under another
''' section, gives the caller's default. A write replaces an existing key or adds a new section, and
''' Korean values read back unchanged.
''' </summary>
Public Class IniTests
    <Fact>
    Public Sub ReadIniGivesTheDefaultForAMissingKeyAndKoreanValuesReadBackWhole()
        UI.Settings("location_on_start=화면 정중앙")
        Assert.Equal("없음", Global.KBoost.Module1.ReadIni(UI.SettingsIni, "Settings", "last_boost_time", "없음"))
        Assert.Equal("없음", Global.KBoost.Module1.ReadIni(UI.SettingsIni, "Other", "location_on_start", "없음"))
        Global.KBoost.Module1.writeIni(UI.SettingsIni, "Settings", "location_on_start", "시스템 기본")
        Global.KBoost.Module1.writeIni(UI.SettingsIni, "New", "key", "값")
        Assert.Equal("시스템 기본", Global.KBoost.Module1.ReadIni(UI.SettingsIni, "Settings", "location_on_start", ""))
        Assert.Equal("값", Global.KBoost.Module1.ReadIni(UI.SettingsIni, "New", "key", ""))
    End Sub
End Class
