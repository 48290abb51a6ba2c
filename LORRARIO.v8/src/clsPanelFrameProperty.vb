Imports DragButtonLib.v8.PBDragButton

''' <summary>
''' Grid entry for one panel frame. x is the index into cPanel, and every property reads
''' cPanel(x) when the grid asks, so values follow later changes to that panel.
''' </summary>
Public Class cPanelFrameProperty
    Inherits cPanelType

    ''' <summary>
    ''' Public and writable, so assigning a new value points PartNumber, Hight and Options at
    ''' another panel without building a new entry.
    ''' </summary>
    Public x As Integer

    ''' <summary>
    ''' The index is not checked here. It is first used when the grid reads a property through
    ''' cPanel(x).
    ''' </summary>
    Public Sub New(ByVal s As String, index As Integer)
        MyBase.New(s)
        x = index
    End Sub

    ''' <summary>
    ''' None_TL gives a colour the grid cannot edit. Any other location gives an editable one
    ''' whose Color reads PopUpLocation when it is called.
    ''' </summary>
    Public Shared Function Create(ByVal s As String, i As Integer, ByVal popupLoc As PanelLocations) As Object
        If popupLoc = PanelLocations.None_TL Then
            ' Both results inherit cPanelFrameProperty, so PartNumber, Hight, Width and Options
            ' behave the same either way. Only the Color property differs.
            Return (New NonFrameFabricColor(s, i))
        Else
            Return (New FrameFabricColor(s, i, popupLoc))
        End If
    End Function

    <System.ComponentModel.Category("Panel Frame"),
System.ComponentModel.Browsable(True),
  System.ComponentModel.ReadOnly(True),
  System.ComponentModel.DisplayName("Part Number"),
  System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property PartNumber() As String
        Get
            Return (cPanel(x).PartNumber)
        End Get
    End Property

    <System.ComponentModel.Category("Panel Frame"),
    System.ComponentModel.Browsable(True),
          System.ComponentModel.ReadOnly(True),
          System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Hight() As cHWPanel.PanelHeights
        Get
            ' Shown read-only because the property has no setter and also carries ReadOnly(True).
            Return (cPanel(x).pHeight)
        End Get
    End Property

    ''' <summary>
    ''' Always "xx". It matches DefaultValue, so the grid never shows this entry as changed.
    ''' </summary>
    <System.ComponentModel.Category("Panel Frame"),
    System.ComponentModel.Browsable(True),
          System.ComponentModel.ReadOnly(True),
          System.ComponentModel.DefaultValue("xx")>
    Public ReadOnly Property Width() As String
        Get
            Return ("xx")
        End Get
    End Property

    Private _options As String
    <System.ComponentModel.Category("Panel Frame"),
    System.ComponentModel.Browsable(True),
   System.ComponentModel.DefaultValue("")>
    Public Property Options() As String
        Get
            ' No local copy is kept. The grid shows the panel's current FrameOptions each time it
            ' asks.
            Return (cPanel(x).FrameOptions)
        End Get
        Set(ByVal Value As String)
            ' Grid edits go straight into the panel object, so other code that reads
            ' cPanel(x).FrameOptions sees the change at once.
            cPanel(x).FrameOptions = Value
        End Set
    End Property

End Class

''' <summary>
''' Top-trim grid entry. Unlike cPanelFrameProperty, it keeps its own fields and does not read
''' cPanel each time the grid asks.
''' </summary>
Public Class cTopTrimProperty
    Inherits cPanelType
    Private _options As String

    ''' <summary>
    ''' Options are copied once from panel 0 at construction and are not refreshed after that.
    ''' </summary>
    Public Sub New(ByVal s As String)
        MyBase.New(s)
        _options = cPanel(0).TopTrimOptions
    End Sub

    Private _Partnumber As String, _name As String

    <System.ComponentModel.Category("TopTrim"),
    System.ComponentModel.Browsable(True),
    System.ComponentModel.ReadOnly(True),
  System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property


    <System.ComponentModel.Category("TopTrim"),
    System.ComponentModel.Browsable(True),
    System.ComponentModel.ReadOnly(True),
  System.ComponentModel.DisplayName("Part Number"),
  System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property PartNumber() As String
        Get
            Return _Partnumber
        End Get
    End Property

    <System.ComponentModel.Category("TopTrim"),
    System.ComponentModel.Browsable(True),
          System.ComponentModel.ReadOnly(True),
          System.ComponentModel.DefaultValue("xx")>
    Public ReadOnly Property Width() As String
        Get
            ' Returns the same constant as cPanelFrameProperty.Width, which matches
            ' DefaultValue("xx").
            Return ("xx")
        End Get
    End Property
End Class

