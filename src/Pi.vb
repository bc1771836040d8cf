''' <summary>
''' Holds one calculated approximation of pi, the iteration count behind it and its row Id; the
''' properties read and write public fields that start at zero.
''' </summary>
Public Class Pi
    Public Id As Integer
    Public intLength As Integer
    Public dblValue As Double

    Public Property Value As Double
        Get
            Return dblValue
        End Get
        Set(value As Double)
            dblValue = value
        End Set
    End Property
    Public Property Length As Integer
        Get
            Return intLength
        End Get
        Set(value As Integer)
            intLength = value
        End Set
    End Property
    Public Sub New()
        dblValue = 0
        intLength = 0
    End Sub
End Class
