' Draws small outline icons into bitmaps. RenderIcon creates a square, transparent bitmap and an
' anti-aliased Graphics scaled so that a 24-unit design grid fills the bitmap. It then hands that
' Graphics and a round-capped pen to DrawIcon. DrawIcon chooses the shapes by comparing the icon
' name with names from StringTable, and builds polygons and polylines through two helpers that
' read flat x,y coordinate pairs. A name that matches no case draws nothing, so the caller gets a
' blank transparent bitmap.
Imports System.Drawing.Drawing2D
Imports App.Text

Friend Module IconRenderer

    ' Tekent een lijnicoon op een raster van 24x24 en schaalt dit naar een
    ' transparante bitmap op het gevraagde formaat (min 8x8px).
    ' Lijnen hebben afgeronde uiteinden en hoeken.
    Friend Function RenderIcon(ByVal iconName As String, ByVal pixelSize As Integer, ByVal penColor As Color) As Bitmap
        ' Width and height come from the same clamped value, so the bitmap is always square, and a
        ' zero or negative size still gives a valid 8x8 image instead of an ArgumentException from
        ' Bitmap.
        Dim bitmap = New Bitmap(Math.Max(8, pixelSize), Math.Max(8, pixelSize))
        Using graphics = System.Drawing.Graphics.FromImage(bitmap)
            graphics.SmoothingMode = SmoothingMode.AntiAlias
            graphics.PixelOffsetMode = PixelOffsetMode.HighQuality
            graphics.Clear(Color.Transparent)
            ' The scale maps grid units to pixels: at pixelSize 48 the factor is 2, so grid point
            ' (12, 12) lands on pixel (24, 24). The pen width is in grid units too, so 1.6 becomes
            ' about 3.2 pixels at that size.
            graphics.ScaleTransform(bitmap.Width / 24.0F, bitmap.Height / 24.0F)
            Using pen As New Pen(penColor, 1.6F)
                pen.StartCap = LineCap.Round
                pen.EndCap = LineCap.Round
                pen.LineJoin = LineJoin.Round
                DrawIcon(graphics, pen, iconName)
            End Using
        End Using
        ' Only the Graphics and the Pen are disposed here; the caller owns the returned bitmap and
        ' must dispose it.
        Return bitmap
    End Function

    ''' <summary>
    ''' Reads the values as consecutive x,y pairs and closes the polygon back to its first point. An
    ''' odd trailing value is dropped by the integer division: 11 values give 11 \ 2 = 5 points.
    ''' </summary>
    Private Sub DrawClosedShape(ByVal graphics As Graphics, ByVal pen As Pen, ParamArray pts() As Single)
        Dim points(pts.Length \ 2 - 1) As PointF
        For index = 0 To points.Length - 1
            points(index) = New PointF(pts(index * 2), pts(index * 2 + 1))
        Next
        graphics.DrawPolygon(pen, points)
    End Sub

    ''' <summary>
    ''' Uses the same pair parsing as DrawClosedShape but leaves the path open, so the last point is
    ''' not joined back to the first.
    ''' </summary>
    Private Sub DrawOpenLines(ByVal graphics As Graphics, ByVal pen As Pen, ParamArray pts() As Single)
        Dim points(pts.Length \ 2 - 1) As PointF
        For index = 0 To points.Length - 1
            points(index) = New PointF(pts(index * 2), pts(index * 2 + 1))
        Next
        graphics.DrawLines(pen, points)
    End Sub

    ''' <summary>
    ''' Select Case tests the cases in order against the StringTable values, and the first one equal
    ''' to iconName is drawn.
    ''' </summary>
    Private Sub DrawIcon(ByVal graphics As Graphics, ByVal pen As Pen, ByVal iconName As String)
        Select Case iconName
            Case StringTable.GetNewIconName()
                ' Pagina met omgeslagen hoek + plus-teken
                DrawClosedShape(graphics, pen, 6, 3, 14, 3, 18, 7, 18, 21, 6, 21)
                ' The corner path starts at the notch (14, 3) and ends at (18, 7), the same two
                ' points where the page outline cuts its top-right corner.
                DrawOpenLines(graphics, pen, 14, 3, 14, 7, 18, 7)
                graphics.DrawLine(pen, 12, 11, 12, 17)   ' verticale deel van het plus-teken
                graphics.DrawLine(pen, 9, 14, 15, 14)    ' horizontaal deel van het plus-teken
            Case StringTable.GetCachedString4176()
                ' A closed outline with a raised step between x 9 and 11, plus a full-width
                ' divider at y 11.
                DrawClosedShape(graphics, pen, 3, 7, 9, 7, 11, 9, 21, 9, 21, 19, 3, 19)
                graphics.DrawLine(pen, 3, 11, 21, 11)
            Case StringTable.GetCachedString4177()
                ' A page outline with a clipped top-right corner, a notch from x 8 to 15 on the
                ' top edge, and a rectangle in the lower half.
                DrawClosedShape(graphics, pen, 4, 4, 17, 4, 20, 7, 20, 20, 4, 20)
                DrawOpenLines(graphics, pen, 8, 4, 8, 9, 15, 9, 15, 4)
                graphics.DrawRectangle(pen, 7, 13, 10, 7)
            Case StringTable.GetCachedString4178()
                graphics.DrawRectangle(pen, 4, 4, 16, 16)    ' rooster exterieur
                graphics.DrawLine(pen, 4, 9, 20, 9)          ' rooster horizontaal deel 1
                graphics.DrawLine(pen, 4, 14, 20, 14)        ' rooster horizontaal deel 2
                graphics.DrawLine(pen, 10, 4, 10, 20)        ' rooster verticaal deel 1
            Case StringTable.GetCachedString4179()
                ' Printerkast met uitschuiflade
                DrawOpenLines(graphics, pen, 7, 9, 7, 4, 17, 4, 17, 9)
                graphics.DrawRectangle(pen, 4, 9, 16, 7)
                DrawClosedShape(graphics, pen, 7, 14, 17, 14, 17, 20, 7, 20)
            Case StringTable.GetCachedString4180()
                ' A right-pointing triangle whose tip sits at (19, 12), the vertical centre of the
                ' grid.
                DrawClosedShape(graphics, pen, 6, 5, 19, 12, 6, 19)
            Case StringTable.GetCachedString4181()
                graphics.DrawRectangle(pen, 3, 6, 18, 4)     ' bovenste lade
                graphics.DrawRectangle(pen, 3, 14, 18, 4)    ' onderste lade
                graphics.DrawLine(pen, 10, 6, 10, 10)        ' handgreep bovenste lade
                graphics.DrawLine(pen, 15, 14, 15, 18)       ' handgreep onderste lade
            Case StringTable.GetCachedString4182()
                ' A six-point zig-zag polygon, closed from (12, 10) back to the top point (13, 3).
                DrawClosedShape(graphics, pen, 13, 3, 5, 14, 11, 14, 10, 21, 18, 10, 12, 10)
            Case StringTable.GetCachedString4183()
                graphics.DrawRectangle(pen, 3, 5, 18, 14)    ' lage rechthoek met platte bovenkant
                graphics.DrawLine(pen, 6, 9, 13, 9)          ' tekstregels midden
                graphics.DrawLine(pen, 6, 12, 17, 12)
                graphics.DrawLine(pen, 6, 15, 11, 15)        ' korte regel onderaan midden
            Case StringTable.GetCachedString1055()
                DrawClosedShape(graphics, pen, 3, 8, 12, 4, 21, 8, 21, 19, 3, 19)
                DrawOpenLines(graphics, pen, 7, 19, 7, 12, 17, 12, 17, 19)
                graphics.DrawLine(pen, 7, 15, 17, 15)        ' schuifdeur detail
            Case StringTable.GetCachedString4184()
                ' A two-segment open stroke with its corner at (9, 16).
                DrawOpenLines(graphics, pen, 5, 12, 9, 16, 19, 6)
            Case StringTable.GetCachedString4185()
                graphics.DrawEllipse(pen, 9, 9, 6, 6)        ' centrale halo
                graphics.DrawLine(pen, 12, 3, 12, 6)         ' bovenste straal
                graphics.DrawLine(pen, 12, 18, 12, 21)       ' onderste straal
                graphics.DrawLine(pen, 3, 12, 6, 12)         ' linker straal
                graphics.DrawLine(pen, 18, 12, 21, 12)       ' rechter straal
                ' Each diagonal runs from about 9.05 grid units (6.4 per axis from the centre at
                ' 12) to about 6.1 units (4.3 per axis). The straight rays span 9 to 6 units, so
                ' all eight rays sit on the same ring.
                graphics.DrawLine(pen, 5.6F, 5.6F, 7.7F, 7.7F)       ' straal 45 graden
                graphics.DrawLine(pen, 16.3F, 16.3F, 18.4F, 18.4F)   ' straal 135 graden
                ' The last two diagonals mirror the two above across the vertical axis.
                graphics.DrawLine(pen, 5.6F, 18.4F, 7.7F, 16.3F)
                graphics.DrawLine(pen, 16.3F, 7.7F, 18.4F, 5.6F)
        End Select
    End Sub
End Module
