''' <summary>
''' Base state shared by game objects: an integer position, a size and three frame-related numbers,
''' each exposed as an Object property. Every setter converts through CInt, so a Double is rounded
''' when stored, and a value that cannot be converted throws.
''' </summary>
Public Class BasicObj

    Private XReturn As Integer
    Public Property X() As Object
        Get
            X = XReturn
        End Get
        Set(ByVal Value As Object)
            ' CInt rounds halves to even; Ghost1Property.Move adding 30 / 8 = 3.75 stores 4, while
            ' a step giving 2.5 would store 2.
            XReturn = CInt(Value)
        End Set
    End Property


    Private YReturn As Integer
    Public Property Y() As Object
        Get
            Y = YReturn
        End Get
        Set(ByVal Value As Object)
            YReturn = CInt(Value)
        End Set
    End Property

    Private HeightReturn As Integer
    Public Property Height() As Object
        Get
            Height = HeightReturn
        End Get
        Set(ByVal Value As Object)
            HeightReturn = CInt(Value)
        End Set
    End Property

    Private WidthReturn As Integer
    Public Property Width() As Object
        Get
            Width = WidthReturn
        End Get
        Set(ByVal Value As Object)
            WidthReturn = CInt(Value)
        End Set
    End Property

    Private FrameNumReturn As Integer

    Public Property FrameNum() As Object
        Get
            FrameNum = FrameNumReturn
        End Get
        Set(ByVal Value As Object)
            FrameNumReturn = CInt(Value)
        End Set
    End Property

    Private StartNumReturn As Integer
    Public Property StartNum() As Object
        Get
            StartNum = StartNumReturn
        End Get
        Set(ByVal Value As Object)
            StartNumReturn = CInt(Value)
        End Set
    End Property

    Private EndNumReturn As Integer
    Public Property EndNum() As Object
        Get
            EndNum = EndNumReturn
        End Get
        Set(ByVal Value As Object)
            EndNumReturn = CInt(Value)
        End Set
    End Property

End Class
