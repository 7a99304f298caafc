' Holds one order's stock-bar settings and results as plain mutable properties, with every string
' starting from StringTable.u() and each list created fresh.
Imports App.Text

Friend NotInheritable Class RecordEntry
    Property OrderNumber As String = StringTable.u()
    Property OrderName As String = StringTable.u()
    Property OrderColor As String = StringTable.u()
    ''' <summary>
    ''' Date.Today is read when each instance is constructed, so the default is that day's local
    ''' date at midnight.
    ''' </summary>
    Property [Date] As DateTime = Date.Today
    Property BarLength As Integer
    Property Kerf As Integer
    Property ReservedLength As Integer
    Property EndTrimText As String = StringTable.u()
    Property MinimumRemnant As Integer
    ''' <summary>
    ''' Each instance gets its own new list, so entries never share bars.
    ''' </summary>
    Property Bars As New List(Of Record)
    Property Yield As Double
    Property Waste As Long
    Property MinimumBarCount As Integer
    Property UsedRemnants As New List(Of KeyValuePair(Of Integer, Integer))
    Property Offcuts As New AllocationResult
    Property KeptOffcutsTitle As String = StringTable.u()
    Property OffcutNote As String = StringTable.u()
    Property StockListName As String = StringTable.u()
    Property PieceTotals As New List(Of KeyValuePair(Of Integer, Integer))
    Property Active As Boolean
    Property TotalSummary As String = StringTable.u()
End Class
