Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the user at the modal boxes the program opens (MsgBox, InputBox, OpenFileDialog): each
''' box is read into Seen, then answered with the next queued answer, or with OK when none is
''' queued. Disposing it closes every window left open.
''' </summary>
Friend Class User
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String())
    Private WithEvents Clock As New System.Windows.Forms.Timer With {.Interval = 20}

    Public Sub New()
        ' Each test works in a folder of its own, where the high-score files are written.
        Dim Folder = Path.Combine(Path.GetTempPath(), "pacio-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Clock.Start()
    End Sub

    ''' <summary>Queues the answer to the next box: Text typed into its field, then Button clicked.</summary>
    Public Sub Answer(Button As String, Optional Text As String = Nothing)
        Answers.Enqueue({Button, Text})
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        Dim Box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Box Is Nothing Then Return
        Dim Message = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(If(Message IsNot Nothing, CStr(Message.GetValue(Box)), String.Join(" ", Box.Controls.OfType(Of Label).Select(Function(l) l.Text))))
        Dim Reply = If(Answers.Count > 0, Answers.Dequeue(), {"OK", Nothing})
        If Reply(1) IsNot Nothing Then
            Box.Controls.Cast(Of Control).First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList)).Text = Reply(1)
        End If
        Box.Controls.OfType(Of Button).First(Function(b) b.Text = Reply(0)).PerformClick()
    End Sub

    ''' <summary>Runs the program's message loop, timers included, for the given time.</summary>
    Public Shared Sub Pump(Milliseconds As Integer)
        Dim Until = DateTime.Now.AddMilliseconds(Milliseconds)
        While DateTime.Now < Until
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>Runs the message loop until Done holds, for at most Seconds.</summary>
    Public Shared Function PumpUntil(Done As Func(Of Boolean), Optional Seconds As Integer = 10) As Boolean
        Dim Until = DateTime.Now.AddSeconds(Seconds)
        While DateTime.Now < Until
            If Done() Then Return True
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Return Done()
    End Function

    ''' <summary>Raises a key press (Down) or release on the window, as the keyboard would.</summary>
    Public Shared Sub Key(Window As Form, KeyData As Keys, Optional Down As Boolean = True)
        Dim Handler = GetType(Control).GetMethod(If(Down, "OnKeyDown", "OnKeyUp"), BindingFlags.NonPublic Or BindingFlags.Instance)
        Handler.Invoke(Window, {New KeyEventArgs(KeyData)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Window In Application.OpenForms.Cast(Of Form).ToArray()
            Window.Close()
        Next
        Pump(50)
        Clock.Dispose()
    End Sub
End Class
