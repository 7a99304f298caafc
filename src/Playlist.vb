' Holds one list file's path, title, subtitle, notes and items. DisplayName joins title and
' subtitle with a StringTable separator and serves both as ToString and as the sort key in
' PlaylistStore.LoadAll.
Imports App.Text

Friend NotInheritable Class Playlist
  Public Property FilePath As String = StringTable.DefaultText()
  Public Property Title As String = StringTable.DefaultText()
  Public Property Subtitle As String = StringTable.DefaultText()
  Public Property Notes As String = StringTable.DefaultText()
  Public Property Items As List(Of StockItem) = New List(Of StockItem)

  Public ReadOnly Property DisplayName As String
    Get
      Return Me.Title & StringTable.DisplayNameSeparator() & Me.Subtitle
    End Get
  End Property

  Public Overrides Function ToString() As String
    Return Me.DisplayName
  End Function
End Class
