' Represents one draggable tile pad on a panel: a PBDragButton whose on-screen height and colour
' follow its tile height and tile type. Setting TileHeight resizes the control, and setting Type
' picks the button colour and Tag, derives ACADColor from that colour, and rebuilds the caption
' from the type and the current height. IsBasePad classifies the pad from the same two values.
' Hovering over picOption shows the tile's option codes in a tooltip table built with
' mComm.OptionsOnToolTip.
Imports System.ComponentModel
Imports DragButtonLib.v8

Public Class HWPAD
    Inherits PBDragButton

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Declarations"
    Public PriceLine As SelreBex.v8.cPriceLineInfoStructure.PriceLine
    ''' <summary>
    ''' The Type setter clears this for Open_PT_Back and the clear glazed back types, and nothing
    ''' else here sets it.
    ''' </summary>
    Public PanelInKit As Boolean
    Public PanelOnceInkit As Boolean
    Public TileStructural As Boolean
    ''' <summary>
    ''' Each value is the height in inches times two, so it doubles as the control height in pixels;
    ''' height_0in is 1 rather than 0, which keeps a zero-inch pad one pixel tall.
    ''' </summary>
    Public Enum TileHeights
        height_0in = 1
        Height_10in = 10 * 2
        Height_16in = 16 * 2
        height_24in = 24 * 2
        height_32in = 32 * 2
        height_42in = 42 * 2
        height_48in = 48 * 2
        height_58in = 58 * 2
        height_64in = 64 * 2
        height_74in = 74 * 2
        height_80in = 80 * 2
    End Enum

    ''' <summary>
    ''' After Acoustic = 1 the members number consecutively, so inserting or reordering a member
    ''' changes the number of every member after it.
    ''' </summary>
    Public Enum TileTypes
        None_PT = 0
        Acoustic = 1
        Fabric
        Glazed_Back_DblClr
        Glazed_Back_DblBrz
        Glazed_Back_DblFro
        Glazed_DblBronzed
        Glazed_DblClear
        Glazed_DblFrosted
        Markerboard
        Open_PT_Back
        Open_PT
        Painted
        Paper_Mngt
        Fabric_Slat
        Ported_Acoustic_Cbo3
        Ported_Acoustic_Cbo6
        Ported_Acoustic_Comm
        Ported_Acoustic_Pow3
        Ported_Acoustic_Pow6
        Ported_Fabric_Cbo3
        Ported_Fabric_Cbo6
        Ported_Fabric_Comm
        Ported_Fabric_Pow3
        Ported_Fabric_Pow6
        Ported_Painted_Cbo3
        Ported_Painted_Cbo6
        Ported_Painted_Comm
        Ported_Painted_Pow3
        Ported_Painted_Pow6
        Ported_Tackable_Cbo3
        Ported_Tackable_Cbo6
        Ported_Tackable_Comm
        Ported_Tackable_Pow3
        Ported_Tackable_Pow6
        Ported_Wood_Cbo3
        Ported_Wood_Cbo6
        Ported_Wood_Comm
        Ported_Wood_Pow3
        Ported_Wood_Pow6
        Fabric_Hard
        Wood
        Wood_Matched
        Wood_Matched_Top
        Ported_Painted
        Ported_Fabric
        Ported_Acoustic
        Ported_Tackable
        Ported_Wood
        Translucent
        Perforated
        Scrim
        Special
        Glazed_EnglishReeded
        Glazed_ChecksMix
        Glazed_VerticalMoire
        Glazed_Back_Egl
        Glazed_Back_Chk
        Glazed_Back_Vtc
        Glazed_Back_SnglClr
        Glazed_Back_SnglBrz
        Glazed_Back_SnglFro
        Glazed_SnglBronzed
        Glazed_SnglClear
        Glazed_SnglFrosted
        Off_Mdl_Fabric
        Off_Mdl_Acoustic
        Off_Mdl_Painted
        Off_Mdl_Wood
        Off_Mdl_Translucent
        Off_Mdl_Perforated
        Slat
        Utility_Bay_Slat
        Utility_Bay_Acoustic
        MonoCore
        Technolegy_Fab
        Technolegy_Slat
        Monolithic_Removable
        Wood_Sets
    End Enum
