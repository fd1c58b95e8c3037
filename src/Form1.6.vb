Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form



#Region " Windows Form Designer generated code "

#End Region

#Region "Check Pac hits something"

    ''' <summary>
    ''' Takes the hero's proposed Y and returns it corrected against the terrain, while X
    ''' corrections are written straight into Pac.X. Entry 0 of Terrain holds the last index to
    ''' check.
    ''' </summary>
    Function CheckPacHitTerrain(ByVal YY As Int32)
        For KK As Integer = FrameStart To Terrain(0).EndNum
            ' First check if the Pac is anywhere near the terrain
            If Pac.X + Pac.Width > Terrain(KK).X And Pac.X < Terrain(KK).X + Terrain(KK).Width And YY + Pac.Height > Terrain(KK).Y And YY < Terrain(KK).Y + Terrain(KK).Height Then
                ' Any overlap at all marks the hero as standing, whichever side it touched.
                Pac.StandFlag = True
                ' Pac coming down ==============================================================
                If Pac.JumpHeight > 0 And YY + Pac.Height > Terrain(KK).Y And YY < Terrain(KK).Y Then
                    ' Landing on top puts the hero on the block and restores the full jump and
                    ' both jumps. This block's side checks are skipped; later blocks still correct
                    ' the hero.
                    EracePac()
                    YY = Terrain(KK).Y - Pac.Height
                    Pac.JumpHeight = Pac.JumpStart
                    Pac.JumpRemain = 2
                    DrawTerrain(KK, KK)
                    DrawDots()
                    Continue For
                End If
                ' Check if Pac is going to right =================================================
                If Pac.X <= Terrain(KK).X And Pac.X + Pac.Width >= Terrain(KK).X Then
                    EracePac()
                    ' Moves the hero back by the overlap so its right edge meets the block's left
                    ' edge. With X 95, width 20 and block X 110, X becomes 90.
                    Pac.X = Pac.X - ((Pac.X + Pac.Width) - Terrain(KK).X)
                    Pac.JumpHeight = 0
                    DrawTerrain(KK, KK)
                    DrawDots()
                    DrawFruit()
                End If

                ' Pac going up==================================================================
                If YY <= Terrain(KK).Y + Terrain(KK).Height And YY + Pac.Height >= Terrain(KK).Y + Terrain(KK).Height And Pac.X > Terrain(KK).X And Pac.X + Pac.Width < Terrain(KK).X + Terrain(KK).Width Then
                    EracePac()
                    ' This works out to the block's bottom edge. With a bottom of 200 and YY 195,
                    ' YY becomes 200.
                    YY = YY + (Terrain(KK).Y + Terrain(KK).Height - YY)
                    Pac.JumpHeight = -1
                    If Pac.X <= Terrain(KK).X And Pac.X + Pac.Width >= Terrain(KK).X Then
                        YY = Terrain(KK).Y
                    End If
                    If Pac.X <= Terrain(KK).X + Terrain(KK).Width And Pac.X + Pac.Width >= Terrain(KK).X + Terrain(KK).Width Then
                        YY = Terrain(KK).Y
                    End If
                    DrawTerrain(KK, KK)
                    DrawDots()
                    DrawFruit()
                End If

                ' Pac going left=====================================================================
                If Pac.X <= Terrain(KK).X + Terrain(KK).Width And Pac.X + Pac.Width >= Terrain(KK).X + Terrain(KK).Width Then
                    EracePac()
                    ' Puts the hero's left edge on the block's right edge.
                    Pac.X = Pac.X + ((Terrain(KK).X + Terrain(KK).Width) - Pac.X)
                    Pac.JumpHeight = 0
                    DrawTerrain(KK, KK)
                    DrawDots()
                    DrawFruit()
                End If

            End If
        Next
        Return YY
    End Function

#End Region

#Region "Initialize Game"

    Function IntGame()

        lblPowerTime.Text = ""

        MyGraphics.Clear(pnlGameArea.BackColor)

        'Reset pac movement variables
        MoveRight = False
        MoveLeft = False

        Pac.JumpRemain = 2
        Pac.JumpHeight = Pac.JumpStart

        ' Terrain is drawn before the hero is placed and drawn.
        DrawTerrain(FrameStart, Terrain(0).EndNum) ' redraw the terrian
        Game.SetStartPos(Game.Level)
        DrawPac(RightImg)
        DrawDots()
        Dim LL As Integer
        For LL = FrameStart To Ghost1(0).EndNum
            DrawGhost(1, LL)
        Next
        For LL = FrameStart To Ghost2(0).EndNum
            DrawGhost(2, LL)
        Next
        DrawFruit()
        ' Play resumes only after the whole level is drawn.
        UnPause()

    End Function

#End Region

#Region "Form1 load"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MyGraphics = pnlGameArea.CreateGraphics
        BlankBrush = New SolidBrush(pnlGameArea.BackColor)

        mnuPlay.Enabled = False
        mnuCheat.Enabled = False
        mnuPause.Enabled = False
        mnuSkipLevel.Enabled = False


    End Sub

#End Region

End Class
