' Builds a dialog where the user picks saved playlists to print or export as PDF. The constructor
' loads every playlist once and adds one checked-list row per playlist in the same order, so row i
' stands for playlists(i). The Print and PDF buttons both call PrintOrExport. It collects the
' checked rows and builds a ReportPrinter with the two option check boxes. It then either hands
' the document to PdfPrinting or runs the print dialog followed by a preview. With no playlists, a
' placeholder row is shown and every action button is disabled.
Imports System.Drawing.Printing
Imports System.Globalization

Imports App.Text

Friend NotInheritable Class PrintSelectionForm
    Inherits Form

    ''' <summary>
    ''' Filled once in the constructor. Its order must match the list rows, because PrintOrExport
    ''' pairs them by index.
    ''' </summary>
    Private ReadOnly playlists As List(Of Playlist)

    Private Shared Function Translate(ByVal text As String) As String
        Return Translation.Translate(text)
    End Function

    ''' <summary>
    ''' A null or empty selectedFilePath checks every playlist. Otherwise only a playlist whose
    ''' FilePath matches it, ignoring case, starts checked. For example, with three playlists and a
    ''' path matching the second, only row 1 is checked.
    ''' </summary>
    Friend Sub New(ByVal selectedFilePath As String)
        Text = Translate(StringTable.GetCachedString826())
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        Font = New Font(StringTable.GetFontName(), 9.0!)
        AutoScaleMode = AutoScaleMode.Dpi
        ClientSize = New Size(520, 470)
        playlists = PlaylistStore.LoadAll()

        Dim layout As TableLayoutPanel = New TableLayoutPanel() With {
            .Dock = DockStyle.Fill,
            .ColumnCount = 1,
            .RowCount = 6,
            .Padding = New Padding(14)
        }

        ' The six rows hold the title, the list, the selection buttons, the two option check boxes
        ' and the dialog buttons. The fixed rows total 174 px, and the list's 100 percent row
        ' takes whatever height remains inside the padding.
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        layout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 40.0!))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0!))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0!))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 52.0!))
        Controls.Add(layout)

        layout.Controls.Add(New Label() With {
            .Text = Translate(StringTable.GetCachedString828()),
            .Dock = DockStyle.Fill,
            .TextAlign = ContentAlignment.MiddleLeft,
            .Font = New Font(Font, FontStyle.Bold)
        }, 0, 0)

        playlistList.Dock = DockStyle.Fill
        playlistList.CheckOnClick = True
        playlistList.IntegralHeight = False

        For Each entry As Playlist In playlists
            ' Sums item quantities rather than counting items. Items with quantities 2 and 3 show
            ' 5, and a playlist with no items shows 0.
            Dim unitCount As Integer = entry.Items.Sum(Function(item) item.Quantity)
            Dim index As Integer = playlistList.Items.Add(entry.DisplayName & StringTable.CachedString1066() & unitCount.ToString(CultureInfo.CurrentCulture) & StringTable.GetSeparator() & Translate(StringTable.GetItemCountLabel()) & StringTable.CachedString1067())
            Dim isChecked As Boolean = String.IsNullOrEmpty(selectedFilePath) OrElse String.Equals(entry.FilePath, selectedFilePath, StringComparison.OrdinalIgnoreCase)
            playlistList.SetItemChecked(index, isChecked)
        Next

        layout.Controls.Add(playlistList, 0, 1)

        Dim selectionPanel As FlowLayoutPanel = New FlowLayoutPanel() With {
            .Dock = DockStyle.Fill,
            .FlowDirection = FlowDirection.LeftToRight,
            .WrapContents = False,
            .Padding = New Padding(0, 4, 0, 0)
        }

        Dim selectAllButton As Button = New Button() With {
            .Text = Translate(StringTable.GetSelectAllText()),
            .Height = 30,
            .AutoSize = True
        }

        Dim selectNoneButton As Button = New Button() With {
            .Text = Translate(StringTable.GetSelectNoneText()),
            .Height = 30,
            .AutoSize = True
        }

        AddHandler selectAllButton.Click, Sub(s, e) SetAllChecked(True)
        AddHandler selectNoneButton.Click, Sub(s, e) SetAllChecked(False)
        selectionPanel.Controls.AddRange(New Control() {selectAllButton, selectNoneButton})
        layout.Controls.Add(selectionPanel, 0, 2)

        checkColumnCheckBox.Text = Translate(StringTable.GetCachedString830())
        checkColumnCheckBox.Checked = True
        checkColumnCheckBox.AutoSize = True
        checkColumnCheckBox.Dock = DockStyle.Fill

        newPageForEachGroupCheckBox.Text = Translate(StringTable.GetCachedString832())
        newPageForEachGroupCheckBox.Checked = False
        newPageForEachGroupCheckBox.AutoSize = True
        newPageForEachGroupCheckBox.Dock = DockStyle.Fill

        layout.Controls.Add(checkColumnCheckBox, 0, 3)
        layout.Controls.Add(newPageForEachGroupCheckBox, 0, 4)

        Dim buttonPanel As FlowLayoutPanel = New FlowLayoutPanel() With {
            .Dock = DockStyle.Fill,
            .FlowDirection = FlowDirection.RightToLeft,
            .WrapContents = False,
            .Padding = New Padding(0, 12, 0, 0)
        }

        Dim cancelDialogButton As Button = New Button() With {
            .Text = Translate(StringTable.GetCancelText()),
            .Width = 105,
            .Height = 34,
            .DialogResult = DialogResult.Cancel
        }

        Dim pdfButton As Button = New Button() With {
            .Text = Translate(StringTable.GetPdfText()),
            .Height = 34,
            .AutoSize = True
        }

        Dim printButton As Button = New Button() With {
            .Text = Translate(StringTable.GetPrintText()),
            .Width = 105,
            .Height = 34,
            .Font = New Font(Font, FontStyle.Bold)
        }

        AddHandler printButton.Click, Sub(s, e) PrintOrExport(False)
        AddHandler pdfButton.Click, Sub(s, e) PrintOrExport(True)
        ' With right-to-left flow, the first control added sits rightmost. Cancel ends up at the
        ' far right, then PDF, with Print leftmost.
        buttonPanel.Controls.AddRange(New Control() {cancelDialogButton, pdfButton, printButton})
        layout.Controls.Add(buttonPanel, 0, 5)

        CancelButton = cancelDialogButton
        AcceptButton = printButton

        ' The placeholder row is added after the loop, so it is never backed by a playlist.
        ' PrintOrExport's Math.Min bound skips it, and the disabled buttons keep it from being
        ' reached at all.
        If playlists.Count = 0 Then
            printButton.Enabled = False
            pdfButton.Enabled = False
            selectAllButton.Enabled = False
            selectNoneButton.Enabled = False
            playlistList.Items.Add(Translate(StringTable.GetCachedString855()))
            playlistList.Enabled = False
        End If

        ' Placement is adjusted on Shown, once the form has its final, DPI-scaled size.
        AddHandler Me.Shown, Sub(s, e) WindowPlacement.FitAndCenter(Me)
    End Sub

    ''' <summary>
    ''' Covers every row, including the placeholder when one exists. The buttons that call this are
    ''' disabled in that case.
    ''' </summary>
    Private Sub SetAllChecked(ByVal isChecked As Boolean)
        For i As Integer = 0 To playlistList.Items.Count - 1
            playlistList.SetItemChecked(i, isChecked)
        Next
    End Sub

    Private Sub PrintOrExport(ByVal exportPdf As Boolean)
        Dim selected As List(Of Playlist) = New List(Of Playlist)()

        ' The upper bound is the smaller count, so only rows that have a matching playlist are
        ' read.
        For i As Integer = 0 To Math.Min(playlistList.Items.Count, playlists.Count) - 1
            If playlistList.GetItemChecked(i) Then
                selected.Add(playlists(i))
            End If
        Next

        ' With nothing checked, a message is shown and the dialog stays open so the user can
        ' choose again.
        If selected.Count = 0 Then
            MessageBox.Show(Me, Translate(StringTable.GetCachedString853()), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim printer As ReportPrinter = New ReportPrinter(selected, checkColumnCheckBox.Checked, newPageForEachGroupCheckBox.Checked)

        ' The Using block disposes the document on every exit path, including the early Returns
        ' after the PDF export or a cancelled print dialog.
        Using document As PrintDocument = printer.CreateDocument()
            If exportPdf Then
                ' The default name is the translated title plus a timestamp. The invariant culture
                ' keeps the date format independent of the user's locale. A single selection uses
                ' that playlist's name instead, and no extension is added here.
                Dim fileName As String = Translate(StringTable.GetCachedString826()) & StringTable.GetSeparator() & DateTime.Now.ToString(StringTable.GetFileDateFormat(), CultureInfo.InvariantCulture)

                If selected.Count = 1 Then
                    fileName = selected(0).DisplayName & StringTable.GetSeparator() & DateTime.Now.ToString(StringTable.GetFileDateFormat(), CultureInfo.InvariantCulture)
                End If

                ' The form closes only when ExportToPdf returns True. Otherwise it stays open so
                ' the user can retry or switch to printing.
                If PdfPrinting.ExportToPdf(Me, document, fileName) Then Close()
                Return
            End If

            ' Turning off page ranges and selection limits the dialog to printing all pages. Any
            ' result other than OK leaves before the preview opens.
            Using dialog As PrintDialog = New PrintDialog() With {
                .Document = document,
                .UseEXDialog = True,
                .AllowSomePages = False,
                .AllowSelection = False
            }
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
            End Using
            ' Mono's print dialog leaves its own print controller on the document (see MainForm.Print).
            document.PrintController = Nothing

            ' Output goes through a maximized preview rather than a direct Print call, so the user
            ' prints from the preview window.
            Using preview As PrintPreviewDialog = New PrintPreviewDialog() With {
                .Document = document,
                .WindowState = FormWindowState.Maximized,
                .Text = Translate(StringTable.GetPreviewText()) & StringTable.GetTitleSeparator() & Translate(StringTable.GetCachedString826())
            }
                preview.ShowDialog(Me)
            End Using
        End Using
    End Sub
End Class
