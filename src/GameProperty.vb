' Tracks level, score, lives, time left and the dot count needed to win, and drives the changes
' between lives and levels. LostLife and IntNxtLevel both reset the current frame and recompute
' FrameStart before calling SetEnd, and SetStartPos counts dots starting from that FrameStart.
Option Explicit On
Public Class GameProperty

    Private ReturnLevel As Integer
    Private ReturnScore As Integer

    ''' <summary>
    ''' Returns 4 when the last life is lost; otherwise it returns Nothing, since a Function without
    ''' a Return yields its default value.
    ''' </summary>
    Public Function LostLife()
        PlaySoundFile("sound/die.wav")
        MsgBox("You Lost a Life!", vbOKOnly + vbCritical, "You Lost a Life!")
        Game.Lives = Game.Lives - 1
        Frame.CurrentFrame = 1
        FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
        SetEnd()
        Dim GhostNum As Integer
        ' The bound is inclusive, so CTotalObj + 1 slots are checked; slots whose X is CDefault
        ' are skipped.
        For GhostNum = 0 To CTotalObj
            If Ghost2(GhostNum).X <> CDefault Then
                Ghost2(GhostNum).X = Ghost2(GhostNum).MoveXStart
                Ghost2(GhostNum).Y = Ghost2(GhostNum).MoveYStart
            
            End If
            If Ghost1(GhostNum).X <> CDefault Then
                Ghost1(GhostNum).X = Ghost1(GhostNum).MoveXStart
                Ghost1(GhostNum).Y = Ghost1(GhostNum).MoveYStart
            
            End If
        Next GhostNum
        ' Only an exact 0 ends the game, and SetGhostDir is called only when play continues.
        If Game.Lives = 0 Then
            MsgBox("Game Over!", vbOKOnly + vbCritical, "Game Over!")
            HandleHiScore(10, "score.hsf", "name.hsf", Game.Score)
            Return 4
        Else
            SetGhostDir()

        End If
    End Function

    Public Function IntNxtLevel()
        Pac.DotsEaten = 0
        Frame.CurrentFrame = 1
        FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
        SetEnd()
        playBGMusic(Game.Level)
        ' Must run after FrameStart is recomputed, because SetStartPos counts dots from it.
        Game.SetStartPos(Game.Level)
    End Function
    Public Function SetStartPos(ByVal CurLevels As Integer)
        Dim DotCount As Integer = 0
        Dim DotNum As Integer
        Game.TimeLeft = CurLevel(CurLevels).TimeL
        Pac.X = CurLevel(CurLevels).XStart
        Pac.Y = CurLevel(CurLevels).YStart
        ' Count the dots in the level
        For DotNum = FrameStart To FrameStart + (FramePLevel * CMaxObjPerFrame) - 1
            If Dot(DotNum).X <> CDefault Then
                DotCount = DotCount + 1
            End If
        Next DotNum
        Game.DotsNeedToWin = DotCount
    End Function
    Public Property Level() As Object
        Get
            Level = ReturnLevel
        End Get
        Set(ByVal Value As Object)
            ' Unlike the CInt setters elsewhere, these setters assign the Object directly; with
            ' Option Strict off it is converted to Integer at run time, so a value that cannot be
            ' converted still throws.
            ReturnLevel = Value
        End Set
    End Property

    Dim TimeLeftReturn As Integer
    Public Property TimeLeft() As Object
        Get
            TimeLeft = TimeLeftReturn
        End Get
        Set(ByVal Value As Object)
            TimeLeftReturn = Value
        End Set
    End Property

    Dim DotsNeedToWinReturn As Integer
    Public Property DotsNeedToWin() As Object
        Get
            DotsNeedToWin = DotsNeedToWinReturn
        End Get
        Set(ByVal Value As Object)
            DotsNeedToWinReturn = Value
        End Set
    End Property

    Dim LivesReturn As Integer
    Public Property Lives() As Object
        Get
            Lives = LivesReturn
        End Get
        Set(ByVal Value As Object)
            LivesReturn = Value
        End Set
    End Property

    Public Property Score() As Object
        Get
            Score = ReturnScore
        End Get
        Set(ByVal Value As Object)
            ReturnScore = Value
        End Set
    End Property

End Class 'End GameProperties
