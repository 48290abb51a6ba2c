Partial Class frmBuilder
    Inherits System.Windows.Forms.Form
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Ex_Fab_Green4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Ex_Fab_Green5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Ex_Fab_Green6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Ex_Fab_Green8 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Ex_Fab_Green_Tech6 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Fab_Green_Tech3 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Fab_Green_Tech5 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Fab_Green_Tech2 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Fab_Green_Tech4 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Fab_Green_Tech1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuCRemoveTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Protected WithEvents mnuPopupPanel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCatalogView_Panel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCRemoveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCClearAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btExit As System.Windows.Forms.ToolStripButton
End Class
