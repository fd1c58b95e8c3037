''' <summary>
''' Holds per-enemy movement state on top of BasicObj: a start and end point for each axis, a
''' direction for each axis, a jump height and a killed flag. Ghost1Property.Move keeps a ghost
''' inside the start and end points and reverses both directions when it leaves them, and LostLife
''' moves ghosts back to the start point. Values arrive as Object and are converted with CInt or
''' CBool, so input that cannot be converted throws on assignment.
''' </summary>
Public Class BadObj
    Inherits BasicObj
    ''' <summary>
    ''' Start and end may come in either order, because Move uses the min and max of each pair.
    ''' </summary>
    Private MoveStartReturn As Integer
    Public Property MoveXStart() As Object
        Get
            MoveXStart = MoveStartReturn
        End Get
        Set(ByVal Value As Object)
            MoveStartReturn = CInt(Value)
        End Set
    End Property

    Private MoveYStartReturn As Integer
    Public Property MoveYStart() As Object
        Get
            MoveYStart = MoveYStartReturn
        End Get
        Set(ByVal Value As Object)
            MoveYStartReturn = CInt(Value)
        End Set
    End Property

    Private MoveEndReturn As Integer
    Public Property MoveXEnd() As Object
        Get
            MoveXEnd = MoveEndReturn
        End Get
        Set(ByVal Value As Object)
            MoveEndReturn = CInt(Value)
        End Set
    End Property

    Private MoveYEndReturn As Integer
    Public Property MoveYEnd() As Object
        Get
            MoveYEnd = MoveYEndReturn
        End Get
        Set(ByVal Value As Object)
            MoveYEndReturn = CInt(Value)
        End Set
    End Property

    ''' <summary>
    ''' Move turns only CLeftDir into CRightDir, so any other stored value becomes CLeftDir on the
    ''' first bounce.
    ''' </summary>
    Private DirReturn As Integer
    Public Property DirX() As Object
        Get
            DirX = DirReturn
        End Get
        Set(ByVal Value As Object)
            DirReturn = CInt(Value)
        End Set
    End Property

    Private DirYReturn As Integer
    Public Property DirY() As Object
        Get
            DirY = DirYReturn
        End Get
        Set(ByVal Value As Object)
            DirYReturn = CInt(Value)
        End Set
    End Property

    Private JumpReturn As Integer
    Public Property JumpHeight() As Object
        Get
            JumpHeight = JumpReturn
        End Get
        Set(ByVal Value As Object)
            JumpReturn = CInt(Value)
        End Set
    End Property

    Private KillReturn As Boolean
    Public Property Killed() As Object
        Get
            Killed = KillReturn
        End Get
        Set(ByVal Value As Object)
            KillReturn = CBool(Value)
        End Set
    End Property

End Class
