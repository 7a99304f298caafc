Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports App.Text

Public Class PrintingTests
    ' An A4 page in hundredths of an inch with the plan's margins of 45: the same units and
    ' bounds a print or preview passes.
    Private Shared ReadOnly PageBounds As New Rectangle(0, 0, 827, 1169)
    Private Shared ReadOnly Margins As New Rectangle(45, 45, 737, 1079)

    ''' <summary>
    ''' A main window holding a result of the given number of single bars (6000 long, two pieces,
    ''' a 1000 offcut) as a run leaves it, and the cutting list they were cut from.
    ''' </summary>
    Private Shared Function PlanWindow(bars As Integer) As App.MainForm
        Dim form = Create()
        Dim plan As New App.Node()
        For i = 1 To bars
            Dim bar As New App.Record()
            bar.SetCount(1)
            bar.SetLength(6000)
            bar.SetLeftover(1000)
            bar.SetPieces(New List(Of Integer) From {3000, 2000 - i})
            plan.GetBars().Add(bar)
        Next
        [Call](form, "AddRow", 3000, bars)
        [Call](form, "PopulateGrid", plan, "")
        Return form
    End Function

    ''' <summary>
    ''' Starts a print job on document and raises its pages on a bitmap until the handler says
    ''' there are no more (at most 30); returns the number of pages.
    ''' </summary>
    Private Shared Function PrintedPages(beginPrint As Action, printPage As Action(Of PrintPageEventArgs), Optional landscape As Boolean = False) As Integer
        Dim bounds = If(landscape, New Rectangle(0, 0, PageBounds.Height, PageBounds.Width), PageBounds)
        Dim margins = If(landscape, New Rectangle(40, 40, bounds.Width - 80, bounds.Height - 80), PrintingTests.Margins)
        Using page As New Bitmap(bounds.Width, bounds.Height), g = Graphics.FromImage(page)
            page.SetResolution(100, 100)
            beginPrint()
            For count = 1 To 30
                g.Clear(Color.White)
                Dim e As New PrintPageEventArgs(g, margins, bounds, Nothing)
                printPage(e)
                If Not e.HasMorePages Then Return count
            Next
            Return 31
        End Using
    End Function

    Private Shared Function PlanPages(form As App.MainForm) As Integer
        Dim document As New PrintDocument()
        Return PrintedPages(Sub() [Call](form, "PrepareTotals", document, New PrintEventArgs()),
                            Sub(e) [Call](form, "PrintPage", document, e))
    End Function

    <Fact>
    Public Sub ALongPlanPrintsOnFourPagesAgainAndAgain()
        Using form = PlanWindow(60)
            ' Page 1: heading and 43 of 60 rows (22 each from 158 to 1106). Page 2: 17 rows,
            ' the summary block, the sections and the totals. Pages 3 and 4: the diagrams, which
            ' start on a page of their own, 31 + 29 bars of 30 below their heading at 168.
            Assert.Equal(4, PlanPages(form))
            Assert.Equal(4, PlanPages(form))
        End Using
    End Sub

    <Fact>
    Public Sub AShortPlanPrintsOnTwoPages()
        Using form = PlanWindow(3)
            ' The table, summary, sections and totals share page 1; the diagrams take page 2.
            Assert.Equal(2, PlanPages(form))
            Assert.Equal(2, PlanPages(form))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnTitlesTakeTheLanguagesPrefix()
        Dim expected As New Dictionary(Of String, String) From {
            {StringTable.aG(), StringTable.GetCachedString4253()}, {StringTable.ag2(), StringTable.GetCachedString4253()},
            {StringTable.aH(), StringTable.GetCachedString4249()}, {StringTable.ah2(), StringTable.GetCachedString4250()},
            {StringTable.aI(), StringTable.GetCachedString4250()}, {StringTable.ai2(), StringTable.GetCachedString4251()},
            {StringTable.aJ(), StringTable.GetCachedString4252()}, {StringTable.aj2(), StringTable.GetCachedString4251()}}
        Dim language = App.RegistrySettings.LanguageCode
        Using form = Create(), column As New DataGridViewTextBoxColumn With {.Name = StringTable.GetCachedString287() & "12", .HeaderText = "header"}
            Try
                For Each entry In expected
                    App.RegistrySettings.LanguageCode = entry.Key
                    Assert.Equal(entry.Value & "12", [Call](form, "GetColumnTitle", column))
                Next
            Finally
                App.RegistrySettings.LanguageCode = language
            End Try
        End Using
    End Sub

    Private Shared Function StockList(title As String, items As Integer) As App.Playlist
        Dim list As New App.Playlist With {.Title = title, .Subtitle = "store", .Notes = "note"}
        For i = 1 To items
            list.Items.Add(New App.StockItem With {.Length = 500 + 10 * i, .Quantity = 1 + i Mod 3, .Label = "rack " & i})
        Next
        Return list
    End Function

    ''' <summary>
    ''' Prints the lists through the document ReportPrinter makes, raising its own BeginPrint
    ''' and PrintPage (twice, so the second run shows the reset); returns the pages of each run.
    ''' </summary>
    Private Shared Function ReportPages(lists As List(Of App.Playlist), checkColumn As Boolean, pagePerGroup As Boolean) As Integer()
        Using document = New App.ReportPrinter(lists, checkColumn, pagePerGroup).CreateDocument()
            Dim raise = Sub(name As String, args As Object) GetType(PrintDocument).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(document, {args})
            Return Enumerable.Range(1, 2).Select(Function(run) PrintedPages(Sub() raise("OnBeginPrint", New PrintEventArgs()), Sub(e) raise("OnPrintPage", e))).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub StockListsPrintTheirGroupsAndTotals()
        ' About 45 rows of 21.5 fit under a page's heading. A short list and the totals share
        ' one page. With the check column: page 1 holds 45 of the long list's 80 rows, page 2
        ' the other 35 under a continued heading and the 5 of the next list, page 3 the empty
        ' list (a heading, its table header and three rows no longer fit on page 2) with the
        ' totals and the signature lines. A page per group gives 2 pages to the long list and
        ' one to each other.
        Assert.Equal({1, 1}, ReportPages(New List(Of App.Playlist) From {StockList("short", 3)}, True, False))
        Assert.Equal({3, 3}, ReportPages(New List(Of App.Playlist) From {StockList("long", 80), StockList("next", 5), StockList("empty", 0)}, True, False))
        Assert.Equal({4, 4}, ReportPages(New List(Of App.Playlist) From {StockList("long", 80), StockList("next", 5), StockList("empty", 0)}, False, True))
    End Sub

    <Fact>
    Public Sub TheCuttingDiagramOfFortyBarsPrintsOnThreePages()
        Using form = PlanWindow(40), chart As New App.ChartForm(DirectCast([Call](form, "ReadRows"), List(Of App.Record)), 6, 6000, "40", 0, "39760", "0.00", "order", 0, "notes", 0, "", "", False)
            ' Landscape A4 with margins of 40. Page 1: title and description, three lines of 41
            ' length chips, 16 bars of 36. Page 2: 18 bars. Page 3: 6 bars and the notes.
            Assert.Equal(3, PrintedPages(Sub()
                                         End Sub, Sub(e) [Call](chart, "PrintChartPage", Nothing, e), True))
        End Using
    End Sub

    <Fact>
    Public Sub PrintAllToPdfShowsItsMessageWhereThePdfPrinterIsMissing()
        Using form = PlanWindow(3)
            Assert.False(App.PdfPrinting.IsPdfPrinterInstalled())
            Assert.Equal(1, Dismissing(Sub() [Call](form, "Print", True)))
        End Using
    End Sub
End Class
