' Holds the program-wide state shared by the modules and forms: the panels and tile pads being
' edited, colour tables, folder and project paths, preview data, and flags such as
' runInsideProjectSpec.
Imports DragButtonLib.v8

Module mDeclare
    Public CatalogCode As String = "HAN"
    Public bPrint As Boolean
    ''' <summary>
    ''' Eight panels, at indexes 0 to 7; DetectOffModalarPads reads the top cap of index 0.
    ''' </summary>
    Public cPanel(7) As cHWPanel
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Twenty tile slots, at indexes 0 to 19; each slot must hold a created HWPAD before code such
    ''' as DetectOffModalarPads reads it.
    ''' </summary>
    Public cTile(19) As HWPAD
#Enable Warning IDE1006 ' Naming Styles
    Public PopUpLocation As PBDragButton.PanelLocations
    Public ShowOptionWindow, Cancel As Boolean
    Public panelTop As Integer
    Public bmpPanelType As Bitmap
    Public cColor As New SelreBex.v8.cColorACAD
    ''' <summary>
    ''' Eleven entries each; FabricColorLegend reads ColorText from 1 to 10, so index 0 is not used
    ''' there.
    ''' </summary>
    Public ColorColor(10) As Color
    Public ColorText(10) As String
#Disable Warning IDE1006 ' Naming Styles
    Public Tile_Level1 As Integer
#Disable Warning IDE1006 ' Naming Styles
    Public Tile_Level2 As Integer
#Disable Warning IDE1006 ' Naming Styles
    Public Tile_Level3 As Integer
#Disable Warning IDE1006 ' Naming Styles
    Public Tile_Level4 As Integer
#Disable Warning IDE1006 ' Naming Styles
    Public Tile_Level5 As Integer
#Disable Warning IDE1006 ' Naming Styles
    Public Tile_Level6 As Integer
    Public Tile_Level7 As Integer
    Public STITLE As String = "ProjectPanel for PREMISE"
    Public strPathINI, strTheProjectName As String
    Public strThe3DSym_Dir, strTheSIFFiles_Dir, strTheProjectPath As String
    Public insidepanelleft, outsidepanelleft As Integer
    Public PanelColorFrosted As Color = Color.Lavender
    Public PanelColorBronze As Color = Color.Tan
    Public panelColorClear As Color = Color.Azure
    Public planSymbol2D, planName2D As String
    Public iniFileName As String = "LORRARIO"
    ''' <summary>
    ''' ShowPrintPreview reads these from index 1 up to pnlIndex, so each array needs at least
    ''' pnlIndex + 1 elements.
    ''' </summary>
    Public TileColorTextLabel() As String
    Public TileColorTextLabelTop() As String
    Public Panel_type As String
    Public PanelTypeBitmap() As Bitmap
    Public strFabricLegend(,) As String
    Public SelectedListIndex As Integer
    Public TotalPanelType As Integer
    Public Text_Notes(,) As String
    Public SelectedTypes() As String
    Public typeChanged As Boolean
    Public boolCatalogView As Boolean
    Public PMRegistered As Boolean
    Public PreviewPanelType(), PreviewPanelTypeDescription() As String
    Public runInsideProjectSpec As Boolean
    Public PanelBuilderClosed As Boolean
    Public selectedPanelIndex As Integer
End Module
