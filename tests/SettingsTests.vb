Public Class SettingsTests
    <Fact>
    Sub SavedSettingsComeBackWithTheirValues()
        ' A new user: Mono keeps the test host's settings in a folder named after it; without it
        ' every setting holds its default.
        Dim tAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each tStore In IO.Directory.GetDirectories(tAppData).SelectMany(Function(d) IO.Directory.GetDirectories(d, "CBoxAutoRun.Tests_*"))
            IO.Directory.Delete(tStore, True)
        Next
        Dim tSettings As CBox_AutoRun.My.MySettings = CBox_AutoRun.My.Settings
        tSettings.Reload()
        tSettings.as_Filter = "*Berger*"
        tSettings.Save()
        tSettings.Reload()
        Assert.Equal("*Berger*", tSettings.as_Filter)
        Assert.Equal("*.dwg|*.dxf", tSettings.as_FileNameFilter)
    End Sub
End Class
