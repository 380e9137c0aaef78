''' <summary>
''' Sets values through typed properties and checks that the indexer reads them by property name,
''' then shows that Reload restores what Save stored and discards later unsaved changes.
''' SettingsHolder.Settings is shared, so these values persist.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub SettingsAreStoredUnderTheirOwnNamesAndSaved()
        Dim settings As AppSettings = SettingsHolder.Settings
        settings.Language = "Polski"
        settings.Title = "Odtwarzacz"
        Assert.Equal("Polski", settings("Language"))
        Assert.Equal("Odtwarzacz", settings("Title"))
        settings.IsEnabled = False
        settings.Separator = "|"
        settings.Save()
        settings.IsEnabled = True
        settings.Separator = "-"
        settings.Reload()
        Assert.False(settings.IsEnabled)
        Assert.Equal("|", settings.Separator)
    End Sub
End Class
