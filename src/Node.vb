Friend NotInheritable Class Node
    Private _bars As List(Of Record)
    Private _totalLeftover As Long
    Private _leftoverBarCount As Integer
    Private _yield As Double
    Private _stepCount As Long

    ''' <summary>
    ''' Total leftover, leftover bar count, yield and step count start at zero.
    ''' </summary>
    Public Sub New()
        Me.SetBars(New List(Of Record)())
    End Sub

    ''' <summary>
    ''' Returns the stored list itself, so caller edits change this node's bars.
    ''' </summary>
    Public Function GetBars() As List(Of Record)
        Return _bars
    End Function

    ''' <summary>
    ''' Stores the reference as given; Nothing is accepted and then returned by GetBars.
    ''' </summary>
    Public Sub SetBars(n As List(Of Record))
        _bars = n
    End Sub

    Public Function GetTotalLeftover() As Long
        Return _totalLeftover
    End Function

    Public Sub SetTotalLeftover(n As Long)
        _totalLeftover = n
    End Sub

    Public Function GetLeftoverBarCount() As Integer
        Return _leftoverBarCount
    End Function

    Public Sub SetLeftoverBarCount(n As Integer)
        _leftoverBarCount = n
    End Sub

    Public Function GetYield() As Double
        Return _yield
    End Function

    Public Sub SetYield(n As Double)
        _yield = n
    End Sub

    Public Function GetStepCount() As Long
        Return _stepCount
    End Function

    Public Sub SetStepCount(n As Long)
        _stepCount = n
    End Sub
End Class
