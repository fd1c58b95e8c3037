Public Class HiScore

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lists the table that HandleHiScore writes to the working folder: line n of score.hsf and
    ''' of name.hsf make row n. With no files the list stays empty.
    ''' </summary>
    Private Sub HiScore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IO.File.Exists("score.hsf") Or Not IO.File.Exists("name.hsf") Then Exit Sub
        Dim Scores() As String = IO.File.ReadAllLines("score.hsf")
        Dim Names() As String = IO.File.ReadAllLines("name.hsf")
        For i As Integer = 0 To MinInt(MinInt(Scores.Length, Names.Length), 10) - 1
            lstScores.Items.Add((i + 1) & ". " & Names(i) & "   " & Scores(i))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
