Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ex_Laminate1 As System.Windows.Forms.PictureBox
    Protected WithEvents mnuPopupTile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTileColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTileToDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDefaultToTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCatalogView_Tile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsertTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTileProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage23 As System.Windows.Forms.TabPage
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate_Tech4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate_Tech1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate_Tech2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate_Tech5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate_Tech3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate_Tech6 As System.Windows.Forms.PictureBox
    Friend WithEvents Tab_Page13 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Ex_Laminate3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTopCap As System.Windows.Forms.Panel
    Friend WithEvents picTopTrimOption As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents OutsideStackOn_3 As System.Windows.Forms.Label
    Friend WithEvents InsideStackOn_0 As System.Windows.Forms.Label
    Friend WithEvents InsideStackOn_3 As System.Windows.Forms.Label
    Friend WithEvents InsideStackOn_1 As System.Windows.Forms.Label
    Friend WithEvents InsideStackOn_2 As System.Windows.Forms.Label
End Class
