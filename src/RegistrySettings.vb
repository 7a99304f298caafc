Imports Microsoft.Win32

Module RegistrySettings
    Private Const MaxRecentItems As Integer = 8
    Private Const SettingsKeyPath As String = "Software\DRARILIX\pipe-tunes\nastavenia"
    Private Const LegacyKeyPath As String = "Software\VB and VBA Program Settings\Optimalizacia\nastavenia"

    Friend ChunkSize As Integer = 200
    Friend ExtraSlots As Integer = 0
    Friend MinimumGap As Integer = 6
    Friend TotalCapacity As Integer = 6000
    Friend ShowPreview As Boolean = True
    Friend ShowNotifications As Boolean = True
    Friend UseDarkTheme As Boolean = False
    Friend LanguageCode As String = Text.StringTable.aG()
    Friend DefaultTextValue As String = Text.StringTable.u()
    Friend StartMinimized As Boolean = False
    Friend PendingUpdate As String = Text.StringTable.u()
    Friend PendingPath As String = Text.StringTable.u()
    Friend LastSavedPath As String = Text.StringTable.u()
    Friend RecentItems As New List(Of String)()
    Private ReadOnly ValidLanguageCodes As String() = {Text.StringTable.aG(), Text.StringTable.ag2(), Text.StringTable.aH(), Text.StringTable.ah2(), Text.StringTable.aI(), Text.StringTable.ai2(),
        Text.StringTable.aJ(), Text.StringTable.aj2()}

    Friend Sub LoadSettings()
        ' Opened writable, so the pending-update value below can be deleted.
        Using Optimalizacia As RegistryKey = Registry.CurrentUser.OpenSubKey(Text.StringTable.aC(), True)
            If Optimalizacia Is Nothing Then
                LoadLegacySettings()
                Return
            End If

            ChunkSize = ReadInt(Optimalizacia, Text.StringTable.aK(), ChunkSize)
            ExtraSlots = ReadInt(Optimalizacia, Text.StringTable.ak2(), ExtraSlots)
            MinimumGap = ReadInt(Optimalizacia, Text.StringTable.aL(), MinimumGap)
            TotalCapacity = ReadInt(Optimalizacia, Text.StringTable.al2(), TotalCapacity)
            ShowPreview = ReadInt(Optimalizacia, Text.StringTable.aM(), If(ShowPreview, 1, 0)) <> 0
            ShowNotifications = ReadInt(Optimalizacia, Text.StringTable.am2(), If(ShowNotifications, 1, 0)) <> 0
            ' A missing value turns the dark theme off, rather than keeping the current field as
            ' the other flags do.
            UseDarkTheme = ReadInt(Optimalizacia, Text.StringTable.aN(), 0) <> 0
            ' The code is trimmed and lowercased before the check. An unknown code falls back to
            ' the first entry of ValidLanguageCodes.
            LanguageCode = Convert.ToString(Optimalizacia.GetValue(Text.StringTable.an2(), LanguageCode)).Trim().ToLowerInvariant()
            If Not ValidLanguageCodes.Contains(LanguageCode) Then
                LanguageCode = Text.StringTable.aG()
            End If
            ' Only exactly 1 counts as on here, while the other flags treat any nonzero value as
            ' on.
            StartMinimized = Convert.ToInt32(Optimalizacia.GetValue(Text.StringTable.aO(), 0)) = 1
            LastSavedPath = Convert.ToString(Optimalizacia.GetValue(Text.StringTable.ao2(), Text.StringTable.u())).Trim()
            RecentItems.Clear()
            ' A value stored as anything but a string array gives Nothing, and the list then stays
            ' empty.
            Dim storedItems As String() = TryCast(Optimalizacia.GetValue(Text.StringTable.aP()), String())
            If storedItems IsNot Nothing Then
                For Each storedItem As String In storedItems
                    ' Blank entries are skipped and at most MaxRecentItems are kept. Stored
                    ' duplicates are not merged.
                    If Not String.IsNullOrWhiteSpace(storedItem) AndAlso RecentItems.Count < MaxRecentItems Then
                        RecentItems.Add(storedItem)
                    End If
                Next
            End If

            ' Order matters: TotalCapacity is clamped first because the checks on MinimumGap,
            ' ChunkSize and ExtraSlots compare against it. For example, a stored TotalCapacity of
            ' 0 becomes 6000, and a MinimumGap of 6 then passes.
            If TotalCapacity <= 0 OrElse TotalCapacity > 100000 Then TotalCapacity = 6000
            If MinimumGap < 0 OrElse MinimumGap > 100 OrElse MinimumGap >= TotalCapacity Then MinimumGap = 6
            If ChunkSize < 0 OrElse ChunkSize >= TotalCapacity Then ChunkSize = 200
            ' The sum with MinimumGap is only checked when ExtraSlots is above 0, because
            ' GetReservedSize reserves nothing at 0. After this step GetAvailableSize stays
            ' positive.
            If ExtraSlots < 0 OrElse ExtraSlots > 1000 OrElse (ExtraSlots > 0 AndAlso ExtraSlots + MinimumGap >= TotalCapacity) Then ExtraSlots = 0

            ' The pending update is dropped on every load. DeleteValue with False ignores a
            ' missing value, and any other failure is swallowed so loading still completes.
            PendingUpdate = Text.StringTable.u()
            Try
                Optimalizacia.DeleteValue(Text.StringTable.ap2(), False)
            Catch
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' This runs only when the current key is absent. It reads a subset of values and never writes
    ''' back. Any exception leaves the fields as they were before the failing read.
    ''' </summary>
    Private Sub LoadLegacySettings()
        Try
            Using Optimalizacia As RegistryKey = Registry.CurrentUser.OpenSubKey(Text.StringTable.aQ2())
                If Optimalizacia Is Nothing Then Return

                TotalCapacity = ReadInt(Optimalizacia, Text.StringTable.al2(), TotalCapacity)
                MinimumGap = ReadInt(Optimalizacia, Text.StringTable.aL(), MinimumGap)
                ChunkSize = ReadInt(Optimalizacia, Text.StringTable.aK(), ChunkSize)
                ShowPreview = ReadInt(Optimalizacia, Text.StringTable.aM(), If(ShowPreview, 1, 0)) <> 0
                ShowNotifications = ReadInt(Optimalizacia, Text.StringTable.am2(), If(ShowNotifications, 1, 0)) <> 0

                Dim var As String = Convert.ToString(Optimalizacia.GetValue(Text.StringTable.an2(), LanguageCode)).Trim().ToLowerInvariant()
                ' An invalid legacy code keeps the current LanguageCode instead of resetting it.
                If ValidLanguageCodes.Contains(var) Then LanguageCode = var
            End Using

            If TotalCapacity <= 0 OrElse TotalCapacity > 100000 Then TotalCapacity = 6000
            If MinimumGap < 0 OrElse MinimumGap > 100 OrElse MinimumGap >= TotalCapacity Then MinimumGap = 6
            If ChunkSize < 0 OrElse ChunkSize >= TotalCapacity Then ChunkSize = 200
        Catch
        End Try
    End Sub

    Friend Sub SaveSettings()
        Using Optimalizacia As RegistryKey = Registry.CurrentUser.CreateSubKey(Text.StringTable.aC())
            Optimalizacia.SetValue(Text.StringTable.aK(), ChunkSize)
            Optimalizacia.SetValue(Text.StringTable.ak2(), ExtraSlots)
            Optimalizacia.SetValue(Text.StringTable.aL(), MinimumGap)
            Optimalizacia.SetValue(Text.StringTable.al2(), TotalCapacity)
            Optimalizacia.SetValue(Text.StringTable.aM(), If(ShowPreview, 1, 0))
            Optimalizacia.SetValue(Text.StringTable.am2(), If(ShowNotifications, 1, 0))
            Optimalizacia.SetValue(Text.StringTable.aN(), If(UseDarkTheme, 1, 0))
            Optimalizacia.SetValue(Text.StringTable.an2(), LanguageCode)
            Optimalizacia.SetValue(Text.StringTable.aO(), If(StartMinimized, 1, 0))
            ' SetValue does not accept Nothing, so an empty path is stored instead.
            Optimalizacia.SetValue(Text.StringTable.ao2(), If(LastSavedPath, Text.StringTable.u()))
            Optimalizacia.SetValue(Text.StringTable.aP(), RecentItems.ToArray(), RegistryValueKind.MultiString)
            Optimalizacia.DeleteValue(Text.StringTable.ap2(), False)
        End Using
    End Sub

    ''' <summary>
    ''' Example: ExtraSlots 10 and MinimumGap 6 reserve 16, which leaves 5984 of 6000 available.
    ''' With ExtraSlots 0 the gap is not reserved.
    ''' </summary>
    Friend Function GetReservedSize() As Integer
        If ExtraSlots <= 0 Then Return 0
        Return ExtraSlots + MinimumGap
    End Function

    Friend Function GetAvailableSize() As Integer
        Return TotalCapacity - GetReservedSize()
    End Function

    ''' <summary>
    ''' Adding an item moves it to the front, removing case-insensitive duplicates, and keeps the
    ''' newest 8. Blank input returns without saving.
    ''' </summary>
    Friend Sub AddRecentItem(n As String)
        Dim BulkCteni = n

        If String.IsNullOrWhiteSpace(BulkCteni) Then Return

        RecentItems.RemoveAll(Function(var) String.Equals(var, BulkCteni, StringComparison.OrdinalIgnoreCase))
        RecentItems.Insert(0, BulkCteni)

        If RecentItems.Count > MaxRecentItems Then RecentItems.RemoveRange(MaxRecentItems, RecentItems.Count - MaxRecentItems)
        SaveSettings()
    End Sub

    Friend Sub RemoveRecentItem(n As String)
        Dim BulkCteni = n

        ' The settings are saved even when nothing matched.
        RecentItems.RemoveAll(Function(var) String.Equals(var, BulkCteni, StringComparison.OrdinalIgnoreCase))
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Both DWORD and numeric string values parse through ToString. A missing or unparsable value
    ''' returns Cisla.
    ''' </summary>
    Private Function ReadInt(Optimalizacia As RegistryKey, var As String, Cisla As Integer) As Integer
        Dim Smycka As Object = Optimalizacia.GetValue(var)

        If Smycka Is Nothing Then Return Cisla
        Dim parsed As Integer
        If Integer.TryParse(Smycka.ToString(), parsed) Then Return parsed
        Return Cisla
    End Function
End Module
