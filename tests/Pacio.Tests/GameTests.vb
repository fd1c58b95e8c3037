''' <summary>
''' The game window as Welcome's Play Game opens it, with level files that each test writes and
''' opens through File > Open Game.
''' </summary>
Public Class GameTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new GameTests for each test, so each test gets its own User. User's
    ''' constructor switches to a fresh temp folder, and its timer answers the modal boxes the game
    ''' opens.
    ''' </summary>
    Private ReadOnly Person As New User()
    Private Window As Form1

    ''' <summary>One level, two frames: a floor under the start position and one dot out of reach.</summary>
    Private Const OneLevel As String = "TotalLevel 1
TotalFramePerLevel 2
xstart 100 ystart 536 time 3000 password sunrise music level.wav
ter 0 x 0 y 560 width 800 height 40 color 4
dot 0 x 700 y 100
"

    ''' <summary>Writes the level file and the music it names, then opens it as the user does.</summary>
    Private Sub Open(Lines As String)
        File.WriteAllText("game.txt", Lines)
        File.WriteAllBytes("level.wav", {})
        Dim Menu As New Welcome
        Menu.Show()
        Menu.Button1.PerformClick()
        Window = Application.OpenForms.OfType(Of Form1)().Last()
        ' Queued before the click, since PerformClick stays inside the modal file dialog until
        ' User's timer types this full path and presses Open.
        Person.Answer("Open", Path.GetFullPath("game.txt"))
        Window.mnuOpen.PerformClick()
    End Sub

    Private Sub Play(Lines As String)
        Open(Lines)
        Window.mnuPlay.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenGameReadsLevelsTerrainDotsFruitAndGhosts()
        ' Beyond the one level, this adds a platform, a fruit, a patrol ghost, a 4-hit ghost and,
        ' after 5001 empty lines, a homing ghost, which the asserts show is still read.
        Open(OneLevel & "ter 1 x 200 y 460 width 150 height 24 color 6
fruit 0 x 300 y 530 type 3
ghost 0 x 350 y 535 xend 480 yend 535 hits 2
ghost 1 x 400 y 40 xend 400 yend 40 hits 4
" & New String(CChar(vbLf), 5001) & "ghost2 0 x 760 y 40
")
        Assert.Equal(1, TLevel)
        Assert.Equal(2, FramePLevel)
        Assert.Equal({100, 536, 3000}, {CInt(CurLevel(1).XStart), CInt(CurLevel(1).YStart), CInt(CurLevel(1).TimeL)})
        Assert.Equal("sunrise", CurLevel(1).Password)
        Assert.Equal(" level.wav", CurLevel(1).bgMusicFile)
        Assert.Equal({200, 460, 150, 24, 6}, {CInt(Terrain(1).X), CInt(Terrain(1).Y), CInt(Terrain(1).Width), CInt(Terrain(1).Height), CInt(Terrain(1).Color)})
        ' Slot 2 was never given an entry, so it still holds the 9999 of an empty slot.
        Assert.Equal(9999, CInt(Terrain(2).X))
        Assert.Equal({700, 100}, {CInt(Dot(0).X), CInt(Dot(0).Y)})
        Assert.Equal({300, 3}, {CInt(Fruit(0).X), CInt(Fruit(0).Type)})
        Assert.Equal({350, 480, 2}, {CInt(Ghost1(0).X), CInt(Ghost1(0).MoveXEnd), CInt(Ghost1(0).Hits)})
        ' A ghost with 4 hits becomes a homing ghost in its own slot.
        Assert.Equal({400, 40}, {CInt(Ghost2(1).X), CInt(Ghost2(1).Y)})
        ' The Ghost1 slot the 4-hit ghost was read into is left holding 9998, not the 9999 of a
        ' slot nothing filled.
        Assert.Equal(9998, CInt(Ghost1(1).X))
        Assert.Equal(760, CInt(Ghost2(0).X))
        Assert.True(Window.mnuPlay.Enabled)
        ' The window takes the keys again once the dialog has closed.
        Assert.True(Window.Focused)
    End Sub

    <Fact>
    Public Sub PlayStartsLevelOneWithThreeLivesTimersAndMusic()
        Play(OneLevel)
        Assert.Equal({1, 3, 0}, {CInt(Game.Level), CInt(Game.Lives), CInt(Game.Score)})
        Assert.Equal({"1", "3", "0", "1"}, {Window.lblLevel.Text, Window.lblLives.Text, Window.lblScore.Text, Window.lblDotsLeft.Text})
        Assert.True(Window.timGame.Enabled And Window.timTimeLeft.Enabled)
        Assert.Equal(" level.wav", bgMusic.audioFile)
        Assert.Equal(CInt(CurLevel(1).XStart), CInt(Pac.X))
    End Sub

    <Fact>
    Public Sub HeroFallsLandsMovesIsStoppedAndDoubleJumps()
        ' The hero starts in the air over the floor, beside a wall.
        Play(OneLevel.Replace("ystart 536", "ystart 300") & "ter 1 x 200 y 460 width 40 height 100 color 1
")
        ' Starting at y 300, the hero falls until his bottom edge rests on the floor's top at 560.
        Assert.True(User.PumpUntil(Function() Pac.Y + Pac.Height = 560))
        Window.Focus()
        ' Holding Right for 1500 ms carries him from x 100 to the wall at x 200, which stops him
        ' with his right edge at most 5 past it.
        User.Key(Window, Keys.Right)
        User.Pump(1500)
        Assert.InRange(CInt(Pac.X + Pac.Width), 200, 205)
        User.Key(Window, Keys.Right, False)
        User.Pump(100)
        ' The second jump starts in mid-air, so the hero rises higher than one jump (13 + 12 + ... + 1 = 91) takes him.
        User.Key(Window, Keys.Space)
        User.Pump(200)
        ' The first of these presses is the second jump, made in mid-air; after it and the extra
        ' press, no jumps remain.
        User.Key(Window, Keys.Space)
        User.Key(Window, Keys.Space)
        Assert.Equal(0, CInt(Pac.JumpRemain))
        Dim Highest As Integer = Pac.Y
        ' For 2 seconds the lowest Y reached is tracked; the callback always returns False, so the
        ' pump runs the full time.
        User.PumpUntil(Function()
                           Highest = Math.Min(Highest, CInt(Pac.Y))
                           Return False
                       End Function, 2)
        Assert.InRange(Highest, 0, 536 - 92)
        ' Landing on the floor against the wall listed after it puts the hero beside the wall.
        Pac.X = 180 : Pac.JumpHeight = 20
        ' 536 is the floor's 560 less the hero's height, the same Y he stands at from the level
        ' start.
        Assert.Equal(536, CInt(Window.CheckPacHitTerrain(540)))
        Assert.Equal(176, CInt(Pac.X))
    End Sub

    ''' <summary>Two levels of one frame each, with a dot under the start position of each.</summary>
    Private Const TwoLevels As String = "TotalLevel 2
