Option Explicit On
Imports System.Math
Namespace BadGuys
''' <summary>
''' Patrol ghost that bounces inside the box between MoveXStart/MoveYStart and MoveXEnd/MoveYEnd.
''' </summary>
Public Class Ghost1Property
    Inherits BadObj

    Private HitsReturn As Integer

    Public Property Hits() As Object
        Get
            Hits = HitsReturn
        End Get
        Set(ByVal Value As Object)
            HitsReturn = CInt(Value)
        End Set
    End Property

    ''' <summary>
    ''' Moves ghost Num one step. Example: start (100, 50), end (300, 70) gives AbsX = 200 and AbsY
    ''' = 20. AbsY is under a fifth of AbsX, so it becomes 0. Interval = SetDiv(200) = 38, and X
    ''' moves 200 / 38 ≈ 5.26, which the X setter rounds.
    ''' </summary>
    Public Function Move(ByVal Num As Integer)
        Dim AbsX As Integer
        Dim AbsY As Integer
        Dim Interval As Integer
        Dim xMin As Integer
        Dim xMax As Integer
        Dim yMin As Integer
        Dim yMax As Integer
        AbsX = ABSINT(Ghost1(Num).MoveXStart - Ghost1(Num).MoveXEnd)
        AbsY = ABSINT(Ghost1(Num).MoveYStart - Ghost1(Num).MoveYEnd)
        xMin = MinInt(Ghost1(Num).MoveXStart, Ghost1(Num).MoveXEnd)
        xMax = MaxInt(Ghost1(Num).MoveXStart, Ghost1(Num).MoveXEnd)
        yMin = MinInt(Ghost1(Num).MoveYStart, Ghost1(Num).MoveYEnd)
        yMax = MaxInt(Ghost1(Num).MoveYStart, Ghost1(Num).MoveYEnd)
        ' Interval comes from the shorter span (either one when they are equal), so both axes
        ' finish their run in the same number of steps.
        If AbsX <= AbsY Then
            Interval = SetDiv(AbsX)
        ElseIf AbsX > AbsY Then
            Interval = SetDiv(AbsY)
        End If
        ' Check to see if AbsX is more than 5x that of AbsY and 0 AbsY if true
        If AbsX > AbsY * 5 Then
            AbsY = 0
        End If
        ' Check to see if AbsY is more than 5x that of AbsX and 0 AbsX if true
        If AbsY > AbsX * 5 Then
            AbsX = 0
        End If
        ' If AbsX is 0 Then base the interval on AbsY
        If AbsX = 0 Then
            Interval = SetDiv(AbsY)
        End If
        ' If AbsY is 0 then base the interval on AbsX
        If AbsY = 0 Then
            Interval = SetDiv(AbsX)
        End If
        ' Only if Interval isn't 0 then check the directions
        If Interval <> 0 Then
            'Move the ghost
            If Ghost1(Num).DirX = CRightDir Then
                Ghost1(Num).X = Ghost1(Num).X + (AbsX / Interval)
            End If
            If Ghost1(Num).DirX = CLeftDir Then
                Ghost1(Num).X = Ghost1(Num).X - (AbsX / Interval)
            End If
        End If
        If Interval <> 0 Then
            If Ghost1(Num).DirY = CUpDir Then
                Ghost1(Num).Y = Ghost1(Num).Y - (AbsY / Interval)
            End If
            If Ghost1(Num).DirY = CDownDir Then
                Ghost1(Num).Y = Ghost1(Num).Y + (AbsY / Interval)
            End If
        End If
        ' Check if it's moved past it's movement parameter


        If Ghost1(Num).X < xMin Or Ghost1(Num).X > xMax Or Ghost1(Num).Y < yMin Or Ghost1(Num).Y > yMax Then
            If Ghost1(Num).DirX = CLeftDir Then
                Ghost1(Num).DirX = CRightDir
            Else
                Ghost1(Num).DirX = CLeftDir
            End If
            If Ghost1(Num).DirY = CUpDir Then
                Ghost1(Num).DirY = CDownDir
            Else
                Ghost1(Num).DirY = CUpDir
            End If
        End If
    End Function
    ''' <summary>
    ''' Maps a span to a step count. Ranges share their end points and the first matching Case wins,
    ''' so 25 gives 1 and 50 gives 8. Negative spans or spans above 15000 match nothing and come
    ''' back unchanged.
    ''' </summary>
    Private Function SetDiv(ByVal Dis As Integer)
        Select Case Dis
            Case 0
                Dis = 0
            Case 1 To 25
                Dis = 1
            Case 25 To 50
                Dis = 8
            Case 50 To 75
                Dis = 13
            Case 75 To 100
                Dis = 18
            Case 100 To 125
                Dis = 23
            Case 125 To 150
                Dis = 28
            Case 150 To 175
                Dis = 33
            Case 175 To 200
                Dis = 38
            Case 200 To 225
                Dis = 43
            Case 225 To 250
                Dis = 48
            Case 250 To 275
                Dis = 53
            Case 275 To 300
                Dis = 58
            Case 300 To 325
                Dis = 63
            Case 325 To 350
                Dis = 68
            Case 350 To 375
                Dis = 73
            Case 375 To 400
                Dis = 78
            Case 400 To 425
                Dis = 83
            Case 425 To 450
                Dis = 88
            Case 450 To 475
                Dis = 93
            Case 475 To 500
                Dis = 98
            Case 500 To 525
                Dis = 103
            Case 525 To 550
                Dis = 108
            Case 550 To 575
                Dis = 113
            Case 575 To 600
                Dis = 118
            Case 600 To 625
                Dis = 123
            Case 625 To 650
                Dis = 128
            Case 650 To 675
                Dis = 133
            Case 675 To 700
                Dis = 138
            Case 700 To 15000
                Dis = 143
        End Select
        Return Dis
    End Function


End Class 'End Create Badguys Properties 1
''' <summary>
''' Chasing ghost: each call moves Interval units toward Pac on both axes. When a coordinate equals
''' Pac's, the Else branch moves it away, so the ghost hovers around the target. Only DirX is
''' updated.
''' </summary>
Public Class Ghost2Property
    Inherits BadObj
    Public Function Move(ByVal Num As Integer, ByVal Interval As Integer)
        If Ghost2(Num).X < Pac.X Then
            Ghost2(Num).X = Ghost2(Num).X + Interval
            Ghost2(Num).DirX = CRightDir

        Else
            Ghost2(Num).X = Ghost2(Num).X - Interval
            Ghost2(Num).DirX = CLeftDir
        End If
        If Ghost2(Num).Y < Pac.Y Then
            Ghost2(Num).Y = Ghost2(Num).Y + Interval
        Else
            Ghost2(Num).Y = Ghost2(Num).Y - Interval
        End If
    End Function

End Class 'End Create Badguys Properties 2

End Namespace
