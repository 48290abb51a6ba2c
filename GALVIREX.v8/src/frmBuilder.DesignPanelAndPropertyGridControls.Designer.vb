Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    Friend WithEvents ElementPropertyGrid As PropertyGrid
    Friend WithEvents PanelPropertyGrid As PropertyGrid
    Friend WithEvents c1dtpPanelTypes As C1.Win.Command.C1DockingTabPage
    Friend WithEvents OutsidePanel_0 As Panel
    Friend WithEvents MarkOutside_3 As Windows.Forms.Label
    Friend WithEvents MarkOutside_7 As Windows.Forms.Label
    Friend WithEvents MarkOutside_2 As Windows.Forms.Label
    Friend WithEvents MarkOutside_1 As Windows.Forms.Label
    Friend WithEvents MarkOutside_8 As Windows.Forms.Label
    Friend WithEvents MarkOutside_4 As Windows.Forms.Label
    Friend WithEvents MarkOutside_5 As Windows.Forms.Label
    Friend WithEvents btnPreviewPanelType As Windows.Forms.ToolStripButton
    Friend WithEvents c1dtpProperties As C1.Win.Command.C1DockingTabPage
    Friend WithEvents ToptrimPropertyGrid As PropertyGrid
    Public WithEvents OutsidePanel_2 As Panel
    Public WithEvents OutsidePanel_raceway As Panel
    Public WithEvents lblSingleGang_0 As Windows.Forms.Label
    Public WithEvents imgKnockouts_0 As Windows.Forms.Label
    Public WithEvents imgKnockouts_1 As Windows.Forms.Label
    Friend WithEvents btnOpenPanelType As Windows.Forms.ToolStripButton
    Friend WithEvents pnlType As System.Windows.Forms.Panel
    Friend WithEvents InsidePanel_raceway As Panel
    Public WithEvents lblSingleGang_1 As Windows.Forms.Label
    Public WithEvents imgKnockouts_2 As Windows.Forms.Label
    Public WithEvents imgKnockouts_3 As Windows.Forms.Label
    Public WithEvents InsidePanel_1 As Panel
    Friend WithEvents InsidePanel_0 As Panel
    Friend WithEvents MarkInside_3 As Windows.Forms.Label
    Friend WithEvents MarkInside_4 As Windows.Forms.Label
    Friend WithEvents MarkInside_5 As Windows.Forms.Label
    Friend WithEvents MarkInside_6 As Windows.Forms.Label
    Friend WithEvents MarkInside_7 As Windows.Forms.Label
    Friend WithEvents MarkInside_8 As Windows.Forms.Label
    Public WithEvents OutsidePanel_1 As Panel
    Friend WithEvents OutsideStackOn_0 As Windows.Forms.Label
    Friend WithEvents OutsideStackOn_1 As Windows.Forms.Label
    Friend WithEvents PanelTypeTooBar As Windows.Forms.ToolStrip
    Friend WithEvents C1DockingTab As C1.Win.Command.C1DockingTab
    Friend WithEvents pnlProperty As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlGroup As System.Windows.Forms.Panel
    Friend WithEvents Tab_Page7 As Windows.Forms.TabControl
    Friend WithEvents tbglasspanel As Windows.Forms.TabPage

    Public WithEvents Label64 As Windows.Forms.Label
    Friend WithEvents PanelOptions2 As Windows.Forms.PictureBox
    Public WithEvents Label2 As Windows.Forms.Label
    Public WithEvents Label46 As Windows.Forms.Label
    Public WithEvents Label47 As Windows.Forms.Label
    Public WithEvents Label48 As Windows.Forms.Label
    Public WithEvents Label49 As Windows.Forms.Label
    Friend WithEvents Ex_GlassFrame_RC3 As Windows.Forms.PictureBox
End Class
