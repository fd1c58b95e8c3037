' Main starts the application with this menu form. Each button opens a new, non-modal Form1, Help,
' Credits or HiScore window, so repeated clicks open more windows.
Partial Public Class Welcome

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NewGame As New Form1
        NewGame.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' End stops the whole process right after the form closes, including any windows opened
        ' from this menu.
        Me.Close()
        End
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim NewHelp As New Help
        NewHelp.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim NewCredits As New Credits
        NewCredits.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim NewHiScore As New HiScore
        NewHiScore.Show()
    End Sub

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Welcome)
    End Sub

End Class
