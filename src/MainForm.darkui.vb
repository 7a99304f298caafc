' Adds menu handlers for opening a pending file and clearing recent files to the partial MainForm,
' plus a set of nested UI classes. The nested classes are a translucent dimming overlay with
' see-through cutouts, a coloured frame that rings a target rectangle, a borderless rounded
' confirmation dialog built row by row, and a ToolStrip renderer. For the dialog, callers
' construct it, call AddDetailRow, then AddButton for each action, and subscribe to Dismissed
' through AddDismissHandler. Escape and the close label both raise Dismissed. The overlay, frame
' and dialog each replace their window Region and dispose the previous one. The renderer asks the
' owning form for item groups, captions, the active item test and the save-to-stock button.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports App.Text

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Does nothing, silently, when PendingFilePath is blank or no longer exists on disk; only an
    ''' existing path reaches LoadFile.
    ''' </summary>
    Private Sub OpenPendingFile(sender As Object, e As EventArgs)
        If Not String.IsNullOrWhiteSpace(Me.PendingFilePath) AndAlso File.Exists(Me.PendingFilePath) Then
            Me.LoadFile(Me.PendingFilePath)
        End If
    End Sub

    ''' <summary>
    ''' The list is cleared and persisted before the menu is rebuilt, so the rebuilt menu reflects
    ''' the now-empty list.
    ''' </summary>
    Private Sub ClearRecentFiles(sender As Object, e As EventArgs)
        RegistrySettings.RecentItems.Clear()
        RegistrySettings.SaveSettings()
        RebuildRecentFilesMenu()
    End Sub

    Private Function IsResultSourceList(item As Playlist) As Boolean
        ' Ordinal, case-insensitive match, so a path differing from _keptStockListPath only in
        ' letter case still counts as the source list.
        Return String.Equals(item.FilePath, _keptStockListPath, StringComparison.OrdinalIgnoreCase)
    End Function

