' Renders the player sprite and fruit onto the shared MyGraphics surface and moves the player
' between frames of the play area. The drawing routines paint images at each object's stored X, Y,
' Width and Height, and the erase routines cover the same rectangle with BlankBrush. ChangeFrame
' puts Pac at an edge and resets both ghost arrays to their start points. It then clears the whole
' panel and redraws terrain, Pac, dots and fruit in that order, so later layers sit on top.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing RightImg or LeftImg draws that facing and records it in Pac.ImgNum. Passing 0
    ''' redraws whichever facing was last recorded, so after DrawPac(LeftImg) a later DrawPac(0)
    ''' paints picLeft again. Any other value, or a recorded facing that is neither, draws nothing.
    ''' </summary>
    Function DrawPac(ByVal ImgNum As Integer)
        If ImgNum = RightImg Then

            MyGraphics.DrawImage(picRight.Image, Pac.X, Pac.Y, Pac.Width, _
                                Pac.Height)
            Pac.ImgNum = RightImg
        End If

        If ImgNum = LeftImg Then

            MyGraphics.DrawImage(picLeft.Image, Pac.X, Pac.Y, Pac.Width, _
                        Pac.Height)
            Pac.ImgNum = LeftImg
        End If
        If ImgNum = 0 Then

            If Pac.ImgNum = RightImg Then
                MyGraphics.DrawImage(picRight.Image, Pac.X, Pac.Y, Pac.Width, _
                                Pac.Height)
            End If
            If Pac.ImgNum = LeftImg Then

                MyGraphics.DrawImage(picLeft.Image, Pac.X, Pac.Y, Pac.Width, _
                                Pac.Height)
            End If
        End If

    End Function
    ''' <summary>
    ''' Blanks the rectangle at Pac's current position, so calling it after the coordinates change
    ''' leaves the old image on screen.
    ''' </summary>
    Function EracePac()
        MyGraphics.FillRectangle(BlankBrush, Pac.X, Pac.Y, Pac.Width, Pac.Height)
    End Function
#Region "Draw Fruit"
    Function DrawFruit()

        ' Only fruit from FrameStart up to the end index stored in Fruit(0) are considered. Fruit
        ' already eaten, fruit still at the CDefault X, and any Type outside the four cases are
        ' skipped.
        For FruitNum As Integer = FrameStart To Fruit(0).EndNum
            If Fruit(FruitNum).Eaten = False And Fruit(FruitNum).X <> CDefault Then
                Select Case Fruit(FruitNum).Type
                    Case CCherry
                        MyGraphics.DrawImage(picCherry.Image, Fruit(FruitNum).X, _
                        Fruit(FruitNum).Y, Fruit(FruitNum).Width, Fruit(FruitNum).Height)
                    Case CApple
                        MyGraphics.DrawImage(picApple.Image, Fruit(FruitNum).X, _
                        Fruit(FruitNum).Y, Fruit(FruitNum).Width, Fruit(FruitNum).Height)

                    Case CPear
                        MyGraphics.DrawImage(picPear.Image, Fruit(FruitNum).X, _
                        Fruit(FruitNum).Y, Fruit(FruitNum).Width, Fruit(FruitNum).Height)
                    Case CPineapple
                        MyGraphics.DrawImage(picPineapple.Image, Fruit(FruitNum).X, _
                        Fruit(FruitNum).Y, Fruit(FruitNum).Width, Fruit(FruitNum).Height)


                End Select
            End If
        Next

    End Function
    ''' <summary>
    ''' Covers fruit Num's rectangle with BlankBrush whether or not it was eaten.
    ''' </summary>
    Function EraceFruit(ByVal Num As Integer)
        MyGraphics.FillRectangle(BlankBrush, Fruit(Num).X, _
        Fruit(Num).Y, Fruit(Num).Width, Fruit(Num).Height)
    End Function
#End Region
    Function ChangeFrame(ByVal FrameNum As Integer, ByVal Dir As Integer)
        Select Case Dir
            Case CRightDir
                ' A FrameNum of 0 only pins Pac to the edge it was heading toward and exits,
                ' leaving ghosts, the frame and the screen untouched. Any other frame wraps Pac to
                ' the opposite edge, e.g. moving right places it at X = 1.
                If FrameNum = 0 Then
                    Pac.X = pnlGameArea.Width - Pac.Width
                    Exit Function
                Else
                    Pac.X = 1
                End If
            Case CLeftDir
                If FrameNum = 0 Then
                    Pac.X = 0
                    Exit Function
                Else
                    Pac.X = pnlGameArea.Width
                End If

            Case CUpDir
                If FrameNum = 0 Then
                    Pac.Y = 0
                    Exit Function
                Else
                    Pac.Y = pnlGameArea.Height - Pac.Height
                End If

            Case CDownDir
                If FrameNum = 0 Then
                    Pac.Y = pnlGameArea.Height - Pac.Height
                    Exit Function
                Else
                    Pac.Y = 0
                End If
        End Select


        ' Both ghost arrays are reset for indexes 0 through CTotalObj, so each needs at least
        ' CTotalObj + 1 elements.
        For GhostNum As Integer = 0 To CTotalObj
            Ghost2(GhostNum).X = Ghost2(GhostNum).MoveXStart
            Ghost2(GhostNum).Y = Ghost2(GhostNum).MoveYStart
            Ghost1(GhostNum).X = Ghost1(GhostNum).MoveXStart
            Ghost1(GhostNum).Y = Ghost1(GhostNum).MoveYStart
        Next

        SetEnd()
        MyGraphics.FillRectangle(BlankBrush, 0, 0, pnlGameArea.Width, _
    pnlGameArea.Height)
        Frame.CurrentFrame = FrameNum
        DrawTerrain(FrameStart, Terrain(0).EndNum)
        ' Passing 0 keeps whichever facing Pac had before the frame change.
        DrawPac(0)
        DrawDots()
        DrawFruit()
    End Function

End Class
