' Holds the state and controls of the form's game window. The constants and flags set the starting
' state of play, the constructor builds the controls and turns off automatic scaling, and Dispose
' releases the component container. Every control field is WithEvents, so Handles clauses
' elsewhere in the class can attach to its events.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Global variables
    Public Const RightImg As Integer = 1
    Public Const LeftImg As Integer = 2
    ''' <summary>
    ''' Dim at class level makes these Private. PauseFlag starts False by default, Time starts at 0,
    ''' and Disable is the only flag here that starts True.
    ''' </summary>
    Dim PauseFlag As Boolean, Time As Integer = 0, PlayMusic As Boolean = False, Disable As Boolean = True, MoveRight As Boolean = False, MoveLeft As Boolean = False
    ''' <summary>
    ''' PowerTime starts at 120 and PowerFlag starts False.
    ''' </summary>
    Dim PowerFlag As Boolean = False, PowerTime As Integer = 120
    ''' <summary>Whether the power countdown was running when play was paused.</summary>
    Dim PowerPaused As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs first, so this AutoScaleMode assignment replaces any value set
    ''' while the components are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The frame edges and the fall are measured against the panel's designed 800 x 600 pixels,
        ' so the window keeps its designed size where the system font would scale it.
        Me.AutoScaleMode = AutoScaleMode.None
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, when disposing is
        ' True, and not on the finalizer path.
        If disposing Then
            ' The container can be Nothing if no component was ever added to it, so the check
            ' prevents a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form's cleanup runs last on both paths.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields hold Nothing until the controls are assigned. Friend lets any code in the same
    ''' assembly reach them.
    ''' </summary>
    Friend WithEvents picLeft As System.Windows.Forms.PictureBox
    Friend WithEvents picRight As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' timGame, timTimeLeft and timShow are Windows Forms timers, so their Tick events run on the
    ''' form's UI thread.
    ''' </summary>
    Friend WithEvents timGame As System.Windows.Forms.Timer
    Friend WithEvents picTerrain1 As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain3 As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain4 As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain5 As System.Windows.Forms.PictureBox
    Friend WithEvents picDot As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDotsCollected As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblLives As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents timTimeLeft As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDotsLeft As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents picGhost1Right As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost1Left As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain6 As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain7 As System.Windows.Forms.PictureBox
    Friend WithEvents picTerrain8 As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost2Left As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost2Right As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost3Left As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost3Right As System.Windows.Forms.PictureBox
    Friend WithEvents lblShow As System.Windows.Forms.Label
    Friend WithEvents timShow As System.Windows.Forms.Timer
    Friend WithEvents picCherry As System.Windows.Forms.PictureBox
    Friend WithEvents picPear As System.Windows.Forms.PictureBox
    Friend WithEvents picApple As System.Windows.Forms.PictureBox
    Friend WithEvents picPineapple As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost4Right As System.Windows.Forms.PictureBox
    Friend WithEvents picGhost4Left As System.Windows.Forms.PictureBox
    Friend WithEvents lblDisp As System.Windows.Forms.Label
    Friend WithEvents pnlGameArea As System.Windows.Forms.Panel
    ''' <summary>
    ''' MainMenu and MenuItem are the classic Windows Forms menu classes that attach to the form's
    ''' Menu property.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlay As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPause As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSkipLevel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCheat As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ProgressBar only shows a value inside its Minimum to Maximum range and throws on a value
    ''' outside it.
    ''' </summary>
    Friend WithEvents pbPower As System.Windows.Forms.ProgressBar
End Class
