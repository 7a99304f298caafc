' Catches unhandled exceptions from the UI thread, other threads and unobserved tasks, and writes
' each as a text report appended to a per-user log file. BuildErrorReport builds and saves the
' report. ReportException also copies it to the clipboard and shows one error dialog at a time,
' using the isReporting flag.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Threading
Imports App.Text

Friend Module CrashReporter
 ''' <summary>
 ''' 0 when idle, 1 while a dialog is open; changed only through Interlocked.
 ''' </summary>
 Private isReporting As Integer = 0

 Friend ReadOnly Property LogFilePath As String
  Get
   Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), StringTable.w, StringTable.X, StringTable.Bj)
  End Get
 End Property

 Friend Sub RegisterExceptionHandlers()
  Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
  AddHandler Application.ThreadException, Sub(sender As Object, e As ThreadExceptionEventArgs) ReportException(e.Exception, True)
  ' ExceptionObject need not be an Exception; TryCast then gives Nothing, which BuildErrorReport
  ' writes as a placeholder line.
  AddHandler AppDomain.CurrentDomain.UnhandledException, Sub(sender As Object, e As UnhandledExceptionEventArgs) ReportException(TryCast(e.ExceptionObject, Exception), False)
  AddHandler TaskScheduler.UnobservedTaskException, Sub(sender As Object, e As UnobservedTaskExceptionEventArgs)
                                                       ' Task faults are only logged; SetObserved stops the
                                                       ' runtime from escalating them.
                                                       BuildErrorReport(e.Exception)
                                                       e.SetObserved()
                                                    End Sub
 End Sub

 Friend Function BuildErrorReport(ByVal ex As Exception) As String
  Dim builder As New System.Text.StringBuilder()
  builder.AppendLine(StringTable.BK & Date.Now.ToString(StringTable.Bk2) & StringTable.BL)
  builder.AppendLine(StringTable.Bl2 & Environment.OSVersion.VersionString & If(Environment.Is64BitOperatingSystem, StringTable.BM, StringTable.u) & StringTable.Bm2 & Environment.Version.ToString())
  Try
   ' A failed settings or license lookup is ignored, so the report is still produced.
   builder.AppendLine(StringTable.BN & RegistrySettings.LanguageCode & StringTable.Bn2 & LicenseManager2.GetCurrentLicense().bed.ToString())
  Catch infoError As Exception
  End Try
  builder.AppendLine(If(ex Is Nothing, StringTable.BO, ex.ToString()))
  builder.AppendLine()
  Dim report As String = builder.ToString()
  Try
   Directory.CreateDirectory(Path.GetDirectoryName(LogFilePath))
   ' Once the log is over 1048576 bytes it is deleted whole, so the file restarts with this
   ' report.
   If File.Exists(LogFilePath) AndAlso New FileInfo(LogFilePath).Length > 1048576L Then File.Delete(LogFilePath)
   File.AppendAllText(LogFilePath, report, System.Text.Encoding.UTF8)
  Catch fileError As Exception
  End Try
  Return report
 End Function

 Private Sub ReportException(ByVal ex As Exception, ByVal canContinue As Boolean)
  Dim report As String = BuildErrorReport(ex)
  ' The report is logged before this check, so an exception raised while a dialog is open is still
  ' saved but gets no dialog.
  If Interlocked.Exchange(isReporting, 1) = 1 Then Return
  Try
   Try
    Clipboard.SetText(report)
   Catch clipboardError As Exception
   End Try
   Dim message As String = Translation.Translate(StringTable.Bo2) & Environment.NewLine & Environment.NewLine & If(ex Is Nothing, StringTable.u, ex.Message & Environment.NewLine & Environment.NewLine) & Translation.Translate(StringTable.BP) & Environment.NewLine & LogFilePath & Environment.NewLine & Translation.Translate(StringTable.Bp2)
   If canContinue Then
    message &= Environment.NewLine & Environment.NewLine & Translation.Translate(StringTable.BQ)
    ' No ends the process with exit code 1; Yes lets the application keep running.
    If MessageBox.Show(message, StringTable.ab, MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.No Then Environment.Exit(1)
   Else
    MessageBox.Show(message, StringTable.ab, MessageBoxButtons.OK, MessageBoxIcon.Error)
   End If
  Catch displayError As Exception
  Finally
   ' Runs even if the dialog throws, so later exceptions can show a dialog again.
   Interlocked.Exchange(isReporting, 0)
  End Try
 End Sub
End Module
