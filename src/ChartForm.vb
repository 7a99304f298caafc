' Shows a resizable window with one horizontal strip per Record. Each strip is scaled to the
' longest strip and split into coloured segments by piece length, with kerf gap markers, an
' optional dark leading block and a hatched remainder. Stat tiles, a colour legend and footer
' buttons surround it. The constructor builds the length-to-colour map and the layout once.
' DrawCanvas paints only the rows in view and, through DrawStripRow, refills the hit regions that
' MouseMoveCanvas and CanvasMouseClick read afterwards. PrintChart drives a PrintDocument whose
' PrintChartPage reuses DrawStripRow and carries printedRows, pageNumber and notesPrinted from
' page to page.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports App.Text

Friend Class ChartForm

#Region "Fields"

    ''' <summary>
    ''' Height of each screen row in pixels. UpdateCanvasScroll uses it for the scroll height and
    ''' DrawCanvas uses it for the visible row range. Printed rows use their own fixed 36 px height
    ''' instead.
    ''' </summary>
    Private Const ROW_H As Integer = 42
    ''' <summary>
    ''' Height of the strip inside a screen row. DrawStripRow centres it vertically, leaving (42 -
    ''' 26) / 2 = 8 px above and below.
    ''' </summary>
    Private Const BAR_H As Integer = 26
    ''' <summary>
    ''' Bars start LABEL_W px from the left, after the number, count, length and badge columns.
    ''' </summary>
    Private Const LABEL_W As Integer = 230
    ''' <summary>
    ''' Width kept free at the right of each row for the leftover summary and the checkbox. It is
    ''' subtracted together with LABEL_W and 20 px when the scale is worked out.
    ''' </summary>
    Private Const INFO_W As Integer = 170
    ''' <summary>
    ''' Top offset of the first row. It is also added twice to the scroll height, so the content has
    ''' a margin at both ends.
    ''' </summary>
    Private Const EDGE_PADDING As Integer = 12

    ''' <summary>
    ''' Records to draw, in display order. A record's index in this list is its key in checkedRows
    ''' and checkboxRegions, and the row number shown is index + 1.
    ''' </summary>
    Private ReadOnly bars As List(Of Record)
    ''' <summary>
    ''' Width of the gap after a segment, in the same units as the piece lengths. It is multiplied
    ''' by scale to get pixels, and it also appears in the description text.
    ''' </summary>
    Private ReadOnly kerf As Integer
    Private ReadOnly standardBarLength As Integer
    ''' <summary>
    ''' Length of the dark leading block on non-remnant strips. Zero or less draws no block.
    ''' </summary>
    Private ReadOnly trimLength As Integer
    ''' <summary>
    ''' One-line summary built once in the constructor and printed under the title on every page.
    ''' </summary>
    Private ReadOnly description As String
    ''' <summary>
    ''' Text printed once after the last row. A null or empty value skips that step, and no extra
    ''' page is added for it.
    ''' </summary>
    Private ReadOnly notes As String = StringTable.String_Empty()
    ''' <summary>
    ''' Set by PrintChartPage once the notes are drawn, and cleared in BeginPrint, so the notes come
    ''' out on exactly one page of each run.
    ''' </summary>
    Private notesPrinted As Boolean
    ''' <summary>
    ''' Maps each distinct piece length to its palette colour. Segments, legend swatches and printed
    ''' chips all read it. Its keys are the lengths returned by GetPieces when the form was built.
    ''' </summary>
    Private ReadOnly pieceColors As New Dictionary(Of Integer, Color)

    ''' <summary>
    ''' Twelve colours handed out in order of descending piece length. The constructor wraps the
    ''' index with Mod.
    ''' </summary>
    Private Shared ReadOnly Palette() As Color = {
        Color.FromArgb(79, 129, 189),
        Color.FromArgb(155, 187, 89),
        Color.FromArgb(247, 150, 70),
        Color.FromArgb(128, 100, 162),
        Color.FromArgb(75, 172, 198),
        Color.FromArgb(192, 80, 77),
        Color.FromArgb(242, 195, 50),
        Color.FromArgb(46, 139, 87),
        Color.FromArgb(214, 112, 168),
        Color.FromArgb(112, 128, 144),
        Color.FromArgb(160, 120, 80),
        Color.FromArgb(0, 150, 136)
    }

    ''' <summary>
    ''' Incremented at the start of each printed page and shown in the page footer. The legend chips
    ''' print only while it is 1.
    ''' </summary>
    Private pageNumber As Integer
    ''' <summary>
    ''' Index of the next bar to print. It carries over between PrintPage calls, so each page
    ''' continues where the previous one stopped.
    ''' </summary>
    Private printedRows As Integer

    ''' <summary>
    ''' Tooltip text currently shown. MouseMoveCanvas compares the new text against it, so the tip
    ''' is shown again only when the pointer moves to a different region.
    ''' </summary>
    Private hoverText As String = StringTable.String_Empty()
    ''' <summary>
    ''' Hit rectangles in unscrolled content coordinates, each paired with its tooltip text. They
    ''' are rebuilt on every paint and cover only the rows in view. When regions overlap, the first
    ''' match in list order wins.
    ''' </summary>
    Private ReadOnly stripRegions As New List(Of Tuple(Of RectangleF, String))
    ''' <summary>
    ''' Checkbox rectangle for each visible row index, rebuilt on every paint. The click handler and
    ''' the hand cursor logic read it.
    ''' </summary>
    Private ReadOnly checkboxRegions As New Dictionary(Of Integer, RectangleF)
    ''' <summary>
    ''' Indices of the rows the user has ticked. They survive repaints and scrolling, and they
    ''' lighten that row's segments and fill its checkbox. Printing passes interactive False, so
    ''' ticks never reach paper.
    ''' </summary>
    Private ReadOnly checkedRows As New HashSet(Of Integer)

