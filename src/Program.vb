' Exports a printable document to PDF through an installed print-to-PDF printer, and also holds
' the window placement helpers and the program entry point. ExportToPdf checks for the printer and
' asks for a target path. It then deletes any file already at that path, points the document at
' the file, and polls until the file can be opened exclusively before handing it to the shell.
' FitAndCenter shrinks a form to its screen's working area and centres it on its owner or on the
' screen. Main sets up visual styles, crash handlers and settings, may show the agreement dialog,
' and runs the main form with an optional file path from the command line.
Imports App
Imports System.IO
Imports App.Text

Friend Module PdfPrinting

    Friend Const PdfPrinterName As String = "Microsoft Print to PDF" ' Windows standaard PDF printer (print-to-file)

    Friend Function IsPdfPrinterInstalled() As Boolean
        Try
            ' Any exception raised while enumerating printers is swallowed, so a failed
            ' enumeration reads as "not installed".
            For Each printerName As String In Printing.PrinterSettings.InstalledPrinters
                If String.Equals(printerName, StringTable.GetCachedString4341(), StringComparison.OrdinalIgnoreCase) Then Return True
            Next
        Catch
        End Try
        Return False
    End Function

    ' Vervangt ongeldige bestandsnaamtekens door '_' en gebruikt de
    ' programmatitel wanneer er geen bruikbare titel overblijft.
    Private Function SanitizeFileName(ByVal title As String) As String
        ' A Nothing, empty or blank title falls back to the program title. Example: "Plan: A/B"
        ' becomes "Plan_ A_B".
        Dim result = If(title, StringTable.GetDefaultFileTitle()).Trim()
        ' The result becomes the dialog's default file name, so every character that the file
        ' system rejects in a name is replaced first.
        For Each invalidChar As Char In Path.GetInvalidFileNameChars()
            result = result.Replace(invalidChar, "_"c)
        Next
        ' A title equal to the default document title is treated as unusable as well, and is
        ' replaced by the program title.
        If result.Length = 0 OrElse result = StringTable.GetDefaultFileTitle() Then result = StringTable.GetAppTitle()
        Return result
    End Function

    ' Drukt het document af naar PDF via de Windows PDF-printer: toont een SaveFileDialog
    ' (standaardnaam afgeleid van de titel), print naar bestand
    ' en opent het resultaat in de standaard PDF-viewer.
    Friend Function ExportToPdf(ByVal owner As IWin32Window, ByVal document As Printing.PrintDocument, ByVal title As String) As Boolean
        ' The check runs before any dialog is shown, so the user is never asked for a path when
        ' the export cannot run.
        If Not IsPdfPrinterInstalled() Then
            MessageBox.Show(owner, Translation.Translate(StringTable.GetCachedString863()),
                StringTable.GetAppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim dialog As New SaveFileDialog()
        dialog.Filter = Translation.Translate(StringTable.GetCachedString857())
        dialog.DefaultExt = StringTable.GetCachedString4342()
        dialog.AddExtension = True
        dialog.OverwritePrompt = True
        dialog.FileName = SanitizeFileName(title) & StringTable.GetCachedString4343()
        dialog.Title = Translation.Translate(StringTable.GetExportTitle()).TrimEnd("."c)

        Dim filePath As String
        ' The dialog is disposed as soon as the path is read, and a cancel returns False before
        ' the document is touched.
        Using dialog
            If dialog.ShowDialog(owner) <> DialogResult.OK Then Return False
            filePath = dialog.FileName
        End Using

        Try
            ' Deleting first means that a file found later comes from this print job and not from
            ' an older one; a file that cannot be deleted ends the export here.
            If File.Exists(filePath) Then File.Delete(filePath)
        Catch
            MessageBox.Show(owner,
                Translation.Translate(StringTable.GetCachedString859()) & Environment.NewLine & filePath & Environment.NewLine & Environment.NewLine &
                Translation.Translate(StringTable.GetCachedString861()),
                StringTable.GetAppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try

        ' Bewaar orientatie en marges; het wisselen van printer kan deze resetten.
        Dim landscape = document.DefaultPageSettings.Landscape
        Dim margins = DirectCast(document.DefaultPageSettings.Margins.Clone(), Printing.Margins)
        ' Saved so that the Finally block can restore the caller's controller whatever the
        ' outcome.
        Dim previousController As Printing.PrintController = document.PrintController

        Try
            ' These printer settings stay on the document after the export; only the print
            ' controller is restored in Finally.
            document.PrinterSettings.PrinterName = StringTable.GetCachedString4341()
            document.PrinterSettings.PrintToFile = True
            document.PrinterSettings.PrintFileName = filePath
            document.DefaultPageSettings.Landscape = landscape
            document.DefaultPageSettings.Margins = margins

            ' Forceer StandardPrintController (zonder voortgangsvenster).
            document.PrintController = New Printing.StandardPrintController()

            Cursor.Current = Cursors.WaitCursor
            document.Print()
        Catch ex As Exception
            MessageBox.Show(owner,
                Translation.Translate(StringTable.GetCachedString859()) & Environment.NewLine & filePath & Environment.NewLine & Environment.NewLine &
                ex.Message,
                StringTable.GetAppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        Finally
            document.PrintController = previousController
            Cursor.Current = Cursors.Default
        End Try


        ' Wacht max 15 seconden tot het bestand gereed is.
        Dim stopwatch = Diagnostics.Stopwatch.StartNew()
        ' Checks about every 200 ms, at most around 75 times, and pumps messages so the window
        ' keeps repainting. When time runs out the loop simply ends, and only File.Exists decides
        ' what happens next.
        While stopwatch.ElapsedMilliseconds < 15000
            If IsFileReady(filePath) Then Exit While
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
        End While

        ' A file that exists but never became ready within the 15 seconds still passes this check
        ' and is opened.
        If Not File.Exists(filePath) Then
            MessageBox.Show(owner, Translation.Translate(StringTable.GetCachedString859()) & Environment.NewLine & filePath,
                StringTable.GetAppTitle(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Try
            ' Shell execution opens the file with the application associated with its extension; a
            ' failed launch is ignored because the file has already been written.
            Process.Start(New ProcessStartInfo(filePath) With {.UseShellExecute = True})
        Catch
        End Try
        Return True
    End Function

    ' Print-to-file is asynchroon: File.Exists kan true zijn
    ' terwijl schrijven nog bezig is. Probeer exclusief te openen; als dat lukt,
    ' is het bestand gereed. Retourneert False bij elke uitzondering of als het
    ' bestand nog niet bestaat.
    Private Function IsFileReady(ByVal filePath As String) As Boolean
        Try
            If Not File.Exists(filePath) Then Return False
            ' FileShare.None fails while another writer still holds the file open, and a
            ' zero-length file counts as not ready.
            Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.None)
                Return stream.Length > 0
            End Using
        Catch
            Return False
        End Try
    End Function

End Module

Namespace Global.App2
    Friend Module WindowPlacement
        Friend Sub AttachCenteringOnLoad(ByVal form As Form)
            ' The lambda captures the form, so sizing and centring run when Load fires, after the
            ' form's own size is known.
            AddHandler form.Load, Sub(sender, e) FitAndCenter(form)
        End Sub

        Friend Sub FitAndCenter(ByVal form As Form)
            ' When an owner is set, the screen that holds the largest part of the owner is used,
            ' so a dialog opens on its owner's monitor.
            Dim workArea As Rectangle = Screen.FromControl(If(form.Owner, form)).WorkingArea
            Dim newWidth As Integer = Math.Min(form.Width, workArea.Width)
            Dim newHeight As Integer = Math.Min(form.Height, workArea.Height)

            ' MinimumSize is lowered first because a minimum larger than the working area would
            ' stop the smaller Size set next from taking effect.
            If form.MinimumSize.Width > newWidth OrElse form.MinimumSize.Height > newHeight Then
                form.MinimumSize = New Size(Math.Min(form.MinimumSize.Width, newWidth), Math.Min(form.MinimumSize.Height, newHeight))
            End If
            If newWidth <> form.Width OrElse newHeight <> form.Height Then
                form.Size = New Size(newWidth, newHeight)
            End If

            Dim center As Point = If(form.Owner IsNot Nothing,
                 New Point(form.Owner.Left + form.Owner.Width \ 2, form.Owner.Top + form.Owner.Height \ 2),
                 New Point(workArea.Left + workArea.Width \ 2, workArea.Top + workArea.Height \ 2))

            ' The centred position is clamped into the working area. For example, an owner centre
            ' X of 100, a width of 800 and a work area from 0 to 1920 give max(0, min(100 - 400,
            ' 1120)) = 0.
            Dim x As Integer = Math.Max(workArea.Left,
                    Math.Min(center.X - newWidth \ 2, workArea.Right - newWidth))
            Dim y As Integer = Math.Max(workArea.Top,
                    Math.Min(center.Y - newHeight \ 2, workArea.Bottom - newHeight))
            form.StartPosition = FormStartPosition.Manual
            form.Location = New Point(x, y)
        End Sub
    End Module

    Public Module Program
        <STAThread>
        Public Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            CrashReporter.RegisterExceptionHandlers()
            RegistrySettings.LoadSettings()
            ' When SkipAgreementAtStart is set the agreement is skipped. Declining ends the program
            ' before the main form is created.
            If Not RegistrySettings.SkipAgreementAtStart Then
                Using agreementForm = New LicenseAgreementForm()
                    If agreementForm.ShowDialog() <> DialogResult.OK Then Return
                End Using
            End If
            LicenseManager2.UpdateTrialWindow()
            Dim args = Environment.GetCommandLineArgs()
            Dim mainWindow = New MainForm()
            ' Index 0 of GetCommandLineArgs is the program path, so args(1) is the first real
            ' argument; any further arguments are ignored.
            If args.Length > 1 Then mainWindow.PendingFilePath = args(1)
            Application.Run(mainWindow)
        End Sub
    End Module
End Namespace
