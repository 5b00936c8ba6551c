Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents Status_LED2 As Status_SW
    Friend WithEvents Status_LED16 As Status_SW
    Friend WithEvents Status_LED15 As Status_SW
    Friend WithEvents Status_LED14 As Status_SW
    Friend WithEvents Status_LED13 As Status_SW
    Friend WithEvents Status_LED12 As Status_SW
    Friend WithEvents Status_LED11 As Status_SW
    Friend WithEvents Status_LED10 As Status_SW
    Friend WithEvents Status_LED9 As Status_SW
    Friend WithEvents Status_LED8 As Status_SW
    Friend WithEvents Status_LED7 As Status_SW
    Friend WithEvents Status_LED6 As Status_SW
    Friend WithEvents Status_BKL1 As Status_SW
    Friend WithEvents Status_BKL2 As Status_SW
    Friend WithEvents Status_BKL4 As Status_SW
    Friend WithEvents Status_BKL3 As Status_SW
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSWPulseLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label54 As System.Windows.Forms.Label

End Class
