' Holds the cutting parameters, display choices and a recent-files list as module-wide fields,
' reads them from the current user's registry and writes them back. LoadSettings reads the current
' key and falls back to LoadLegacySettings when that key is absent. Both loaders reset
' out-of-range numbers against BarLength so later size calculations get usable values.
' SaveSettings writes every field back, and the two recent-item methods save right after changing
' the list. GetReservedSize and GetAvailableSize derive the usable bar length from EndTrim, Kerf
' and BarLength.
Imports Microsoft.Win32

Module RegistrySettings
    ''' <summary>
    ''' The cap is applied both when the list is loaded and in AddRecentItem.
    ''' </summary>
    Private Const MaxRecentItems As Integer = 8
    Private Const SettingsKeyPath As String = "Software\DRARILIX\pipe-tunes\nastavenia"
    Private Const LegacyKeyPath As String = "Software\VB and VBA Program Settings\Optimalizacia\nastavenia"

    ''' <summary>
    ''' These initial values apply when nothing is stored, and the clamps in both loaders reset to
    ''' the same numbers.
    ''' </summary>
    Friend MinimumRemnant As Integer = 200
    Friend EndTrim As Integer = 0
    Friend Kerf As Integer = 6
    Friend BarLength As Integer = 6000
    Friend LargestDimensionsFirst As Boolean = True
    Friend SortByWaste As Boolean = True
    Friend ShowStartedMetres As Boolean = False
    Friend LanguageCode As String = Text.StringTable.aG()
    Friend CurrentFilePath As String = Text.StringTable.u()
    Friend SkipAgreementAtStart As Boolean = False
    Friend ChosenListPath As String = Text.StringTable.u()
    Friend PendingPath As String = Text.StringTable.u()
    Friend LibraryFolder As String = Text.StringTable.u()
    Friend RecentItems As New List(Of String)()
    ''' <summary>
    ''' A stored code is trimmed and lower-cased before it is checked against this list.
    ''' </summary>
    Private ReadOnly ValidLanguageCodes As String() = {Text.StringTable.aG(), Text.StringTable.ag2(), Text.StringTable.aH(), Text.StringTable.ah2(), Text.StringTable.aI(), Text.StringTable.ai2(),
        Text.StringTable.aJ(), Text.StringTable.aj2()}

    Friend Sub LoadSettings()
        ' Opened writable, so the chosen list's stored value below can be deleted.
        Using settingsKey As RegistryKey = Registry.CurrentUser.OpenSubKey(Text.StringTable.aC(), True)
            If settingsKey Is Nothing Then
                LoadLegacySettings()
                Return
            End If

            ' Passing the current field as the default means a missing value keeps the built-in
            ' number.
            MinimumRemnant = ReadInt(settingsKey, Text.StringTable.aK(), MinimumRemnant)
            EndTrim = ReadInt(settingsKey, Text.StringTable.ak2(), EndTrim)
            Kerf = ReadInt(settingsKey, Text.StringTable.aL(), Kerf)
            BarLength = ReadInt(settingsKey, Text.StringTable.al2(), BarLength)
            LargestDimensionsFirst = ReadInt(settingsKey, Text.StringTable.aM(), If(LargestDimensionsFirst, 1, 0)) <> 0
            SortByWaste = ReadInt(settingsKey, Text.StringTable.am2(), If(SortByWaste, 1, 0)) <> 0
            ' A missing value turns the started metres off, rather than keeping the current field as
            ' the other flags do.
            ShowStartedMetres = ReadInt(settingsKey, Text.StringTable.aN(), 0) <> 0
            ' The stored code falls back to the current one, and any code not in the list becomes
            ' the first entry of the list.
            LanguageCode = Convert.ToString(settingsKey.GetValue(Text.StringTable.an2(), LanguageCode)).Trim().ToLowerInvariant()
            If Not ValidLanguageCodes.Contains(LanguageCode) Then
                LanguageCode = Text.StringTable.aG()
            End If
            ' Only a stored value of exactly 1 turns this on, so 2 counts as off.
            SkipAgreementAtStart = Convert.ToInt32(settingsKey.GetValue(Text.StringTable.aO(), 0)) = 1
            LibraryFolder = Convert.ToString(settingsKey.GetValue(Text.StringTable.ao2(), Text.StringTable.u())).Trim()
            RecentItems.Clear()
            ' TryCast accepts only a string array, so a value of any other kind leaves the list
            ' empty. Blank entries are skipped, and the first eight others are kept in their
            ' stored order.
            Dim storedItems As String() = TryCast(settingsKey.GetValue(Text.StringTable.aP()), String())
            If storedItems IsNot Nothing Then
                For Each storedItem As String In storedItems
                    If Not String.IsNullOrWhiteSpace(storedItem) AndAlso RecentItems.Count < MaxRecentItems Then
                        RecentItems.Add(storedItem)
                    End If
                Next
            End If

            ' Order matters: BarLength is clamped first because the checks on Kerf,
            ' MinimumRemnant and EndTrim compare against it. For example, a stored BarLength of
            ' 0 becomes 6000, and a Kerf of 6 then passes.
            If BarLength <= 0 OrElse BarLength > 100000 Then BarLength = 6000
            If Kerf < 0 OrElse Kerf > 100 OrElse Kerf >= BarLength Then Kerf = 6
            If MinimumRemnant < 0 OrElse MinimumRemnant >= BarLength Then MinimumRemnant = 200
            ' The sum with Kerf is only checked when EndTrim is above 0, because
            ' GetReservedSize reserves nothing at 0. After this step GetAvailableSize stays
            ' positive.
            If EndTrim < 0 OrElse EndTrim > 1000 OrElse (EndTrim > 0 AndAlso EndTrim + Kerf >= BarLength) Then EndTrim = 0

            ' The chosen list is dropped on every load. DeleteValue with False ignores a
            ' missing value, and any other failure is swallowed so loading still completes.
            ChosenListPath = Text.StringTable.u()
            Try
                settingsKey.DeleteValue(Text.StringTable.ap2(), False)
            Catch
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' This reads only bar length, kerf, minimum remnant, the two sort flags and the language, so
    ''' EndTrim and the other fields keep their current values. Everything runs inside a Try, so a
    ''' failure leaves any fields read so far in place. Unlike LoadSettings, an unknown language
    ''' here keeps the current code instead of resetting it. The same clamps follow, without the
    ''' EndTrim rule.
    ''' </summary>
    Private Sub LoadLegacySettings()
        Try
            Using settingsKey As RegistryKey = Registry.CurrentUser.OpenSubKey(Text.StringTable.aQ2())
                If settingsKey Is Nothing Then Return

                BarLength = ReadInt(settingsKey, Text.StringTable.al2(), BarLength)
                Kerf = ReadInt(settingsKey, Text.StringTable.aL(), Kerf)
                MinimumRemnant = ReadInt(settingsKey, Text.StringTable.aK(), MinimumRemnant)
                LargestDimensionsFirst = ReadInt(settingsKey, Text.StringTable.aM(), If(LargestDimensionsFirst, 1, 0)) <> 0
                SortByWaste = ReadInt(settingsKey, Text.StringTable.am2(), If(SortByWaste, 1, 0)) <> 0

                Dim legacyCode As String = Convert.ToString(settingsKey.GetValue(Text.StringTable.an2(), LanguageCode)).Trim().ToLowerInvariant()
                If ValidLanguageCodes.Contains(legacyCode) Then LanguageCode = legacyCode
            End Using

            If BarLength <= 0 OrElse BarLength > 100000 Then BarLength = 6000
            If Kerf < 0 OrElse Kerf > 100 OrElse Kerf >= BarLength Then Kerf = 6
            If MinimumRemnant < 0 OrElse MinimumRemnant >= BarLength Then MinimumRemnant = 200
        Catch
        End Try
    End Sub

    Friend Sub SaveSettings()
        ' CreateSubKey opens or creates the key for writing, so after a legacy load the first save
        ' creates the current key, and later loads read that key instead.
        Using settingsKey As RegistryKey = Registry.CurrentUser.CreateSubKey(Text.StringTable.aC())
            settingsKey.SetValue(Text.StringTable.aK(), MinimumRemnant)
            settingsKey.SetValue(Text.StringTable.ak2(), EndTrim)
            settingsKey.SetValue(Text.StringTable.aL(), Kerf)
            settingsKey.SetValue(Text.StringTable.al2(), BarLength)
            ' Flags are stored as 1 or 0, which ReadInt and the comparison with 0 in LoadSettings
            ' turn back into Booleans.
            settingsKey.SetValue(Text.StringTable.aM(), If(LargestDimensionsFirst, 1, 0))
            settingsKey.SetValue(Text.StringTable.am2(), If(SortByWaste, 1, 0))
            settingsKey.SetValue(Text.StringTable.aN(), If(ShowStartedMetres, 1, 0))
            settingsKey.SetValue(Text.StringTable.an2(), LanguageCode)
            settingsKey.SetValue(Text.StringTable.aO(), If(SkipAgreementAtStart, 1, 0))
            ' A Nothing folder is replaced with a string, since SetValue does not accept a null
            ' value.
            settingsKey.SetValue(Text.StringTable.ao2(), If(LibraryFolder, Text.StringTable.u()))
            ' The list is written as a multi-string value, the kind the string-array TryCast in
            ' LoadSettings expects.
            settingsKey.SetValue(Text.StringTable.aP(), RecentItems.ToArray(), RegistryValueKind.MultiString)
            ' The chosen-list value is removed on every save, as it is on every load.
            settingsKey.DeleteValue(Text.StringTable.ap2(), False)
        End Using
    End Sub

    ''' <summary>
    ''' Example: EndTrim 10 and Kerf 6 reserve 16, which leaves 5984 of 6000 available.
    ''' With EndTrim 0 the kerf is not reserved.
    ''' </summary>
    Friend Function GetReservedSize() As Integer
        If EndTrim <= 0 Then Return 0
        Return EndTrim + Kerf
    End Function

    Friend Function GetAvailableSize() As Integer
        Return BarLength - GetReservedSize()
    End Function

    Friend Sub AddRecentItem(filePath As String)
        If String.IsNullOrWhiteSpace(filePath) Then Return

        ' Matching entries are removed without regard to case before the insert, so opening a file
        ' again moves it to the front; for example, [A, B, C] with b added becomes [b, A, C].
        RecentItems.RemoveAll(Function(item) String.Equals(item, filePath, StringComparison.OrdinalIgnoreCase))
        RecentItems.Insert(0, filePath)

        ' Trimming from index eight drops the oldest entries at the end of the list.
        If RecentItems.Count > MaxRecentItems Then RecentItems.RemoveRange(MaxRecentItems, RecentItems.Count - MaxRecentItems)
        SaveSettings()
    End Sub

    Friend Sub RemoveRecentItem(filePath As String)
        ' The settings are saved even when no entry matched.
        RecentItems.RemoveAll(Function(item) String.Equals(item, filePath, StringComparison.OrdinalIgnoreCase))
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Both DWORD and numeric string values parse through ToString. A missing or unparsable value
    ''' returns defaultValue.
    ''' </summary>
    Private Function ReadInt(settingsKey As RegistryKey, valueName As String, defaultValue As Integer) As Integer
        Dim value As Object = settingsKey.GetValue(valueName)

        If value Is Nothing Then Return defaultValue
        Dim parsed As Integer
        ' TryParse takes whole numbers only, so a stored "12.5" returns defaultValue.
        If Integer.TryParse(value.ToString(), parsed) Then Return parsed
        Return defaultValue
    End Function
End Module
