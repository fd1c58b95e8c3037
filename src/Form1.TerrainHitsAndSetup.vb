' Resolves collisions between the player sprite and terrain blocks, resets the board for a level,
' and prepares drawing when the form loads. Form1_Load creates MyGraphics and BlankBrush, which
' the drawing calls in IntGame rely on. CheckPacHitTerrain takes a proposed Y, pushes the sprite
' out of any overlapping block, and redraws what it touched.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Check Pac hits something"

    ''' <summary>
    ''' Checks blocks FrameStart through Terrain(0).EndNum in order. The corrected Y is returned,
    ''' while horizontal corrections go straight into Pac.X, so callers must use the return value.
    ''' The overlap test uses strict inequalities, so merely touching an edge is not a hit.
    ''' </summary>
    Function CheckPacHitTerrain(ByVal PacY As Int32)
        For TerrainNum As Integer = FrameStart To Terrain(0).EndNum
            ' First check if the Pac is anywhere near the terrain
            If Pac.X + Pac.Width > Terrain(TerrainNum).X And Pac.X < Terrain(TerrainNum).X + Terrain(TerrainNum).Width And PacY + Pac.Height > Terrain(TerrainNum).Y And PacY < Terrain(TerrainNum).Y + Terrain(TerrainNum).Height Then
                ' Set on any overlap, including side and ceiling contacts; this function never
                ' clears it.
                Pac.StandFlag = True
                ' Pac coming down ==============================================================
                If Pac.JumpHeight > 0 And PacY + Pac.Height > Terrain(TerrainNum).Y And PacY < Terrain(TerrainNum).Y Then
                    ' Landing on top puts the hero on the block and restores the full jump and
                    ' both jumps. This block's side checks are skipped; later blocks still correct
                    ' the hero.
                    EracePac()
                    ' Block top 300, height 20 gives PacY 280.
                    PacY = Terrain(TerrainNum).Y - Pac.Height
                    Pac.JumpHeight = Pac.JumpStart
                    Pac.JumpRemain = 2
                    DrawTerrain(TerrainNum, TerrainNum)
                    DrawDots()
                    Continue For
                End If
                ' Check if Pac is going to right =================================================
                If Pac.X <= Terrain(TerrainNum).X And Pac.X + Pac.Width >= Terrain(TerrainNum).X Then
                    EracePac()
                    ' Reduces to Terrain.X - Pac.Width. With a block X of 100, width 20 and Pac.X
                    ' 85, Pac.X becomes 80.
                    Pac.X = Pac.X - ((Pac.X + Pac.Width) - Terrain(TerrainNum).X)
                    ' Zeroing the jump height ends any rise after a side hit.
                    Pac.JumpHeight = 0
                    DrawTerrain(TerrainNum, TerrainNum)
                    DrawDots()
                    DrawFruit()
                End If

                ' Pac going up==================================================================
                If PacY <= Terrain(TerrainNum).Y + Terrain(TerrainNum).Height And PacY + Pac.Height >= Terrain(TerrainNum).Y + Terrain(TerrainNum).Height And Pac.X > Terrain(TerrainNum).X And Pac.X + Pac.Width < Terrain(TerrainNum).X + Terrain(TerrainNum).Width Then
                    EracePac()
                    ' This works out to the block's bottom edge. With a bottom of 200 and PacY 195,
                    ' PacY becomes 200.
                    PacY = PacY + (Terrain(TerrainNum).Y + Terrain(TerrainNum).Height - PacY)
                    ' A negative jump height is set once the head strikes a block's underside.
                    Pac.JumpHeight = -1
                    If Pac.X <= Terrain(TerrainNum).X And Pac.X + Pac.Width >= Terrain(TerrainNum).X Then
                        PacY = Terrain(TerrainNum).Y
                    End If
                    If Pac.X <= Terrain(TerrainNum).X + Terrain(TerrainNum).Width And Pac.X + Pac.Width >= Terrain(TerrainNum).X + Terrain(TerrainNum).Width Then
                        PacY = Terrain(TerrainNum).Y
                    End If
                    DrawTerrain(TerrainNum, TerrainNum)
                    DrawDots()
                    DrawFruit()
                End If

                ' Pac going left=====================================================================
                If Pac.X <= Terrain(TerrainNum).X + Terrain(TerrainNum).Width And Pac.X + Pac.Width >= Terrain(TerrainNum).X + Terrain(TerrainNum).Width Then
                    EracePac()
                    ' Reduces to the block's right edge. With X 100, width 50 and Pac.X 145, Pac.X
                    ' becomes 150.
                    Pac.X = Pac.X + ((Terrain(TerrainNum).X + Terrain(TerrainNum).Width) - Pac.X)
                    Pac.JumpHeight = 0
                    DrawTerrain(TerrainNum, TerrainNum)
                    DrawDots()
                    DrawFruit()
                End If

            End If
        Next
        Return PacY
    End Function

#End Region

#Region "Initialize Game"

    Function IntGame()

        lblPowerTime.Text = ""

        ' Wipes the panel before anything is redrawn.
        MyGraphics.Clear(pnlGameArea.BackColor)

        'Reset pac movement variables
        MoveRight = False
        MoveLeft = False

        Pac.JumpRemain = 2
        Pac.JumpHeight = Pac.JumpStart

        DrawTerrain(FrameStart, Terrain(0).EndNum) ' redraw the terrian
        ' Sets the start position before DrawPac so the sprite appears there.
        Game.SetStartPos(Game.Level)
        DrawPac(RightImg)
        DrawDots()
        Dim GhostNum As Integer
        ' Both ghost groups are drawn from FrameStart up to each group's own EndNum.
        For GhostNum = FrameStart To Ghost1(0).EndNum
            DrawGhost(1, GhostNum)
        Next
        For GhostNum = FrameStart To Ghost2(0).EndNum
            DrawGhost(2, GhostNum)
        Next
        DrawFruit()
        ' Runs only after the whole board has been drawn.
        UnPause()

    End Function

#End Region

#Region "Form1 load"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Graphics from CreateGraphics draw straight onto the panel and are not kept across
        ' repaints.
        MyGraphics = pnlGameArea.CreateGraphics
        ' Uses the panel's background colour so it can paint over sprites.
        BlankBrush = New SolidBrush(pnlGameArea.BackColor)

        mnuPlay.Enabled = False
        mnuCheat.Enabled = False
        mnuPause.Enabled = False
        mnuSkipLevel.Enabled = False


    End Sub

#End Region

End Class
