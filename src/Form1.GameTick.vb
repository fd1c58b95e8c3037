' Runs one step of the platform game on each timGame tick. It first settles Pac against the
' terrain and applies the jump or fall step. It then checks, in order, dots, level completion, the
' screen edges that change frames, falling off the bottom, ghosts, fruit and the power bar, and
' finally moves Pac from the MoveRight and MoveLeft flags. Object loops run from FrameStart up to
' the EndNum kept in slot 0 of each array, so only the current frame's objects are tested. Sprites
' change by being erased and then redrawn, and score, time and lives are copied into labels as
' they change. A life loss, a level change or a frame change ends the tick with Exit Sub, so the
' later checks wait for the next tick.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	Private Sub timGame_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timGame.Tick
		Dim I As Integer
		Dim J As Integer
		Dim FirstSlot As Integer
		Dim EmptyFrames As Integer
		Dim Password As String

        ' StandFlag starts false each tick, and only the ground check or the vertical step sets it
        ' back. If it is still false at CheckGravity, a fall begins.
        Pac.StandFlag = False

CheckForGround:
        ' Landing needs a positive JumpHeight (moving down), horizontal overlap, and Pac's bottom
        ' exactly equal to the terrain's top. A bottom one pixel above or below does not count as
        ' standing.
        For I = FrameStart To Terrain(0).EndNum
            If Pac.JumpHeight > 0 And Pac.X + Pac.Width > Terrain(I).X And Pac.X < Terrain(I).X + Terrain(I).Width And Pac.Y + Pac.Height = Terrain(I).Y Then
                Pac.StandFlag = True
                Pac.JumpRemain = 2
                Exit For
            End If
        Next I

        EracePac()

        ' The position is passed through the terrain check before the vertical step, so Pac starts
        ' the step from a position the terrain allows.
        Pac.Y = CheckPacHitTerrain(Pac.Y)

        DrawPac(0)

        ' JumpHeight equal to JumpStart is the resting value. Any other value is a vertical speed
        ' that moves one step toward 20 per tick. For example, -10 after a bounce becomes -9, so
        ' Pac rises 9 pixels, and the speed keeps climbing until Pac falls at 20 pixels a tick.
        If Pac.JumpHeight <> Pac.JumpStart Then
            If Pac.JumpHeight < 20 Then Pac.JumpHeight = Pac.JumpHeight + 1
            If Pac.JumpHeight > 20 Then Pac.JumpHeight = Pac.JumpHeight - 1
            ' The target Y is checked against the terrain before Pac is erased, so the sprite is
            ' redrawn only at a position the terrain allows.
            Dim NewY As Integer = CheckPacHitTerrain(Pac.Y + Pac.JumpHeight)

            EracePac()

            Pac.Y = NewY

            DrawPac(0)

            ' Setting StandFlag here stops CheckGravity from adding a second speed step in the
            ' same tick.
            Pac.StandFlag = True
        End If

CheckForDots:
        For I = FrameStart To Dot(0).EndNum
            ' Eaten keeps a dot from being counted twice while Pac still overlaps it after eating.
            If Pac.CheckHits(Dot(I).X, Dot(I).Y, Dot(I).Width, Dot(I).Height) = True And Dot(I).Eaten = False Then
                Call EraceDots(I)
                Dot(I).Eaten = True
                Pac.DotsEaten = Pac.DotsEaten + 1
                ' The counters are read back from the label text, so the labels themselves hold
                ' the running dot totals.
                lblDotsCollected.Text = CStr(CDbl(lblDotsCollected.Text) + 1)
                lblDotsLeft.Text = CStr(CDbl(lblDotsLeft.Text) - 1)
                Game.Score = Game.Score + 200
                lblScore.Text = Game.Score
                ' Turning timShow off and on again restarts its interval, so each new message
                ' stays up for a full period.
                timShow.Enabled = False
                PlaySoundFile("sound/collectdot.wav")
                lblShow.Text = "Collected 1 Dot, Score + 200"
                timShow.Enabled = True
            End If
        Next I

