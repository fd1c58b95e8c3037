' Pauses and resumes the game's timers and background music, and paints terrain tiles and dots
' onto the shared MyGraphics surface. Pause records whether timPower was running into PowerPaused,
' and UnPause reads it back, with PauseFlag linking the two calls. Every drawing routine skips
' entries whose X equals CDefault. Terrain picks one of eight images by its Color value.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Function Pause()
        ' Only the first Pause after play records timPower's state, so a second Pause cannot
        ' overwrite it with the False it has just set.
        If PauseFlag = False Then PowerPaused = timPower.Enabled
        timGame.Enabled = False
        timTimeLeft.Enabled = False
        PauseFlag = True
        timPower.Enabled = False


        bgMusic.audioPause()

    End Function
    ''' <summary>
    ''' Coming out of a pause, timPower restarts only if its countdown was running then.
    ''' </summary>
    Public Function UnPause()
        ' These two timers restart even if Pause was never called.
        timGame.Enabled = True
        timTimeLeft.Enabled = True
        If PauseFlag = True Then timPower.Enabled = PowerPaused
        PauseFlag = False

        bgMusic.audioResume()
    End Function
    Public Function DrawTerrain(ByVal StartNum As Integer, ByVal EndNum As Integer)
        Dim i As Integer
        For i = StartNum To EndNum
            If Terrain(i).X <> CDefault Then
                ' A Color matching none of these eight cases draws nothing.
                Select Case Terrain(i).Color
                    Case CBlue
                        MyGraphics.DrawImage(picTerrain1.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CDkBlue
                        MyGraphics.DrawImage(picTerrain2.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CRed
                        MyGraphics.DrawImage(picTerrain3.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CBrown
                        MyGraphics.DrawImage(picTerrain4.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CWhite
                        MyGraphics.DrawImage(picTerrain5.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CGreen
                        MyGraphics.DrawImage(picTerrain6.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CBlack
                        MyGraphics.DrawImage(picTerrain7.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                    Case CYellow
                        MyGraphics.DrawImage(picTerrain8.Image, Terrain(i).X, Terrain(i).Y, Terrain(i).Width, Terrain(i).Height)
                End Select
            End If

        Next
    End Function
    Public Function DrawDots()
        Dim i As Integer
        ' The upper bound is read from element 0's EndNum, and eaten dots are skipped.
        For i = FrameStart To Dot(0).EndNum
            If Dot(i).Eaten = False And Dot(i).X <> CDefault Then
                MyGraphics.DrawImage(picDot.Image, Dot(i).X, Dot(i).Y, Dot(i).Width, Dot(i).Height)
            End If
        Next
    End Function
    Public Function EraceDots(ByVal Num As Integer)
        If Dot(Num).X <> CDefault Then
            ' Covers the dot with BlankBrush rather than redrawing whatever lay beneath it.
            MyGraphics.FillRectangle(BlankBrush, Dot(Num).X, Dot(Num).Y, Dot(Num).Width, Dot(Num).Height)
        End If
    End Function

End Class
