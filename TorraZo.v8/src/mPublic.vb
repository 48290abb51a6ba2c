' Declares program-wide shared state as module fields that any code can read or write without a
' reference. This covers preview dimensions, per-type images, grid and colour data arrays, paging
' and print flags, project and INI paths, and Office automation handles. Arrays declared without
' bounds start as Nothing, so code must ReDim them before indexing.
Imports System.Windows.Forms
Imports System.Drawing
Imports SelreBex.v8.cNotePadExt
Imports SelreBex.v8.cPanelBuilder
Imports Microsoft.Office.Interop
Module mPublic
    Public FormPreviewHeight As Integer
    Public FormPreviewWidth As Integer
    ''' <summary>
    ''' Like the other unbounded arrays here, this is Nothing until some code sizes it.
    ''' </summary>
    Public PanelOptionsView() As PanelOptionPreviewType  'enables View
    Public OptionGridRowHeight(,) As Integer
    Public PanelTypeDocument() As Bitmap
    Public PanelTypeDocument_tmp() As Bitmap
    Public OptionGridRows() As Integer
    Public OptionGridColWidth(,) As Integer
    Public surfaceImage As Bitmap
    Public PanelTypeName() As String
    Public PanelTypeDescription() As String
    Public Notes(,) As String
    Public InsideColorTextLabel(,,) As String
    Public OutsideColorTextLabel(,,) As String
    Public InsideColorTextTop(,,) As String
    Public OutsideColorTextTop(,,) As String
    Public ColorText_In() As Label
    Public ColorText_Out() As Label
    Public OptionGridData(,,) As String
    Public Fabric_Color_Legend(,) As String
    ''' <summary>
    ''' The bound of 1 gives two slots, indexes 0 and 1, which hold Nothing until Labels are
    ''' assigned.
    ''' </summary>
    Public ColorLegend_Text(1) As Label
    Public ColorLabelIndex As Integer
    Public ShowColorLabel As Boolean
    Public SelectedTypes() As String
    Public TotalPanelType As Integer
    Public bPrint As Boolean
    Public CurrentPage As Integer
    Public TypeIndex As Integer
    ''' <summary>
    ''' This is the only flag here with an explicit initial value, so the legend is shown unless
    ''' code turns it off.
    ''' </summary>
    Public showColorLegend As Boolean = True
    Public iconicon As Icon
    Public SelectedListIndex As Integer
    Public strTheProjectPath As String
    Public strPaneltypeName As String
    Public strTheProjectName As String
    Public strINIPath As String
    '===============================================================================================
    'EXCEL PUBLIC VARIABLE
    '===============================================================================================
    Public xlAPP, XlBook, XlSheet As Object
    ''' <summary>
    ''' All four names are typed String by the shared As clause.
    ''' </summary>
    Public BookName, PreBookName, SheetName, SelectedRange As String
    '===============================================================================================
    'WORD PUBLIC VARIABLES
    '===============================================================================================
    Public wdApp As Object
    Public wdDoc As Object
    ''' <summary>
    ''' Unlike wdApp and wdDoc, this is early-bound to the Word interop Range type, so it needs that
    ''' interop assembly at compile time.
    ''' </summary>
    Public wdDocRng As Word.Range
    Public DocName, PreDocName As String
    Public RunInsideProjectSpec As Boolean
End Module
