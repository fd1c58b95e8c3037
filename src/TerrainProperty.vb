''' <summary>
''' Describes one terrain block: position, size, color code, StartNum and EndNum, held in Integer
''' fields behind Object-typed properties. SetEnd in Module1 writes EndNum only on element 0 of the
''' Terrain array, where it marks the first unused slot of the current frame block.
''' </summary>
Public Class TerrainProperty
    Dim XReturn As Integer
    Dim YReturn As Integer
    Dim WidthReturn As Integer
    Dim HeightReturn As Integer
    Dim FrameNumReturn As Integer
    Dim ColorReturn As Integer
    Dim StartNumReturn As Integer
    Dim EndNumReturn As Integer
    Property StartNum() As Object

        Get
            Return StartNumReturn
        End Get
        Set(ByVal Value As Object)
            StartNumReturn = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigned values are converted to Integer, so a fractional value is rounded and a non-numeric
    ''' one throws.
    ''' </summary>
    Property EndNum() As Object

        Get
            Return EndNumReturn
        End Get
        Set(ByVal Value As Object)
            EndNumReturn = Value
        End Set
    End Property

    Property Color() As Object

        Get
            Return ColorReturn
        End Get
        Set(ByVal Value As Object)
            ColorReturn = Value
        End Set
    End Property


    ''' <summary>
    ''' SetEnd treats an X equal to CDefault as an empty slot.
    ''' </summary>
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

End Class
