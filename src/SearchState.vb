Imports System.Threading
Imports App.Text

''' <summary>
''' One optimisation run: its mode, its pieces, the bar settings and its progress and cancel.
''' </summary>
Friend NotInheritable Class SearchState
    Public Property IsPreview As Boolean
    Public Property IsCompact As Boolean
    Public Property IsMax As Boolean
    Public Property SelectedIds As List(Of Integer)
    Public Property Offset As Integer
    Public Property TotalCount As Integer
    Public Property SkippedCount As Integer
    Public Property CancelSource As CancellationTokenSource
    Public Property Progress As IProgress(Of Integer)

    ''' <summary>
    ''' The status text while the run goes: the running caption and the mode's subtitle, in the
    ''' same order of modes as the button text.
    ''' </summary>
    Public Function GetStatusMessage() As String
        Dim mode = If(IsMax, StringTable.GetCachedString619(), If(IsCompact, StringTable.GetCachedString197(), If(IsPreview, StringTable.GetCachedString195(), StringTable.GetCachedString297())))
        Return Translation.Translate(StringTable.GetOptimisationRunningText()) & StringTable.GetCachedString21() & Translation.Translate(mode)
    End Function

    ''' <summary>
    ''' The units a bar's pieces take, each piece with one kerf, times the bar's count: 2000 and
    ''' 1500 with kerf 5 on 2 bars give 7010.
    ''' </summary>
    Public Function ComputeUsedUnits(ByVal record As Record) As Long
        Return record.GetPieces().Sum(Function(piece) CLng(piece) + Offset) * record.GetCount()
    End Function

    ''' <summary>
    ''' The stock length a bar takes, times its count: a leftover bar its own length, a standard
    ''' bar the whole bar length with its end trim.
    ''' </summary>
    Public Function ComputeStockLength(ByVal record As Record) As Long
        Return CLng(If(record.IsRemnant(), record.GetLength(), TotalCount)) * record.GetCount()
    End Function
End Class
