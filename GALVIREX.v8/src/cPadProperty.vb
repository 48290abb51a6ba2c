' Shows one tile from cTile in a property grid under a "Pad" category, along with the SIF tag
' inherited from cPanelType. Name, part number and height are copied once in the constructor, so
' they show the tile as it was then. Color and Options read and write cTile at the stored index on
' every access, so that index must stay valid for cTile for as long as the grid holds this object.
Imports System.Drawing.Design
Imports System.Windows.Forms.Design


Public Class cPadProperty
    Inherits cPanelType

    Dim Index As Integer
    Dim _options As String
    Dim _color As System.Drawing.Color
    Dim _height As HCPAD.TileHeights
    Dim _Partnumber As String
    Dim _name As String

    ''' <summary>
    ''' Reads cTile(i) immediately, so i must already be a valid index when the object is built.
    ''' </summary>
    Public Sub New(ByVal s As String, ByVal i As Integer)
        MyBase.New(s)
        Index = i
        _options = cTile(i).TileOptions
        _color = cTile(i).ButtonColor
        _height = cTile(i).TileHeight
        _Partnumber = cTile(i).PartNumber
        _name = cTile(i).TypeSTR

    End Sub

#Region "BLOCK: Category - Pad"


    <System.ComponentModel.Category("Pad")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property


    <System.ComponentModel.Category("Pad")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DisplayName("Part Number")>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property PartNumber() As String
        Get
            Return _Partnumber
        End Get
    End Property


    <System.ComponentModel.Category("Pad")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Hight() As HCPAD.TileHeights
        Get
            Return _height
        End Get
    End Property

    <System.ComponentModel.Category("Pad")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.DefaultValue("xx")>
    Public ReadOnly Property Width() As String
        Get
            ' Width has no source, and the grid always shows the fixed text "xx".
            Return "xx"
        End Get
    End Property

    <System.ComponentModel.Category("Pad")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.DefaultValue("")>
    <System.ComponentModel.Description("Click to change color")>
    Public Property Color() As System.Drawing.Color
        Get
            Return cTile(Index).ButtonColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            ' Writes straight into the tile, so a colour picked in the grid is stored at once.
            cTile(Index).ButtonColor = value
        End Set
    End Property


    <System.ComponentModel.Category("Pad")>
    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.DefaultValue("")>
    <System.ComponentModel.Description("Click to change option")>
    Public Property Options() As String
        Get
            ' Read live from the tile, not from the copy taken in the constructor.
            Return cTile(Index).TileOptions
        End Get

        Set(ByVal value As String)
            cTile(Index).TileOptions = value

        End Set
    End Property


#End Region

End Class
