''' <summary>
''' One level's start position, time limit, password and music file, as mnuOpen_Click reads them
''' from a level's xstart line.
''' </summary>
Public Class LevelProperty
    ''' <summary>
    ''' Each field stays 0 or Nothing until its property is set, and each property reads and writes
    ''' only its own field.
    ''' </summary>
    Dim XStartReturn As Integer
    Dim YStartReturn As Integer
    Dim TimeLReturn As Integer
    Dim PasswordReturn As String
    Dim bgMusicFileReturn As String

    Property XStart() As Object
        Get
            Return XStartReturn
        End Get
        Set(ByVal Value As Object)
            ' The Object value is converted to Integer here, so a non-numeric string throws
            ' InvalidCastException and 3.7 is stored as 4.
            XStartReturn = Value
        End Set
    End Property

    Property YStart() As Object
        Get
            Return YStartReturn
        End Get
        Set(ByVal Value As Object)
            YStartReturn = Value
        End Set
    End Property

    Property TimeL() As Object
        Get
            ' A level that never sets TimeL reads back as 0.
            Return TimeLReturn
        End Get
        Set(ByVal Value As Object)
            TimeLReturn = Value
        End Set
    End Property

    Property Password() As Object
        Get
            Return PasswordReturn
        End Get
        Set(ByVal Value As Object)
            ' The value is stored as its string form, so the getter returns a String rather than
            ' the object passed in.
            PasswordReturn = Value
        End Set
    End Property

    Property bgMusicFile() As Object
        Get
            Return bgMusicFileReturn
        End Get
        Set(ByVal Value As Object)
            bgMusicFileReturn = Value
        End Set
    End Property

End Class
