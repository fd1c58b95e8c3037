Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents timPower As System.Windows.Forms.Timer
    Friend WithEvents lblPowerTime As System.Windows.Forms.Label
End Class
