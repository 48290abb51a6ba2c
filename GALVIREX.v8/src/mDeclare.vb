' Holds the program-wide state that the panel builder, print preview and part-number code share:
' project and INI paths, preview and legend arrays, the twenty tile slots, colour tables, the
' inside and outside panel slots, and view and run flags. Nothing here runs any logic. Callers
' must fill these fields before any routine that reads them runs.
Imports SelreBex.v8

Imports System.Drawing.Imaging


Module mDeclare

    Public strPathINI As String
    Public strTheProjectName As String
    Public strThe3DSym_Dir As String
    Public strTheSIFFiles_Dir As String
    Public strTheProjectPath As String
    Public PreviewPanelTypeDescription() As String
    Public planSymbol2D As String
    Public planName2D As String
    Public strPanelTypeName As String
    Public bmpPanelType As Bitmap
    Public SelectedTypes() As String

    Public Panel_type As String
    Public PreviewPanelType() As String
    'Used for Printing Color Tile Legend
    Public TileColorTextLabel() As String
    Public TileColorTextLabelTop() As String
    Public PanelTypeBitmap() As Bitmap
    Public strFabricLegend(,) As String
    Public SelectedListIndex As Integer
    Public bPrint As Boolean

    Public TotalPanelType As Integer
    ''' <summary>
    ''' An upper bound of 3 gives four slots, 0 to 3. The tile bottom checks in mPanelBuilder read
    ''' only Outsidepanel(0), offset by panelTop.
    ''' </summary>
    Public Outsidepanel(3) As Panel
    Public Insidepanel(3) As Panel

    Public CatalogCode As String = "HHN"
    Public Text_Notes(,) As String
    Public cColor As New cColorACAD

    ''' <summary>
    ''' Twenty slots, 0 to 19, which is the exact range that TileToFloor and TileAtBottom scan.
    ''' </summary>
    Public cTile(19) As HCPAD
    Public ColorColor(10) As Color
    ''' <summary>
    ''' Both colour tables take indices 0 to 10, but FabricColorLegend reads only ColorText 1 to 10.
    ''' </summary>
    Public ColorText(10) As String
    Public cPanel(3) As cHCPanel
    Public iniFileName As String = "GALVIREX"
    Public strVersion As String
    Public galteVanVersion As String
    Public STITLE As String = "ProjectPanel for Compose"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Captured As Boolean
    Public boolViewPartNumber As Boolean
    Public boolViewImgOnTile As Boolean

    Public typeChanged As Boolean
    Public Cancel As Boolean

    Public ShowOptionWindow As Boolean = True
    Public panelTop As Integer
    Public insidepanelleft As Integer
    Public outsidepanelleft As Integer

    Public PMRegistered As Boolean
    Public PanelBuilderClosed As Boolean
    Public Tile_Level1 As Integer
    Public Tile_Level2 As Integer
    Public Tile_Level3 As Integer
    Public Tile_Level4 As Integer
    Public Tile_Level5 As Integer
    Public Tile_Level6 As Integer
    Public Tile_Level7 As Integer
    Public Tile_Level8 As Integer
    Public Tile_Level9 As Integer
    Public Tile_Level10 As Integer
    Public runInsideProjectSpec As Boolean = False

    ''' <summary>
    ''' RGB packs the three channels into an OLE colour integer, and FromOle turns that integer into
    ''' a Color.
    ''' </summary>
    Public HC_FABRICGREENCOLOR As Color = ColorTranslator.FromOle(RGB(104, 204, 104))
End Module