CheckForLevelPassed:
        ' Completing a level takes two ticks. The first tick shows the summary and stretches the
        ' interval to 6000 ms. The next tick moves Time to 2 and starts the next level.
        If Pac.DotsEaten >= Game.DotsNeedToWin Then
            ' The stored passwords "password" and "Password" and an empty string are all shown as
            ' "Not Available".
            If CurLevel(Game.Level).Password = "password" _
            Or CurLevel(Game.Level).Password = "Password" _
            Or CurLevel(Game.Level).Password = "" Then
                Password = "Not Available"
            Else
                Password = CurLevel(Game.Level).Password
            End If
            MyGraphics.Clear(pnlGameArea.BackColor)
            Pause()
            timTimeLeft.Enabled = False
            Disable = True
            timGame.Interval = 6000
            lblDisp.Visible = True
            lblDisp.Text = "Level " & Game.Level & " Completed!"
            lblDisp.Text = lblDisp.Text & vbNewLine & "Password: " & Password
            lblDisp.Text = lblDisp.Text & vbNewLine & "Score: " & Game.Score
            lblDisp.Text = lblDisp.Text & vbNewLine & "Time Left: " & Game.TimeLeft
            lblDisp.Text = lblDisp.Text & vbNewLine & "--------------------"
            ' Total adds the remaining time to the score. The same sum is stored into Game.Score
            ' when Time reaches 2.
            lblDisp.Text = lblDisp.Text & vbNewLine & "Total: " & Game.Score + Game.TimeLeft
            UnPause()
            bgMusic.audioPause()
            timTimeLeft.Enabled = False

            ' PlayMusic makes the win sound play only once, even though this block runs on every
            ' tick until Time reaches 2.
            If PlayMusic = False Then
                PlaySoundFile("sound/levelwin.wav")
                PlayMusic = True
            End If

            ' When Time is still 1, the tick does not exit here and goes on into the frame checks
            ' below.
            Time = Time + 1

            If Time = 2 Then

                Disable = False
                bgMusic.audioResume()
                ' The interval goes back to 40 ms before the game ends or the next level starts.
                timGame.Interval = 40
                Pause()

                ' When the level just finished is TLevel, the high score table is updated and the
                ' form closes instead of loading another level.
                If Game.Level = TLevel Then
                    MsgBox("You have just completed this game! :-)", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "You have completed this game!")

                    Call HandleHiScore(10, "score.hsf", "name.hsf", Game.Score)

                    Me.Close()
                    Exit Sub
                End If

                timTimeLeft.Enabled = True

                lblDotsCollected.Text = 0
                lblDisp.Visible = False
                ' The time bonus is added to the score before Game.Level advances and IntNxtLevel
                ' sets up the next level's values.
                Game.Score = Game.Score + Game.TimeLeft
                lblScore.Text = Game.Score
                Time = 0
                Game.Level = Game.Level + 1
                Game.IntNxtLevel()
                lblLevel.Text = Game.Level
                lblDotsLeft.Text = Game.DotsNeedToWin
                PlayMusic = False
                Call IntGame()
                Exit Sub
            End If
        End If

CheckForFrameMove:
        ' Leaving the right edge moves to the next frame. If every frame from there up to
        ' FramePLevel is empty, the frame goes back one step and ChangeFrame(0, CRightDir) runs
        ' instead.
        If Pac.X > pnlGameArea.Width Then
            Frame.CurrentFrame = Frame.CurrentFrame + 1

            For I = Frame.CurrentFrame To FramePLevel
                FirstSlot = GetFrameStartIndex(Game.Level, I)
                If Terrain(FirstSlot).X = CDefault Then
                    EmptyFrames = EmptyFrames + 1
                End If
            Next I

            ' EmptyFrames counts the frames from the current one to FramePLevel whose first terrain
            ' slot holds the 9999 marker. EmptyFrames is zero at the start of every tick. With
            ' FramePLevel 5 and frame 4, EmptyFrames = 2 means nothing lies ahead, so the frame steps
            ' back and ChangeFrame(0, CRightDir) runs.
            If EmptyFrames = FramePLevel - Frame.CurrentFrame + 1 Then
                Frame.CurrentFrame = Frame.CurrentFrame - 1
                FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
                ' FrameEnd marks the last of the CMaxObjPerFrame slots that belong to the frame.
                ' For example, a start of 20 with 10 slots per frame gives an end of 29.
                FrameEnd = FrameStart + CMaxObjPerFrame - 1
                ChangeFrame(0, CRightDir)
                Exit Sub
            Else
                FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
                FrameEnd = FrameStart + CMaxObjPerFrame - 1

                ' A frame whose first terrain slot is empty gets no ChangeFrame call. The tick
                ' ends there, with CurrentFrame and FrameStart already moved.
                If Terrain(FrameStart).X = CDefault Then
                    Exit Sub
                Else
                    ChangeFrame(Frame.CurrentFrame, CRightDir)
                End If
            End If
        End If