''' <summary>
''' Editable frame colour for one panel. Whether the inside or the outside colour is shown depends
''' on the shared PopUpLocation when the grid calls.
''' </summary>
Public Class FrameFabricColor
    Inherits cPanelFrameProperty
    ''' <summary>
    ''' Holds the same value as the base x. Color reads this field, so assigning x later does not
    ''' move Color to another panel.
    ''' </summary>
    Private index As Integer

    Public Sub New(ByVal s As String, i As Integer, ByVal popupLoc As PanelLocations)
        MyBase.New(s, i)
        index = i
    End Sub

    <System.ComponentModel.Category("Panel Frame"),
    System.ComponentModel.Browsable(True),
   System.ComponentModel.DefaultValue("")>
    Public Property Color() As Color
        Get
            ' The result is assigned to the property name. If PopUpLocation is neither Inside nor
            ' Outside, for example None_TL, no branch runs and the getter returns the default
            ' Color, which is Color.Empty.
            If PopUpLocation = PanelLocations.Inside Then
                Color = cPanel(index).InsidePanel_Color
            ElseIf PopUpLocation = PanelLocations.Outside Then
                Color = cPanel(index).OutsidePanel_Color
            End If

        End Get
        Set(ByVal Value As Color)
            ' Under any location other than Inside or Outside, neither branch runs and the chosen
            ' colour is not stored.
            If PopUpLocation = PanelLocations.Inside Then
                cPanel(index).InsidePanel_Color = Value
            ElseIf PopUpLocation = PanelLocations.Outside Then
                cPanel(index).OutsidePanel_Color = Value
            End If
        End Set
    End Property
End Class

''' <summary>
''' Read-only colour entry that Create returns for None_TL. The grid shows it but cannot change it.
''' </summary>
Public Class NonFrameFabricColor
    Inherits cPanelFrameProperty
    Private index As Integer

    Public Sub New(ByVal s As String, i As Integer)
        MyBase.New(s, i)
        index = i
    End Sub

    <System.ComponentModel.Category("Panel Frame"),
    System.ComponentModel.Browsable(True),
   System.ComponentModel.DefaultValue("")>
    Public ReadOnly Property Color() As Color
        Get
            ' Reads the panel at the shared selectedPanelIndex, not the index given to the
            ' constructor. A panel that is not PT_Monolithic gives Color.Empty. For a monolithic
            ' panel, the colour still follows PopUpLocation, as in FrameFabricColor.
            If cPanel(selectedPanelIndex).Type = cHWPanel.PanelTypes.PT_Monolithic Then
                If PopUpLocation = PanelLocations.Inside Then
                    Color = cPanel(selectedPanelIndex).InsidePanel_Color
                ElseIf PopUpLocation = PanelLocations.Outside Then
                    Color = cPanel(selectedPanelIndex).OutsidePanel_Color
                End If

            End If
        End Get
    End Property
End Class

''' <summary>
''' Grid entry for tile cTile(i) (mnuTileProperties): every property reads or writes the tile
''' when the grid asks.
''' </summary>
Public Class cPadProperty
    Inherits cPanelType
    ''' <summary>
    ''' Fixed at construction, so the entry stays bound to the same tile for its lifetime.
    ''' </summary>
    Private ReadOnly Index As Integer

    Public Sub New(ByVal s As String, ByVal i As Integer)
        MyBase.New(s)
        Index = i
    End Sub

    <System.ComponentModel.Category("Pad"), System.ComponentModel.ReadOnly(True)>
    Public ReadOnly Property Name() As String
        Get
            ' Shown under the Pad category as the tile's TypeSTR text.
            Return cTile(Index).TypeSTR
        End Get
    End Property

    <System.ComponentModel.Category("Pad"), System.ComponentModel.ReadOnly(True), System.ComponentModel.DisplayName("Part Number")>
    Public ReadOnly Property PartNumber() As String
        Get
            Return cTile(Index).PartNumber
        End Get
    End Property

    <System.ComponentModel.Category("Pad"), System.ComponentModel.ReadOnly(True)>
    Public ReadOnly Property Hight() As HWPAD.TileHeights
        Get
            Return cTile(Index).TileHeight
        End Get
    End Property

    ''' <summary>
    ''' One of two editable Pad properties. The Description tells the user that clicking opens the
    ''' colour change.
    ''' </summary>
    <System.ComponentModel.Category("Pad"), System.ComponentModel.Description("Click to change color")>
    Public Property Color() As Color
        Get
            Return cTile(Index).ButtonColor
        End Get
        Set(ByVal Value As Color)
            ' Writes ButtonColor on the tile itself, so the change reaches the tile at once, not a
            ' copy.
            cTile(Index).ButtonColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Pad"), System.ComponentModel.Description("Click to change option")>
    Public Property Options() As String
        Get
            Return cTile(Index).TileOptions
        End Get
        Set(ByVal Value As String)
            ' Writes straight into the tile's TileOptions. The getter above reads the same field
            ' back, so the grid shows the stored value.
            cTile(Index).TileOptions = Value
        End Set
    End Property
End Class
