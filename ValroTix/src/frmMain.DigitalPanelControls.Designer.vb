Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMotD As System.Windows.Forms.Label
    Friend WithEvents grpMotors As System.Windows.Forms.GroupBox
    Friend WithEvents lblO0 As System.Windows.Forms.Label
    Friend WithEvents lblOut0 As System.Windows.Forms.Label
    Friend WithEvents lblOut1 As System.Windows.Forms.Label
    Friend WithEvents lblOut2 As System.Windows.Forms.Label
    Friend WithEvents lblOut3 As System.Windows.Forms.Label
    Friend WithEvents lblMotB As System.Windows.Forms.Label
    Friend WithEvents lblMotA As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents grpInputs As System.Windows.Forms.GroupBox
    Friend WithEvents lblI7 As System.Windows.Forms.Label
    Friend WithEvents lblI6 As System.Windows.Forms.Label
    Friend WithEvents lblI5 As System.Windows.Forms.Label
    Friend WithEvents lblI4 As System.Windows.Forms.Label
    Friend WithEvents lblI3 As System.Windows.Forms.Label
    Friend WithEvents lblI2 As System.Windows.Forms.Label
    Friend WithEvents lblI1 As System.Windows.Forms.Label
    Friend WithEvents lblIn7 As System.Windows.Forms.Label
    Friend WithEvents lblIn6 As System.Windows.Forms.Label
    Friend WithEvents lblIn5 As System.Windows.Forms.Label
    Friend WithEvents lblIn4 As System.Windows.Forms.Label
    Friend WithEvents lblIn3 As System.Windows.Forms.Label
    Friend WithEvents lblIn2 As System.Windows.Forms.Label
    Friend WithEvents lblIn1 As System.Windows.Forms.Label
    Friend WithEvents lblIn0 As System.Windows.Forms.Label
    Friend WithEvents lblI0 As System.Windows.Forms.Label
    Friend WithEvents pnlDigi As System.Windows.Forms.Panel
    Friend WithEvents WindowDockingArea5 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow4 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea7 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents tmrMotor As System.Windows.Forms.Timer
    Friend WithEvents WindowDockingArea8 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents mnuWizard As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer2 As System.Timers.Timer
    Friend WithEvents AxAnimation1 As AxMSComCtl2.AxAnimation
    Friend WithEvents lblMotC As System.Windows.Forms.Label

End Class
