Imports App.Text

Friend NotInheritable Class RecordEntry
    Property Name As String = StringTable.u()
    Property Title As String = StringTable.u()
    Property Label As String = StringTable.u()
    ''' <summary>
    ''' Read per instance at construction; holds only the local date, with time at midnight.
    ''' </summary>
    Property [Date] As DateTime = Date.Today
    Property Count As Integer
    Property Index As Integer
    Property Level As Integer
    Property Code As String = StringTable.u()
    Property Total As Integer
    ''' <summary>
    ''' Each instance gets its own empty collection, so lists start non-null and unshared.
    ''' </summary>
    Property Items As New List(Of Record)
    Property Ratio As Double
    Property Size As Long
    Property [Step] As Integer
    Property Pairs As New List(Of KeyValuePair(Of Integer, Integer))
    Property Options As New AllocationResult
    Property Summary As String = StringTable.u()
    Property Note As String = StringTable.u()
    Property Path As String = StringTable.u()
    Property Ranges As New List(Of KeyValuePair(Of Integer, Integer))
    Property Active As Boolean
    Property Tag As String = StringTable.u()
End Class
