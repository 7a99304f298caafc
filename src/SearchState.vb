Imports System.Threading

''' <summary>
''' One optimisation run: its mode, its pieces, the bar settings and its progress and cancel.
''' </summary>
Friend NotInheritable Class SearchState
    Public Property IsPreview As Boolean
    Public Property IsExporting As Boolean
    Public Property IsSaving As Boolean
    Public Property SelectedIds As List(Of Integer)
    Public Property Offset As Integer
    Public Property TotalCount As Integer
    Public Property SkippedCount As Integer
    Public Property CancelSource As CancellationTokenSource
    Public Property Progress As IProgress(Of Integer)

    Public Function GetStatusMessage() As String
        Throw New NotImplementedException()
    End Function

    Public Function ComputeWeightedTotal(ByVal record As Record) As Long
        Throw New NotImplementedException()
    End Function

    Public Function ComputeValue(ByVal record As Record) As Long
        Throw New NotImplementedException()
    End Function
End Class