#Region "Custom DarkUI Dialog Form"

    ''' <summary>
    ''' Borderless, taskbar-hidden form placed by explicit bounds; at 45% opacity it tints whatever
    ''' lies beneath it.
    ''' </summary>
    Friend NotInheritable Class DimmingOverlay
        Inherits Form

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                ' Returning True lets the overlay be shown without taking focus from the window
                ' the user is working in.
                Return True
            End Get
        End Property

        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.None
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
            Me.BackColor = Color.FromArgb(15, 26, 36)
            Me.Opacity = 0.45
            Me.ControlBox = False
        End Sub

        Public Sub ExcludeRegions(cutouts As List(Of Rectangle))
            ' Cut out the given screen rectangles so they show through undimmed.
            Dim newRegion As New Region(New Rectangle(Point.Empty, Me.Size))
            For Each cutout In cutouts
                ' Cutouts arrive in screen coordinates and are shifted into form coordinates.
                ' Example: overlay at (100, 50) and cutout (300, 200, 80, 40) exclude (200, 150,
                ' 80, 40). The base rectangle uses the current Size, so bounds must be set before
                ' calling this.
                newRegion.Exclude(New Rectangle(cutout.X - Me.Left, cutout.Y - Me.Top, cutout.Width, cutout.Height))
            Next
            ' The new region is assigned before the old one is disposed, so the form never holds a
            ' disposed region; the old one is Nothing on first use.
            Dim oldRegion As Region = Me.Region
            Me.Region = newRegion
            oldRegion?.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Solid AcceptColor window whose region is a hollow ring around a target rectangle.
    ''' </summary>
    Friend NotInheritable Class HighlightFrame
        Inherits Form

        Private ReadOnly _borderWidth As Integer

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Public Sub New(borderWidth As Integer)
            ' Border width is clamped to at least 2 pixels, so 0 or negative input still yields a
            ' visible ring.
            Me._borderWidth = Math.Max(2, borderWidth)
            Me.FormBorderStyle = FormBorderStyle.None
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
            Me.BackColor = AcceptColor
            Me.ControlBox = False
        End Sub

        Public Sub SetHighlightBounds(target As Rectangle)
            ' Set the form size to fit the target and cut out its area by the border width.
            Me.Bounds = Rectangle.Inflate(target, _borderWidth, _borderWidth)
            Dim newRegion As New Region(New Rectangle(Point.Empty, Me.Size))
            ' Example: target (10, 20, 100, 50) with border 4 gives bounds (6, 16, 108, 58).
            ' Removing (4, 4, 100, 50) leaves a 4-pixel ring exactly around the target.
            newRegion.Exclude(New Rectangle(_borderWidth, _borderWidth, target.Width, target.Height))
            Dim oldRegion As Region = Me.Region
            Me.Region = newRegion
            oldRegion?.Dispose()
        End Sub

    End Class

    Friend NotInheritable Class ConfirmDialog
        Inherits Form

        Public Delegate Sub DismissHandler()

        ''' <summary>
        ''' The dialog only raises this event on Escape or the close label; it never closes itself,
        ''' so subscribers must close or hide it.
        ''' </summary>
        Public Event Dismissed As DismissHandler

        Public Sub AddDismissHandler(ByVal handler As DismissHandler)
            AddHandler Dismissed, handler
        End Sub

        Private ReadOnly _owner As MainForm
        Private ReadOnly _contentPanel As TableLayoutPanel
        Private ReadOnly _buttonPanel As FlowLayoutPanel
        Private ReadOnly _rememberCheckBox As CheckBox
        ''' <summary>
        ''' DPI-scaled width shared by the header, message and note labels, fixed at construction.
        ''' </summary>
        Private ReadOnly _contentWidth As Integer

        ''' <summary>
        ''' Reads and writes the checkbox directly, even when AddDetailRow did not place it on
        ''' screen; Hidden keeps the designer from serializing it.
        ''' </summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property IsChecked As Boolean
            Get
                Return _rememberCheckBox.Checked
            End Get
            Set(ByVal value As Boolean)
                _rememberCheckBox.Checked = value
            End Set
        End Property

        Public Sub New(parentForm As MainForm, baseWidth As Integer)
            Me._owner = parentForm
            ' The labels all share one DPI-scaled width, so they line up.
            Me._contentWidth = parentForm.ScaleValue(baseWidth)
            Me.FormBorderStyle = FormBorderStyle.None
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
            Me.BackColor = Color.White
            ' Font family name comes from StringTable.B(); the header labels use the same family
            ' at other sizes.
            Me.Font = New Font(StringTable.B(), 9.5!)
            ' KeyPreview lets the form see KeyDown before the focused child, which is what makes
            ' the Escape handler below work from any control.
            Me.KeyPreview = True
            Me.AutoSize = True
            ' The form sizes itself to its content; each resulting layout pass recomputes the
            ' rounded region in OnLayout.
            Me.AutoSizeMode = AutoSizeMode.GrowAndShrink
            Me.Padding = New Padding(parentForm.ScaleValue(16), parentForm.ScaleValue(12), parentForm.ScaleValue(16), parentForm.ScaleValue(12))

            ' A single-column table holds all rows of the dialog.
            _contentPanel = New TableLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .ColumnCount = 1, .Dock = DockStyle.Fill, .BackColor = Color.White}
            Me.Controls.Add(_contentPanel)

            ' Since we have to create a checkbox, we may as well make it now.
            _rememberCheckBox = New CheckBox With {.Text = Translation.Translate(StringTable.dC()), .AutoSize = True, .ForeColor = Color.FromArgb(90, 103, 116),
                .Anchor = AnchorStyles.Left, .Margin = New Padding(0, parentForm.ScaleValue(6), parentForm.ScaleValue(12), 0)}

            ' The (flow) panel for the buttons, which AddButton() fills.
            _buttonPanel = New FlowLayoutPanel With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .FlowDirection = FlowDirection.LeftToRight,
                .WrapContents = False, .Anchor = AnchorStyles.Right, .Margin = Padding.Empty}

            ' And, of course, we need an Escape KeyDown handler to cancel.
            AddHandler Me.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                                       ' Escape works no matter what control has focus:
                                       If e.KeyCode = Keys.Escape Then RaiseEvent Dismissed()
                                   End Sub
        End Sub

        ''' <summary>
        ''' There is one checkbox and one button panel per dialog, so a second call moves them into
        ''' the newest bottom row. Buttons added by AddButton, before or after this call, appear in
        ''' that single panel. Layout is suspended so all rows are measured in one pass at the end.
        ''' </summary>
        Public Sub AddDetailRow(title As String, badge As String, message As String, note As String, showCheckBox As Boolean)
            Me._contentPanel.SuspendLayout()

            ' Create heading row with left- and right-aligned sub-labels
            Dim headerRow As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 3, .Dock = DockStyle.Fill,
                .Margin = Padding.Empty, .Width = Me._contentWidth}
            ' Column 0 absorbs all spare width, which pushes the badge and close label against the
            ' right edge.
            headerRow.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            headerRow.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            headerRow.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            ' The title may wrap at the content width minus 70 scaled pixels, leaving room for the
            ' badge and close columns; height 0 means no height limit.
            headerRow.Controls.Add(New Label With {.Text = title, .AutoSize = True, .Font = New Font(StringTable.B(), 11, FontStyle.Bold),
                    .ForeColor = Color.FromArgb(15, 26, 36), .MaximumSize = New Size(Me._contentWidth - _owner.ScaleValue(70), 0), .Margin = New Padding(0, 0, 0, _owner.ScaleValue(6))}, 0, 0)
            headerRow.Controls.Add(New Label With {.Text = badge, .AutoSize = True, .ForeColor = Color.FromArgb(107, 119, 133),
                 .Font = New Font(StringTable.B(), 9, FontStyle.Bold), .Margin = New Padding(_owner.ScaleValue(6), _owner.ScaleValue(3), _owner.ScaleValue(6), 0)}, 1, 0)
            Dim closeLabel As New Label With {.Text = StringTable.GetCachedString4465(), .AutoSize = True, .ForeColor = Color.FromArgb(138, 150, 163),
                .Cursor = Cursors.Hand, .Margin = New Padding(0, _owner.ScaleValue(1), 0, 0)}
            ' The close label behaves exactly like Escape: it raises Dismissed and nothing more.
            AddHandler closeLabel.Click, Sub() RaiseEvent Dismissed()
            headerRow.Controls.Add(closeLabel, 2, 0)

            ' Add that to the main table
            Me._contentPanel.Controls.Add(headerRow)

            ' Add subheading and main text labels as is and set a max width.
            Me._contentPanel.Controls.Add(New Label With {.Text = message, .AutoSize = True, .MaximumSize = New Size(Me._contentWidth, 0), .ForeColor = Color.FromArgb(31, 41, 51), .Margin = New Padding(0, 0, 0, _owner.ScaleValue(4))})
            ' A null or empty note adds no row at all.
            If Not String.IsNullOrEmpty(note) Then
                ' Put the note in a label that draws an accent bar on its left
                Dim noteLabel As New Label With {.Text = note, .AutoSize = True, .MaximumSize = New Size(Me._contentWidth, 0),
                    .BackColor = Color.FromArgb(244, 248, 238), .ForeColor = Color.FromArgb(31, 41, 51),
                    .Padding = New Padding(_owner.ScaleValue(9), _owner.ScaleValue(6), _owner.ScaleValue(8), _owner.ScaleValue(6)), .Margin = New Padding(0, _owner.ScaleValue(4), 0, _owner.ScaleValue(4))}
                ' The bar is painted after the label draws its text; the 9-pixel left padding
                ' keeps the text clear of the 3-pixel bar.
                AddHandler noteLabel.Paint, Sub(sender As Object, e As PaintEventArgs)
                                                Using accentBrush As New SolidBrush(AcceptColor)
                                                    e.Graphics.FillRectangle(accentBrush, 0, 0, _owner.ScaleValue(3), noteLabel.Height)
                                                End Using
                                            End Sub
                Me._contentPanel.Controls.Add(noteLabel)
            End If

            ' Create bottom row with CheckBox/spacer and flowpanel for buttons
            Dim bottomRow As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .Dock = DockStyle.Fill, .Margin = New Padding(0, _owner.ScaleValue(8), 0, 0)}
            bottomRow.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            bottomRow.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            ' Without the checkbox, an empty label fills column 0 so the button panel still lands
            ' in the right-hand AutoSize column.
            If showCheckBox Then
                bottomRow.Controls.Add(_rememberCheckBox, 0, 0)
            Else
                bottomRow.Controls.Add(New Label With {.AutoSize = True}, 0, 0)
            End If
            bottomRow.Controls.Add(_buttonPanel, 1, 0)
            Me._contentPanel.Controls.Add(bottomRow)

            ' And make it all happen
            Me._contentPanel.ResumeLayout(True)
        End Sub

        ''' <summary>
        ''' Buttons flow left to right in call order, each with a 6-pixel left gap. A primary button
        ''' becomes AcceptButton so Enter triggers it; if several are primary, the last one added
        ''' wins.
        ''' </summary>
        Public Sub AddButton(caption As String, isPrimary As Boolean, callback As Action)
            Dim actionButton As New Button
            actionButton.Text = caption
            actionButton.AutoSize = True
            actionButton.AutoSizeMode = AutoSizeMode.GrowAndShrink
            actionButton.FlatStyle = FlatStyle.Flat
            actionButton.Cursor = Cursors.Hand
            actionButton.Padding = New Padding(_owner.ScaleValue(8), _owner.ScaleValue(2), _owner.ScaleValue(8), _owner.ScaleValue(2))
            actionButton.Margin = New Padding(_owner.ScaleValue(6), 0, 0, 0)
            actionButton.MinimumSize = New Size(0, _owner.ScaleValue(30))
            If isPrimary Then
                actionButton.BackColor = AcceptColor
                actionButton.ForeColor = Color.White
                actionButton.FlatAppearance.BorderColor = AcceptColor
                actionButton.FlatAppearance.MouseOverBackColor = AcceptHoverColor
                Me.AcceptButton = actionButton
            Else
                actionButton.BackColor = Color.White
                actionButton.ForeColor = Color.FromArgb(31, 41, 51)
                actionButton.FlatAppearance.BorderColor = Color.FromArgb(197, 206, 216)
                actionButton.FlatAppearance.MouseOverBackColor = Color.FromArgb(235, 239, 243)
            End If
            ' The callback is invoked on every click; passing Nothing makes the click throw a
            ' NullReferenceException.
            AddHandler actionButton.Click, Sub() callback()
            _buttonPanel.Controls.Add(actionButton)
        End Sub

        ''' <summary>
        ''' Every button is disabled, not just the last one. With no buttons, last is -1 but the
        ''' guard skips the relabel.
        ''' </summary>
        Public Sub SetLastButtonText(caption As String)
            ' Disable all buttons and relabel the last one.
            Dim last As Int32 = _buttonPanel.Controls.Count - 1
            For Each buttonControl As Control In _buttonPanel.Controls
                buttonControl.Enabled = False
            Next
            If _buttonPanel.Controls.Count > 0 Then _buttonPanel.Controls(last).Text = caption
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            ' Update the rounded form region whenever the layout changes
            ' (e.g. due to resize), not just at Load
            MyBase.OnLayout(e)
            ' Before the first real layout the size can be zero, and no region is built then.
            If Me.Width > 0 AndAlso Me.Height > 0 Then
                Dim radius As Int32 = _owner.ScaleValue(10)
                Using outline As New GraphicsPath()
                    ' Example: radius 10 gives 20×20 arcs; with Width 300 the right arcs start at
                    ' x = 279. The -1 keeps the right and bottom arcs inside the last pixel row
                    ' and column.
                    outline.AddArc(0, 0, radius * 2, radius * 2, 180, 90)
                    outline.AddArc(Me.Width - (radius * 2) - 1, 0, radius * 2, radius * 2, 270, 90)
                    outline.AddArc(Me.Width - (radius * 2) - 1, Me.Height - (radius * 2) - 1, radius * 2, radius * 2, 0, 90)
                    outline.AddArc(0, Me.Height - (radius * 2) - 1, radius * 2, radius * 2, 90, 90)
                    outline.CloseFigure()
                    Dim oldRegion As Region = Me.Region
                    ' A fresh region replaces the old one on every layout pass, and the old one is
                    ' disposed right after the swap.
                    Me.Region = New Region(outline)
                    oldRegion?.Dispose()
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Draws the same arc geometry as OnLayout, so the anti-aliased grey outline follows the
        ''' clipped rounded edge.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)

            ' Draw an outer border along the rounded form region
            Dim radius As Int32 = _owner.ScaleValue(10)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using borderPath As New GraphicsPath()
                Using borderPen As New Pen(Color.FromArgb(197, 206, 216))
                    borderPath.AddArc(0, 0, radius * 2, radius * 2, 180, 90)
                    borderPath.AddArc(Me.Width - (radius * 2) - 1, 0, radius * 2, radius * 2, 270, 90)
                    borderPath.AddArc(Me.Width - (radius * 2) - 1, Me.Height - (radius * 2) - 1, radius * 2, radius * 2, 0, 90)
                    borderPath.AddArc(0, Me.Height - (radius * 2) - 1, radius * 2, radius * 2, 90, 90)
                    borderPath.CloseFigure()
                    e.Graphics.DrawPath(borderPen, borderPath)
                End Using
            End Using
        End Sub

        Private Sub OnCloseClicked(sender As Object, e As EventArgs)
            ' Raises Dismissed, the same way the close label and Escape do.
            RaiseEvent Dismissed()
        End Sub

    End Class

    ''' <summary>
    ''' Plain field holder; its string fields start from StringTable.u() rather than Nothing.
    ''' </summary>
    Private NotInheritable Class MenuEntry

        Public Kind As String = StringTable.u()
        Public X As Single
        Public Page As Int32
        Public Y As Single
        Public Text As String = StringTable.u()
        Public Value As String = StringTable.u()

    End Class

    Partial Friend NotInheritable Class ConfirmDialog2
        Inherits Form

        ''' <summary>
        ''' Backing field for TourRequested, which only stores and returns it.
        ''' </summary>
        Private _tourRequested As Boolean

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property TourRequested As Boolean
            Get
                Return Me._tourRequested
            End Get
            Set(ByVal value As Boolean)
                Me._tourRequested = value
            End Set
        End Property

    End Class

#End Region

    ''' <summary>
    ''' Paints the toolbar flat: a solid background, group captions in a strip along the bottom, a
    ''' bottom border line and rounded hover/press fills.
    ''' </summary>
    Private NotInheritable Class MenuRenderer
        Inherits ToolStripProfessionalRenderer

        Private ReadOnly _owner As MainForm

        Public Sub New(owner As MainForm)
            Me._owner = owner
            ' Turns off the base renderer's rounded toolstrip corners.
            Me.RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
            Dim captionHeight As Int32
            Using backBrush As New SolidBrush(ActiveBackColor)
                e.Graphics.FillRectangle(backBrush, e.AffectedBounds)
            End Using
            ' The caption strip height is taken from the owner's bottom padding, so captions fit
            ' in space the toolbar reserves.
            captionHeight = Me._owner.GetBottomPadding()
            ' Captions sit in a strip of captionHeight at the bottom of the toolbar, with the
            ' separator line on the row just above it. Example: Height 70 and captionHeight 18 put
            ' the line at y = 51 and the text in rows 52 to 69.
            Dim textTop As Int32 = e.ToolStrip.Height - captionHeight - 1
            Using captionFont As Font = Me._owner.CreateToolbarFont()
                Using separatorPen As New Pen(BorderColor)
                    For Each itemGroup As List(Of ToolStripItem) In Me._owner.GetItemGroups()
                        'separator line goes above the caption of the group
                        Dim text As String = Me._owner.GetGroupCaption(itemGroup)
                        'if no caption, just leave a blank space
                        If Not String.IsNullOrEmpty(text) Then
                            ' Groups with a caption must be non-empty, because Min and Max throw
                            ' on an empty sequence. Example: items spanning 10 to 150 with a scale
                            ' of 4 give a line from 14 to 146 and a text box 140 wide.
                            Dim left As Int32 = itemGroup.Min(Function(x) x.Bounds.Left)
                            Dim right As Int32 = itemGroup.Max(Function(x) x.Bounds.Right)
                            e.Graphics.DrawLine(separatorPen, left + Me._owner.ScaleValue(4), textTop, right - Me._owner.ScaleValue(4), textTop)
                            Dim textBounds As New Rectangle(left, textTop + 1, right - left, captionHeight)
                            ' Captions are centred on one line; NoPrefix shows an ampersand
                            ' literally, and EndEllipsis trims text wider than the group.
                            TextRenderer.DrawText(e.Graphics, text, captionFont, textBounds, MutedTextColor, TextFormatFlags.HorizontalCenter Or
                                TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
                        End If
                    Next
                End Using
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
            Using borderPen As New Pen(BorderColor)
                ' Replaces the base border with a single line along the bottom row only.
                e.Graphics.DrawLine(borderPen, 0, e.ToolStrip.Height - 1, e.ToolStrip.Width, e.ToolStrip.Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnRenderSeparator(e As ToolStripSeparatorRenderEventArgs)
            ' Vertical line at the item's horizontal centre, inset 4 scaled pixels from the top
            ' and 2 from the bottom.
            Dim x As Int32 = e.Item.Width \ 2
            Using separatorPen As New Pen(Color.FromArgb(211, 218, 225))
                e.Graphics.DrawLine(separatorPen, x, Me._owner.ScaleValue(4), x, e.Item.Height - Me._owner.ScaleValue(2))
            End Using
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(e As ToolStripItemRenderEventArgs)
            Dim item As ToolStripItem = e.Item
            Dim buttonRect As Rectangle = New Rectangle(Point.Empty, item.Size)
            ' The fill is inset by 1 pixel on every side so neighbouring highlights do not touch.
            buttonRect.Inflate(-1, -1)
            Dim buttonColor As Color = Color.Empty
            'the save-to-stock button is drawn differently
            If item Is Me._owner._saveToStockButton AndAlso item.Enabled Then
                ' Pressed takes precedence over hover, and otherwise a resting tint is used, so
                ' the enabled save-to-stock button is always filled and outlined in red.
                buttonColor = If(item.Pressed, Color.FromArgb(246, 190, 190), If(item.Selected, Color.FromArgb(250, 212, 212), Color.FromArgb(253, 230, 230)))
                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
                Using buttonPath = MenuRenderer.CreateRoundedPath(buttonRect, Me._owner.ScaleValue(5))
                    Using buttonBrush As New SolidBrush(buttonColor)
                        Using buttonPen As New Pen(Color.FromArgb(200, 40, 40), Math.Max(1.0F, CSng(Me._owner.ScaleValue(1))))
                            e.Graphics.FillPath(buttonBrush, buttonPath)
                            e.Graphics.DrawPath(buttonPen, buttonPath)
                        End Using
                    End Using
                End Using
                ' Smoothing is reset before returning so later drawing on the same Graphics is not
                ' anti-aliased by accident.
                e.Graphics.SmoothingMode = SmoothingMode.Default
                Return
            End If
            'active items get a green highlight, all others a blue one
            If Me._owner.IsActiveItem(item) Then
                If item.Enabled AndAlso item.Pressed Then
                    buttonColor = Color.FromArgb(214, 230, 194)
                ElseIf item.Enabled AndAlso item.Selected Then
                    buttonColor = Color.FromArgb(234, 242, 223)
                End If
            Else
                If item.Enabled AndAlso item.Pressed Then
                    buttonColor = Color.FromArgb(210, 224, 238)
                ElseIf item.Enabled AndAlso item.Selected Then
                    buttonColor = Color.FromArgb(227, 236, 245)
                End If
            End If
            If Not buttonColor.IsEmpty Then
                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
                Using buttonPath = MenuRenderer.CreateRoundedPath(buttonRect, Me._owner.ScaleValue(5))
                    Using buttonBrush As New SolidBrush(buttonColor)
                        e.Graphics.FillPath(buttonBrush, buttonPath)
                    End Using
                End Using
                e.Graphics.SmoothingMode = SmoothingMode.Default
            End If
        End Sub

        Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
            'the save-to-stock button is drawn differently
            If e.Item Is Me._owner._saveToStockButton AndAlso e.Item.Enabled Then
                ' The save-to-stock check comes first, so that button stays red even if
                ' IsActiveItem also matches it.
                e.TextColor = Color.FromArgb(180, 25, 25)
                'so are active items
            ElseIf Me._owner.IsActiveItem(e.Item) AndAlso e.Item.Enabled Then
                e.TextColor = AcceptColor
            ElseIf Not e.Item.Enabled Then
                ' A disabled save-to-stock or active item falls through to this grey. Any other item
                ' keeps its default text colour.
                e.TextColor = Color.FromArgb(160, 168, 176)
            End If

            ' The base renderer draws the text using whatever TextColor was chosen above.
            MyBase.OnRenderItemText(e)
        End Sub

        ''' <summary>
        ''' Diameter is at least 2. Example: a 40×24 button inset to (1, 1, 38, 22) with radius 5
        ''' gets 10-pixel arcs tucked into each corner.
        ''' </summary>
        Private Shared Function CreateRoundedPath(rect As Rectangle, cornerRadius As Int32) As GraphicsPath
            Dim diameter As Int32 = Math.Max(2, cornerRadius * 2)
            Dim path As New GraphicsPath()
            path.AddArc(rect.X, rect.Y, diameter, diameter, 180.0F, 90.0F)
            path.AddArc(rect.Right - diameter, rect.Y, diameter, diameter, 270.0F, 90.0F)
            path.AddArc(rect.Right - diameter, rect.Bottom - diameter, diameter, diameter, 0.0F, 90.0F)
            path.AddArc(rect.X, rect.Bottom - diameter, diameter, diameter, 90.0F, 90.0F)
            path.CloseFigure()
            Return path
        End Function

    End Class

End Class
