''' <summary>
''' Exposes CircleLabel1's InnerValue as this control's own, reading and writing straight through.
''' </summary>
Public Class WaitControl

    Public Property InnerValue() As CircleLabel.CircleState
        Get
            Return CircleLabel1.InnerValue
        End Get
        Set(ByVal value As CircleLabel.CircleState)
            CircleLabel1.InnerValue = value
        End Set
    End Property
End Class
