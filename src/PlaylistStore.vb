' Reads and writes list files as XML in a folder chosen from a registry override or a default
' under local application data. LoadAll scans the folder and records files that fail to parse, and
' TakeNewInvalidFiles hands out each such path once for reporting. Changes go through
' UpdatePlaylist, which requires a FileLock held for that path, reads the file fresh, applies the
' caller's change, saves it with SavePlaylist and renews the lock. SavePlaylist writes a temporary
' file first and swaps it in, so a failed XML write leaves the previous file in place.
Imports System.IO
Imports App.Text

Friend Module PlaylistStore

  ''' <summary>
  ''' Paths that failed to load in the latest LoadAll; it is also the object every access to both
  ''' collections synchronises on.
  ''' </summary>
  Private ReadOnly _invalidFiles As New List(Of String)
  ''' <summary>
  ''' Paths already handed out by TakeNewInvalidFiles, compared case-insensitively and never
  ''' cleared, so a file that stays broken across reloads is reported only once for the module's
  ''' lifetime.
  ''' </summary>
  Private ReadOnly _reportedInvalidFiles As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

  Friend ReadOnly Property DefaultFolder As String
    Get
      Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                             StringTable.AppFolderName(),
                             StringTable.LibraryFolderName(),
                             StringTable.CachedText2959())
    End Get
  End Property

  ''' <summary>
  ''' A non-blank registry override wins; otherwise the default folder is used, which may not exist
  ''' yet.
  ''' </summary>
  Friend ReadOnly Property Folder As String
    Get
      If Not String.IsNullOrWhiteSpace(RegistrySettings.LibraryFolder) Then
        Return RegistrySettings.LibraryFolder
      End If

      Return PlaylistStore.DefaultFolder
    End Get
  End Property

  Friend ReadOnly Property HasFolderOverride As Boolean
    Get
      Return Not String.IsNullOrWhiteSpace(RegistrySettings.LibraryFolder)
    End Get
  End Property

  ''' <summary>
  ''' The default folder counts as available even when absent, since SavePlaylist creates it; only
  ''' an override folder must already exist.
  ''' </summary>
  Friend Function IsFolderAvailable() As Boolean
    If Not PlaylistStore.HasFolderOverride Then
      Return True
    End If

    Try
      Return IO.Directory.Exists(PlaylistStore.Folder)
    Catch
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Paths stay in _invalidFiles after being returned, so later calls skip them through the
  ''' reported set.
  ''' </summary>
  Friend Function TakeNewInvalidFiles() As List(Of String)
    Dim newFiles As New List(Of String)
    SyncLock PlaylistStore._invalidFiles
      For Each invalidFile In PlaylistStore._invalidFiles
        If PlaylistStore._reportedInvalidFiles.Add(invalidFile) Then
          newFiles.Add(invalidFile)
        End If
      Next
    End SyncLock
    Return newFiles
  End Function

  ''' <summary>
  ''' Clears the previous failures first, so they reflect only this scan. A missing or unreadable
  ''' folder yields an empty list; each file that throws while loading is skipped and recorded, and
  ''' the result is sorted by DisplayName.
  ''' </summary>
  Friend Function LoadAll() As List(Of Playlist)
    Dim stocks = New List(Of Playlist)
    SyncLock PlaylistStore._invalidFiles
      PlaylistStore._invalidFiles.Clear()
    End SyncLock

    Dim xmlFiles As String()
    Try
      If Not IO.Directory.Exists(PlaylistStore.Folder) Then
        Return stocks
      End If
      xmlFiles = IO.Directory.GetFiles(PlaylistStore.Folder, StringTable.GetCachedString4307())
    Catch
      Return stocks
    End Try

    For Each xmlFile In xmlFiles
      Try
        stocks.Add(PlaylistStore.LoadListFile(xmlFile))
      Catch
        SyncLock PlaylistStore._invalidFiles
          PlaylistStore._invalidFiles.Add(xmlFile)
        End SyncLock
      End Try
    Next

    Return stocks.OrderBy(Function(stock) stock.DisplayName).ToList()
  End Function

  ''' <summary>
  ''' Throws on unreadable XML. Missing title, subtitle or notes elements read as Nothing.
  ''' </summary>
  Private Function LoadListFile(path As String) As Playlist
    Dim xml = XElement.Load(path)

    Dim stock As New Playlist With {
      .FilePath = path,
      .Title = CType(xml.Element(StringTable.GetCachedString4314()), String),
      .Subtitle = CType(xml.Element(StringTable.ArtistElement()), String),
      .Notes = CType(xml.Element(StringTable.CachedText2991()), String)
    }

    Dim itemsElement = xml.Element(StringTable.GetCachedString4315())
    If itemsElement IsNot Nothing Then
      For Each itemElement In itemsElement.Elements(StringTable.GetCachedString4316())
        Dim length As Integer
        ' Entries without a positive length are dropped.
        If Integer.TryParse(CType(itemElement.Element(StringTable.GetCachedString4302()), String), length) AndAlso length > 0 Then
          Dim quantity As Integer = 1
          ' A failed parse leaves quantity at 0, so a missing or invalid quantity becomes 1, as does
          ' any value below 1: "abc" and "-3" both load as 1.
          Integer.TryParse(CType(itemElement.Element(StringTable.CachedText2999()), String), quantity)
          If quantity < 1 Then
            quantity = 1
          End If

          stock.Items.Add(New StockItem With {
                             .Length = length,
                             .Quantity = quantity,
                             .Label = If(CType(itemElement.Element(StringTable.CachedText2991()), String), StringTable.DefaultText())
                           })
        End If
      Next
    End If

    Return stock
  End Function

  ''' <summary>
  ''' Returns Nothing for a blank or missing path and for any read or parse failure, whereas
  ''' LoadListFile throws.
  ''' </summary>
  Friend Function TryReadPlaylist(path As String) As Playlist
    Try
      If String.IsNullOrWhiteSpace(path) OrElse Not IO.File.Exists(path) Then
        Return Nothing
      End If

      Return PlaylistStore.LoadListFile(path)
    Catch
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Throws AppException unless the lock is for this same path, compared case-insensitively, and
  ''' its token still matches the marker, so a released or reclaimed lock cannot write. A missing or
  ''' unreadable file throws FileNotFoundException.
  ''' </summary>
  Friend Function UpdatePlaylist(path As String,
                                 listLock As FileLock,
                                 change As Func(Of Playlist, Boolean)) As Playlist
    If listLock Is Nothing OrElse
       Not String.Equals(listLock.ListPath, path, StringComparison.OrdinalIgnoreCase) OrElse
       Not listLock.IsOwnedByUs() Then
      Throw New AppException()
    End If

    Dim stock As Playlist = PlaylistStore.TryReadPlaylist(path)
    If stock Is Nothing Then
      Throw New IO.FileNotFoundException(Translation.Translate(StringTable.GetCachedString717()), path)
    End If

    ' change returns True to ask for a save, while False leaves the file untouched.
    If change.Invoke(stock) Then
      PlaylistStore.SavePlaylist(stock)
      ' Saving writes the list, not the marker, so Renew refreshes the marker's write time to keep
      ' the holder from being judged stale.
      listLock.Renew()
    End If

    Return stock
  End Function

  ''' <summary>
  ''' A playlist without a path gets a name built from title and subtitle. Candidates are claimed by
  ''' creating an empty file with CreateNew, so two savers cannot take the same name. The first
  ''' candidate has no number, later ones add a separator and 2, 3 and so on; index 999 is the last
  ''' tried before the IOException.
  ''' </summary>
  Friend Sub SavePlaylist(stock As Playlist)
    IO.Directory.CreateDirectory(PlaylistStore.Folder)

    If String.IsNullOrWhiteSpace(stock.FilePath) Then
      Dim baseName As String = PlaylistStore.SanitizeFileName(stock.Title & StringTable.GetCachedString4231() & stock.Subtitle)
      Dim fileIndex As Integer = 1

      Do
        Dim candidatePath As String = IO.Path.Combine(PlaylistStore.Folder,
                                                       baseName & If(fileIndex = 1,
                                                                     StringTable.DefaultText(),
                                                                     StringTable.GetCachedString4231() & fileIndex.ToString()) & StringTable.GetCachedString4317())
        fileIndex += 1

        If fileIndex > 1000 Then
          Throw New IO.IOException(Translation.Translate(StringTable.GetCachedString737()) & StringTable.MessageSeparator() & PlaylistStore.Folder)
        End If

        If Not IO.File.Exists(candidatePath) Then
          Try
            Using candidateStream As New FileStream(candidatePath, FileMode.CreateNew, FileAccess.Write, FileShare.None)
            End Using
            stock.FilePath = candidatePath
          Catch ex As IO.IOException When IO.File.Exists(candidatePath)
            ' Another saver created this name between the existence check and CreateNew, so the
            ' next index is tried.
            Continue Do
          End Try
          Exit Do
        End If
      Loop
    End If

    Dim xml = New XElement(StringTable.CachedText2954(),
                           New XElement(StringTable.GetCachedString4314(), stock.Title),
                           New XElement(StringTable.ArtistElement(), stock.Subtitle),
                           New XElement(StringTable.CachedText2991(), stock.Notes),
                           New XElement(StringTable.GetCachedString4315(),
                                        From item In stock.Items
                                        Select New XElement(StringTable.GetCachedString4316(),
                                                            New XElement(StringTable.GetCachedString4302(), item.Length),
                                                            New XElement(StringTable.CachedText2999(), item.Quantity),
                                                            New XElement(StringTable.CachedText2991(), item.Label))))

    ' The temporary file sits in the list's own folder, so Replace or Move swaps it within one
    ' volume.
    Dim tempPath As String = IO.Path.Combine(IO.Path.GetDirectoryName(stock.FilePath),
                                             StringTable.GetCachedString4318() & IO.Path.GetFileName(stock.FilePath) & StringTable.GetCachedString4306())

    xml.Save(tempPath)

    Try
      If IO.File.Exists(stock.FilePath) Then
        Try
          IO.File.Replace(tempPath, stock.FilePath, Nothing)
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse
                                   TypeOf ex Is PlatformNotSupportedException OrElse
                                   TypeOf ex Is UnauthorizedAccessException
          ' On filesystems or network shares where File.Replace is unavailable,
          ' fall back to Move with overwrite.
          My.Computer.FileSystem.MoveFile(tempPath, stock.FilePath, True)
        End Try
      Else
        IO.File.Move(tempPath, stock.FilePath)
      End If
    Finally
      ' On the success path above the temp file has already been moved/replaced away.
      ' A cleanup failure here must not mask the original failure or fail an
      ' otherwise successful save.
      Try
        If IO.File.Exists(tempPath) Then
          IO.File.Delete(tempPath)
        End If
      Catch
      End Try
    End Try
  End Sub

  ''' <summary>
  ''' Does nothing for an unsaved playlist or for a file that is already gone.
  ''' </summary>
  Friend Sub DeletePlaylist(stock As Playlist)
    If Not String.IsNullOrWhiteSpace(stock.FilePath) AndAlso IO.File.Exists(stock.FilePath) Then
      IO.File.Delete(stock.FilePath)
    End If
  End Sub

  ''' <summary>
  ''' Replaces each invalid file-name character with an underscore, then trims spaces and dots, so
  ''' "a/b" becomes "a_b"; an empty result falls back to a StringTable default name.
  ''' </summary>
  Private Function SanitizeFileName(name As String) As String
    Dim result As String = name
    For Each invalidChar As Char In IO.Path.GetInvalidFileNameChars()
      result = result.Replace(invalidChar, "_"c)
    Next
    result = result.Trim().Trim("."c)
    If result.Length = 0 Then
      result = StringTable.DefaultFileName()
    End If
    Return result
  End Function

End Module
