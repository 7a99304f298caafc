' Implements a cross-process lock on a list file by creating a marker file beside it that records
' an owner token, machine name, user name, process id and creation time. Acquire creates the
' marker exclusively with FileMode.CreateNew. On conflict it reads the existing record and uses
' ShouldReclaimStaleLock to decide between reporting the holder and reclaiming an abandoned marker
' by renaming it aside and deleting it. The returned instance keeps its token so IsOwnedByUs can
' compare it with the marker's current contents; Renew rewrites the record to refresh its write
' time, and Release or Dispose deletes the marker only while the token still matches.
Imports System.IO
Imports System.Text
Imports App.Text

Friend NotInheritable Class FileLock
  Implements IDisposable

  Friend Const MaxWaitSeconds As Integer = 30
  ''' <summary>
  ''' Age in seconds since the marker's last write after which ShouldReclaimStaleLock treats any
  ''' lock as abandoned, whatever its record says, so a holder must call Renew more often than this
  ''' to keep the lock.
  ''' </summary>
  Friend Const StaleAfterSeconds As Integer = 180

  ''' <summary>
  ''' Path of the protected list file; UpdatePlaylist compares it case-insensitively with the path
  ''' it is asked to change.
  ''' </summary>
  Private _canonicalFileListPath As String
  ''' <summary>
  ''' Random GUID written into the marker at creation; IsOwnedByUs uses it as the only proof of
  ''' ownership.
  ''' </summary>
  Private ReadOnly _token As String
  ''' <summary>
  ''' Kept so Renew writes the original creation time back instead of a new one.
  ''' </summary>
  Private ReadOnly _createdUtc As DateTime
  ''' <summary>
  ''' Set by Release; once set, Renew and IsOwnedByUs return False and further Release calls do
  ''' nothing.
  ''' </summary>
  Private _released As Boolean

  Public ReadOnly Property ListPath As String
    Get
      Return Me._canonicalFileListPath
    End Get
  End Property

  ''' <summary>
  ''' Only Acquire constructs instances, and only after it has written a marker holding this token.
  ''' </summary>
  Private Sub New(canonicalFileListPath As String, token As String, createdUtc As DateTime)
    Me._canonicalFileListPath = canonicalFileListPath
    Me._token = token
    Me._createdUtc = createdUtc
  End Sub

  ''' <summary>
  ''' The marker path is the list path with a fixed StringTable suffix appended, so each list file's
  ''' marker sits beside it in the same folder.
  ''' </summary>
  Friend Shared Function BuildLockPath(canonicalFileListPath As String) As String
    Return canonicalFileListPath & StringTable.GetCachedString4310()
  End Function

  Private ReadOnly Property LockPath As String
    Get
      Return FileLock.BuildLockPath(Me.ListPath)
    End Get
  End Property

  ''' <summary>
  ''' Returns a lock on success, or Nothing with conflictInfo set when another holder is found;
  ''' conflictInfo stays Nothing for a blank path or an IO or access failure. Each of up to 10
  ''' passes uses a fresh token, and a reclaimed stale marker sends control back to the top to
  ''' create it again.
  ''' </summary>
  Friend Shared Function Acquire(canonicalFileListPath As String,
                                 ByRef conflictInfo As HistoryEntry) As FileLock
    conflictInfo = Nothing

    If String.IsNullOrWhiteSpace(canonicalFileListPath) Then
      Return Nothing
    End If

    Dim lockPath As String = FileLock.BuildLockPath(canonicalFileListPath)
    For acquisitionAttempt = 1 To 10
      Dim token As String = Guid.NewGuid().ToString(StringTable.GuidFormat())
      Dim createdUtc As DateTime = DateTime.UtcNow

      Try
        ' Win the lock by creating the marker file with this instance's owner record.
        Using lockStream As New FileStream(lockPath, FileMode.CreateNew, FileAccess.Write, FileShare.Read)
          Dim buffer = Encoding.UTF8.GetBytes(BuildLockContent(token, createdUtc))
          lockStream.Write(buffer, 0, buffer.Length)
        End Using

        Return New FileLock(canonicalFileListPath, token, createdUtc)
      Catch ex As IO.IOException When IO.File.Exists(lockPath)
        ' Something already holds the lock.  Decide whether that holder is
        ' legitimate (healthy, wait) or abandoned (reclaim).  A confirmed-stale
        ' lock is reclaimed, then the loop tries to create it again.
        Dim existingLockInfo = ReadLockInfo(lockPath)
        ' The marker vanished between the failed create and the read, meaning its holder released
        ' it, so creation is retried at once.
        If existingLockInfo Is Nothing AndAlso Not IO.File.Exists(lockPath) Then
          Continue For
        End If

        If Not ShouldReclaimStaleLock(lockPath, existingLockInfo) Then
          ' The lock is healthy; give the caller the best-known owner information and stop now.
          conflictInfo = If(existingLockInfo, New HistoryEntry())
          Return Nothing
        End If

        If Not IO.File.Exists(lockPath) Then
          Continue For
        End If

        ' Reads again just before reclaiming. If the token changed, or the record turned readable
        ' or unreadable, another process renewed or recreated the marker in the meantime, so the
        ' pass restarts. Two unreadable reads count as unchanged.
        Dim rereadLockInfo = ReadLockInfo(lockPath)
        If existingLockInfo IsNot Nothing OrElse rereadLockInfo IsNot Nothing Then
          If existingLockInfo Is Nothing OrElse
             rereadLockInfo Is Nothing OrElse
             existingLockInfo._token <> rereadLockInfo._token Then
            Continue For
          End If
        End If

        ' Renaming to a unique name instead of deleting in place means only one contender's Move
        ' can succeed for a given marker; a loser's Move throws and it retries.
        Dim consumedPath As String = lockPath & StringTable.LockMoveMarker() & Guid.NewGuid().ToString(StringTable.GuidFormat()) & StringTable.GetCachedString4311()

        Try
          IO.File.Move(lockPath, consumedPath)
        Catch
          Continue For
        End Try

        ' Checks that the renamed file is the same marker that was judged stale. A mismatch means
        ' a new owner created a marker after the reread and this pass moved it away.
        Dim renamedOwnerLockInfo = ReadLockInfo(consumedPath)

        If Not ((existingLockInfo Is Nothing AndAlso renamedOwnerLockInfo Is Nothing) OrElse
                (existingLockInfo IsNot Nothing AndAlso
                 renamedOwnerLockInfo IsNot Nothing AndAlso
                 StringComparer.Ordinal.Equals(existingLockInfo._token, renamedOwnerLockInfo._token))) Then
          ' The lock changed underneath us.  Restore the observed file if the
          ' target name is still free, then report its owner.
          Try
            IO.File.Move(consumedPath, lockPath)
          Catch
          End Try

          conflictInfo = If(renamedOwnerLockInfo, New HistoryEntry())
          Return Nothing
        End If

        Try
          ' With the stale marker gone, the next pass retries CreateNew; a failed delete only
          ' leaves a uniquely named leftover beside the list.
          IO.File.Delete(consumedPath)
        Catch
        End Try
      Catch ex As IO.IOException When Not IO.File.Exists(lockPath) _
                                     AndAlso acquisitionAttempt < 10 _
                                     AndAlso IO.Directory.Exists(IO.Path.GetDirectoryName(lockPath))
        ' Creation failed yet no marker exists while the folder does, which is treated as a
        ' passing race and retried, except on the last pass.
        Continue For
      Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
        ' Any other IO or access failure, such as a missing folder or denied permission, gives up
        ' with conflictInfo left Nothing, so the caller learns of no owner.
        Return Nothing
      End Try
    Next

    ' Reached after 10 passes without a successful create or a definite conflict; reports whatever
    ' owner can be read now, or an empty entry.
    Dim fallbackLockInfo = ReadLockInfo(lockPath)
    conflictInfo = If(fallbackLockInfo, New HistoryEntry())
    Return Nothing
  End Function

  ''' <summary>
  ''' Returns Nothing when the list is free, including when the marker would be reclaimed as stale
  ''' or any error occurs. A fresh but unreadable marker yields an empty HistoryEntry, so callers
  ''' can still tell locked from free.
  ''' </summary>
  Friend Shared Function GetCurrentOwner(canonicalFileListPath As String) As HistoryEntry
    Dim lockPath As String = FileLock.BuildLockPath(canonicalFileListPath)

    Try
      If Not IO.File.Exists(lockPath) Then
        Return Nothing
      End If

      Dim lockInfo As HistoryEntry = FileLock.ReadLockInfo(lockPath)
      If ShouldReclaimStaleLock(lockPath, lockInfo) Then
        Return Nothing
      End If

      Return If(lockInfo, New HistoryEntry())
    Catch
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Rewriting the record updates the marker's last write time, which is what
  ''' ShouldReclaimStaleLock measures, while the content stays the same. Returns False once
  ''' released, after ownership is lost, or on any write failure.
  ''' </summary>
  Friend Function Renew() As Boolean
    If Me._released Then
      Return False
    End If

    Try
      If Not Me.IsOwnedByUs() Then
        Return False
      End If

      ' Nonblocking refresh: a read caller should never stall behind a file lock only
      ' because another process is reading or refreshing the metadata.
      Using lockStream As New FileStream(Me.LockPath, FileMode.Open, FileAccess.Write, FileShare.Read)
        Dim buffer = Encoding.UTF8.GetBytes(BuildLockContent(Me._token, Me._createdUtc))
        ' Truncating first ensures no bytes of the previous record remain after the new one.
        lockStream.SetLength(0)
        lockStream.Write(buffer, 0, buffer.Length)
      End Using

      Return True
    Catch
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Returns False when released, when the marker is missing or unreadable, or when it holds
  ''' another token.
  ''' </summary>
  Friend Function IsOwnedByUs() As Boolean
    If Me._released Then
      Return False
    End If

    Try
      ' We wrote the token, so a matching token is proof that this process still
      ' owns the lock object even if shared file names are ambiguous.
      Dim currentInfo = FileLock.ReadLockInfo(Me.LockPath)
      Return currentInfo IsNot Nothing AndAlso StringComparer.Ordinal.Equals(currentInfo._token, Me._token)
    Catch
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Deletes the marker only while it still holds this token, so a lock that was reclaimed and
  ''' taken by another process is left alone. The instance is marked released even when the check or
  ''' the delete fails.
  ''' </summary>
  Friend Sub Release()
    If Me._released Then
      Return
    End If

    Try
      ' Releases should usually succeed.  The short retry handles a transient reader
      ' that has the lock file open while finishing a nonblocking refresh.
      Dim ownedNow As Boolean = Me.IsOwnedByUs()
      ' A read during a rewrite of the record can see it truncated and return Nothing, which looks
      ' like lost ownership, so the check is repeated once after 150 ms.
      If Not ownedNow AndAlso IO.File.Exists(Me.LockPath) Then
        Threading.Thread.Sleep(150)
        ownedNow = Me.IsOwnedByUs()
      End If

      If ownedNow Then
        IO.File.Delete(Me.LockPath)
      End If
    Catch
    End Try

    Me._released = True
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Me.Release()
  End Sub

  ''' <summary>
  ''' Joins, with a StringTable separator, a fixed header, token, machine, user, process id and
  ''' creation time; ReadLockInfo reads these fields by position in exactly this order.
  ''' </summary>
  Private Shared Function BuildLockContent(token As String, createdUtc As DateTime) As String
    Return String.Join(StringTable.CachedString1132(),
                       StringTable.GetCachedString4312(),
                       token,
                       Environment.MachineName,
                       Environment.UserName,
                       Process.GetCurrentProcess().Id.ToString(Globalization.CultureInfo.InvariantCulture),
                       createdUtc.ToString(StringTable.GetCachedString4313(), Globalization.CultureInfo.InvariantCulture))
  End Function

  ''' <summary>
  ''' Returns Nothing for any unreadable or malformed record. The HistoryEntry holds the token,
  ''' the machine name, the user name and the process id.
  ''' </summary>
  Private Shared Function ReadLockInfo(lockPath As String) As HistoryEntry
    Try
      Dim content As String
      Using lockStream As New FileStream(lockPath, FileMode.Open, FileAccess.Read, FileShare.Read Or FileShare.Write Or FileShare.Delete)
        Using reader As New StreamReader(lockStream, Encoding.UTF8)
          content = reader.ReadToEnd()
        End Using
      End Using

      ' After a StringTable substitution the text is split on line feeds. The header check rejects
      ' anything that is not a lock record, and fewer than six parts is treated as malformed.
      Dim lines As String() = content.Replace(StringTable.CachedString1060(), StringTable.DefaultText()).Split(ControlChars.Lf)
      If lines.Length < 6 OrElse lines(0) <> StringTable.GetCachedString4312() Then
        Return Nothing
      End If

      Dim lockInfo As New HistoryEntry With {
        ._token = lines(1)
      }
      lockInfo.MachineName = lines(2)
      lockInfo.UserName = lines(3)

      Dim processId As Integer
      ' Fields that fail to parse are left unset instead of rejecting the whole record.
      If Integer.TryParse(lines(4), Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, processId) Then
        lockInfo.ProcessId = processId
      End If

      Dim createdUtc As DateTime
      If DateTime.TryParse(lines(5), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind, createdUtc) Then
        lockInfo.Created = createdUtc.ToUniversalTime()
      End If

      Return lockInfo
    Catch
      Return Nothing
    End Try
  End Function

  ''' <summary>
  ''' Decides by the age of the last write: past 180 s a marker is always stale, an unreadable
  ''' record becomes stale after 60 s, and a readable one from this machine older than 15 s is stale
  ''' only when its process is gone. Example: a 30-second-old marker from another machine is kept
  ''' until 180 s, while one from this machine whose process exited is reclaimed at 30 s. Errors
  ''' answer False, so a doubtful lock is respected.
  ''' </summary>
  Private Shared Function ShouldReclaimStaleLock(lockPath As String, lockInfo As HistoryEntry) As Boolean
    Try
      If Not IO.File.Exists(lockPath) Then
        Return False
      End If

      Dim lockAge As TimeSpan = DateTime.UtcNow - IO.File.GetLastWriteTimeUtc(lockPath)
      If lockAge.TotalSeconds > StaleAfterSeconds Then
        Return True
      End If

      If lockInfo Is Nothing Then
        Return lockAge.TotalSeconds > 60
      End If

      If lockAge.TotalSeconds > 15 AndAlso
         StringComparer.OrdinalIgnoreCase.Equals(lockInfo.MachineName, Environment.MachineName) AndAlso
         lockInfo.ProcessId > 0 Then
        ' Another instance in this same process is never reclaimed, even after 15 s without
        ' renewal.
        If lockInfo.ProcessId = Process.GetCurrentProcess().Id Then
          Return False
        End If

        Return Not IsProcessRunning(lockInfo.ProcessId)
      End If

      Return False
    Catch
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Errs toward True. Only an id that no longer exists, reported as ArgumentException, or an
  ''' exited process counts as not running. A live process whose name differs from this one's also
  ''' counts as not running, since the id now belongs to something else.
  ''' </summary>
  Private Shared Function IsProcessRunning(processId As Integer) As Boolean
    Try
      Using processHandle As Process = Process.GetProcessById(processId)
        Try
          If processHandle.HasExited Then
            Return False
          End If
        Catch
          Return True
        End Try

        Try
          Using currentProcess As Process = Process.GetCurrentProcess()
            Return StringComparer.OrdinalIgnoreCase.Equals(processHandle.ProcessName, currentProcess.ProcessName)
          End Using
        Catch
          Return True
        End Try
      End Using
    Catch ex As ArgumentException
      Return False
    Catch
      Return True
    End Try
  End Function

End Class