TotalFramePerLevel 1
xstart 100 ystart 536 time 3000 password sunrise music level.wav
xstart 100 ystart 536 time 3000 password moonlight music level.wav
ter 0 x 0 y 560 width 800 height 40 color 4
ter 200 x 0 y 560 width 800 height 40 color 2
dot 0 x 105 y 540
dot 200 x 105 y 540
"

    <Fact>
    Public Sub DotsCompleteTheLevelsAndTheLastOneEndsTheGame()
        ' Each level's only dot lies under its start, so both levels complete with no key pressed.
        Play(TwoLevels)
        Assert.True(User.PumpUntil(Function() Window.lblDisp.Text.StartsWith("Level 1 Completed!")))
        Assert.Equal({"200", "1"}, {Window.lblScore.Text, Window.lblDotsCollected.Text})
        Assert.Contains("Password: sunrise", Window.lblDisp.Text)
        Assert.True(User.PumpUntil(Function() CInt(Game.Level) = 2))
        Assert.Equal("2", Window.lblLevel.Text)
        ' Queued for the end: OK for the box saying the game is complete, then Ann for the
        ' high-score name.
        Person.Answer("OK")
        Person.Answer("OK", "Ann")
        Assert.True(User.PumpUntil(Function() Window.IsDisposed, 15))
        Assert.Contains("You have just completed this game! :-)", Person.Seen)
        Assert.Equal({CStr(Game.Score)}, File.ReadAllLines("score.hsf"))
        Assert.Equal({"Ann"}, File.ReadAllLines("name.hsf"))
    End Sub

    <Fact>
    Public Sub PatrolGhostMovesAndIsStompedUntilKilled()
        ' The hero starts at y 380 above a ghost patrolling x 95 to 105 on the floor, so he falls
        ' onto it.
        Play(OneLevel.Replace("ystart 536", "ystart 380") & "ghost 0 x 95 y 535 xend 105 yend 535 hits 3
")
        Assert.True(User.PumpUntil(Function() CInt(Ghost1(0).X) <> 95, 2))
        Assert.True(User.PumpUntil(Function() CInt(Ghost1(0).Hits) = 2))
        ' A stomp that leaves hits scores 25 and 100, the one that kills 100.
        Assert.Equal(125, CInt(Game.Score))
        ' The third stomp kills it: 125 + 125 for the two that left hits, then 100, gives 350.
        Assert.True(User.PumpUntil(Function() CBool(Ghost1(0).Killed)))
        Assert.Equal(350, CInt(Game.Score))
        Assert.Equal(3, CInt(Game.Lives))
        ' The empty slot after the last ghost stays empty.
        Assert.Equal(9999, CInt(Ghost1(1).X))
    End Sub

    <Fact>
    Public Sub GhostContactCostsLivesUntilTheGameIsOver()
        ' Standing at x 100 on the floor, the hero is inside the span 90 to 160 that the ghost
        ' patrols, so contact keeps recurring.
        Play(OneLevel & "ghost 0 x 160 y 535 xend 90 yend 535 hits 3
")
        ' One OK for each of the three lives lost, one for Game Over, then the name for the
        ' high-score box.
        Person.Answer("OK")
        Person.Answer("OK")
        Person.Answer("OK")
        Person.Answer("OK")
        Person.Answer("OK", "Bob")
        Assert.True(User.PumpUntil(Function() Window.IsDisposed, 15))
        ' Skip(1) leaves out the first box seen, the one answered with Open; the rest follow in
        ' the order shown.
        Assert.Equal({"You Lost a Life!", "You Lost a Life!", "You Lost a Life!", "Game Over!", "You have made it to the Hiscores! Please enter your name!"}, Person.Seen.Skip(1))
        Assert.Equal({"0"}, File.ReadAllLines("score.hsf"))
        Assert.Equal({"Bob"}, File.ReadAllLines("name.hsf"))
    End Sub

    <Fact>
    Public Sub HomingGhostsFlyAtTheHero()
        Play(OneLevel & "ghost 0 x 600 y 100 xend 600 yend 100 hits 4
ghost2 1 x 100 y 100
")
        ' After 300 ms both have moved toward the hero standing at 100,536: slot 0 is left of 600
        ' and both are below y 100.
        User.Pump(300)
        Assert.InRange(CInt(Ghost2(0).X), 0, 599)
        Assert.InRange(CInt(Ghost2(0).Y), 101, 600)
        Assert.InRange(CInt(Ghost2(1).Y), 101, 600)
    End Sub

    <Fact>
    Public Sub FruitScoresAndChargesThePowerThatEatsGhosts()
        ' Fruit k lies at x 130 + 25k on the floor with type k Mod 4 + 1, so the types run
        ' 1,2,3,4,1,2,3,4,1,2 from x 130 to 355, along the hero's walk to the right.
        Dim Fruits = String.Join(vbLf, Enumerable.Range(0, 10).Select(Function(k) "fruit " & k & " x " & (130 + 25 * k) & " y 540 type " & (k Mod 4 + 1)))
        Play(OneLevel & Fruits & vbLf & "ghost 0 x 450 y 535 xend 470 yend 535 hits 3" & vbLf)
        ' Every fruit is drawn, though the frame has fewer dots.
        Dim Shot As New Drawing.Bitmap(1, 1)
        ' Pixel 362,547 lies 7 pixels into the tenth fruit at x 355,540; it differs from the panel
        ' background only if that fruit is drawn.
        Drawing.Graphics.FromImage(Shot).CopyFromScreen(Window.pnlGameArea.PointToScreen(New Drawing.Point(362, 547)), Drawing.Point.Empty, Shot.Size)
        Assert.NotEqual(Window.pnlGameArea.BackColor.ToArgb(), Shot.GetPixel(0, 0).ToArgb())
        ' Ctrl does nothing while the bar is not full.
        User.Key(Window, Keys.ControlKey Or Keys.Control)
        Assert.False(Window.timPower.Enabled)
        User.Key(Window, Keys.Right)
        Assert.True(User.PumpUntil(Function() Window.pbPower.Value = 100, 10))
        User.Key(Window, Keys.ControlKey Or Keys.Control)
        Assert.True(Window.timPower.Enabled)
        Assert.Equal(0, Window.pbPower.Value)
        ' The power countdown goes on after a pause.
        User.Key(Window, Keys.P)
        User.Key(Window, Keys.P)
        Assert.True(Window.timPower.Enabled)
        ' Cherry 150, pear 200, apple 350, pineapple 500 and a life.
        Assert.Equal(150 + 200 + 350 + 500 + 150 + 200 + 350 + 500 + 150 + 200, CInt(Game.Score))
        ' Type 4 falls at k 3 and 7, so two pineapples add two lives to the starting 3.
        Assert.Equal(5, CInt(Game.Lives))
        ' The patrol ghost at 450 to 470 lies past the fruits; with the power on, meeting it kills
        ' it and adds 100 to the 2750 from fruit.
        Assert.True(User.PumpUntil(Function() CBool(Ghost1(0).Killed), 5))
        Assert.Equal(2850, CInt(Game.Score))
        ' No box appears after the one answered with Open, so the ghost took no life.
        Assert.Empty(Person.Seen.Skip(1))
    End Sub

    <Fact>
    Public Sub TimeCountsDownAndRunningOutCostsALife()
        Play(OneLevel.Replace("time 3000", "time 20"))
        User.Pump(300)
        Assert.InRange(CInt(Window.lblTime.Text), 1, 19)
        Assert.True(User.PumpUntil(Function() CInt(Game.Lives) = 2, 5))
        Assert.Equal("You Lost a Life!", Person.Seen.Last())
    End Sub

    <Fact>
    Public Sub WalkingOffAnEdgeChangesFrameAndFallingCostsALife()
        ' The hero starts at x 760, 40 short of the right edge at 800, and the ter 200 entry gives
        ' frame 2 its own floor.
        Play(OneLevel.Replace("xstart 100", "xstart 760") & "ter 200 x 0 y 560 width 100 height 40 color 3
")
        User.Key(Window, Keys.Right)
        Assert.True(User.PumpUntil(Function() CInt(Frame.CurrentFrame) = 2, 3))
        Assert.InRange(CInt(Pac.X), 0, 10)
        User.Key(Window, Keys.Right, False)
        User.Key(Window, Keys.Left)
        Assert.True(User.PumpUntil(Function() CInt(Frame.CurrentFrame) = 1, 3))
        Assert.InRange(CInt(Pac.X), 780, 800)
        User.Key(Window, Keys.Left, False)
        User.Key(Window, Keys.Right)
        ' Frame 2's floor ends at 100, so the hero falls off the bottom.
        Assert.True(User.PumpUntil(Function() CInt(Game.Lives) = 2, 5))
        Assert.Equal(1, CInt(Frame.CurrentFrame))
        Assert.Equal("You Lost a Life!", Person.Seen.Last())
        ' Going up into a frame enters it at the bottom, going down at the top.
        Window.ChangeFrame(2, CUpDir)
        Assert.Equal(600 - 24, CInt(Pac.Y))
        Window.ChangeFrame(2, CDownDir)
        Assert.Equal(0, CInt(Pac.Y))
    End Sub

    <Fact>
    Public Sub PauseStopsPlayAndResumeRedraws()
        Play(OneLevel)
        User.Key(Window, Keys.Right)
        User.Key(Window, Keys.P)
        Assert.Equal("PAUSED", Window.lblDisp.Text)
        Assert.False(Window.timGame.Enabled Or Window.timTimeLeft.Enabled)
        Dim Left = Window.lblTime.Text
        User.Pump(300)
        Assert.Equal(Left, Window.lblTime.Text)
        User.Key(Window, Keys.Right, False)
        User.Key(Window, Keys.P)
        Assert.False(Window.lblDisp.Visible)
        Assert.True(Window.timGame.Enabled And Window.timTimeLeft.Enabled)
        ' The key released during the pause does not keep the hero walking.
        Dim Stood = CInt(Pac.X)
        User.Pump(200)
        Assert.Equal(Stood, CInt(Pac.X))
        Window.mnuPause.PerformClick()
        Assert.Equal("Resume", Window.mnuPause.Text)
        Assert.False(Window.timGame.Enabled)
        Window.mnuPause.PerformClick()
        Assert.Equal("Pause", Window.mnuPause.Text)
        User.Key(Window, Keys.R)
        Assert.True(Window.timGame.Enabled)
    End Sub

    <Fact>
    Public Sub SkipLevelTakesThePasswordOfALoadedLevelOnly()
        ' Level 1's dot is moved out of reach so the level does not complete, and level 2 starts
        ' at y 300 to show which start the skip uses.
        Play(TwoLevels.Replace("dot 0 x 105", "dot 0 x 700").Replace("ystart 536 time 3000 password moonlight", "ystart 300 time 3000 password moonlight"))
        Person.Answer("OK", "wrong")
        Window.mnuSkipLevel.PerformClick()
        Person.Answer("Cancel")
        Window.mnuSkipLevel.PerformClick()
        Assert.Equal({1, 0}, {CInt(Game.Level), CInt(Game.Score)})
        Person.Answer("OK", "moonlight")
        Window.mnuSkipLevel.PerformClick()
        Assert.Equal(2, CInt(Game.Level))
        Assert.Equal("2", Window.lblLevel.Text)
        Assert.Equal(300, CInt(Pac.Y))
    End Sub

    <Fact>
    Public Sub CheatsChangeFrameLivesAndTime()
        Play(OneLevel & "ter 200 x 0 y 560 width 800 height 40 color 3
")
        Person.Answer("OK", "livestrong")
        Window.mnuCheat.PerformClick()
        Assert.Equal("4", Window.lblLives.Text)
        Dim Before = CInt(Game.TimeLeft)
        Person.Answer("OK", "Time Flies")
        Window.mnuCheat.PerformClick()
        ' The 10 below 300 in the range allows for the countdown running between reading Before
        ' and the cheat.
        Assert.InRange(CInt(Game.TimeLeft), Before + 290, Before + 300)
        Person.Answer("OK", "moviehoppingright")
        Window.mnuCheat.PerformClick()
        Assert.Equal(2, CInt(Frame.CurrentFrame))
        Person.Answer("OK", "moviehoppingleft")
        Window.mnuCheat.PerformClick()
        Assert.Equal(1, CInt(Frame.CurrentFrame))
    End Sub

    <Fact>
    Public Sub ZGoesToTheNextLevelAndEndsTheGameOnTheLast()
        Play(TwoLevels.Replace("dot 0 x 105", "dot 0 x 700").Replace("dot 200 x 105", "dot 200 x 700"))
        User.Key(Window, Keys.Z)
        Assert.Equal(2, CInt(Game.Level))
        Assert.Equal("2", Window.lblLevel.Text)
        Person.Answer("OK")
        User.Key(Window, Keys.Z)
        ' No pumping is needed: the window is already disposed when the key handler returns.
        Assert.True(Window.IsDisposed)
        Assert.Equal("You have just completed this game! <:-)", Person.Seen.Last())
    End Sub

    <Fact>
    Public Sub QuitAndQCloseTheWindowAndResetTheGame()
        Play(TwoLevels.Replace("dot 0 x 105", "dot 0 x 700"))
        User.Key(Window, Keys.Z)
        Window.mnuQuit.PerformClick()
        Assert.True(Window.IsDisposed)
        Assert.Equal({1, 0}, {CInt(Game.Level), FrameStart})
        Play(OneLevel)
        User.Key(Window, Keys.Q)
        Assert.True(Window.IsDisposed)
    End Sub

    <Fact>
    Public Sub MissingMusicIsReportedAndPlayGoesOn()
        Play(OneLevel.Replace("music level.wav", "music missing.wav"))
        Assert.Equal("Cannot Find File!", Person.Seen.Last())
        Assert.True(Window.timGame.Enabled)
    End Sub

    ''' <summary>
    ''' Closes every window this test left open and stops User's timer; xUnit calls it after each
    ''' test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Person.Dispose()
    End Sub
End Class
