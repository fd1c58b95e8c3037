''' <summary>
''' Holds the player's position, size, sprite number, jump state, standing flag and dot count behind
''' Object-typed properties that store into Integer fields, with JumpHeight stored as a Double. It
''' also provides movement and box-overlap helpers. MoveRight, MoveLeft and CheckHits act on the
''' module's shared Pac object, not on the instance they are called on.
''' </summary>
Public Class Player
    Dim XReturn As Integer
    Dim YReturn As Integer
    Dim ImgReturn As Integer
    Dim WidthReturn As Integer
    Dim HeightReturn As Integer
    Dim JumpLeftReturn As Integer
    Dim JumpStartReturn As Integer
    Dim StandFlagReturn As Integer
    Dim DotEatenReturn As Integer
    Dim JumpReturn As Double


    Property JumpHeight() As Object
        Get
            Return JumpReturn
        End Get
        Set(ByVal Value As Object)
            JumpReturn = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other Integer-backed properties, an assigned value is converted on set, so a
    ''' fractional value is rounded and a non-numeric one throws.
    ''' </summary>
    Property DotsEaten() As Object
        Get
            Return DotEatenReturn
        End Get
        Set(ByVal Value As Object)
            DotEatenReturn = Value
        End Set
    End Property

    Property Height() As Object
        Get
            Return HeightReturn
        End Get
        Set(ByVal Value As Object)
            HeightReturn = Value
        End Set
    End Property


    Property Width() As Object
        Get
            Return WidthReturn
        End Get
        Set(ByVal Value As Object)
            WidthReturn = Value
        End Set
    End Property


    Property JumpStart() As Object
        Get
            Return JumpStartReturn
        End Get
        Set(ByVal Value As Object)
            JumpStartReturn = Value
        End Set
    End Property

    Property JumpRemain() As Object
        Get
            Return JumpLeftReturn
        End Get
        Set(ByVal Value As Object)
            JumpLeftReturn = Value
        End Set
    End Property

    Property ImgNum() As Object
        Get
            Return ImgReturn
        End Get
        Set(ByVal Value As Object)
            ImgReturn = Value
        End Set
    End Property

    Property StandFlag() As Object
        Get
            Return StandFlagReturn
        End Get
        Set(ByVal Value As Object)
            StandFlagReturn = Value
        End Set
    End Property

    Property X() As Object
        Get
            Return XReturn
        End Get
        Set(ByVal Value As Object)
            XReturn = Value
        End Set
    End Property

    Property Y() As Object
        Get
            Return YReturn
        End Get
        Set(ByVal Value As Object)
            YReturn = Value
        End Set
    End Property

    ''' <summary>
    ''' A negative Value moves Pac left.
    ''' </summary>
    Public Function MoveRight(ByVal Value As Integer)
        Pac.X = Pac.X + Value
    End Function

    Public Function MoveLeft(ByVal value As Integer)
        Pac.X = Pac.X - value
    End Function

    ''' <summary>
    ''' Tests whether Pac's box and the given box overlap on both axes. The comparisons are strict,
    ''' so boxes that only touch do not count. Example: Pac at X 0 with Width 10 against a box at X
    ''' 10 gives 0 + 10 &gt; 10, which is false.
    ''' </summary>
    Public Function CheckHits(ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer)
        If Pac.X + Pac.Width > X And Pac.X < X + Width _
        And Pac.Y + Pac.Height > Y And Pac.Y < Y + Height Then
            CheckHits = True
        Else
            CheckHits = False
        End If
    End Function

End Class
