' Represents a draggable tile button whose type and height drive how it looks. Setting Type picks
' the button color, the Tag text and the Preconfigured and Technology flags, then derives the ACAD
' color and the caption from that result. Setting TileHeight resizes the control to the enum value
' in pixels. The four color slots and their ACAD color strings are stored beside these as given.
' Hovering over the option picture shows a tooltip table built from the tile's option counter and
' its option and description lists.
Imports SelreBex.v8
Imports DragButtonLib.v8

Partial Public Class HCPAD
    Inherits PBDragButton

    Public PriceLine As cPriceLineInfoStructure.PriceLine
    ''' <summary>
    ''' Each value is the control height in pixels, three times the number in its name: TH_16 is 48
    ''' and TH_80 is 240. TH_0 is 1 rather than 0, so a zero-height tile still leaves a 1-pixel
    ''' control.
    ''' </summary>
    Public Enum TileHeights
        TH_0 = 1
        TH_8 = 24
        TH_16 = 48
        TH_24 = 72
        TH_32 = 96
        TH_40 = 120
        TH_48 = 144
        TH_56 = 168
        TH_64 = 192
        TH_72 = 216
        TH_80 = 240
    End Enum
    ''' <summary>
    ''' The Type setter maps each of these 33 values to a color. A value outside the enum matches no
    ''' branch and leaves color, Tag and Preconfigured as they were.
    ''' </summary>
    Public Enum TileTypes
        None_PT = 0
        Fabric = 1
        Slat = 2
        Markerboard = 3
        Technology_Fab_Dbl = 4
        Wood = 5
        Special = 6
        Pre_Set_A = 7
        Pre_Set_B = 8
        Pre_Set_Q = 9
        Pre_Set_R = 10
        Pre_Set_J = 11
        Pre_Set_K = 12
        Technology_Fab_L = 13
        Technology_Fab_R = 14
        Fabric_Green = 15
        Technology_FabGreen_Dbl = 16
        Technology_FabGreen_L = 17
        Technology_FabGreen_R = 18
        Technology_Wood_Dbl = 19
        Technology_Wood_L = 20
        Technology_Wood_R = 21
        Technology_Slat_Dbl = 22
        Technology_Slat_L = 23
        Technology_Slat_R = 24
        Laminate = 25
        Technology_Laminate_Dbl = 26
        Technology_Laminate_L = 27
        Technology_Laminate_R = 28
        Steel = 29
        MatchedWoodSet = 30
        Glass = 31
        Open = 32
    End Enum
    Private Tile_Height As TileHeights
    ''' <summary>
    ''' Tile_PlaceType is kept apart from Tile_Type: setting Place_Type changes no color, tag or
    ''' caption.
    ''' </summary>
    Private Tile_Type, Tile_PlaceType As TileTypes
    Private Tile_PreConfigured_Tech As Boolean
    Private Tile_PreSetLine As Boolean
    Private Tile_NeedLightBlock As Boolean
    '------A Tile with color
    Private Tile_Set1Color As Color
    Private Tile_Set2Color As Color
    Private Tile_Set3Color As Color
    Private Tile_Set4Color As Color
    Private Tile_Editcolor As Boolean
    Private Tile_Set1ACADColor As String
    Private Tile_Set2ACADColor As String
    Private Tile_Set3ACADColor As String
    Private Tile_Set4ACADColor As String

    Private Tile_Image As Image


    Public Property EditPreconfiguredColor() As Boolean
        Get
            Return Tile_Editcolor
        End Get
        Set(ByVal vNewValue As Boolean)
            Tile_Editcolor = vNewValue
        End Set
    End Property
    Public Property Preconfigured() As Boolean
        Get
            Preconfigured = Tile_PreSetLine
        End Get
        Set(ByVal value As Boolean)
            Tile_PreSetLine = value
        End Set
    End Property
    Public Property Set1Color() As Color
        Get
            Return Tile_Set1Color
        End Get
        Set(ByVal vNewValue As Color)
            Tile_Set1Color = vNewValue
        End Set
    End Property
    Public Property Set2Color() As Color
        Get
            Return Tile_Set2Color
        End Get
        Set(ByVal vNewValue As Color)
            Tile_Set2Color = vNewValue
        End Set
    End Property
    Public Property Set3Color() As Color
        Get
            Return Tile_Set3Color
        End Get
        Set(ByVal vNewValue As Color)
            Tile_Set3Color = vNewValue
        End Set
    End Property
    Public Property Set4Color() As Color
        Get
            Return Tile_Set4Color
        End Get
        Set(ByVal vNewValue As Color)
            Tile_Set4Color = vNewValue
        End Set
    End Property
    Public Property Set1ACADColor() As String
        Get
            Return Tile_Set1ACADColor
        End Get
        Set(ByVal vNewValue As String)
            Tile_Set1ACADColor = vNewValue
        End Set
    End Property
    Public Property Set2ACADColor() As String
        Get
            Return Tile_Set2ACADColor
        End Get
        Set(ByVal vNewValue As String)
            Tile_Set2ACADColor = vNewValue
        End Set
    End Property
    Public Property Set3ACADColor() As String
        Get
            Return Tile_Set3ACADColor
        End Get
        Set(ByVal vNewValue As String)
            Tile_Set3ACADColor = vNewValue
        End Set
    End Property
    Public Property Set4ACADColor() As String
        Get
            Return Tile_Set4ACADColor
        End Get
        Set(ByVal vNewValue As String)
            Tile_Set4ACADColor = vNewValue
        End Set
    End Property
    Public Property Technology() As Boolean
        Get
            Return Tile_PreConfigured_Tech
        End Get
        Set(ByVal value As Boolean)
            Tile_PreConfigured_Tech = value
        End Set
    End Property
    Public Property TileHeight() As TileHeights
        Get
            Return Tile_Height
        End Get
        Set(ByVal vNewValue As TileHeights)
            Tile_Height = vNewValue
            ' Assigning the enum to Height uses its integer value, so TH_24 makes the control 72
            ' pixels tall.
            Me.Height = Tile_Height
        End Set
    End Property
    Public ReadOnly Property HeightSTR() As String
        Get
            ' The text comes from mTileInfo and is keyed on the stored height, not on the
            ' control's current Height.
            Return mTileInfo.ConvertTileHeight_TH_STR(Tile_Height)
        End Get
    End Property
    Public Property Place_Type() As TileTypes
        Get
            Return Tile_PlaceType
        End Get
        Set(ByVal vNewvalue As TileTypes)
            Tile_PlaceType = vNewvalue
        End Set
    End Property
    Public Property Type() As TileTypes
        Get
            Return Tile_Type
        End Get
        Set(ByVal vNewValue As TileTypes)
            ' Each branch sets the color, the Tag ("Fabric" for the fabric types and the A, B, Q,
            ' R, J and K presets, empty otherwise) and Preconfigured. Preconfigured is True only
            ' for Pre_Set_Q, Pre_Set_R, Pre_Set_J, Pre_Set_K and MatchedWoodSet, and Pre_Set_A and
            ' Pre_Set_B get False.
            Select Case vNewValue
                Case TileTypes.None_PT
                    Me.ButtonColor = cColor.tileColorNone
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Fabric
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = False
                Case TileTypes.Technology_Fab_Dbl, TileTypes.Technology_Fab_L, TileTypes.Technology_Fab_R
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = False
                    ' Technology is set True only in this branch and the green fabric technology
                    ' branch. Every other branch leaves it unchanged.
                    Me.Technology = True

                Case TileTypes.Fabric_Green
                    Me.ButtonColor = HC_FABRICGREENCOLOR
                    Me.Tag = "Fabric"
                    Me.Preconfigured = False
                Case TileTypes.Technology_FabGreen_Dbl, TileTypes.Technology_FabGreen_L, TileTypes.Technology_FabGreen_R
                    Me.ButtonColor = HC_FABRICGREENCOLOR
                    Me.Tag = "Fabric"
                    Me.Preconfigured = False
                    Me.Technology = True

                ' Slat, its three technology variants and Steel all share the steel color.
                Case TileTypes.Slat, TileTypes.Technology_Slat_Dbl, TileTypes.Technology_Slat_L, TileTypes.Technology_Slat_R, TileTypes.Steel
                    Me.ButtonColor = cColor.tileColorSteel
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Markerboard
                    Me.ButtonColor = cColor.tileColorWhiteboard
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Wood, TileTypes.Technology_Wood_Dbl, TileTypes.Technology_Wood_L, TileTypes.Technology_Wood_R
                    Me.ButtonColor = cColor.tileColorWood
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Special
                    Me.ButtonColor = cColor.tileColorSpecial
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Pre_Set_A
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = False
                Case TileTypes.Pre_Set_B
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = False
                Case TileTypes.Pre_Set_Q
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = True
                Case TileTypes.MatchedWoodSet
                    Me.ButtonColor = cColor.tileColorWood
                    Me.Tag = ""
                    Me.Preconfigured = True
                Case TileTypes.Pre_Set_R
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = True
                Case TileTypes.Pre_Set_J
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = True
                Case TileTypes.Pre_Set_K
                    Me.ButtonColor = cColor.tileColorFabric
                    Me.Tag = "Fabric"
                    Me.Preconfigured = True
                Case TileTypes.Laminate, TileTypes.Technology_Laminate_Dbl, TileTypes.Technology_Laminate_L, TileTypes.Technology_Laminate_R
                    Me.ButtonColor = cColor.tileColorLaminate
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Open
                    Me.ButtonColor = cColor.tileColorOpen
                    Me.Tag = ""
                    Me.Preconfigured = False
                Case TileTypes.Glass
                    Me.ButtonColor = cColor.tileColorGlazed
                    Me.Tag = ""
                    Me.Preconfigured = False
            End Select
            ' Tile_Type is stored only after the Select. The Caption step below reads Me.Type
            ' through TypeSTR, and this order lets it see the new type.
            Tile_Type = vNewValue
            ' The ACAD color is looked up from the ButtonColor just chosen, so this line must
            ' follow the Select. For example, Wood gives the ACAD match of cColor.tileColorWood.
            Me.ACADColor = cColor.FindACAD_Color(Me.ButtonColor)
            Me.Caption = Me.TypeSTR
        End Set
    End Property
    Public ReadOnly Property TypeSTR() As String
        Get
            Return mTileInfo.ConvertTileType_TT_STR(Me.Type)
        End Get
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' With ImageLayout.None, the background image is drawn at the top-left corner at its own
        ' size, neither stretched nor tiled.
        BackgroundImageLayout = ImageLayout.None
        ' Going through TileHeight sizes the control to 48 pixels. Type is not set here, so
        ' Tile_Type starts at None_PT without the setter's color, Tag or caption being applied.
        Me.TileHeight = TileHeights.TH_16
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub picOption_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOption.MouseHover
        ' The tooltip lists options only when the tile has at least one. Otherwise it is cleared
        ' to an empty string.
        If TileON_Counter > 0 Then
            ToolTip.ToolTipTitle = Me.PartNumber

            Dim ToolTip_Option As String = Nothing
            Dim P As New cComm
            ' The first call builds a header row from the two column titles, and the dashed line
            ' after it separates the header from the options.
            Dim sO As String = P.OptionsOnToolTip(1, "Option", "Description")
            sO &= "-----------------------------------------------------"
            ToolTip_Option &= sO & vbCr
            ' The option text comes from cComm.OptionsOnToolTip, called with the counter and the
            ' option and description lists. It is appended after the header and its carriage
            ' return.
            ToolTip_Option &= P.OptionsOnToolTip(TileON_Counter, TileOptions, TileOptionDescriptions)
            ToolTip.SetToolTip(sender, ToolTip_Option)
        Else
            ToolTip.SetToolTip(sender, "")
        End If
    End Sub
End Class