CheckForFrameBack:
        If Pac.X < 0 Then

            ' Frame 1 has no frame to its left, so ChangeFrame is given 0 and the left direction.
            If Frame.CurrentFrame = 1 Then
                ChangeFrame(0, CLeftDir)
                Exit Sub
            Else
                Frame.CurrentFrame = Frame.CurrentFrame - 1
                FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
                FrameEnd = FrameStart + CMaxObjPerFrame - 1

                If Terrain(FrameStart).X = CDefault Then
                    Exit Sub
                Else
                    ChangeFrame(Frame.CurrentFrame, CLeftDir)
                End If
            End If
        End If

CheckForFrameUp:

        If Pac.Y < 0 Then
            Dim KeepFrameNum As Object
            KeepFrameNum = Frame.CurrentFrame
        End If

CheckForFrameDown:
        ' Falling below the panel costs a life. When Game.LostLife() returns 4, the form closes.
        ' Otherwise Pac goes back to the level's start position and IntGame rebuilds the frame.
        If Pac.Y > pnlGameArea.Height Then
            Pause()
            If Game.LostLife() = 4 Then
                Me.Close()
                Exit Sub
            End If
            lblLives.Text = Game.Lives
            Game.SetStartPos(Game.Level)
            Call IntGame()
            UnPause()
            Exit Sub
        End If

ResetJump:
        ' JumpRemain is refilled to 2 only when it has run out and JumpHeight equals twice
        ' JumpStart.
        If Pac.JumpRemain = 0 And Pac.JumpHeight = Pac.JumpStart * 2 Then Pac.JumpRemain = 2

CheckGravity:
        ' A false StandFlag means Pac found no ground and took no vertical step this tick. Adding
        ' one to JumpHeight moves it off JumpStart, so the vertical step makes Pac fall on the
        ' next tick.
        If Pac.StandFlag = False Then
            EracePac()

            Pac.JumpHeight = Pac.JumpHeight + 1

            Pac.StandFlag = True
        End If

