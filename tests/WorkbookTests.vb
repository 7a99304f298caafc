Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq

Public Class WorkbookTests
    Private Shared ReadOnly Main As XNamespace = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
    Private Shared ReadOnly Pkg As XNamespace = "http://schemas.openxmlformats.org/package/2006/relationships"

    Private Shared Function Bar(count As Integer, remainder As Integer, ParamArray pieces As Integer()) As App.Record
        Dim r As New App.Record()
        r.SetCount(count)
        r.SetLength(6000)
        r.SetLeftover(remainder)
        r.SetPieces(pieces.ToList())
        Return r
    End Function

    ' A plan of two bar patterns: 2 x (2000, 2000, 1500) leaving 480 and 1 x (1500, 1500, 700, 700)
    ' leaving 1580, one usable offcut of 1580, ordered 4 x 2000, 4 x 1500, 2 x 700.
    Private Shared Function WritePlan() As Dictionary(Of String, XDocument)
        Dim entry As New App.RecordEntry With {
            .OrderNumber = "A-17 & 'B'", .BarLength = 6000, .Kerf = 3, .MinimumRemnant = 500,
            .Bars = New List(Of App.Record) From {Bar(2, 480, 2000, 2000, 1500), Bar(1, 1580, 1500, 1500, 700, 700)},
            .UsedRemnants = New List(Of KeyValuePair(Of Integer, Integer)) From {New KeyValuePair(Of Integer, Integer)(1580, 1)},
            .PieceTotals = New List(Of KeyValuePair(Of Integer, Integer)) From {
                New KeyValuePair(Of Integer, Integer)(2000, 4), New KeyValuePair(Of Integer, Integer)(1500, 4), New KeyValuePair(Of Integer, Integer)(700, 2)},
            .Offcuts = App.AllocationResult.Allocate(New List(Of App.Options)(), False)}
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "wbtest" & Guid.NewGuid().ToString("N") & ".xlsx")
        App.WorkbookBuilder.SaveWorkbook(path, entry)
        Try
            Dim parts As New Dictionary(Of String, XDocument)
            Using zip As ZipArchive = ZipFile.OpenRead(path)
                For Each e As ZipArchiveEntry In zip.Entries
                    Using s As Stream = e.Open()
                        parts.Add(e.FullName, XDocument.Load(s)) ' throws unless well-formed
                    End Using
                Next
            End Using
            Return parts
        Finally
            File.Delete(path)
        End Try
    End Function

    <Fact>
    Public Sub PackageIsCompleteAndConsistent()
        Dim parts = WritePlan()
        Dim types = parts("[Content_Types].xml").Root
        Dim ctNs = types.Name.Namespace
        Dim defaults = types.Elements(ctNs + "Default").Select(Function(d) d.Attribute("Extension").Value).ToList()
        Dim named = types.Elements(ctNs + "Override").Select(Function(o) o.Attribute("PartName").Value.TrimStart("/"c)).ToList()
        For Each name In parts.Keys.Where(Function(n) n <> "[Content_Types].xml")
            Assert.True(named.Contains(name) OrElse defaults.Contains(IO.Path.GetExtension(name).TrimStart("."c)), name)
        Next
        Assert.All(named, Sub(o) Assert.Contains(o, parts.Keys))
        Assert.Contains("_rels/.rels", parts.Keys)

        For Each rels In parts.Where(Function(p) p.Key.EndsWith(".rels"))
            Dim folder As String = rels.Key.Substring(0, rels.Key.LastIndexOf("_rels/"))
            For Each rel In rels.Value.Root.Elements(Pkg + "Relationship")
                Assert.Contains(folder & rel.Attribute("Target").Value, parts.Keys)
            Next
        Next

        Dim wb = parts("xl/workbook.xml").Root
        Dim r As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Dim wbRels = parts("xl/_rels/workbook.xml.rels").Root.Elements(Pkg + "Relationship").Select(Function(x) x.Attribute("Id").Value).ToList()
        Dim sheets = wb.Descendants(Main + "sheet").ToList()
        Assert.Equal(2, sheets.Count)
        Assert.All(sheets, Sub(s) Assert.Contains(s.Attribute(r + "id").Value, wbRels))
        Assert.Equal(2, sheets.Select(Function(s) s.Attribute("name").Value.ToLowerInvariant()).Distinct().Count())
        Assert.All(sheets, Sub(s) Assert.True(s.Attribute("name").Value.Length <= 31 AndAlso s.Attribute("name").Value.IndexOfAny("[]:*?/\".ToCharArray()) < 0))
        Assert.StartsWith("'" & sheets(0).Attribute("name").Value.Replace("'", "''") & "'!$A$1:$", wb.Descendants(Main + "definedName").Single().Value)

        Dim styles = parts("xl/styles.xml").Root
        Dim xfs = styles.Element(Main + "cellXfs").Elements(Main + "xf").ToList()
        Assert.Equal(xfs.Count, CInt(styles.Element(Main + "cellXfs").Attribute("count").Value))
        For Each list In {"font", "fill", "border"}
            Dim count As Integer = styles.Element(Main + (list & "s")).Elements(Main + list).Count()
            Assert.Equal(count, CInt(styles.Element(Main + (list & "s")).Attribute("count").Value))
            Assert.All(xfs, Sub(x) Assert.InRange(CInt(x.Attribute(list & "Id").Value), 0, count - 1))
        Next
        For Each sheet In parts.Where(Function(p) p.Key.StartsWith("xl/worksheets/"))
            Assert.All(sheet.Value.Descendants(Main + "c"), Sub(c) Assert.InRange(CInt(c.Attribute("s").Value), 0, xfs.Count - 1))
        Next
    End Sub

    <Fact>
    Public Sub CellsHoldThePlan()
        Dim parts = WritePlan()
        Dim cells = parts("xl/worksheets/sheet1.xml").Descendants(Main + "c").ToDictionary(Function(c) c.Attribute("r").Value, Function(c) If(c.Element(Main + "v")?.Value, String.Concat(c.Descendants(Main + "t").Select(Function(t) t.Value))))
        ' Bars: count, length, remainder and pieces per pattern, then the total bar count.
        Assert.Equal({"2", "6000", "480", "2000", "2000", "1500", ""}, {"C15", "D15", "F15", "G15", "H15", "I15", "J15"}.Select(Function(k) cells(k)))
        Assert.Equal({"1", "6000", "1580", "1500", "1500", "700", "700"}, {"C16", "D16", "F16", "G16", "H16", "I16", "J16"}.Select(Function(k) cells(k)))
        Assert.Equal("3", cells("C17"))
        Assert.StartsWith("10 ", cells("G17"))
        ' Offcuts table: one 1580 offcut and its sum.
        Assert.Equal({"1580", "1", "1"}, {"B23", "F23", "F24"}.Select(Function(k) cells(k)))
        ' Pieces ordered, largest first, with how many were asked for.
        Assert.Equal({"2000", "4", "1500", "4", "700", "2"}, {"B29", "D29", "B30", "D30", "B31", "D31"}.Select(Function(k) cells(k)))
        ' The chart labels each bar's segments with its pieces.
        Dim bars = parts("xl/worksheets/sheet2.xml").Descendants(Main + "row").Where(Function(row) row.Attribute("r").Value = "6" OrElse row.Attribute("r").Value = "8")
        Assert.Equal({"2000,2000,1500", "1500,1500,700,700"}, bars.Select(Function(row) String.Join(",", row.Descendants(Main + "t").Select(Function(x) x.Value).Where(Function(x) x.All(AddressOf Char.IsDigit)))))
    End Sub
End Class
