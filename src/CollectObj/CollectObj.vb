' Collectible items built on BasicObj: DotProperty adds an eaten marker, and FruitProperty adds an
' eaten marker and a type number, all stored as Integer through CInt.
Imports System
Imports System.Math
Namespace CollectObj


Public Class DotProperty
    Inherits BasicObj

    ''' <summary>
    ''' A class-level Dim is Private, the same as the FruitProperty field.
    ''' </summary>
    Dim EatenReturn As Integer
    Public Property Eaten() As Object
        Get
            Eaten = EatenReturn
        End Get
        Set(ByVal Value As Object)
            EatenReturn = CInt(Value)
        End Set
    End Property


End Class 'End Dot Properties


Friend Class FruitProperty
    Inherits BasicObj

    Private EatenReturn As Integer
    Public Property Eaten() As Object
        Get
            Eaten = EatenReturn
        End Get
        Set(ByVal Value As Object)
            EatenReturn = CInt(Value)
        End Set
    End Property
    Private TypeReturn As Integer
    Public Property Type() As Object
        Get
            Type = TypeReturn
        End Get
        Set(ByVal Value As Object)
            TypeReturn = CInt(Value)
        End Set
    End Property

End Class
End Namespace
