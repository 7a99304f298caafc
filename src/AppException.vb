' An exception that carries one fixed translated message from StringTable.
Imports App.Text

Friend NotInheritable Class AppException
    Inherits Exception

    Public Sub New()
        MyBase.New(Translation.Translate(StringTable.GetCachedString735()))
    End Sub
End Class