#End Region

    ''' <summary>
    ''' Stores the values the drawing needs, then builds the title, the colour map, the description
    ''' and the header, legend, footer and canvas. The text inputs barCountText, wasteText and
    ''' yieldText are shown as given and never parsed. An optional input adds a tile or text only
    ''' when leftoverOffcutTotal or minimumBarCount is above zero, or when totalText or totalSummary
    ''' is not empty.
    ''' </summary>
    Public Sub New(ByVal bars As List(Of Record),
            ByVal kerf As Integer,
            ByVal standardBarLength As Integer,
            ByVal barCountText As String,
            ByVal leftoverOffcutTotal As Integer,
            ByVal wasteText As String,
            ByVal yieldText As String,
            ByVal orderNumber As String,
            Optional ByVal trimLength As Integer = 0,
            Optional ByVal notesAppendix As String = "",
            Optional ByVal minimumBarCount As Integer = 0,
            Optional ByVal totalSummary As String = "",
            Optional ByVal totalText As String = "",
            Optional ByVal isFullScreen As Boolean = False)

        MyBase.New()

        Me.bars = bars
        Me.kerf = kerf
        Me.standardBarLength = standardBarLength
        Me.trimLength = trimLength

        ' The trimmed orderNumber is appended after NextLevel only when it has non-whitespace
        ' text. The full-screen marker is wrapped in HideWebLinks and ShowWebLinks. PrintChart
        ' splits the title at HideWebLinks, so the PDF name leaves that marker out.
        Me.Text = Translation.Translate(StringTable.Networkoverview()) &
                  (If(String.IsNullOrWhiteSpace(orderNumber), StringTable.String_Empty(), StringTable.NextLevel() & orderNumber.Trim))
        If isFullScreen Then Me.Text &= StringTable.HideWebLinks() & Translation.Translate(StringTable.FullScreen()) & StringTable.ShowWebLinks()
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Size = New Size(1280, 820)
        Me.MinimumSize = New Size(900, 500)
        App2.WindowPlacement.AttachCenteringOnLoad(Me)
        Me.Font = New Font(StringTable.FontName(), 9.0F)
        Me.BackColor = Color.FromArgb(245, 246, 250)
        Me.ShowIcon = False
        Me.KeyPreview = True
        ' With KeyPreview set, the form sees Escape before the focused control does, so Escape
        ' closes the window from anywhere in it.
        AddHandler Me.KeyDown, Sub(s, e)
                                   If e.KeyCode = Keys.Escape Then Me.Close()
                               End Sub

        ' Colours are given out by position in the descending list of piece lengths and wrap
        ' every 12 entries. With 14 distinct lengths, the 13th and 14th reuse the first two
        ' palette colours.
        Dim pieceLengths As List(Of Integer) = Me.bars.SelectMany(Function(bar) bar.GetPieces).Distinct.OrderByDescending(Function(length) length).ToList
        For index As Integer = 0 To pieceLengths.Count - 1
            Me.pieceColors(pieceLengths(index)) = Palette(index Mod Palette.Length)
        Next index

        ' Built from the same inputs as the tiles. A leftoverOffcutTotal above zero selects the
        ' HalfScreen caption and adds a BlocksInGame section. totalSummary is appended only when
        ' it is not empty.
        Me.description = (If(leftoverOffcutTotal > 0, Translation.Translate(StringTable.HalfScreen()), Translation.Translate(StringTable.TitleOne()))) &
            StringTable.Colon() & barCountText & StringTable.SpaceString() & Translation.Translate(StringTable.Period()) &
            If(leftoverOffcutTotal > 0, StringTable.Separator() & Translation.Translate(StringTable.BlocksInGame()) & StringTable.Colon() & leftoverOffcutTotal.ToString & StringTable.SpaceString() & Translation.Translate(StringTable.Period()), StringTable.String_Empty()) &
            StringTable.Separator() & Translation.Translate(StringTable.TitleTwo()) & StringTable.Colon() & wasteText &
            StringTable.UnitSeparator() & Translation.Translate(StringTable.TitleThree()) & StringTable.Colon() & yieldText &
            StringTable.UnitSeparatorTwo() & Translation.Translate(StringTable.TitleFour()) & StringTable.Colon() & kerf.ToString &
            StringTable.Minutes() & If(totalSummary <> StringTable.String_Empty(), StringTable.Separator() & totalSummary, StringTable.String_Empty())

        Me.notes = notesAppendix

        ' Header strip of stat tiles. With WrapContents set, the tiles flow onto a second line
        ' when the form is narrower than they are.
        Dim header As New FlowLayoutPanel With {
            .Dock = DockStyle.Top,
            .AutoSize = True,
            .AutoSizeMode = AutoSizeMode.GrowAndShrink,
            .Padding = New Padding(14, EDGE_PADDING, 14, 4),
            .WrapContents = True,
            .BackColor = Me.BackColor
        }
        ' Uses the same caption choice as the description, so the tile and the printed text agree.
        header.Controls.Add(Me.MakeStatTile(If(leftoverOffcutTotal > 0, Translation.Translate(StringTable.HalfScreen()), Translation.Translate(StringTable.TitleOne())), barCountText & StringTable.SpaceString() & Translation.Translate(StringTable.Period()), Color.FromArgb(79, 129, 189)))
        If leftoverOffcutTotal > 0 Then header.Controls.Add(Me.MakeStatTile(Translation.Translate(StringTable.BlocksInGame()), leftoverOffcutTotal.ToString & StringTable.SpaceString() & Translation.Translate(StringTable.Period()), Color.FromArgb(37, 99, 235)))
        header.Controls.Add(Me.MakeStatTile(Translation.Translate(StringTable.TitleTwo()), wasteText & StringTable.Minutes(), Color.FromArgb(150, 150, 150)))
        header.Controls.Add(Me.MakeStatTile(Translation.Translate(StringTable.TitleThree()), yieldText & StringTable.MinutesSuffix(), Color.FromArgb(46, 139, 87)))
        header.Controls.Add(Me.MakeStatTile(Translation.Translate(StringTable.CountTitle()), Me.bars.Count.ToString, Color.FromArgb(128, 100, 162)))
        If totalText <> StringTable.String_Empty() Then header.Controls.Add(Me.MakeStatTile(Translation.Translate(StringTable.TitleWithUnderline()), totalText, Color.FromArgb(0, 150, 136)))
        If minimumBarCount > 0 Then header.Controls.Add(Me.MakeStatTile(Translation.Translate(StringTable.HalfLengthTitle()), minimumBarCount.ToString & StringTable.SpaceString() & Translation.Translate(StringTable.Period()), Color.FromArgb(242, 150, 50)))

        ' Width the tiles would need on a single line, including panel padding and tile margins.
        ' For example, five tiles at the default 160 px with a 10 px right margin and 28 px
        ' padding give 28 + 5 * 170 = 878, plus 40 = 918. That is below the 1280 default, so the
        ' width stays unchanged.
        Dim requiredWidth As Integer = header.Padding.Horizontal + header.Controls.Cast(Of Control).Sum(Function(c) c.Width + c.Margin.Horizontal)
        Dim minimumWidth As Integer = requiredWidth + 40
        ' The form is only widened, never narrowed, and the new width is capped at the working
        ' area of the screen under the mouse pointer.
        Dim availableWidth As Integer = Screen.FromPoint(Cursor.Position).WorkingArea.Width
        If minimumWidth > Me.Width Then Me.Width = Math.Min(minimumWidth, availableWidth)

        ' One swatch per distinct length, in the same descending order used for colour assignment,
        ' followed by an offcut swatch in Gainsboro.
        Dim legend As New FlowLayoutPanel With {
            .Dock = DockStyle.Top,
            .AutoSize = True,
            .AutoSizeMode = AutoSizeMode.GrowAndShrink,
            .Padding = New Padding(14, 2, 14, 8),
            .BackColor = Me.BackColor
        }
        legend.Controls.Add(New Label With {
            .Text = Translation.Translate(StringTable.Players()) & StringTable.ColonPlayers(),
            .AutoSize = True,
            .Margin = New Padding(0, 5, 8, 0),
            .Font = New Font(Me.Font, FontStyle.Bold)
        })
        For Each pieceLength In pieceLengths
            Dim swatch As New Label With {
                .Text = pieceLength.ToString,
                .AutoSize = False,
                .Size = New Size(58, 22),
                .TextAlign = ContentAlignment.MiddleCenter,
                .BackColor = pieceColors(pieceLength),
                .ForeColor = ContrastTextColor(pieceColors(pieceLength)),
                .Margin = New Padding(0, 2, 6, 2),
                .Font = New Font(Me.Font, FontStyle.Bold)
            }
            legend.Controls.Add(swatch)
        Next pieceLength
        Dim offcutSwatch As New Label With {
            .Text = Translation.Translate(StringTable.TitleSix()),
            .AutoSize = False,
            .Size = New Size(70, 22),
            .TextAlign = ContentAlignment.MiddleCenter,
            .BackColor = Color.Gainsboro,
            .Margin = New Padding(10, 2, 6, 2)
        }
        ' The offcut swatch grows to fit its translated text plus 16 px, with 70 px as the
        ' minimum.
        offcutSwatch.Width = Math.Max(70, TextRenderer.MeasureText(offcutSwatch.Text, offcutSwatch.Font).Width + 16)
        legend.Controls.Add(offcutSwatch)

        ' With RightToLeft flow, the first control added (Close) sits at the far right, and each
        ' later control lines up to the left of the one before it.
        Dim foot As New FlowLayoutPanel With {
            .Dock = DockStyle.Bottom,
            .Height = 52,
            .FlowDirection = FlowDirection.RightToLeft,
            .Padding = New Padding(10, 8, 10, 8),
            .BackColor = Color.White
        }
        ' DialogResult Cancel, together with CancelButton below, makes both the button and Escape
        ' close the form with Cancel.
        Dim btnClose As New Button With {
            .Text = Translation.Translate(StringTable.Close()),
            .Width = 120,
            .Height = 34,
            .DialogResult = DialogResult.Cancel
        }
        foot.Controls.Add(btnClose)
        Dim btnPrint As New Button With {.Text = Translation.Translate(StringTable.DirectPrint()), .Width = 120, .Height = 34, .Font = New Font(Me.Font, FontStyle.Bold)}
        AddHandler btnPrint.Click, Sub(s, e)
                                       PrintChart(False)
                                   End Sub
        foot.Controls.Add(btnPrint)
        ' Calls PrintChart with True, which takes the PDF export path instead of the print dialog.
        ' The width grows to fit the translated text plus 28 px.
        Dim btnExport As Button = New Button With {.Text = Translation.Translate(StringTable.PrintPreview()), .Height = 34}
        btnExport.Width = Math.Max(120, TextRenderer.MeasureText(btnExport.Text, btnExport.Font).Width + 28)
        AddHandler btnExport.Click, Sub(s, e)
                                        PrintChart(True)
                                    End Sub
        foot.Controls.Add(btnExport)
        Dim hintLabel As New Label With {
            .Text = Translation.Translate(StringTable.LeftClickHint()),
            .AutoSize = True,
            .ForeColor = Color.DimGray,
            .Margin = New Padding(0, 10, 20, 0)
        }
        foot.Controls.Add(hintLabel)
        Me.CancelButton = btnClose

        ' AutoScroll together with the zero-width AutoScrollMinSize from UpdateCanvasScroll gives
        ' vertical scrolling only. The strips always fit the client width.
        canvas.Dock = DockStyle.Fill
        canvas.BackColor = Color.White
        canvas.AutoScroll = True
        AddHandler canvas.Paint, AddressOf Me.DrawCanvas
        ' The scale depends on the client width, so a resize resets the scroll size and repaints
        ' every row.
        AddHandler canvas.Resize, Sub(s, e)
                                      Me.UpdateCanvasScroll()
                                  End Sub
        AddHandler canvas.MouseMove, AddressOf Me.MouseMoveCanvas
        AddHandler canvas.MouseClick, AddressOf Me.CanvasMouseClick
        ' Clearing hoverText means the tip shows again when the pointer comes back over the same
        ' region.
        AddHandler canvas.MouseLeave, Sub(s, e)
                                          hoverText = StringTable.String_Empty()
                                          tip.Hide(canvas)
                                      End Sub
        ' Scrolling and the mouse wheel force a full repaint, so the visible row range and the hit
        ' regions match the new scroll position.
        AddHandler canvas.Scroll, Sub(s, e)
                                      canvas.Invalidate()
                                  End Sub
        AddHandler canvas.MouseWheel, Sub(s, e)
                                          canvas.Invalidate()
                                      End Sub

        ' Controls added later are docked first. So foot takes the bottom, header the top, legend
        ' sits under header, and canvas fills whatever remains.
        Me.Controls.Add(canvas)
        Me.Controls.Add(legend)
        Me.Controls.Add(header)
        Me.Controls.Add(foot)
        ' Sets the first scroll height before the form is shown.
        Me.UpdateCanvasScroll()

    End Sub

    ''' <summary>
    ''' Builds a white tile at least 160 x 72 px. It is widened to fit the value at 18 pt plus 30
    ''' px, or the title at 9 pt plus 26 px, whichever is wider. The paint handler draws a 5 px
    ''' accent bar at the left, a border, the title at (16, 8) and the value at (14, 28). Its fonts
    ''' are created and disposed on every paint.
    ''' </summary>
    Private Function MakeStatTile(ByVal title As String, ByVal value As String, ByVal accent As Color) As Control

        Dim tile As New Panel
        tile.Size = New Size(160, 72)
        tile.Margin = New Padding(0, 0, 10, 0)
        tile.BackColor = Color.White
        Using valueFont As New Font(StringTable.VisualizationFontName(), 18), titleFont As New Font(StringTable.FontName(), 9)
            Dim w = Math.Max(TextRenderer.MeasureText(value, valueFont).Width + 30, TextRenderer.MeasureText(title, titleFont).Width + 26)
            If w > tile.Width Then tile.Width = w
        End Using
        AddHandler tile.Paint, Sub(s, e)
                                   e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
                                   Using accentBrush As New SolidBrush(accent)
                                       e.Graphics.FillRectangle(accentBrush, 0, 0, 5, tile.Height)
                                   End Using
                                   Using borderPen As New Pen(Color.FromArgb(225, 228, 235))
                                       e.Graphics.DrawRectangle(borderPen, 0, 0, tile.Width - 1, tile.Height - 1)
                                   End Using
                                   Using tileTitleFont As New Font(StringTable.FontName(), 9),
                                         tileValueFont As New Font(StringTable.VisualizationFontName(), 18),
                                         titleBrush As New SolidBrush(Color.FromArgb(90, 95, 110)),
                                         valueBrush As New SolidBrush(Color.FromArgb(30, 35, 50))
                                       e.Graphics.DrawString(title, tileTitleFont, titleBrush, 16, 8)
                                       e.Graphics.DrawString(value, tileValueFont, valueBrush, 14, 28)
                                   End Using
                               End Sub

        Return tile

    End Function

    ''' <summary>
    ''' Chooses near-black text when the weighted brightness 0.299 R + 0.587 G + 0.114 B is above
    ''' 160, and white otherwise. For example, (242, 195, 50) gives about 192.5, so the text is
    ''' dark. (79, 129, 189) gives about 120.9, so the text is white.
    ''' </summary>
    Private Shared Function ContrastTextColor(ByVal c As Color) As Color
        Return If(0.299 * c.R + 0.587 * c.G + 0.114 * c.B > 160, Color.FromArgb(30, 30, 30), Color.White)
    End Function

    ''' <summary>
    ''' The content height is two paddings plus one ROW_H per bar. For 20 bars that is 24 + 840 =
    ''' 864 px.
    ''' </summary>
    Private Sub UpdateCanvasScroll()
        canvas.AutoScrollMinSize =
            New Size(0, EDGE_PADDING * 2 + bars.Count * ROW_H)
        canvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Draws row idx with its top at y and its columns at fixed offsets from left: number +10,
    ''' count +44, length +92, badge +166, strip +230, summary at width - 170 and checkbox at width
    ''' - 34. scale is pixels per length unit. The same routine serves the screen and the printer.
    ''' Only interactive calls register hit regions and show the ticked state.
    ''' </summary>
    Private Sub DrawStripRow(
                            ByVal g As Graphics,
                            ByVal F As PaintResources,
                            ByVal idx As Integer,
                            ByVal y As Single,
                            ByVal rowH As Single,
                            ByVal barH As Single,
                            ByVal left As Single,
                            ByVal width As Single,
                            ByVal scale As Single,
                            ByVal interactive As Boolean)

        Dim bar As Record = bars(idx)
        ' Centres the strip in the row: 8 px of space on screen (42 / 26) and 7 px on paper (36 /
        ' 22).
        Dim barY As Single = y + (rowH - barH) / 2

        Dim selected As Boolean = interactive AndAlso checkedRows.Contains(idx)

        ' Shades every row with an odd index, which is the second, fourth and so on as numbered on
        ' screen.
        If idx Mod 2 = 1 Then
            Using stripe As New SolidBrush(Color.FromArgb(248, 249, 252))
                g.FillRectangle(stripe, left, y, width, rowH)
            End Using
        End If

        ' A length that is not positive falls back to standardBarLength. LongestBarLength uses
        ' the same rule, so the scale and the strip lengths agree.
        Dim barLength As Integer = If(bar.GetLength > 0, bar.GetLength, standardBarLength)
        g.DrawString((idx + 1).ToString & StringTable.Dot(), F.NumberFont, F.MutedBrush, New RectangleF(left + 10, y, 34, rowH), F.EllipsisFormat)
        g.DrawString(bar.GetCount.ToString & StringTable.Jersey(), F.NumberFont, F.TextBrush, New RectangleF(left + 44, y, 50, rowH), F.EllipsisFormat)
        g.DrawString(barLength.ToString & StringTable.Minutes(), F.LabelFont, F.TextBrush, New RectangleF(left + 92, y, 80, rowH), F.EllipsisFormat)

        Dim badgeColor As Color = If(bar.IsRemnant, Color.FromArgb(37, 99, 235), Color.FromArgb(100, 116, 139))
        Dim badgeRect As New RectangleF(left + 166, y + rowH / 2 - 9, 60, 18)
        Using badgeBrush As New SolidBrush(badgeColor)
            Using badgePath As GraphicsPath = RoundedRect(badgeRect, 9)
                g.FillPath(badgeBrush, badgePath)
            End Using
        End Using
        Dim badgeText As String = Translation.Translate(If(bar.IsRemnant, StringTable.YellowCard(), StringTable.NoYellowCard()))
        Dim badgeFontSize = F.BadgeFont.Size
        ' The badge text shrinks in 0.5 pt steps, but not below 5.5 pt, until it fits the badge
        ' width less 4 px.
        ' Each trial font is disposed once measured.
        Do While badgeFontSize > 5.5F
            Using trialFont As New Font(StringTable.FontName(), badgeFontSize, FontStyle.Bold)
                If g.MeasureString(badgeText, trialFont).Width <= badgeRect.Width - 4.0F Then Exit Do
            End Using
            badgeFontSize -= 0.5F
        Loop
        ' When the loop never shrank the size, the shared BadgeFont is reused. Otherwise a font at
        ' the reduced size is made just for this draw. For example, if 7.5 pt is too wide and 7.0
        ' pt fits, the text is drawn at 7.0 pt.
        If badgeFontSize = F.BadgeFont.Size Then
            g.DrawString(badgeText, F.BadgeFont, Brushes.White, badgeRect, F.CenteredFormat)
        Else
            Using resizedFont As New Font(StringTable.FontName(), badgeFontSize, FontStyle.Bold)
                g.DrawString(badgeText, resizedFont, Brushes.White, badgeRect, F.CenteredFormat)
            End Using
        End If

        ' The strip is barLength * scale wide. Because scale is derived from the longest length,
        ' the longest strip exactly fills the strip area.
        Dim stripX As Single = left + LABEL_W
        Dim stripRect As New RectangleF(stripX, barY, barLength * scale, barH)
        Using stripBrush As New LinearGradientBrush(stripRect, Color.FromArgb(235, 237, 242), Color.FromArgb(190, 195, 205), LinearGradientMode.Vertical)
            Using stripPath As GraphicsPath = RoundedRect(stripRect, 5)
                g.FillPath(stripBrush, stripPath)
            End Using
        End Using

        ' X position where the next piece starts. It advances past the leading block, each segment
        ' and each kerf gap.
        Dim cursor As Single = stripX
        ' Non-remnant records get a dark leading block trimLength long, and the member
        ' segments start after it. Its hover region is at least 4 px wide so a very short block
        ' can still be pointed at.
        If Not bar.IsRemnant AndAlso trimLength > 0 Then
            Dim trimWidth As Single = trimLength * scale
            Using trimBrush As New SolidBrush(Color.FromArgb(90, 95, 105))
                g.FillRectangle(trimBrush, stripX, barY + 4, Math.Max(2, trimWidth), barH - 8)
            End Using
            If interactive Then
                stripRegions.Add(Tuple.Create(New RectangleF(stripX, barY, Math.Max(4, trimWidth), barH),
                                              Translation.Translate(StringTable.BrakeStrip()) & StringTable.Colon() & trimLength.ToString & StringTable.Minutes()))
            End If
            cursor += trimWidth
        End If

        For pieceIdx As Integer = 0 To bar.GetPieces.Count - 1
            Dim pieceLength As Integer = bar.GetPieces(pieceIdx)
            Dim segPx As Single = pieceLength * scale
            Dim segRect As New RectangleF(cursor, barY, segPx, barH)
            Dim baseColor As Color = pieceColors(pieceLength)
            ' On a ticked row each colour is mixed 65% toward white. The fill runs from a version
            ' 25% lighter at the top down to the fill colour, and the outline is mixed 25% toward
            ' black.
            Dim fillColor As Color = If(selected, Mix(baseColor, Color.White, 0.65), baseColor)
            Using segBrush As New LinearGradientBrush(segRect, Mix(fillColor, Color.White, 0.25), fillColor, LinearGradientMode.Vertical)
                Using segPath As GraphicsPath = RoundedRect(segRect, 4)
                    g.FillPath(segBrush, segPath)
                    Using pen As New Pen(Mix(fillColor, Color.Black, 0.25), 1)
                        g.DrawPath(pen, segPath)
                    End Using
                End Using
            End Using

            Dim txt As String = pieceLength.ToString
            ' The length is drawn only when it fits inside the segment with 4 px to spare. Narrow
            ' segments stay unlabelled and can be read from the hover tip.
            If g.MeasureString(txt, F.SegmentFont).Width + 4 <= segPx Then
                Using textBrush As New SolidBrush(ContrastTextColor(fillColor))
                    g.DrawString(txt, F.SegmentFont, textBrush, segRect, F.CenteredFormat)
                End Using
            End If

            ' The tooltip text gets the 1-based piece number, the number of pieces and the length,
            ' in that order.
            If interactive Then stripRegions.Add(Tuple.Create(segRect, String.Format(Translation.Translate(StringTable.PlayerSegment()), pieceIdx + 1, bar.GetPieces.Count, pieceLength)))
            cursor += segPx

            ' A kerf gap follows every segment except the last. When GetLeftover is positive, a
            ' gap follows the last segment as well, before the hatched remainder. The marker line
            ' sits in the middle of the gap, which is kerf * scale wide.
            If pieceIdx < bar.GetPieces.Count - 1 OrElse bar.GetLeftover > 0 Then
                Dim kerfWidth As Single = kerf * scale
                Using pen As New Pen(Color.FromArgb(200, 40, 40, 40), 1.5!)
                    g.DrawLine(pen, cursor + kerfWidth / 2, barY - 3, cursor + kerfWidth / 2, barY + barH + 3)
                End Using
                cursor += kerfWidth
            End If
        Next pieceIdx

        ' Right end of the full strip. The hatching below is skipped when the trim, pieces and
        ' gaps reach within 1 px of it.
        Dim stripEnd As Single = stripX + barLength * scale

        ' The hatched remainder covers whatever is left between the last gap and the strip end. It
        ' is drawn only when GetLeftover is positive and more than 1 px remains.
        If bar.GetLeftover > 0 AndAlso (stripEnd - cursor) > 1 Then
            Dim offcutRect As New RectangleF(cursor, barY + 3, stripEnd - cursor, barH - 6)
            Using offcutBrush As New HatchBrush(HatchStyle.WideDownwardDiagonal, Color.FromArgb(150, 150, 150), Color.FromArgb(235, 235, 235))
                Using p As GraphicsPath = RoundedRect(offcutRect, 3)
                    g.FillPath(offcutBrush, p)
                End Using
            End Using
            Dim offcutText As String = bar.GetLeftover.ToString
            Dim sz = g.MeasureString(offcutText, F.SummaryFont)
            ' The leftover figure is drawn only when its width plus 6 px fits the remainder. Its
            ' white backing is the text width plus 4 px, centred in the hatched area.
            If sz.Width + 6 <= offcutRect.Width Then
                Dim bg As New RectangleF(offcutRect.X + (offcutRect.Width - sz.Width - 4) / 2, offcutRect.Y + (offcutRect.Height - sz.Height) / 2, sz.Width + 4, sz.Height)
                g.FillRectangle(Brushes.White, bg)
                g.DrawString(offcutText, F.SummaryFont, F.TextBrush, bg, F.CenteredFormat)
            End If
            If interactive Then stripRegions.Add(Tuple.Create(offcutRect, Translation.Translate(StringTable.TitleTwo()) & StringTable.Colon() & offcutText & StringTable.Minutes()))
        End If

        ' The summary column starts INFO_W from the right edge and is 130 px wide, which leaves
        ' room for the checkbox 34 px from the edge.
        Dim infoX As Single = left + width - INFO_W
        Dim balanceTxt As String
        Dim balanceBrush As Brush = F.MutedBrush
        ' A negative GetLeftover is shown in the PeriodsMissing text, negated to a positive
        ' number, in red. Zero or more shows the ordinary summary.
        If bar.GetLeftover < 0 Then
            balanceTxt = String.Format(Translation.Translate(StringTable.PeriodsMissing()), 0 - bar.GetLeftover)
            balanceBrush = Brushes.Firebrick
        Else
            balanceTxt = Translation.Translate(StringTable.TitleSix()) & StringTable.SpaceString() & bar.GetLeftover.ToString & StringTable.Minutes()
        End If
        g.DrawString(balanceTxt, F.SummaryFont, balanceBrush, New RectangleF(infoX, y, 130, rowH), F.EllipsisFormat)

        ' A 20 x 20 px box centred vertically, 14 px in from the right edge. It is drawn on paper
        ' too but is never ticked there. Its hit area is registered only on screen.
        Dim chkRect As New RectangleF(left + width - 34, y + rowH / 2 - 10, 20, 20)
        If interactive Then checkboxRegions(idx) = chkRect
        Using cbPath As GraphicsPath = RoundedRect(chkRect, 4)
            Using cbBg As New SolidBrush(If(selected, Color.FromArgb(46, 139, 87), Color.White))
                Using cbPen As New Pen(If(selected, Color.FromArgb(46, 139, 87), Color.FromArgb(160, 165, 175)), 1.5F)
                    g.FillPath(cbBg, cbPath)
                    g.DrawPath(cbPen, cbPath)
                End Using
            End Using
        End Using
        If selected Then
            Using tickPen As New Pen(Color.White, 2.5F)
                ' Draws a three-point tick inside the 20 px box: down to (8.5, 14.5), then up to
                ' (16, 5.5).
                g.DrawLines(tickPen, New PointF() {
                    New PointF(chkRect.X + 4, chkRect.Y + 10),
                    New PointF(chkRect.X + 8.5F, chkRect.Y + 14.5F),
                    New PointF(chkRect.X + 16, chkRect.Y + 5.5F)})
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Paint handler for the canvas. It shifts drawing by AutoScrollPosition, which is negative
    ''' once scrolled, so rows are drawn in content coordinates. The hit regions are stored in those
    ''' same coordinates, which is why the mouse handlers subtract AutoScrollPosition before hit
    ''' testing.
    ''' </summary>
    Private Sub DrawCanvas(ByVal sender As Object, ByVal e As PaintEventArgs)

        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        g.TranslateTransform(canvas.AutoScrollPosition.X, canvas.AutoScrollPosition.Y)

        stripRegions.Clear()
        checkboxRegions.Clear()

        Dim canvasWidth As Single = canvas.ClientSize.Width
        ' The strip area is the client width less the label area, the info area and 20 px, but
        ' never less than 200 px. For example, a 1240 px client gives 1240 - 230 - 170 - 20 = 820
        ' px. With a longest length of 6000, that is about 0.137 px per unit.
        Dim scale As Single = Math.Max(200.0F, canvasWidth - LABEL_W - INFO_W - 20) / LongestBarLength()
        ' The visible range starts one row above the top edge and ends two rows below the rows
        ' that fit. For example, scrolled 500 px: (500 - 12) \ 42 - 1 = 10. With a 600 px client:
        ' 10 + 14 + 2 = 26, clamped to the last index. With no bars, lastIdx is -1 and nothing is
        ' drawn.
        Dim firstIdx As Integer = Math.Max(0, (-canvas.AutoScrollPosition.Y - EDGE_PADDING) \ ROW_H - 1)
        Dim lastIdx As Integer = Math.Min(bars.Count - 1, firstIdx + canvas.ClientSize.Height \ ROW_H + 2)

        ' One set of fonts and brushes serves every row of this paint and is disposed once the
        ' rows are done.
        Using F As New PaintResources
            For i As Integer = firstIdx To lastIdx
                DrawStripRow(g, F, i, EDGE_PADDING + i * ROW_H, ROW_H, BAR_H, 0, canvasWidth, scale, True)
            Next i
        End Using

    End Sub

    ''' <summary>
    ''' Builds a landscape document with 40 hundredths-of-an-inch margins. With exportPdf, it hands
    ''' the document to PdfPrinting.ExportToPdf, named after the title part before HideWebLinks, and
    ''' returns. Otherwise it shows the print dialog, and after OK it opens a maximized preview of
    ''' the same document.
    ''' </summary>
    Private Sub PrintChart(Optional ByVal exportPdf As Boolean = False)

        Using doc As New PrintDocument With {.DocumentName = Me.Text}
            doc.DefaultPageSettings.Landscape = True
            doc.DefaultPageSettings.Margins = New Margins(40, 40, 40, 40)
            ' Preview and printing each start a new run over the same handlers. Resetting the
            ' paging state here makes every run begin at the first row on page 1.
            AddHandler doc.BeginPrint, Sub(s, e)
                                           printedRows = 0
                                           pageNumber = 0
                                           notesPrinted = False
                                       End Sub
            AddHandler doc.PrintPage, AddressOf PrintChartPage

            If exportPdf Then
                PdfPrinting.ExportToPdf(Me, doc, Me.Text.Split({StringTable.HideWebLinks()},
                                                               StringSplitOptions.None)(0))
                Exit Sub
            End If

            Using dlg As New PrintDialog With {.Document = doc,
                                              .UseEXDialog = True,
                                              .AllowSomePages = False,
                                              .AllowSelection = False}
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            End Using
            ' Mono's print dialog leaves its own print controller on the document (see MainForm.Print).
            doc.PrintController = Nothing

            Using pv As New PrintPreviewDialog With {.Document = doc,
                                                    .WindowState = FormWindowState.Maximized,
                                                    .Text = Translation.Translate(StringTable.PrintPreviewWindow()) & StringTable.NextLevel() & Me.Text}
                pv.ShowDialog(Me)
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Each call draws the title and description, the colour chips on page 1 only, and as many rows
    ''' as fit starting at printedRows. It then draws the page number and, after the last row, the
    ''' notes. It sets HasMorePages whenever rows or notes remain.
    ''' </summary>
    Private Sub PrintChartPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim g As Graphics = e.Graphics
        PrintHelper.TranslateForHardMargins(sender, e)
        g.SmoothingMode = SmoothingMode.AntiAlias

        pageNumber += 1

        Dim area As Rectangle = e.MarginBounds
        Dim cursorY As Single = area.Top

        Using titleFont As New Font(StringTable.VisualizationFontName(), 15), descFont As New Font(StringTable.FontName(), 9), chipFont As New Font(StringTable.FontName(), 8, FontStyle.Bold)
            Using dark As New SolidBrush(Color.FromArgb(30, 35, 50)),
                gray As New SolidBrush(Color.FromArgb(110, 115, 130)), F As New PaintResources
                ' The title and description repeat on every page, each advancing the cursor by a
                ' fixed 30 and 22 px.
                g.DrawString(Text, titleFont, dark, area.Left, cursorY)
                cursorY += 30
                g.DrawString(description, descFont, gray, area.Left, cursorY)
                cursorY += 22

                If pageNumber = 1 Then
                    Dim px As Single = area.Left
                    For Each kv In pieceColors
                        Dim chip As New RectangleF(px, cursorY, 52, 18)
                        If chip.Right > area.Right Then
                            px = area.Left
                            cursorY += 24
                            chip = New RectangleF(px, cursorY, 52, 18)
                        End If
                        Using chipBrush As New SolidBrush(kv.Value), chipPath As GraphicsPath = RoundedRect(chip, 4),
                            chipText As New SolidBrush(ContrastTextColor(kv.Value))
                            g.FillPath(chipBrush, chipPath)
                            g.DrawString(kv.Key.ToString, chipFont, chipText, chip, F.CenteredFormat)
                        End Using
                        px += 58
                    Next kv
                    cursorY += 30
                End If

                ' Works like the screen scale but uses the page width, with a 100 px floor.
                Dim scale As Single = Math.Max(100.0F, area.Width - LABEL_W - INFO_W - 20) / LongestBarLength()
                Dim newPageStarted As Boolean = False

                ' A row is added while its bottom stays 20 px above the margin bottom. The first
                ' row of a page is drawn even if it does not fit, so every page advances by at
                ' least one row and a tall row cannot make printing loop forever.
                While printedRows < bars.Count
                    If cursorY + 36 > area.Bottom - 20 AndAlso newPageStarted Then
                        e.HasMorePages = True
                        Exit While
                    End If
                    DrawStripRow(g, F, printedRows, cursorY, 36, 22, area.Left, area.Width, scale, False)
                    cursorY += 36
                    printedRows += 1
                    newPageStarted = True
                End While

                ' The page number is right-aligned in a 16 px band at the bottom of the margin
                ' area.
                Using pageFormat As New StringFormat With {.Alignment = StringAlignment.Far}
                    g.DrawString(Translation.Translate(StringTable.PageWord()) & StringTable.SpaceString() & pageNumber.ToString, descFont, gray, New RectangleF(area.Left, area.Bottom - 14, area.Width, 16), pageFormat)
                End Using

                ' The notes go 8 px under the last row if 26 px fits above bottom - 20, or if this
                ' page drew no rows. Otherwise another page is requested. On that page printedRows
                ' already equals Count, so only the title, description and notes print.
                If printedRows >= bars.Count AndAlso Not notesPrinted AndAlso Not String.IsNullOrEmpty(notes) Then
                    If cursorY + 26 <= area.Bottom - 20 OrElse Not newPageStarted Then
                        Using notesFont As New Font(StringTable.FontName(), 10, FontStyle.Bold)
                            g.DrawString(notes, notesFont, dark, area.Left, cursorY + 8)
                        End Using
                        notesPrinted = True
                    Else
                        e.HasMorePages = True
                    End If
                End If

                ' Printing ends only when every row is done and the notes are either printed or
                ' empty. Until then the HasMorePages value set above stands.
                If printedRows >= bars.Count Then
                    If notesPrinted OrElse String.IsNullOrEmpty(notes) Then e.HasMorePages = False
                End If
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Converts the pointer to content coordinates and takes the tooltip text of the first region
    ''' that contains it. A hand cursor shows over any checkbox. The tip is shown 14, 18 px from the
    ''' pointer, or hidden when there is no text, and only when the text differs from hoverText.
    ''' </summary>
    Private Sub MouseMoveCanvas(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim pt As New PointF(e.X - canvas.AutoScrollPosition.X, e.Y - canvas.AutoScrollPosition.Y)
        Dim text As String = StringTable.String_Empty()
        For Each hitRegion In stripRegions
            If hitRegion.Item1.Contains(pt) Then
                text = hitRegion.Item2
                Exit For
            End If
        Next hitRegion
        canvas.Cursor = If(checkboxRegions.Values.Any(Function(r) r.Contains(pt)), Cursors.Hand, Cursors.Default)
        If Not hoverText = text Then
            hoverText = text
            If text = StringTable.String_Empty() Then
                tip.Hide(canvas)
            Else
                tip.Show(text, canvas, e.X + 14, e.Y + 18)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the row whose checkbox was clicked: Remove returns False when the index is absent,
    ''' and then it is added. Only the first matching box is used, and a repaint shows the new
    ''' state.
    ''' </summary>
    Private Sub CanvasMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim pt As New PointF(e.X - canvas.AutoScrollPosition.X, e.Y - canvas.AutoScrollPosition.Y)
        For Each kv In checkboxRegions
            If kv.Value.Contains(pt) Then
                If Not checkedRows.Remove(kv.Key) Then checkedRows.Add(kv.Key)
                canvas.Invalidate()
                Exit For
            End If
        Next kv
    End Sub

    ''' <summary>
    ''' Blends each channel from a toward b by t, where 0 gives a and 1 gives b. The result is
    ''' opaque and clamped to 0 to 255. For example, mixing (79, 129, 189) 65% toward white gives
    ''' (193, 211, 232).
    ''' </summary>
    Private Shared Function Mix(ByVal a As Color, ByVal b As Color, ByVal t As Double) As Color
        Dim lerp = Function(x As Byte, y As Byte) As Integer
                       Return Math.Max(0, Math.Min(255, CInt(x + (CInt(y) - x) * t)))
                   End Function
        Return Color.FromArgb(lerp(a.R, b.R), lerp(a.G, b.G), lerp(a.B, b.B))
    End Function

#Region "Rounded corners"

    ''' <summary>
    ''' The corner diameter is twice rad, limited by the shorter side. Below 1 px a plain rectangle
    ''' is returned. For example, a 3 px wide segment with rad 4 gets d = 3. The arcs run clockwise
    ''' from the top-left corner, and the caller disposes the returned path.
    ''' </summary>
    Private Shared Function RoundedRect(ByVal r As RectangleF, ByVal rad As Single) As GraphicsPath
        Dim p As New GraphicsPath
        Dim d As Single = Math.Min(rad * 2.0F, Math.Min(r.Width, r.Height))
        If d < 1.0F Then
            p.AddRectangle(r)
            Return p
        End If
        p.AddArc(r.X, r.Y, d, d, 180, 90)
        p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
        p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
        p.CloseFigure()
        Return p
    End Function

#End Region

#Region "Helper functions"

    ''' <summary>
    ''' Returns the longest strip length using the length fallback. For an empty list it returns
    ''' standardBarLength.
    ''' </summary>
    Private Function LongestBarLength() As Integer
        ' Divisor for both the screen and the print scale, so the longest strip spans the full
        ' strip area.
        Return (From bar In bars Select If(bar.GetLength > 0, bar.GetLength,
                                            standardBarLength)).DefaultIfEmpty(standardBarLength).Max()
    End Function

#End Region

#Region "Nested types"

    ''' <summary>
    ''' Fonts, brushes and formats shared by every row of one paint or one printed page. A single
    ''' Dispose frees them all.
    ''' </summary>
    Private NotInheritable Class PaintResources
        Implements IDisposable

        Public ReadOnly LabelFont As Font = New Font(StringTable.FontName(), 9.5F)
        Public ReadOnly NumberFont As Font = New Font(StringTable.VisualizationFontName(), 9.5F)
        Public ReadOnly SegmentFont As Font = New Font(StringTable.VisualizationFontName(), 8.5F)
        Public ReadOnly SummaryFont As Font = New Font(StringTable.FontName(), 8.0F)
        Public ReadOnly BadgeFont As Font = New Font(StringTable.FontName(), 7.5F, FontStyle.Bold)
        Public ReadOnly TextBrush As New SolidBrush(Color.FromArgb(35, 40, 55))
        Public ReadOnly MutedBrush As New SolidBrush(Color.FromArgb(120, 125, 140))
        Public ReadOnly CenteredFormat As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        Public ReadOnly EllipsisFormat As New StringFormat With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap, .Trimming = StringTrimming.EllipsisCharacter}

        Public Sub Dispose() Implements IDisposable.Dispose
            LabelFont.Dispose()
            NumberFont.Dispose()
            SegmentFont.Dispose()
            SummaryFont.Dispose()
            BadgeFont.Dispose()
            TextBrush.Dispose()
            MutedBrush.Dispose()
            CenteredFormat.Dispose()
            EllipsisFormat.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Panel that paints itself with double buffering. ResizeRedraw repaints the whole surface
    ''' after a resize instead of only the newly exposed part.
    ''' </summary>
    Private Class DoubleBufferedPanel : Inherits Panel
        Public Sub New()
            MyBase.New()
            DoubleBuffered = True
            ResizeRedraw = True
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        End Sub
    End Class

#End Region

End Class