CheckForGhost:
        ' Ghosts move and can hurt Pac only while timPower is off. While it runs, the block near
        ' the end of this tick lets Pac eat them instead.
        If timPower.Enabled = False Then

            For I = FrameStart To Ghost1(0).EndNum
                ' The 9999 marker skips empty slots, whose box from 9999 to 0 would set them moving.
                If Ghost1(I).Killed = False And Ghost1(I).X <> CDefault Then
                    Call EraceGhost(I, 1)
                    Ghost1(0).Move(I)
                    DrawGhost(1, I)
                    ' Terrain pieces whose boxes overlap the ghost's new box are redrawn after the
                    ' ghost, so the terrain is painted over it.
                    For J = FrameStart To Terrain(0).EndNum
                        If Ghost1(I).X + Ghost1(I).Width > Terrain(J).X And Ghost1(I).X < Terrain(J).X + Terrain(J).Width And Ghost1(I).Y + Ghost1(I).Height > Terrain(J).Y And Ghost1(I).Y < Terrain(J).Y + Terrain(J).Height Then
                            Call DrawTerrain(J, J)
                        End If
                    Next J
                    If Pac.CheckHits(Ghost1(I).X, Ghost1(I).Y, Ghost1(I).Width, Ghost1(I).Height) = True Then
                        ' A hit counts as a stomp only when Pac's bottom lies strictly inside the
                        ' ghost's vertical span. Any other contact costs a life.
                        If Pac.Y + Pac.Height > Ghost1(I).Y And Pac.Y + Pac.Height < Ghost1(I).Y + Ghost1(I).Height Then
                            ' For a ghost with 3 hits, the first two stomps each add 25 + 100
                            ' score and 50 time. The third stomp brings Hits to 0, and the ghost
                            ' is then killed for another 100 score and 50 time.
                            Ghost1(I).Hits = Ghost1(I).Hits - 1
                            If Ghost1(I).Hits > 0 Then
                                Game.Score = Game.Score + 25
                                lblScore.Text = Game.Score
                                timShow.Enabled = False
                                lblShow.Text = "Jumped on Ghost, " & "Hits Left:" & Ghost1(I).Hits & ", Score + 25"
                                If Ghost1(I).Hits = 2 Or Ghost1(I).Hits = 1 Then
                                    Game.Score = Game.Score + 100
                                    lblScore.Text = Game.Score
                                    Game.TimeLeft = Game.TimeLeft + 50
                                End If
                                timShow.Enabled = True
                            End If
                            ' A negative JumpStart speed bounces Pac upward. Pac is also placed 10
                            ' pixels above the ghost's top, so the same ghost does not hit it
                            ' again on the next tick.
                            Pac.JumpHeight = -Pac.JumpStart
                            Call EracePac()
                            Pac.Y = Ghost1(I).Y - Pac.Height - 10
                            timShow.Enabled = False
                            PlaySoundFile("sound/jumpghost.wav")
                            lblShow.Text = "Jumped on Ghost, " & "Hits Left:" & Ghost1(I).Hits & ", Score + 100, Time + 5 Sceonds"
                            timShow.Enabled = True
                            Pac.StandFlag = False
                            If Ghost1(I).Hits > 0 Then Exit For
                            Ghost1(I).Killed = True
                            Call EraceGhost(I, 1)
                            Game.Score = Game.Score + 100
                            lblScore.Text = Game.Score
                            Game.TimeLeft = Game.TimeLeft + 50
                            Exit For
                        Else
                            ' A side hit takes a life. Only IntGame runs here, with no SetStartPos
                            ' call as in the fall case.
                            Pause()
                            If Game.LostLife() = 4 Then
                                Me.Close()
                                Exit Sub
                            End If
                            lblLives.Text = Game.Lives
                            Call IntGame()
                            UnPause()
                            Exit Sub
                        End If
                    End If
                End If
            Next I

            For I = FrameStart To Ghost2(0).EndNum
                ' The second ghost type also freezes while PowerFlag is set, so a full power bar
                ' stops it from moving and from hurting Pac.
                If Ghost2(I).Killed = False And Ghost2(I).X <> CDefault And PowerFlag = False Then
                    Call EraceGhost(I, 2)
                    ' Ghost2 moves with a second argument of 4, while Ghost1 moves with the index
                    ' alone.
                    Ghost2(0).Move(I, 4)
                    DrawGhost(2, I)
                    For J = FrameStart To Terrain(0).EndNum
                        If Ghost2(I).X + Ghost2(I).Width > Terrain(J).X And Ghost2(I).X < Terrain(J).X + Terrain(J).Width And Ghost2(I).Y + Ghost2(I).Height > Terrain(J).Y And Ghost2(I).Y < Terrain(J).Y + Terrain(J).Height Then
                            Call DrawTerrain(J, J)
                        End If
                    Next J
                    If Pac.CheckHits(Ghost2(I).X, Ghost2(I).Y, Ghost2(I).Width, Ghost2(I).Height) = True Then
                        ' One stomp kills this ghost type. It counts as a stomp only while Pac is
                        ' moving vertically, with its bottom below the ghost's top and its top
                        ' above it.
                        If Pac.JumpHeight <> Pac.JumpStart And Pac.Y + Pac.Height > Ghost2(I).Y And Pac.Y < Ghost2(I).Y Then
                            Ghost2(I).Killed = True
                            Call EraceGhost(I, 2)
                            Pac.JumpHeight = -Pac.JumpStart
                            Game.Score = Game.Score + 250
                            lblScore.Text = Game.Score
                            Game.TimeLeft = Game.TimeLeft + 100
                            timShow.Enabled = False
                            PlaySoundFile("sound/jumpghost.wav")
                            lblShow.Text = "Jumped on Homming Ghost, " & "Hits Left: 0, Score + 250, Time + 10 Sceonds"
                            timShow.Enabled = True
                            Exit For
                        Else
                            Pause()
                            If Game.LostLife() = 4 Then
                                Me.Close()
                                Exit Sub
                            End If
                            lblLives.Text = Game.Lives
                            Call IntGame()
                            UnPause()
                            Exit Sub
                        End If
                    End If
                End If
            Next I
        End If

        For I = FrameStart To Fruit(0).EndNum
            If Fruit(I).Eaten = False And Pac.CheckHits(Fruit(I).X, Fruit(I).Y, Fruit(I).Width, Fruit(I).Height) = True Then
                EraceFruit(I)
                Fruit(I).Eaten = True
                PlaySoundFile("sound/eatfruit.wav")
                ' Each fruit type gives its own reward. The pineapple adds a life instead of time,
                ' and a type matching no Case gives only the sound and the power step.
                Select Case Fruit(I).Type
                    Case CCherry
                        Game.Score = Game.Score + 150
                        Game.TimeLeft = Game.TimeLeft + 50
                        lblShow.Text = "Collected Cherry, Score + 150, Time + 5 Sceonds"
                    Case CPear
                        Game.Score = Game.Score + 200
                        Game.TimeLeft = Game.TimeLeft + 100
                        lblShow.Text = "Collected Pear, Score + 200, Time + 10 Sceonds"
                    Case CApple
                        Game.Score = Game.Score + 350
                        Game.TimeLeft = Game.TimeLeft + 150
                        lblShow.Text = "Collected Apple, Score + 350, Time + 15 Sceonds"
                    Case CPineapple
                        Game.Score = Game.Score + 500
                        Game.Lives = Game.Lives + 1
                        lblShow.Text = "Collected Pineapple, Score + 500, + 1 EXTRA LIFE"
                        lblLives.Text = Game.Lives
                End Select
                lblScore.Text = Game.Score
                timShow.Enabled = False
                timShow.Enabled = True
                ' Each fruit adds 10 to the power bar while it is below 100, so ten fruit fill an
                ' empty bar.
                If pbPower.Value < 100 Then pbPower.Value = pbPower.Value + 10
            End If
        Next I

        ' PowerFlag is set the first time the bar reaches 100, which plays the full-power sound
        ' once.
        If pbPower.Value >= 100 And PowerFlag = False Then
            PlaySoundFile("sound/powerfull.wav")
            PowerFlag = True
        End If


        ' While timPower runs, touching any live ghost of either type kills it. Rewards are 100
        ' score and 50 time for the first type, and 250 and 100 for the second.
        If timPower.Enabled = True Then

            For I = FrameStart To Ghost1(0).EndNum
                If Ghost1(I).Killed = False Then
                    If Pac.CheckHits(Ghost1(I).X, Ghost1(I).Y, Ghost1(I).Width, Ghost1(I).Height) = True Then
                        Ghost1(I).Killed = True
                        Call EraceGhost(I, 1)
                        Game.Score = Game.Score + 100
                        lblScore.Text = Game.Score
                        Game.TimeLeft = Game.TimeLeft + 50
                        timShow.Enabled = False
                        PlaySoundFile("sound/eatfruit.wav")
                        lblShow.Text = "Ate Ghost type 1, Score + 100, Time + 5 Sceonds"
                        timShow.Enabled = True
                    End If
                End If
            Next I

            For I = FrameStart To Ghost2(0).EndNum
                If Ghost2(I).Killed = False Then
                    If Pac.CheckHits(Ghost2(I).X, Ghost2(I).Y, Ghost2(I).Width, Ghost2(I).Height) = True Then
                        Ghost2(I).Killed = True
                        Call EraceGhost(I, 2)
                        Game.Score = Game.Score + 250
                        lblScore.Text = Game.Score
                        Game.TimeLeft = Game.TimeLeft + 100
                        timShow.Enabled = False
                        PlaySoundFile("sound/eatfruit.wav")
                        lblShow.Text = "Ate Ghost type 2, Score + 250, Time + 10 Sceonds"
                        timShow.Enabled = True
                    End If
                End If
            Next I

        End If

CheckMove:
        'Move
        If MoveRight = True Then
            Call EracePac()

            Pac.MoveRight(5)

            'Draw
            Call DrawPac(RightImg)
        End If

        If MoveLeft = True Then
            Call EracePac()

            Pac.MoveLeft(5)

            'Draw
            Call DrawPac(LeftImg)
        End If

        ' Focus goes back to the form on every tick, so no other control keeps it.
        Me.Focus()
	End Sub
End Class
