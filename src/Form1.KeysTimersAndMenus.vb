' Turns keyboard input, timer ticks and menu commands into game state on the form, and loads level
' data from a text file. KeyDown and KeyUp only set flags such as MoveRight, MoveLeft and the
' hero's jump values; other code reads those flags to move the hero. The three timers count down
' the power-up, the level clock and the on-screen message. mnuOpen_Click clears every object slot
' to CDefault and fills the Terrain, Ghost1, Ghost2, Dot, Fruit and CurLevel arrays from the
' chosen file, and mnuPlay_Click then resets positions and counters and starts level 1. All
' handlers share form-level state such as Game, Pac, PauseFlag, FrameStart and the object arrays.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick takes one from PowerTime and shows it. When PowerTime reaches zero, the power-up
    ''' ends and this timer stops itself.
    ''' </summary>
    Private Sub timPower_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timPower.Tick

        PowerTime = PowerTime - 1
        lblPowerTime.Text = "Time Left: " & PowerTime

        If PowerTime = 0 Then
            PowerFlag = False
            timPower.Enabled = False
            ' Setting PowerTime back to 120 here means the next activation starts from a full
            ' count, so the Ctrl handler only has to enable the timer.
            PowerTime = 120
            lblPowerTime.Text = ""
        End If

    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' While Disable is True every key is ignored, including Q and P. mnuPlay_Click clears it.
        If Disable = True Then
            Exit Sub
        End If

        ' Movement and jumping are taken only while unpaused. The keys handled after this block
        ' also work during a pause.
        If PauseFlag = False Then

            If e.KeyCode = Keys.Right Then
                MoveRight = True
            End If

            If e.KeyCode = Keys.Left Then
                MoveLeft = True
            End If

            ' A jump is allowed only while JumpRemain is above zero, and each press uses one. With
            ' JumpStart at 14, as mnuPlay_Click sets it, JumpHeight becomes -13.
            If e.KeyCode = Keys.Space And Pac.JumpRemain > 0 Then

                PlaySoundFile("sound/jump.wav")

                Pac.JumpHeight = -Pac.JumpStart + 1
                Pac.JumpRemain = Pac.JumpRemain - 1

            End If
        End If
        ' S makes the Play menu usable even before a file has been opened.
        If e.KeyCode = Keys.S Then
            mnuPlay.Enabled = True
        End If

        ' R restarts the level's music and redraws the current frame from FrameStart to
        ' Terrain(0).EndNum, with dots, fruit and the hero.
        If e.KeyCode = Keys.R Then
            playBGMusic(Game.Level)
            DrawTerrain(FrameStart, Terrain(0).EndNum)
            DrawDots()
            DrawFruit()
            DrawPac(0)
        End If

        ' Starting the power timer empties the progress bar. timPower_Tick then counts PowerTime
        ' down from its current value.
        If e.KeyCode = Keys.Control Or e.KeyCode = Keys.ControlKey And pbPower.Value >= 100 Then
            timPower.Enabled = True
            pbPower.Value = 0
        End If

        ' P toggles pause in the same way as mnuPause_Click, but leaves the menu caption
        ' unchanged. Pausing blanks the game area. Resuming redraws terrain, dots and the hero
        ' before UnPause.
        If e.KeyCode = Keys.P Then
            If PauseFlag = False Then
                Pause()
                MyGraphics.Clear(pnlGameArea.BackColor)
                lblDisp.Visible = True
                lblDisp.Text = "PAUSED"
            ElseIf PauseFlag = True Then
                lblDisp.Visible = False
                lblDisp.Text = ""
                DrawTerrain(FrameStart, Terrain(0).EndNum)
                DrawDots()
                DrawPac(0)
                UnPause()
            End If
        End If

        If e.KeyCode = Keys.Q Then
            Close()
        End If

        ' Z finishes the level. On the last level (Level = TLevel) the game ends. Otherwise the
        ' remaining time is added to the score: a score of 500 with 42 left becomes 542. Then Time
        ' is cleared, the next level is set up and the labels are refreshed before IntGame.
        If e.KeyCode = Keys.Z Then
            If Game.Level = TLevel Then
                MsgBox("You have just completed this game! <:-)", MsgBoxStyle.Information, "You have completed this game!")
                Close()
            Else
                Game.Level = Game.Level + 1
                lblDotsCollected.Text = 0
                lblDisp.Visible = False
                Game.Score = Game.Score + Game.TimeLeft
                lblScore.Text = Game.Score
                Time = 0
                Game.IntNxtLevel()
                lblLevel.Text = Game.Level
                lblDotsLeft.Text = Game.DotsNeedToWin
                IntGame()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Key releases count while paused too, so a key let go during a pause does not keep the hero
    ''' moving. LostFocus clears both move flags so movement does not stick.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        If e.KeyCode = Keys.Right Then
            MoveRight = False
        End If

        If e.KeyCode = Keys.Left Then
            MoveLeft = False
        End If

    End Sub
    ''' <summary>
    ''' The zero check runs before the decrement, so a displayed 0 lasts one tick before a life is
    ''' lost. When LostLife returns 4 the form closes; otherwise the level is set up again.
    ''' </summary>
    Private Sub timTimeLeft_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTimeLeft.Tick
        If Game.TimeLeft = 0 Then
            Pause()

            If Game.LostLife() = 4 Then
                Close()
                Exit Sub
            Else
                lblLives.Text = Game.Lives
                IntGame()
                UnPause()
            End If

        End If
        ' This decrement also runs on the tick that called IntGame, so it lowers whatever TimeLeft
        ' IntGame left behind.
        Game.TimeLeft = Game.TimeLeft - 1
        lblTime.Text = Game.TimeLeft
    End Sub

    ''' <summary>
    ''' A one-shot timer: it clears the message and disables itself, so the interval set wherever it
    ''' is enabled decides how long the text stays.
    ''' </summary>
    Private Sub timShow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timShow.Tick
        lblShow.Text = ""
        timShow.Enabled = False
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

        ' With On Error Resume Next, a failure in any reset or Dispose below does not stop the
        ' remaining steps.
        On Error Resume Next


        '---- Reset All game val ---- 
        Game.Level = 1
        FrameStart = 0
        Pac.DotsEaten = 0

        MyGraphics.Dispose()
        BlankBrush.Dispose()

        timGame.Dispose()
        timShow.Dispose()
        timTimeLeft.Dispose()

    End Sub

    ''' <summary>
    ''' Pauses the game and enables the game menus before loading. Every slot is reset first, so
    ''' objects from a previous file never mix with the new one.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click

        Pause()

        mnuPlay.Enabled = True
        mnuCheat.Enabled = True
        mnuPause.Enabled = True
        mnuSkipLevel.Enabled = True

        MyGraphics.Clear(pnlGameArea.BackColor)

        bgMusic.audioFile = ""

        Dim intA As Integer

        ' Each slot from 0 to CTotalObj gets a new object placed at CDefault. Later code treats X
        ' = CDefault as an empty slot, as in mnuPlay_Click and mnuCheat_Click.
        For intA = 0 To CTotalObj

            Dot(intA) = New CollectObj.DotProperty
            Ghost1(intA) = New BadGuys.Ghost1Property
            Terrain(intA) = New TerrainProperty
            Ghost2(intA) = New BadGuys.Ghost2Property
            Fruit(intA) = New CollectObj.FruitProperty

            Dot(intA).X = CDefault
            Dot(intA).Y = CDefault
            Dot(intA).Width = 15
            Dot(intA).Height = 15

            Ghost1(intA).X = CDefault
            Ghost1(intA).Y = CDefault
            Ghost1(intA).Width = 25
            Ghost1(intA).Height = 25
            Ghost1(intA).Killed = False

            Ghost2(intA).X = CDefault
            Ghost2(intA).Y = CDefault
            Ghost2(intA).Width = 25
            Ghost2(intA).Height = 25
            Ghost2(intA).MoveXStart = CDefault
            Ghost2(intA).MoveYStart = CDefault

            Fruit(intA).X = CDefault
            Fruit(intA).Y = CDefault
            Fruit(intA).Width = 15
            Fruit(intA).Height = 15

            Terrain(intA).X = CDefault
            Terrain(intA).Y = CDefault

        Next

        ' Level records are stored from index 1 (LevelC + 1), and mnuSkipLevel_Click searches 1 to
        ' TLevel, so index 0 is never filled.
        For intA = 0 To 20
            ' Entries 0 to 20 are created, so level records 1 to 20 have objects to fill.
            CurLevel(intA) = New LevelProperty
        Next

        Dim Open As New OpenFileDialog()

        ' Starts with room for 5001 lines of the file and grows as the reading needs.
        Dim FileStr(5000) As String
        Dim TextL As Integer = 0
        Dim LevelC As Integer = 0
        Dim SlotNum As Integer = -1
        Dim Str As String
        Dim ObjKind As String

        Open.Filter = "Text Files (*.TXT)|*.TXT|Pacio Game Files (*.PGA)|*.PGA"

        ' Cancelling skips loading. The arrays were already cleared above, so the earlier level
        ' data is gone either way.
        If Open.ShowDialog() = DialogResult.OK Then

            If Open.FileName = "" Then
            Else
                Dim fs As New IO.FileStream(Open.FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim sr As New IO.StreamReader(fs)

                ' GameFile is set before any reading, so it names the chosen file even if parsing
                ' fails.
                GameFile = Open.FileName

                Try
                    ' Reads until Peek reports end of stream. The Finally block closes the reader
                    ' even if a read throws.
                    While sr.Peek() > -1
                        ' The buffer doubles when full. At the 5002nd line TextL is 5001, so the
                        ' array becomes 0 to 10002.
                        If TextL > UBound(FileStr) Then ReDim Preserve FileStr(2 * TextL)
                        FileStr(TextL) = sr.ReadLine()
                        TextL = TextL + 1
                    End While
                Finally
                    sr.Close()
                End Try

                ' Each stored line is tokenized by calling SplitString until it returns -1. The
                ' token from each call is read from ObjKind and matched against the record
                ' keywords.
                For intA = 0 To TextL - 1

                    Str = FileStr(intA)

                    While SplitString(Str, ObjKind) <> -1

                        Select Case ObjKind

                            ' Under Option Strict Off the token converts to a number on
                            ' assignment; a non-numeric token raises an error.
                            Case "TotalLevel"
                                SplitString(Str, ObjKind)
                                TLevel = ObjKind
                            Case "TotalFramePerLevel"
                                SplitString(Str, ObjKind)
                                FramePLevel = ObjKind
                            ' In each record a label token sits before every value, so every other
                            ' SplitString call is a discard. A level record stores XStart, YStart,
                            ' TimeL and Password, and the rest of the line becomes the music file
                            ' name. LevelC is raised after the store, so the first level lands at
                            ' index 1.
                            Case "xstart"
                                SplitString(Str, ObjKind)
                                CurLevel(LevelC + 1).XStart = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                CurLevel(LevelC + 1).YStart = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                CurLevel(LevelC + 1).TimeL = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                CurLevel(LevelC + 1).Password = ObjKind
                                SplitString(Str, ObjKind)
                                CurLevel(LevelC + 1).bgMusicFile = Str
                                LevelC = LevelC + 1
                            ' The slot number comes from the file, so the order of lines does not
                            ' matter. A later line with the same slot overwrites the earlier one.
                            ' The values are X, Y, Width, Height and Color.
                            Case "ter"
                                SplitString(Str, ObjKind)
                                SlotNum = ObjKind
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Terrain(SlotNum).X = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Terrain(SlotNum).Y = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Terrain(SlotNum).Width = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Terrain(SlotNum).Height = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Terrain(SlotNum).Color = CInt(ObjKind)
                            ' A ghost's patrol starts at its given position and runs to MoveXEnd
                            ' and MoveYEnd.
                            Case "ghost"
                                SplitString(Str, ObjKind)
                                SlotNum = ObjKind
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost1(SlotNum).X = CInt(ObjKind)
                                Ghost1(SlotNum).MoveXStart = Ghost1(SlotNum).X
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost1(SlotNum).Y = CInt(ObjKind)
                                Ghost1(SlotNum).MoveYStart = Ghost1(SlotNum).Y
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost1(SlotNum).MoveXEnd = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost1(SlotNum).MoveYEnd = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost1(SlotNum).Hits = CInt(ObjKind)
                                ' Hits = 4 moves the ghost into the Ghost2 slot of the same number
                                ' and parks Ghost1 at CDefault - 1. mnuPlay_Click's check X <>
                                ' CDefault is then true, but it resets X to MoveXStart, which is
                                ' also CDefault - 1, so the ghost stays parked.
                                If Ghost1(SlotNum).Hits = 4 Then

                                    Ghost2(SlotNum).X = Ghost1(SlotNum).X
                                    Ghost2(SlotNum).Y = Ghost1(SlotNum).Y
                                    Ghost2(SlotNum).MoveXStart = Ghost2(SlotNum).X
                                    Ghost2(SlotNum).MoveYStart = Ghost2(SlotNum).Y

                                    Ghost1(SlotNum).X = CDefault - 1
                                    Ghost1(SlotNum).Y = CDefault - 1
                                    Ghost1(SlotNum).MoveXEnd = CDefault - 1
                                    Ghost1(SlotNum).MoveYEnd = CDefault - 1
                                    Ghost1(SlotNum).MoveXStart = CDefault - 1
                                    Ghost1(SlotNum).MoveYStart = CDefault - 1
                                    Ghost1(SlotNum).Hits = 0

                                End If
                            ' A second-kind ghost has only a position, which also becomes its
                            ' reset point.
                            Case "ghost2"
                                SplitString(Str, ObjKind)
                                SlotNum = ObjKind
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost2(SlotNum).X = CInt(ObjKind)
                                Ghost2(SlotNum).MoveXStart = Ghost2(SlotNum).X
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Ghost2(SlotNum).Y = CInt(ObjKind)
                                Ghost2(SlotNum).MoveYStart = Ghost2(SlotNum).Y
                            ' A dot record gives a slot number and a position; size stays the 15
                            ' by 15 set during the reset.
                            Case "dot"
                                SplitString(Str, ObjKind)
                                SlotNum = ObjKind
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Dot(SlotNum).X = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Dot(SlotNum).Y = CInt(ObjKind)
                            ' A fruit record adds a Type after its position.
                            Case "fruit"
                                SplitString(Str, ObjKind)
                                SlotNum = ObjKind
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Fruit(SlotNum).X = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Fruit(SlotNum).Y = CInt(ObjKind)
                                SplitString(Str, ObjKind)
                                SplitString(Str, ObjKind)
                                Fruit(SlotNum).Type = CInt(ObjKind)
                        End Select

                    End While

                Next

            End If
        Else
            Open.Reset()
        End If
        ' Focus returns to the form so the key handlers receive input again after the dialog.
        Me.Focus()
    End Sub
    Private Sub mnuQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        Close()
    End Sub
    Private Sub mnuPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPlay.Click
        Dim intA As Integer

        ' Clearing Disable lets KeyDown act again. Ghosts in used slots go back to their loaded
        ' start, and every dot and fruit becomes uneaten.
        Disable = False
        For intA = 0 To CTotalObj
            If Ghost2(intA).X <> CDefault Then
                Ghost2(intA).X = Ghost2(intA).MoveXStart
                Ghost2(intA).Y = Ghost2(intA).MoveYStart
            End If
            If Ghost1(intA).X <> CDefault Then
                Ghost1(intA).X = Ghost1(intA).MoveXStart
                Ghost1(intA).Y = Ghost1(intA).MoveYStart
            End If
            Dot(intA).Eaten = False
            Fruit(intA).Eaten = False
        Next

        bgMusic.audioFile = ""
        lblDisp.Visible = False
        lblShow.Text = ""
        ' Play always starts at frame 1, with slots 0 to CMaxObjPerFrame - 1 as the visible range.
        Frame.CurrentFrame = 1

        Pac.DotsEaten = 0
        FrameStart = 0
        FrameEnd = CMaxObjPerFrame - 1

        SetEnd()

        pbPower.Value = 0

        ' The hero's size and jump strength are set here, before IntGame. A JumpStart of 14 gives
        ' jumps of height -13 in KeyDown.
        Pac.Height = 24
        Pac.Width = 24
        Pac.JumpStart = 14

        Pac.StandFlag = False
        Game.Lives = 3
        Game.Level = 1
        Game.Score = 0

        lblLevel.Text = Game.Level
        lblLives.Text = Game.Lives
        lblScore.Text = Game.Score
        lblDotsCollected.Text = 0

        SetEnd()
        IntGame()
        SetGhostDir()

        ' DotsNeedToWin is shown only after IntGame and SetGhostDir have run.
        lblDotsLeft.Text = Game.DotsNeedToWin
        playBGMusic(Game.Level)
    End Sub
    ''' <summary>
    ''' Same toggle as the P key, but this one also flips the menu caption between Pause and Resume.
    ''' </summary>
    Private Sub mnuPause_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPause.Click
        If PauseFlag = False Then
            Pause()
            MyGraphics.Clear(pnlGameArea.BackColor)
            lblDisp.Visible = True
            lblDisp.Text = "PAUSED"
            mnuPause.Text = "Resume"
        ElseIf PauseFlag = True Then
            lblDisp.Visible = False
            lblDisp.Text = ""
            DrawTerrain(FrameStart, Terrain(0).EndNum)
            DrawDots()
            DrawPac(0)
            UnPause()
            mnuPause.Text = "Pause"
        End If
    End Sub
    Private Sub mnuCheat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCheat.Click
        Dim FirstSlot As Integer
        Dim EmptyFrames As Integer
        Dim intA As Integer

        Pause()

        Dim CheatStr As String

        ' The game stays paused while the input box is open. Cancelling returns an empty string,
        ' which matches no code.
        CheatStr = InputBox("Cheats are made for programmers use for game testing. Cheats may result bugs or glitches. Use cheats at your own risk.", "Cheats", "Enter Cheat Here", -1, -1)

        UnPause()

        ' Lowercasing makes the codes case-insensitive.
        CheatStr = LCase(CheatStr)

        If CheatStr = "moviehoppingright" Then
            ' Moves one frame right, then counts the frames from the new frame to FramePLevel
            ' whose first terrain slot is CDefault. With FramePLevel 5 and frames 4 and 5 empty, a
            ' hop from 3 to 4 counts 2 = 5 - 4 + 1, so the frame stays at 3.
            Frame.CurrentFrame = Frame.CurrentFrame + 1

            For intA = Frame.CurrentFrame To FramePLevel
                FirstSlot = GetFrameStartIndex(Game.Level, intA)
                If Terrain(FirstSlot).X = CDefault Then
                    EmptyFrames = EmptyFrames + 1
                End If
            Next

            ' Past the last frame the loop runs zero times and EmptyFrames is 0, which equals
            ' FramePLevel - CurrentFrame + 1, so the hop is undone.
            If EmptyFrames = FramePLevel - Frame.CurrentFrame + 1 Then
                Frame.CurrentFrame = Frame.CurrentFrame - 1
                FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
                FrameEnd = FrameStart + CMaxObjPerFrame - 1
                ChangeFrame(0, CRightDir)
            Else
                FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
                FrameEnd = FrameStart + CMaxObjPerFrame - 1
                If Terrain(FrameStart).X = CDefault Then
                    Exit Sub
                End If
                ChangeFrame(Frame.CurrentFrame, CRightDir)
            End If
        End If

        If CheatStr = "moviehoppingleft" Then
            ' Frame 1 has no left neighbour, so ChangeFrame(0, CLeftDir) handles it and the
            ' handler returns.
            If Frame.CurrentFrame = 1 Then
                ChangeFrame(0, CLeftDir)
                Exit Sub
            End If
            Frame.CurrentFrame = Frame.CurrentFrame - 1

            FrameStart = GetFrameStartIndex(Game.Level, Frame.CurrentFrame)
            FrameEnd = FrameStart + CMaxObjPerFrame - 1
            ' If the new frame's first terrain slot is empty, the handler returns before
            ' ChangeFrame, with CurrentFrame and FrameStart already changed.
            If Terrain(FrameStart).X = CDefault Then
                Exit Sub
            End If
            ChangeFrame(Frame.CurrentFrame, CLeftDir)
        End If
        If CheatStr = "livestrong" Then
            Game.Lives = Game.Lives + 1
            lblLives.Text = Game.Lives
        End If
        If CheatStr = "time flies" Then
            ' The label is not updated here; timTimeLeft_Tick shows the new value on its next
            ' tick.
            Game.TimeLeft = Game.TimeLeft + 300
        End If
    End Sub

    ''' <summary>
    ''' The password is compared as entered against the loaded levels, and the first match wins. With
    ''' no match nothing changes. A match adds the remaining time to the score, as finishing a level
    ''' does.
    ''' </summary>
    Private Sub mnuSkipLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkipLevel.Click

        ' Paused while the password box is open, as in mnuCheat_Click.
        Pause()

        Dim PasswordStr As String
        Dim LevelSkipTo As Integer

        PasswordStr = InputBox("Enter Password to try to goto the level you want.", "Skip Level", "", -1, -1)

        LCase(PasswordStr)

        UnPause()

        ' Only levels 1 to TLevel are searched, matching where mnuOpen_Click stores records.
        For LevelSkipTo = 1 To TLevel

            If PasswordStr = CurLevel(LevelSkipTo).Password Then
                ' A match runs the same level-advance steps as the Z key, but sets Level directly
                ' instead of adding one.
                Game.Level = LevelSkipTo
                lblDotsCollected.Text = 0
                lblDisp.Visible = False
                Game.Score = Game.Score + Game.TimeLeft
                lblScore.Text = Game.Score
                Time = 0
                Game.IntNxtLevel()
                lblLevel.Text = Game.Level
                lblDotsLeft.Text = Game.DotsNeedToWin
                IntGame()
                Exit Sub
            End If

        Next

    End Sub

    Private Sub Form1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        MoveRight = False
        MoveLeft = False
    End Sub
End Class
