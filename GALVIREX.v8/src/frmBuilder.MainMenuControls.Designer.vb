Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTopCap As System.Windows.Forms.Label
    Friend WithEvents TabG_5 As System.Windows.Forms.RadioButton
    Friend WithEvents TabG_4 As System.Windows.Forms.RadioButton
    Friend WithEvents lblAcousticalLevel As System.Windows.Forms.Label
    Friend WithEvents lblBeltlinePower As System.Windows.Forms.Label
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLocking As System.Windows.Forms.Label
    Protected WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSIFOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSIFTAG3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSIFTag4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSIFTag5SideLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSIFTag5Color As ToolStripMenuItem
    Friend WithEvents mnuPanelOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRemoveTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClearAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProperties As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabG_0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblOutside As System.Windows.Forms.Label
    Public WithEvents lblCover_Outside As System.Windows.Forms.Label
    Friend WithEvents TabG_10 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Ex_BaseFrame_3 As PictureBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Ex_BaseFrame_4 As PictureBox
    Friend WithEvents Ex_BaseFrame_5 As PictureBox
    Friend WithEvents Ex_BaseFrame_0 As PictureBox
End Class
