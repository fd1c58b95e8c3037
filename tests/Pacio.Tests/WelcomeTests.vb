''' <summary>The Welcome menu and the screens its buttons open.</summary>
Public Class WelcomeTests
    Implements IDisposable

    ''' <summary>
    ''' Its constructor makes a fresh temp folder current, so the high-score files exist only when a
    ''' test writes them.
    ''' </summary>
    Private ReadOnly Person As New User()

    ''' <summary>
    ''' Returns Nothing when no form of type T is open, and throws if more than one is.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub MainOpensTheMenuWithItsFiveButtons()
        Dim Buttons As String() = Nothing
        ' Welcome.Main blocks in its own message loop, so this timer, ticking inside that loop,
        ' reads the button texts in sorted order and closes the menu to let Main return.
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    Closer.Stop()
                                    Dim Menu = Opened(Of Welcome)()
                                    Buttons = Menu.Controls.OfType(Of Button).Select(Function(b) b.Text).OrderBy(Function(t) t).ToArray()
                                    Menu.Close()
                                End Sub
        Closer.Start()
        Welcome.Main()
        Assert.Equal({"Credits", "Help", "Hi-Scores", "Play Game", "Quit"}, Buttons)
    End Sub

    <Fact>
    Public Sub CreditsOpensAndCloses()
        Dim Menu As New Welcome
        Menu.Show()
        ' Button3 opens Credits, and Credits' Button4 closes it.
        Menu.Button3.PerformClick()
        Dim Screen = Opened(Of Credits)()
        Assert.True(Screen.Visible)
        Screen.Button4.PerformClick()
        Assert.Null(Opened(Of Credits)())
    End Sub

    <Fact>
    Public Sub HelpSaysHowToPlayAndCloses()
        Dim Menu As New Welcome
        Menu.Show()
        ' Button2 opens Help, whose text must name the menu path and the jump key.
        Menu.Button2.PerformClick()
        Dim Screen = Opened(Of Help)()
        Assert.Contains("File > Open Game", Screen.Label2.Text)
        Assert.Contains("SPACEBAR", Screen.Label2.Text)
        Screen.Button1.PerformClick()
        Assert.Null(Opened(Of Help)())
    End Sub

    <Fact>
    Public Sub HiScoresListsTheTableRowByRow()
        File.WriteAllLines("score.hsf", {"900", "500"})
        File.WriteAllLines("name.hsf", {"Ann", "Bob"})
        Dim Menu As New Welcome
        Menu.Show()
        ' Button5 opens the table: one row per pair of lines, name before score, in file order.
        Menu.Button5.PerformClick()
        Dim Rows = Opened(Of HiScore)().lstScores.Items.Cast(Of String).ToArray()
        Assert.Equal(2, Rows.Length)
        Assert.Matches("Ann.*900", Rows(0))
        Assert.Matches("Bob.*500", Rows(1))
    End Sub

    <Fact>
    Public Sub HiScoresShowsNothingWithoutFilesAndAtMostTenRows()
        Dim Empty As New HiScore
        Empty.Show()
        ' With no files the list is empty; with twelve rows, only ten are listed.
        Assert.Empty(Empty.lstScores.Items)
        File.WriteAllLines("score.hsf", Enumerable.Range(1, 12).Reverse().Select(Function(n) CStr(n)))
        File.WriteAllLines("name.hsf", Enumerable.Range(1, 12).Select(Function(n) "P" & n))
        Dim Full As New HiScore
        Full.Show()
        Assert.Equal(10, Full.lstScores.Items.Count)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Person.Dispose()
    End Sub
End Class
