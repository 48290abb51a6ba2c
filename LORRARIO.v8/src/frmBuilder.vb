' Declares the designer-side half of a Windows Forms window that derives from Form. It holds its
' menu items, toolbar buttons, status bar labels, timer, tooltip, tab control, picture boxes and
' panels as Friend WithEvents fields, and a block of private fields for form state. The two
' imported namespaces let the class use their types without qualifying them.
Imports SelreBex.v8
Imports TorraZo.v8

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handler methods can bind to it with a Handles
    ''' clause. Assigning a new control to one of these fields moves those bindings to the new
    ''' control, and Friend exposes the field to the rest of the assembly.
    ''' </summary>
    Friend WithEvents mnuRemoveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClearAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A single ToolTip component can carry tip text for any number of controls on the form.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel0 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Despite its prefix, this is a ToolStripStatusLabel inside the StatusStrip, not a PictureBox.
    ''' </summary>
    Friend WithEvents picStatusBarColor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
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
    ''' <summary>
    ''' This Windows Forms Timer raises its Tick event on the UI thread, so a handler may update
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents btNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPN As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCatalogView As System.Windows.Forms.ToolStripButton
    Friend WithEvents btGraphic As System.Windows.Forms.ToolStripButton
    Friend WithEvents btKit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btOnTop As System.Windows.Forms.ToolStripButton
    Friend WithEvents btStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents btToolTip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlGroup As System.Windows.Forms.Panel
    ''' <summary>
    ''' Despite its name, this field is the TabControl itself, and TabPage11 is one of its pages.
    ''' </summary>
    Friend WithEvents Tab_Page13 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Ex_Wood1 As System.Windows.Forms.PictureBox
    Friend WithEvents Ex_Wood2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Despite the lbl prefix, this is a PictureBox, while the matching PN field is a real Label.
    ''' Pairs 5 and 3 follow the same pattern.
    ''' </summary>
    Friend WithEvents lblFrame6OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame6PN As System.Windows.Forms.Label
    Friend WithEvents pnlPartnumber5 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame5OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame5PN As System.Windows.Forms.Label
    Friend WithEvents pnlPartnumber3 As System.Windows.Forms.Panel
    Friend WithEvents lblFrame3OPT As System.Windows.Forms.PictureBox
    Friend WithEvents lblFrame3PN As System.Windows.Forms.Label
    Friend WithEvents pnlType As System.Windows.Forms.Panel
    Friend WithEvents InsidePanel_0 As System.Windows.Forms.Panel
    Friend WithEvents OutsidePanel_0 As System.Windows.Forms.Panel
    Friend WithEvents InsideBaseRail As System.Windows.Forms.Panel
    Friend WithEvents lblPowerIndicator_Inside As System.Windows.Forms.Label

#Region " Variables"
	''' <summary>
	''' As a Const, the value is fixed at compile time. Changing the allowance means editing this
	''' line and rebuilding.
	''' </summary>
	Private Const TileDriftAllowance As Integer = 3 'the pad must within +/- 3 pixels from its honeycomb center

    ''' <summary>
    ''' Fields in this region start at the language defaults until code assigns them: Integer 0,
    ''' Boolean False, String Nothing, Double 0.0.
    ''' </summary>
    Private PadOriginalOppositeIndex As Integer
	Private Captured As Boolean
	Private CtrL_Down As Boolean
	Private Captured_Index As Integer
	Private newType As Boolean
	Private IconRed As Boolean
	Private IconGreen As Boolean
	Private boolEditingTileColor As Boolean
	''' <summary>
	''' As an Integer, this starts at 0 until it is assigned, so 0 cannot be told apart from an OBID
	''' that was never set.
	''' </summary>
	Private UtilityStructural As Integer		  'This is the OBID for Structural crossbar
	Private UtilityNoneStructural As Integer	  'This is the OBID for None Structural crossbar
	''' <summary>
	''' As a String field, this starts as Nothing rather than as a string with no characters, which
	''' matters to any code that calls methods on it before assigning it.
	''' </summary>
	Private CurrentSelectedType As String
	Private HeightNoStatusbar As Integer
	Private HeightStatusbar As Integer
	Private Ok_Stackon As Boolean
	Private strPanelTypeName As String
	Private panelLeft As Integer
	Private boolViewStatusBar As Boolean
	Private boolAlwaysOnTop As Boolean
	Private boolViewTips As Boolean
	Private bool_Tag5_IsColor As Boolean
	Private bool_Tag4 As Boolean
	Private bool_TAG5_OnBaseFrame As Boolean
	Private bool_PartNumberVisible As Boolean
	Private bool_PadImageVisible As Boolean
	Private boolReplaceExistFile As Boolean
	Private BuiltPanel As Boolean
	Private bool10InchAdded As Boolean
	Private bool16InchAdded As Boolean
	Private boolFTCAdded As Boolean
	Private boolCanopyAdded As Boolean
	Private boolTopperAdded As Boolean
	Private strsifTag3 As String
    Private PanelChanged As Boolean
    Private OptionEditing As Boolean
    ''' <summary>
    ''' Inside a class, Dim declares a Private field, so mouseX and mouseY have the same access as
    ''' their neighbours.
    ''' </summary>
    Dim mouseX As Integer
    Dim mouseY As Integer
    Private GlazedBackIndex As Integer
	Private PadOppositeIndex_Type As String
	Private SavedSCIndex As Integer
	Private OppositeSide_Power As Boolean
	Private OppositeSide_PowerNumber As String
	Private OppositeSide_PowerComm As String
    ''' <summary>
    ''' Like the other String fields here, this holds Nothing until something assigns it.
    ''' </summary>
    Private SavedFileName As String
	Private PortedInside As Boolean
	Private Portedoutside As Boolean
	Private Outside_FoundCob As Boolean
    Private Outside_FoundPow As Boolean
    Private Outside_FoundComm As Boolean
    Private Inside_FoundComm As Boolean
    Private Inside_FoundPow As Boolean
    Private Inside_FoundCob As Boolean
    Private printPreview As Boolean

    Private newProperty As Boolean
    ''' <summary>
    ''' The running total is a Double and starts at 0.0 before any amount is added to it.
    ''' </summary>
    Private ListPriceTotal As Double
    Private partNotFound As Boolean
#End Region
End Class
