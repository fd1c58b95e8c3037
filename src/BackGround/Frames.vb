Namespace BackGround

''' <summary>
''' The frame of the current level that is on screen, counted from 1.
''' </summary>
Public Class Frames

    Private CurrentFrameReturn As Integer
    Public Property CurrentFrame() As Object
        Get
            CurrentFrame = CurrentFrameReturn
        End Get
        Set(ByVal Value As Object)
            CurrentFrameReturn = CInt(Value)
        End Set
    End Property

End Class
End Namespace
