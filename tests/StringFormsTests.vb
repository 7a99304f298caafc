Imports System.IO
Imports System.Windows.Forms
Imports App

Public Class StringFormsTests
    <Fact>
    Public Sub SettingsRoundTripEachOnItsOwnValueName()
        RegistrySettings.LoadSettings()
        Dim saved = (RegistrySettings.BarLength, RegistrySettings.Kerf, RegistrySettings.MinimumRemnant, RegistrySettings.EndTrim,
                     RegistrySettings.LargestDimensionsFirst, RegistrySettings.LanguageCode, RegistrySettings.SkipAgreementAtStart, RegistrySettings.LibraryFolder)
        Try
            RegistrySettings.BarLength = 7010 : RegistrySettings.Kerf = 4 : RegistrySettings.MinimumRemnant = 301 : RegistrySettings.EndTrim = 12
            RegistrySettings.LargestDimensionsFirst = Not saved.Item5 : RegistrySettings.LanguageCode = App.Text.StringTable.aJ()
            RegistrySettings.SkipAgreementAtStart = Not saved.Item7 : RegistrySettings.LibraryFolder = "/tmp/library"
            RegistrySettings.SaveSettings()
            RegistrySettings.BarLength = 1 : RegistrySettings.Kerf = 1 : RegistrySettings.MinimumRemnant = 1 : RegistrySettings.EndTrim = 1
            RegistrySettings.LanguageCode = Nothing : RegistrySettings.LibraryFolder = Nothing
            RegistrySettings.LoadSettings()
            Assert.Equal((7010, 4, 301, 12), (RegistrySettings.BarLength, RegistrySettings.Kerf, RegistrySettings.MinimumRemnant, RegistrySettings.EndTrim))
            Assert.Equal(Not saved.Item5, RegistrySettings.LargestDimensionsFirst)
            Assert.Equal(App.Text.StringTable.aJ(), RegistrySettings.LanguageCode)
            Assert.Equal(Not saved.Item7, RegistrySettings.SkipAgreementAtStart)
            Assert.Equal("/tmp/library", RegistrySettings.LibraryFolder)
        Finally
            RegistrySettings.BarLength = saved.Item1 : RegistrySettings.Kerf = saved.Item2 : RegistrySettings.MinimumRemnant = saved.Item3
            RegistrySettings.EndTrim = saved.Item4 : RegistrySettings.LargestDimensionsFirst = saved.Item5 : RegistrySettings.LanguageCode = saved.Item6
            RegistrySettings.SkipAgreementAtStart = saved.Item7 : RegistrySettings.LibraryFolder = saved.Item8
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
            Assert.Equal(Environment.MachineName, conflict.MachineName)
            Assert.Equal(Environment.UserName, conflict.UserName)
            Assert.NotEqual(DateTime.MinValue, conflict.Created)
            Assert.Contains(Environment.MachineName, FileLock.GetCurrentOwner(listPath).Describe())
        End Using
        Assert.Null(FileLock.GetCurrentOwner(listPath))
    End Sub

    <Fact>
    Public Sub ACuttingListReadsBackAndAFileWithoutTheHeaderIsRefused()
        Using New MainWindowHost.SettingsSnapshot()
            Dim listPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
            Dim form = MainWindowHost.Create()
            form.TxtOrderNumber.Text = "A-17" : form.TxtName.Text = "Frame" : form.TxtColor.Text = "RAL 9016"
            MainWindowHost.Call(form, "AddRow", 2000, 3)
            MainWindowHost.Call(form, "AddRow", 700, 6)
            RegistrySettings.CurrentFilePath = listPath
            Assert.True(CBool(MainWindowHost.Call(form, "SaveFile", False)))

            Dim other = MainWindowHost.Create()
            Assert.True(CBool(MainWindowHost.Call(other, "LoadFile", listPath)))
            Assert.Equal({"A-17", "Frame", "RAL 9016"}, {other.TxtOrderNumber.Text, other.TxtName.Text, other.TxtColor.Text})
            Dim rows = other.GridInput.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
                Select(Function(r) $"{r.Cells(0).Value}x{r.Cells(1).Value}")
            Assert.Equal({"2000x3", "700x6"}, rows)

            File.WriteAllLines(listPath, {"A-18", "Frame", "RAL 9016", "1500", "2"})
            Dim result As Boolean = True
            Assert.Equal(1, MainWindowHost.Dismissing(Sub() result = CBool(MainWindowHost.Call(other, "LoadFile", listPath))))
            Assert.False(result)
            Assert.Equal("A-17", other.TxtOrderNumber.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NumberedResultColumnsAreRecognised()
        Using New MainWindowHost.SettingsSnapshot()
            Dim form = MainWindowHost.Create()
            Dim numbered = form.GridResult.Columns(App.Text.StringTable.GetCachedString287() & "2")
            Assert.True(form.IsOverflowColumn(numbered))
            Assert.False(form.IsOverflowColumn(form.GridResult.Columns(App.Text.StringTable.ResultColumn1Name())))
        End Using
    End Sub
End Class
