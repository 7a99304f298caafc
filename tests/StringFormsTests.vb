Imports System.IO
Imports App

Public Class StringFormsTests
    <Fact>
    Public Sub SettingsRoundTripEachOnItsOwnValueName()
        RegistrySettings.LoadSettings()
        Dim saved = (RegistrySettings.TotalCapacity, RegistrySettings.MinimumGap, RegistrySettings.ChunkSize, RegistrySettings.ExtraSlots,
                     RegistrySettings.ShowPreview, RegistrySettings.LanguageCode, RegistrySettings.StartMinimized, RegistrySettings.LastSavedPath)
        Try
            RegistrySettings.TotalCapacity = 7010 : RegistrySettings.MinimumGap = 4 : RegistrySettings.ChunkSize = 301 : RegistrySettings.ExtraSlots = 12
            RegistrySettings.ShowPreview = Not saved.Item5 : RegistrySettings.LanguageCode = App.Text.StringTable.aJ()
            RegistrySettings.StartMinimized = Not saved.Item7 : RegistrySettings.LastSavedPath = "/tmp/library"
            RegistrySettings.SaveSettings()
            RegistrySettings.TotalCapacity = 1 : RegistrySettings.MinimumGap = 1 : RegistrySettings.ChunkSize = 1 : RegistrySettings.ExtraSlots = 1
            RegistrySettings.LanguageCode = Nothing : RegistrySettings.LastSavedPath = Nothing
            RegistrySettings.LoadSettings()
            Assert.Equal((7010, 4, 301, 12), (RegistrySettings.TotalCapacity, RegistrySettings.MinimumGap, RegistrySettings.ChunkSize, RegistrySettings.ExtraSlots))
            Assert.Equal(Not saved.Item5, RegistrySettings.ShowPreview)
            Assert.Equal(App.Text.StringTable.aJ(), RegistrySettings.LanguageCode)
            Assert.Equal(Not saved.Item7, RegistrySettings.StartMinimized)
            Assert.Equal("/tmp/library", RegistrySettings.LastSavedPath)
        Finally
            RegistrySettings.TotalCapacity = saved.Item1 : RegistrySettings.MinimumGap = saved.Item2 : RegistrySettings.ChunkSize = saved.Item3
            RegistrySettings.ExtraSlots = saved.Item4 : RegistrySettings.ShowPreview = saved.Item5 : RegistrySettings.LanguageCode = saved.Item6
            RegistrySettings.StartMinimized = saved.Item7 : RegistrySettings.LastSavedPath = saved.Item8
            RegistrySettings.SaveSettings()
        End Try
    End Sub

    <Fact>
    Public Sub ALockWrittenByOneFileLockIsSeenAndDescribedByAnother()
        Dim listPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        Dim conflict As HistoryEntry = Nothing
        Using held = FileLock.Acquire(listPath, conflict)
            Assert.NotNull(held)
            Dim second = FileLock.Acquire(listPath, conflict)
            Assert.Null(second)
            Assert.Equal(Environment.MachineName, conflict.Title)
            Assert.Equal(Environment.UserName, conflict.Author)
            Assert.NotEqual(DateTime.MinValue, conflict.Created)
            Assert.Contains(Environment.MachineName, FileLock.GetCurrentOwner(listPath).Describe())
        End Using
        Assert.Null(FileLock.GetCurrentOwner(listPath))
    End Sub
End Class
