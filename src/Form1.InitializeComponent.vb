Option Strict On
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports gscore10.frmTextBox1

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.picCherry = New System.Windows.Forms.PictureBox()
        Me.picTerrain8 = New System.Windows.Forms.PictureBox()
        Me.picTerrain7 = New System.Windows.Forms.PictureBox()
        Me.picTerrain6 = New System.Windows.Forms.PictureBox()
        Me.picDot = New System.Windows.Forms.PictureBox()
        Me.picLeft = New System.Windows.Forms.PictureBox()
        Me.picRight = New System.Windows.Forms.PictureBox()
        Me.timGame = New System.Windows.Forms.Timer(Me.components)
        Me.picTerrain1 = New System.Windows.Forms.PictureBox()
        Me.picTerrain2 = New System.Windows.Forms.PictureBox()
        Me.picTerrain3 = New System.Windows.Forms.PictureBox()
        Me.picTerrain4 = New System.Windows.Forms.PictureBox()
        Me.picTerrain5 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDotsCollected = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblLives = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.timTimeLeft = New System.Windows.Forms.Timer(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDotsLeft = New System.Windows.Forms.Label()
        Me.picGhost1Right = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.picGhost1Left = New System.Windows.Forms.PictureBox()
        Me.picGhost2Left = New System.Windows.Forms.PictureBox()
        Me.picGhost2Right = New System.Windows.Forms.PictureBox()
        Me.picGhost3Left = New System.Windows.Forms.PictureBox()
        Me.picGhost3Right = New System.Windows.Forms.PictureBox()
        Me.lblShow = New System.Windows.Forms.Label()
        Me.timShow = New System.Windows.Forms.Timer(Me.components)
        Me.picPear = New System.Windows.Forms.PictureBox()
        Me.picApple = New System.Windows.Forms.PictureBox()
        Me.picPineapple = New System.Windows.Forms.PictureBox()
        Me.picGhost4Right = New System.Windows.Forms.PictureBox()
        Me.picGhost4Left = New System.Windows.Forms.PictureBox()
        Me.lblDisp = New System.Windows.Forms.Label()
        Me.pnlGameArea = New System.Windows.Forms.Panel()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuOpen = New System.Windows.Forms.MenuItem()
        Me.mnuQuit = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuPlay = New System.Windows.Forms.MenuItem()
        Me.mnuPause = New System.Windows.Forms.MenuItem()
        Me.mnuSkipLevel = New System.Windows.Forms.MenuItem()
        Me.mnuCheat = New System.Windows.Forms.MenuItem()
        Me.pbPower = New System.Windows.Forms.ProgressBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.timPower = New System.Windows.Forms.Timer(Me.components)
        Me.lblPowerTime = New System.Windows.Forms.Label()
        Me.pnlGameArea.SuspendLayout()
        Me.SuspendLayout()
        '
        'picCherry
        '
        Me.picCherry.Image = CType(resources.GetObject("picCherry.Image"), System.Drawing.Image)
        Me.picCherry.Location = New System.Drawing.Point(712, 520)
        Me.picCherry.Name = "picCherry"
        Me.picCherry.Size = New System.Drawing.Size(48, 27)
        Me.picCherry.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCherry.TabIndex = 26
        Me.picCherry.TabStop = False
        Me.picCherry.Visible = False
        '
        'picTerrain8
        '
        Me.picTerrain8.Image = CType(resources.GetObject("picTerrain8.Image"), System.Drawing.Image)
        Me.picTerrain8.Location = New System.Drawing.Point(656, 528)
        Me.picTerrain8.Name = "picTerrain8"
        Me.picTerrain8.Size = New System.Drawing.Size(40, 28)
        Me.picTerrain8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain8.TabIndex = 31
        Me.picTerrain8.TabStop = False
        Me.picTerrain8.Visible = False
        '
        'picTerrain7
        '
        Me.picTerrain7.Image = CType(resources.GetObject("picTerrain7.Image"), System.Drawing.Image)
        Me.picTerrain7.Location = New System.Drawing.Point(648, 520)
        Me.picTerrain7.Name = "picTerrain7"
        Me.picTerrain7.Size = New System.Drawing.Size(40, 28)
        Me.picTerrain7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain7.TabIndex = 30
        Me.picTerrain7.TabStop = False
        Me.picTerrain7.Visible = False
        '
        'picTerrain6
        '
        Me.picTerrain6.Image = CType(resources.GetObject("picTerrain6.Image"), System.Drawing.Image)
        Me.picTerrain6.Location = New System.Drawing.Point(688, 520)
        Me.picTerrain6.Name = "picTerrain6"
        Me.picTerrain6.Size = New System.Drawing.Size(40, 28)
        Me.picTerrain6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain6.TabIndex = 29
        Me.picTerrain6.TabStop = False
        Me.picTerrain6.Visible = False
        '
        'picDot
        '
        Me.picDot.Image = CType(resources.GetObject("picDot.Image"), System.Drawing.Image)
        Me.picDot.Location = New System.Drawing.Point(224, 528)
        Me.picDot.Name = "picDot"
        Me.picDot.Size = New System.Drawing.Size(32, 32)
        Me.picDot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDot.TabIndex = 11
        Me.picDot.TabStop = False
        Me.picDot.Visible = False
        '
        'picLeft
        '
        Me.picLeft.Image = CType(resources.GetObject("picLeft.Image"), System.Drawing.Image)
        Me.picLeft.Location = New System.Drawing.Point(0, 528)
        Me.picLeft.Name = "picLeft"
        Me.picLeft.Size = New System.Drawing.Size(32, 32)
        Me.picLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLeft.TabIndex = 4
        Me.picLeft.TabStop = False
        Me.picLeft.Visible = False
        '
        'picRight
        '
        Me.picRight.Image = CType(resources.GetObject("picRight.Image"), System.Drawing.Image)
        Me.picRight.Location = New System.Drawing.Point(192, 528)
        Me.picRight.Name = "picRight"
        Me.picRight.Size = New System.Drawing.Size(32, 32)
        Me.picRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRight.TabIndex = 3
        Me.picRight.TabStop = False
        Me.picRight.Visible = False
        '
        'timGame
        '
        Me.timGame.Interval = 40
        '
        'picTerrain1
        '
        Me.picTerrain1.Image = CType(resources.GetObject("picTerrain1.Image"), System.Drawing.Image)
        Me.picTerrain1.Location = New System.Drawing.Point(64, 528)
        Me.picTerrain1.Name = "picTerrain1"
        Me.picTerrain1.Size = New System.Drawing.Size(32, 32)
        Me.picTerrain1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain1.TabIndex = 6
        Me.picTerrain1.TabStop = False
        Me.picTerrain1.Visible = False
        '
        'picTerrain2
        '
        Me.picTerrain2.Image = CType(resources.GetObject("picTerrain2.Image"), System.Drawing.Image)
        Me.picTerrain2.Location = New System.Drawing.Point(128, 528)
        Me.picTerrain2.Name = "picTerrain2"
        Me.picTerrain2.Size = New System.Drawing.Size(32, 32)
        Me.picTerrain2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain2.TabIndex = 7
        Me.picTerrain2.TabStop = False
        Me.picTerrain2.Visible = False
        '
        'picTerrain3
        '
        Me.picTerrain3.Image = CType(resources.GetObject("picTerrain3.Image"), System.Drawing.Image)
        Me.picTerrain3.Location = New System.Drawing.Point(96, 528)
        Me.picTerrain3.Name = "picTerrain3"
        Me.picTerrain3.Size = New System.Drawing.Size(32, 32)
        Me.picTerrain3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain3.TabIndex = 8
        Me.picTerrain3.TabStop = False
        Me.picTerrain3.Visible = False
        '
        'picTerrain4
        '
        Me.picTerrain4.Image = CType(resources.GetObject("picTerrain4.Image"), System.Drawing.Image)
        Me.picTerrain4.Location = New System.Drawing.Point(160, 528)
        Me.picTerrain4.Name = "picTerrain4"
        Me.picTerrain4.Size = New System.Drawing.Size(32, 32)
        Me.picTerrain4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain4.TabIndex = 9
        Me.picTerrain4.TabStop = False
        Me.picTerrain4.Visible = False
        '
        'picTerrain5
        '
        Me.picTerrain5.Image = CType(resources.GetObject("picTerrain5.Image"), System.Drawing.Image)
        Me.picTerrain5.Location = New System.Drawing.Point(32, 528)
        Me.picTerrain5.Name = "picTerrain5"
        Me.picTerrain5.Size = New System.Drawing.Size(32, 32)
        Me.picTerrain5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTerrain5.TabIndex = 10
        Me.picTerrain5.TabStop = False
        Me.picTerrain5.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(816, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 600)
        Me.Label1.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(816, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 24)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Level:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLevel
        '
        Me.lblLevel.BackColor = System.Drawing.Color.Gray
        Me.lblLevel.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.ForeColor = System.Drawing.Color.White
        Me.lblLevel.Location = New System.Drawing.Point(864, 16)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(48, 24)
        Me.lblLevel.TabIndex = 13
        Me.lblLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(816, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 24)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Score:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblScore
        '
        Me.lblScore.BackColor = System.Drawing.Color.Gray
        Me.lblScore.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.White
        Me.lblScore.Location = New System.Drawing.Point(864, 48)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(48, 24)
        Me.lblScore.TabIndex = 15
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(816, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 32)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Dots Collected:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDotsCollected
        '
        Me.lblDotsCollected.BackColor = System.Drawing.Color.Gray
        Me.lblDotsCollected.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDotsCollected.ForeColor = System.Drawing.Color.White
        Me.lblDotsCollected.Location = New System.Drawing.Point(880, 96)
        Me.lblDotsCollected.Name = "lblDotsCollected"
        Me.lblDotsCollected.Size = New System.Drawing.Size(72, 16)
        Me.lblDotsCollected.TabIndex = 17
        Me.lblDotsCollected.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(816, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Lives:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLives
        '
        Me.lblLives.BackColor = System.Drawing.Color.Gray
        Me.lblLives.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLives.ForeColor = System.Drawing.Color.White
        Me.lblLives.Location = New System.Drawing.Point(856, 152)
        Me.lblLives.Name = "lblLives"
        Me.lblLives.Size = New System.Drawing.Size(48, 24)
        Me.lblLives.TabIndex = 19
        Me.lblLives.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(816, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 24)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Time Left:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.Gray
        Me.lblTime.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Location = New System.Drawing.Point(888, 184)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(96, 24)
        Me.lblTime.TabIndex = 21
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timTimeLeft
        '
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(816, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 32)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Dots Left:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDotsLeft
        '
        Me.lblDotsLeft.BackColor = System.Drawing.Color.Gray
        Me.lblDotsLeft.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDotsLeft.ForeColor = System.Drawing.Color.White
        Me.lblDotsLeft.Location = New System.Drawing.Point(880, 128)
        Me.lblDotsLeft.Name = "lblDotsLeft"
        Me.lblDotsLeft.Size = New System.Drawing.Size(72, 16)
        Me.lblDotsLeft.TabIndex = 24
        Me.lblDotsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picGhost1Right
        '
        Me.picGhost1Right.Image = CType(resources.GetObject("picGhost1Right.Image"), System.Drawing.Image)
        Me.picGhost1Right.Location = New System.Drawing.Point(496, 528)
        Me.picGhost1Right.Name = "picGhost1Right"
        Me.picGhost1Right.Size = New System.Drawing.Size(40, 28)
        Me.picGhost1Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost1Right.TabIndex = 25
        Me.picGhost1Right.TabStop = False
        Me.picGhost1Right.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(816, 326)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 149)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Move: Keyboard      Jump: SPACEBAR     Double-Jump: SPACEBAR Twice        Pause: P         Unpause: P             Quit: Q                           Refresh: R                      Use Power: Ctrl"
        '
        'picGhost1Left
        '
        Me.picGhost1Left.Image = CType(resources.GetObject("picGhost1Left.Image"), System.Drawing.Image)
        Me.picGhost1Left.Location = New System.Drawing.Point(568, 536)
        Me.picGhost1Left.Name = "picGhost1Left"
        Me.picGhost1Left.Size = New System.Drawing.Size(40, 28)
        Me.picGhost1Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost1Left.TabIndex = 28
        Me.picGhost1Left.TabStop = False
        Me.picGhost1Left.Visible = False
        '
        'picGhost2Left
        '
        Me.picGhost2Left.Image = CType(resources.GetObject("picGhost2Left.Image"), System.Drawing.Image)
        Me.picGhost2Left.Location = New System.Drawing.Point(360, 528)
        Me.picGhost2Left.Name = "picGhost2Left"
        Me.picGhost2Left.Size = New System.Drawing.Size(40, 28)
        Me.picGhost2Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost2Left.TabIndex = 29
        Me.picGhost2Left.TabStop = False
        Me.picGhost2Left.Visible = False
        '
        'picGhost2Right
        '
        Me.picGhost2Right.Image = CType(resources.GetObject("picGhost2Right.Image"), System.Drawing.Image)
        Me.picGhost2Right.Location = New System.Drawing.Point(440, 528)
        Me.picGhost2Right.Name = "picGhost2Right"
        Me.picGhost2Right.Size = New System.Drawing.Size(40, 28)
        Me.picGhost2Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost2Right.TabIndex = 30
        Me.picGhost2Right.TabStop = False
        Me.picGhost2Right.Visible = False
        '
        'picGhost3Left
        '
        Me.picGhost3Left.Image = CType(resources.GetObject("picGhost3Left.Image"), System.Drawing.Image)
        Me.picGhost3Left.Location = New System.Drawing.Point(264, 528)
        Me.picGhost3Left.Name = "picGhost3Left"
        Me.picGhost3Left.Size = New System.Drawing.Size(40, 28)
        Me.picGhost3Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost3Left.TabIndex = 31
        Me.picGhost3Left.TabStop = False
        Me.picGhost3Left.Visible = False
        '
        'picGhost3Right
        '
        Me.picGhost3Right.Image = CType(resources.GetObject("picGhost3Right.Image"), System.Drawing.Image)
        Me.picGhost3Right.Location = New System.Drawing.Point(312, 528)
        Me.picGhost3Right.Name = "picGhost3Right"
        Me.picGhost3Right.Size = New System.Drawing.Size(40, 28)
        Me.picGhost3Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost3Right.TabIndex = 32
        Me.picGhost3Right.TabStop = False
        Me.picGhost3Right.Visible = False
        '
        'lblShow
        '
        Me.lblShow.BackColor = System.Drawing.Color.Gray
        Me.lblShow.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShow.ForeColor = System.Drawing.Color.Yellow
        Me.lblShow.Location = New System.Drawing.Point(16, 616)
        Me.lblShow.Name = "lblShow"
        Me.lblShow.Size = New System.Drawing.Size(968, 24)
        Me.lblShow.TabIndex = 33
        Me.lblShow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timShow
        '
        Me.timShow.Interval = 3000
        '
        'picPear
        '
        Me.picPear.Image = CType(resources.GetObject("picPear.Image"), System.Drawing.Image)
        Me.picPear.Location = New System.Drawing.Point(776, 528)
        Me.picPear.Name = "picPear"
        Me.picPear.Size = New System.Drawing.Size(48, 27)
        Me.picPear.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPear.TabIndex = 34
        Me.picPear.TabStop = False
        Me.picPear.Visible = False
        '
        'picApple
        '
        Me.picApple.Image = CType(resources.GetObject("picApple.Image"), System.Drawing.Image)
        Me.picApple.Location = New System.Drawing.Point(720, 488)
        Me.picApple.Name = "picApple"
        Me.picApple.Size = New System.Drawing.Size(24, 27)
        Me.picApple.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picApple.TabIndex = 35
        Me.picApple.TabStop = False
        Me.picApple.Visible = False
        '
        'picPineapple
        '
        Me.picPineapple.Image = CType(resources.GetObject("picPineapple.Image"), System.Drawing.Image)
        Me.picPineapple.Location = New System.Drawing.Point(672, 488)
        Me.picPineapple.Name = "picPineapple"
        Me.picPineapple.Size = New System.Drawing.Size(24, 27)
        Me.picPineapple.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPineapple.TabIndex = 36
        Me.picPineapple.TabStop = False
        Me.picPineapple.Visible = False
        '
        'picGhost4Right
        '
        Me.picGhost4Right.Image = CType(resources.GetObject("picGhost4Right.Image"), System.Drawing.Image)
        Me.picGhost4Right.Location = New System.Drawing.Point(880, 528)
        Me.picGhost4Right.Name = "picGhost4Right"
        Me.picGhost4Right.Size = New System.Drawing.Size(40, 28)
        Me.picGhost4Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost4Right.TabIndex = 37
        Me.picGhost4Right.TabStop = False
        Me.picGhost4Right.Visible = False
        '
        'picGhost4Left
        '
        Me.picGhost4Left.Image = CType(resources.GetObject("picGhost4Left.Image"), System.Drawing.Image)
        Me.picGhost4Left.Location = New System.Drawing.Point(824, 504)
        Me.picGhost4Left.Name = "picGhost4Left"
        Me.picGhost4Left.Size = New System.Drawing.Size(40, 28)
        Me.picGhost4Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGhost4Left.TabIndex = 38
        Me.picGhost4Left.TabStop = False
        Me.picGhost4Left.Visible = False
        '
        'lblDisp
        '
        Me.lblDisp.BackColor = System.Drawing.Color.Gray
        Me.lblDisp.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisp.ForeColor = System.Drawing.Color.White
        Me.lblDisp.Location = New System.Drawing.Point(400, 112)
        Me.lblDisp.Name = "lblDisp"
        Me.lblDisp.Size = New System.Drawing.Size(240, 376)
        Me.lblDisp.TabIndex = 25
        Me.lblDisp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDisp.Visible = False
        '
        'pnlGameArea
        '
        Me.pnlGameArea.BackColor = System.Drawing.Color.Gray
        Me.pnlGameArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGameArea.Controls.Add(Me.lblDisp)
        Me.pnlGameArea.Controls.Add(Me.picGhost3Right)
        Me.pnlGameArea.Controls.Add(Me.picGhost3Left)
        Me.pnlGameArea.Controls.Add(Me.picTerrain5)
        Me.pnlGameArea.Controls.Add(Me.picTerrain4)
        Me.pnlGameArea.Controls.Add(Me.picTerrain3)
        Me.pnlGameArea.Controls.Add(Me.picTerrain2)
        Me.pnlGameArea.Controls.Add(Me.picTerrain1)
        Me.pnlGameArea.Controls.Add(Me.picRight)
        Me.pnlGameArea.Controls.Add(Me.picLeft)
        Me.pnlGameArea.Controls.Add(Me.picDot)
        Me.pnlGameArea.Controls.Add(Me.picGhost2Left)
        Me.pnlGameArea.Controls.Add(Me.picTerrain7)
        Me.pnlGameArea.Controls.Add(Me.picApple)
        Me.pnlGameArea.Controls.Add(Me.picPineapple)
        Me.pnlGameArea.Controls.Add(Me.picTerrain6)
        Me.pnlGameArea.Controls.Add(Me.picGhost1Left)
        Me.pnlGameArea.Controls.Add(Me.picGhost1Right)
        Me.pnlGameArea.Controls.Add(Me.picGhost2Right)
        Me.pnlGameArea.Location = New System.Drawing.Point(16, 16)
        Me.pnlGameArea.Name = "pnlGameArea"
        Me.pnlGameArea.Size = New System.Drawing.Size(800, 600)
        Me.pnlGameArea.TabIndex = 1
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpen, Me.mnuQuit})
        Me.MenuItem1.Text = "File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 0
        Me.mnuOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuOpen.Text = "Open Game"
        '
        'mnuQuit
        '
        Me.mnuQuit.Index = 1
        Me.mnuQuit.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuQuit.Text = "Quit"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPlay, Me.mnuPause, Me.mnuSkipLevel, Me.mnuCheat})
        Me.MenuItem4.Text = "Game"
        '
        'mnuPlay
        '
        Me.mnuPlay.Index = 0
        Me.mnuPlay.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPlay.Text = "Play"
        '
        'mnuPause
        '
        Me.mnuPause.Index = 1
        Me.mnuPause.Text = "Pause"
        '
        'mnuSkipLevel
        '
        Me.mnuSkipLevel.Index = 2
        Me.mnuSkipLevel.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSkipLevel.Text = "Skip Level"
        '
        'mnuCheat
        '
        Me.mnuCheat.Index = 3
        Me.mnuCheat.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCheat.Text = "Cheat"
        '
        'pbPower
        '
        Me.pbPower.Location = New System.Drawing.Point(824, 248)
        Me.pbPower.Name = "pbPower"
        Me.pbPower.Size = New System.Drawing.Size(152, 24)
        Me.pbPower.TabIndex = 39
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gray
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(856, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 24)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Power Charge:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timPower
        '
        '
        'lblPowerTime
        '
        Me.lblPowerTime.BackColor = System.Drawing.Color.Gray
        Me.lblPowerTime.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerTime.ForeColor = System.Drawing.Color.White
        Me.lblPowerTime.Location = New System.Drawing.Point(824, 284)
        Me.lblPowerTime.Name = "lblPowerTime"
        Me.lblPowerTime.Size = New System.Drawing.Size(144, 25)
        Me.lblPowerTime.TabIndex = 41
        Me.lblPowerTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(984, 632)
        Me.Controls.Add(Me.lblPowerTime)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pbPower)
        Me.Controls.Add(Me.picGhost4Left)
        Me.Controls.Add(Me.picGhost4Right)
        Me.Controls.Add(Me.picPear)
        Me.Controls.Add(Me.lblShow)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblDotsLeft)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblLives)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDotsCollected)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlGameArea)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picTerrain8)
        Me.Controls.Add(Me.picCherry)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pacio"
        Me.pnlGameArea.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
