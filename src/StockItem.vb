Imports App.Text

''' <summary>
''' Items loaded from a file always have a Length above 0 and a Quantity of at least 1.
''' </summary>
Friend NotInheritable Class StockItem
  Public Property Length As Integer
  Public Property Quantity As Integer = 1
  Public Property Label As String = StringTable.DefaultText()
End Class
