''' <summary>The rules the jobs rest on: Module1's helpers, the hit test, the patrol ghost and the high-score table.</summary>
Public Class RulesTests
    Implements IDisposable

    ''' <summary>
    ''' Its constructor makes a fresh temp folder current, so each test starts without score.hsf or
    ''' name.hsf.
    ''' </summary>
    Private ReadOnly Person As New User()

    ''' <summary>Empties every slot, as opening a game file does.</summary>
    Private Shared Sub EmptySlots()
        ' Slots 0 through CTotalObj get new objects whose X is CDefault, marking them empty and
        ' dropping whatever earlier tests left.
        For i = 0 To CTotalObj
            Terrain(i) = New TerrainProperty With {.X = CDefault}
            Dot(i) = New CollectObj.DotProperty With {.X = CDefault}
            Fruit(i) = New CollectObj.FruitProperty With {.X = CDefault}
            Ghost1(i) = New BadGuys.Ghost1Property With {.X = CDefault}
            Ghost2(i) = New BadGuys.Ghost2Property With {.X = CDefault}
        Next
    End Sub

    <Fact>
    Public Sub SplitStringGivesMoreLastOrNothing()
        Dim Line = "10  20", Word As String = Nothing
        ' The double space is skipped. The first call puts "10" in Word and returns 1 as more
        ' remains; the second gives "20", returns 0 and sets Line to Nothing; after that, and for
        ' an all-blank line, it returns -1.
        Assert.Equal(1, SplitString(Line, Word))
        Assert.Equal("10", Word)
        Assert.Equal(0, SplitString(Line, Word))
        Assert.Equal("20", Word)
        Assert.Null(Line)
        Assert.Equal(-1, SplitString(Line, Word))
        Assert.Equal(-1, SplitString("   ", Word))
    End Sub

    <Fact>
    Public Sub CheckHitsNeedsOverlapNotTouchingEdges()
        ' The hero covers 0 to 10 on both axes. Boxes that start at his right or bottom edge, or
        ' end at his left edge, only touch, while the box at 9,9 overlaps by one pixel.
        Pac.X = 0 : Pac.Y = 0 : Pac.Width = 10 : Pac.Height = 10
        Assert.False(Pac.CheckHits(10, 0, 5, 5))
        Assert.False(Pac.CheckHits(0, 10, 5, 5))
        Assert.False(Pac.CheckHits(-5, 0, 5, 5))
        Assert.True(Pac.CheckHits(9, 9, 5, 5))
    End Sub

    <Fact>
    Public Sub SetEndFindsTheFirstEmptySlotOfTheFrame()
        EmptySlots()
        ' Frame 2's block runs from slot 200 to 399: terrain fills 200-201, fruit 200-204 and
        ' homing ghosts all 200 slots, while dots and patrol ghosts fill none.
        For i = 200 To 399
            If i < 202 Then Terrain(i).X = 10
            If i < 205 Then Fruit(i).X = 10
            Ghost2(i).X = 10
        Next
        ' A block with no empty slot leaves the end index as it was.
        Ghost2(0).EndNum = 7
        FrameStart = 200
        ' Each array's end index is written into its slot 0.
        SetEnd()
        Assert.Equal({202, 200, 205, 200, 7}, {CInt(Terrain(0).EndNum), CInt(Dot(0).EndNum), CInt(Fruit(0).EndNum), CInt(Ghost1(0).EndNum), CInt(Ghost2(0).EndNum)})
    End Sub

    <Fact>
    Public Sub PatrolGhostTurnsBackPastTheEdgeOfItsBox()
        EmptySlots()
        Ghost1(0) = New BadGuys.Ghost1Property With {.X = 100, .Y = 50, .MoveXEnd = 110, .MoveYEnd = 50}
        SetGhostDir()
        Dim Path As New List(Of Integer)
        For i = 1 To 5
            Ghost1(0).Move(0)
            Path.Add(Ghost1(0).X)
        Next
        Assert.Equal({110, 120, 110, 100, 90}, Path)
        Assert.Equal(CRightDir, CInt(Ghost1(0).DirX))
        Assert.Equal(50, CInt(Ghost1(0).Y))
        ' A box as wide as it is high is crossed diagonally.
        Ghost1(0) = New BadGuys.Ghost1Property With {.X = 100, .Y = 50, .MoveXEnd = 200, .MoveYEnd = 150}
        SetGhostDir()
        ' One move from 100,50 in a 100-by-100 box steps 6 on each axis.
        Ghost1(0).Move(0)
        Assert.Equal({106, 56}, {CInt(Ghost1(0).X), CInt(Ghost1(0).Y)})
    End Sub

    <Fact>
    Public Sub HiScoreStartsAnEmptyTable()
        Person.Answer("OK", "Ann")
        ' Even a score of 0 enters an empty table of ten rows.
        HandleHiScore(10, "score.hsf", "name.hsf", 0)
        Assert.Equal({"0"}, File.ReadAllLines("score.hsf"))
        Assert.Equal({"Ann"}, File.ReadAllLines("name.hsf"))
    End Sub

    <Fact>
    Public Sub HiScorePlacesAScoreInDescendingOrder()
        File.WriteAllLines("score.hsf", {"500", "300", "100"})
        File.WriteAllLines("name.hsf", {"A", "B", "C"})
        Person.Answer("OK", "New")
        ' 400 goes between 500 and 300, and its name moves into the same row.
        HandleHiScore(10, "score.hsf", "name.hsf", 400)
        Assert.Equal({"500", "400", "300", "100"}, File.ReadAllLines("score.hsf"))
        Assert.Equal({"A", "New", "B", "C"}, File.ReadAllLines("name.hsf"))
    End Sub

    <Fact>
    Public Sub HiScoreOfAFullTableTakesOnlyAHigherScore()
        Dim Scores = Enumerable.Range(1, 10).Select(Function(n) CStr(1100 - n * 100)).ToArray()
        Dim Names = Enumerable.Range(1, 10).Select(Function(n) "P" & n).ToArray()
        ' Files longer than the table keep only its rows.
        File.WriteAllLines("score.hsf", Scores.Concat({"20", "10"}))
        File.WriteAllLines("name.hsf", Names.Concat({"Q", "R"}))
        ' 50 is below 100, the lowest of the ten rows kept, so no box asks for a name, yet the
        ' files are left with only those ten rows.
        HandleHiScore(10, "score.hsf", "name.hsf", 50)
        Assert.Empty(Person.Seen)
        Assert.Equal(Scores, File.ReadAllLines("score.hsf"))
        Person.Answer("OK", "Top")
        ' 2000 goes first, and the last row, 100 with P10, drops out.
        HandleHiScore(10, "score.hsf", "name.hsf", 2000)
        Assert.Equal({"2000"}.Concat(Scores.Take(9)), File.ReadAllLines("score.hsf"))
        Assert.Equal({"Top"}.Concat(Names.Take(9)), File.ReadAllLines("name.hsf"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Person.Dispose()
    End Sub
End Class