#End Region

#Region "Menbers"
    Private Tile_ToolTipText As String
    Private Tile_Height As TileHeights
    Private Tile_Type As TileTypes
    Private Tile_PlaceType As TileTypes
    Private Tile_FullHeight As Boolean
    Private Panel_LoadBar As Boolean
#End Region

#Region "Porperty (getter / setter)"
    Public Property TileHeight() As TileHeights
        Get
            Return Tile_Height
        End Get
        Set(ByVal value As TileHeights)
            Tile_Height = value
            ' The enum value is the height in pixels, so height_32in makes the control 64 pixels
            ' tall. Caption is not rebuilt here, so it keeps the previous height's text until Type
            ' is assigned again.
            Me.Height = CInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid; it has no setter and its text comes from mTileInfo for the
    ''' current height.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property HeightSTR() As String
        Get
            Return mTileInfo.ConvertTileHeight_TH_STR(Tile_Height)
        End Get
    End Property

#End Region

#Region " Property Method "
    ''' <summary>
    ''' Returns True for 32-inch pads, except a Markerboard above Level 1, and for every height from
    ''' 42 to 80 inches. Heights of 24 inches and below match no branch, so the function returns its
    ''' default, False. For example, a 32-inch Markerboard at Level 2 is not a base pad, but a
    ''' 32-inch Fabric pad is one at any level.
    ''' </summary>
    Public Function IsBasePad() As Boolean
        If TileHeight = TileHeights.height_32in Then
            If Type = TileTypes.Markerboard Then
                If Level <= 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Else
            If TileHeight = TileHeights.height_42in Or TileHeight = TileHeights.height_48in Or TileHeight = TileHeights.height_58in Or TileHeight = TileHeights.height_64in Or TileHeight = TileHeights.height_74in Or TileHeight = TileHeights.height_80in Then
                Return True
            End If
        End If
    End Function
#End Region

#Region " Property Method "
    Public Property Type() As TileTypes
        Get
            Return Tile_Type
        End Get
        Set(ByVal Value As TileTypes)
            Tile_Type = Value
            ' A type whose Case branch is empty leaves ButtonColor and Tag as the previous type
            ' set them.
            Select Case Tile_Type
                Case TileTypes.None_PT
                    ButtonColor = mDeclare.cColor.tileColorNone
                    Tag = ""
                Case TileTypes.Markerboard : ButtonColor = mDeclare.cColor.tileColorWhiteboard : Tag = ""
                Case TileTypes.Open_PT : ButtonColor = mDeclare.cColor.tileColorOpen : Tag = ""
                ' The back types also blank PartNumber, disable the button and take it out of the
                ' kit. Choosing another type later does not re-enable it or restore those values
                ' here.
                Case TileTypes.Open_PT_Back : ButtonColor = mDeclare.cColor.tileColorOpen : Tag = "" : PartNumber = "" : Enabled = False : PanelInKit = False
                Case TileTypes.Painted, TileTypes.Off_Mdl_Painted : ButtonColor = mDeclare.cColor.tileColorPerforated : Tag = ""
                Case TileTypes.Glazed_DblClear, TileTypes.Glazed_SnglClear : ButtonColor = mDeclare.cColor.tileColorGlazed : Tag = ""
                Case TileTypes.Glazed_Back_DblClr, TileTypes.Glazed_Back_SnglClr : ButtonColor = mDeclare.cColor.tileColorGlazed : Tag = "" : PartNumber = "" : Enabled = False : PanelInKit = False
                ' Only this group sets Tag to Fabric; every other branch that assigns Tag clears
                ' it.
                Case TileTypes.Acoustic, TileTypes.Fabric, _
                    TileTypes.Fabric_Slat, TileTypes.Fabric_Hard, _
                    TileTypes.Off_Mdl_Fabric, TileTypes.Off_Mdl_Acoustic, _
                    TileTypes.MonoCore, TileTypes.Technolegy_Fab, TileTypes.Monolithic_Removable : ButtonColor = mDeclare.cColor.tileColorFabric : Tag = "Fabric"
                Case TileTypes.Wood, TileTypes.Off_Mdl_Wood, TileTypes.Wood_Sets : ButtonColor = mDeclare.cColor.tileColorWood : Tag = ""
                Case TileTypes.Translucent, TileTypes.Off_Mdl_Translucent : ButtonColor = mDeclare.cColor.tileColorGlazed : Tag = ""
                Case TileTypes.Perforated, TileTypes.Off_Mdl_Perforated, _
                     TileTypes.Technolegy_Slat, TileTypes.Slat : ButtonColor = mDeclare.cColor.tileColorSteel : Tag = ""
                Case TileTypes.Glazed_Back_DblBrz, TileTypes.Glazed_Back_DblFro, TileTypes.Glazed_DblBronzed, TileTypes.Glazed_DblFrosted
                Case TileTypes.Scrim : ButtonColor = mDeclare.cColor.tileColorOpen : Tag = ""
                Case TileTypes.Special : ButtonColor = mDeclare.cColor.tileColorSpecial : Tag = ""
                Case TileTypes.Paper_Mngt
                Case TileTypes.Wood_Matched
                Case TileTypes.Wood_Matched_Top
                Case TileTypes.Ported_Painted
                Case TileTypes.Ported_Fabric
                Case TileTypes.Ported_Acoustic
                Case TileTypes.Ported_Tackable
                Case TileTypes.Ported_Wood
                Case TileTypes.Glazed_EnglishReeded
                Case TileTypes.Glazed_ChecksMix
                Case TileTypes.Glazed_VerticalMoire
                Case TileTypes.Glazed_Back_Egl
                Case TileTypes.Glazed_Back_Chk
                Case TileTypes.Glazed_Back_Vtc
                Case TileTypes.Glazed_Back_SnglBrz
                Case TileTypes.Glazed_Back_SnglFro
                Case TileTypes.Glazed_SnglBronzed
                Case TileTypes.Glazed_SnglFrosted
                Case TileTypes.Utility_Bay_Slat
                Case TileTypes.Utility_Bay_Acoustic
            End Select
            ' Runs for every type, including the empty branches, so ACADColor follows whatever
            ' ButtonColor now holds.
            ACADColor = mDeclare.cColor.FindACAD_Color(ButtonColor)
            ' TypeSTR uses both Type and TileHeight, so the height should be set first if the
            ' caption is to match it.
            Caption = TypeSTR
        End Set
    End Property

    <Browsable(False)> _
    Public Property Placed_Type() As TileTypes
        Get
            Placed_Type = Tile_PlaceType
        End Get
        Set(ByVal Value As TileTypes)
            Tile_PlaceType = Value
        End Set
    End Property

    <Browsable(False)> _
    Public ReadOnly Property TypeSTR() As String
        Get
            Return mTileInfo.FindPadType_Index_Str(Type, TileHeight)
        End Get
    End Property

#End Region

#Region " picture box "

    ''' <summary>
    ''' The tooltip has a header row, then a dashed rule, then the row built from TileOptions and
    ''' TileOptionDescriptions.
    ''' </summary>
    Private Sub picOption_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOption.MouseHover
        Dim sTipText As String
        ' With no options the tip is set to an empty string, so text from an earlier hover is not
        ' shown again.
        If TileON_Counter > 0 Then
            ToolTip.ToolTipTitle = Me.PartNumber
            sTipText = Nothing
            ' A counter of 1 forces the header row; the tile's option codes and descriptions
            ' follow the rule.
            Dim str1 As String = mComm.OptionsOnToolTip(1, "Prompt                     ", "Code", "Description")
            ' The header already ends in Chr(13), so the rule starts its own line, and the Chr(13)
            ' that follows ends that line.
            str1 = str1 & "---------------------------------------------------------------------"
            sTipText = sTipText & str1 & Chr(13)
            ' OptionsOnToolTip checks only that the counter is above zero and builds a single
            ' line. An empty prompt becomes 20 spaces before the tab.
            sTipText &= mComm.OptionsOnToolTip(TileON_Counter, "", TileOptions, TileOptionDescriptions)
            Me.ToolTip.SetToolTip(CType(sender, Control), sTipText)
        Else
            Me.ToolTip.SetToolTip(CType(sender, Control), "")
        End If
    End Sub
#End Region

    Private Sub HWPAD_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub

End Class
