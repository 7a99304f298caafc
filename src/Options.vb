' Holds a set of settings as plain properties, with the string ones starting from
' StringTable.DefaultText() instead of Nothing.
Imports App.Text

Friend NotInheritable Class Options
  Public Property Count As Integer
  Public Property Length As Integer
  Public Property IsKept As Boolean
  Public Property Name As String = StringTable.DefaultText()
  Public Property Verbose As Boolean
  Public Property Path As String = StringTable.DefaultText()
End Class
