''' <summary>
''' One panel's configuration. cPanel(0) is the base frame and cPanel(1) to cPanel(7) are its
''' stack-ons, toppers and canopy. Enum values are saved as numbers in .pty files, so they must not
''' change.
''' </summary>
Public Class cHWPanel
    Inherits SelreBex.v8.cPanelInfo

    ''' <summary>
    ''' What the catalog reader returned for the NRC cover (mReadCatalog fills it).
    ''' </summary>
    Public Structure NRCOptionType
        Public PD, PL, WT, PZ, IM, CG, VO As String
        Public ONs(,), ODs(,), OGs(,), OLs(,) As String
    End Structure

#Region "Enums"
    Public Enum PanelTypes
        PT_None = 0
        PT_Super = 1
        PT_Monolithic = 2
        PT_GlassPanel = 3
        PT_Door = 4
        PT_StackOn = 5
        PT_Topper = 6
        PT_Canopy = 7
    End Enum

    ''' <summary>
    ''' The value is the pixel height of the frame drawing: 2 pixels an inch, as the tiles.
    ''' </summary>
    Public Enum PanelHeights
        PH_0 = 0
        PH_6 = 12
        PH_10 = 20
        PH_16 = 32
        PH_24 = 48
        PH_32 = 64
        PH_42 = 84
        PH_48 = 96
        PH_53 = 106
        PH_58 = 116
        PH_64 = 128
        PH_69 = 138
        PH_74 = 148
        PH_80 = 160
        PH_96 = 192
        PH_112 = 224
        PH_115 = 230
        PH_128 = 256
    End Enum

    ''' <summary>
    ''' Numbered as the raceway list in SymbolName3D_Raceway (frmBuilder.SavingAndSymbolCodes.vb).
    ''' </summary>
    Public Enum PowerTypes
        PW_None = 0
        PW_3Circuit = 1
        PW_4Circuit22 = 4
        PW_4Circuit31 = 5
        PW_Hardwire = 6
        PW_3CircuitNYC = 7
        PW_3CircuitNYPA = 8
        PW_4Circuit22NYC = 9
        PW_4Circuit22NYPA = 10
        PW_4Circuit31NYC = 11
        PW_4Circuit31NYPA = 12
        PW_3CirCuitNRC = 20
        PW_4Circuit22NRC = 23
        PW_4Circuit31NRC = 24
        PW_NonePoweredNYPA = 25
        PW_OpenBase = 26
    End Enum

    ''' <summary>
    ''' The NRC_ members run from NRC_OrdSep to NRC_PowerInfoTwo without a gap.
    ''' </summary>
    Public Enum NoRaceWayCover
        None = 0
        NRC_OrdSep = 1
        NRC_NonePower = 2
        NRC_PowerIn = 3
        NRC_PowerOut = 4
        NRC_PowerTwo = 5
        NRC_PowerSingleGangIn = 6
        NRC_PowerSingleGangOut = 7
        NRC_PowerSingleGangTwo = 8
        NRC_PowerInfoIn = 9
        NRC_PowerInfoOut = 10
        NRC_PowerInfoTwo = 11
    End Enum

    ''' <summary>
    ''' The door enums' names are the letters of the door part number (ToString).
    ''' </summary>
    Public Enum DoorPanelSwing
        L = 0
        R = 1
    End Enum
    Public Enum DoorPanelHandle
        A = 0
        K = 1
    End Enum
    Public Enum DoorPanelSurface
        L = 0
        W = 1
    End Enum
    Public Enum AttachTopperType
        AT_Fabric = 0
        AT_Translucent = 1
    End Enum
    Public Enum CanopyLocation
        Inside = 0
        Outside = 1
    End Enum
    Public Enum FTCTypes
        FT_Canceled = 0
        FT_Fbrc_Fbrc = 1
        FT_Fbrc_Wood = 2
        FT_Open_Open = 3
        FT_Wood_Fbrc = 4
        FT_Wood_Wood = 5
    End Enum
#End Region

#Region "Members"
    Public Index As Integer
    Public OutsidePanel_Color As Color
    Public InsidePanel_Color As Color
    Public PanelACADColor As String
    Public FrameOptionDescriptions As String
    Public TopTrimOptiondescriptions As String
    Public TopTrimOptionComplete As Boolean
    Public Base_PowerType As PowerTypes
    Public Base_RacewayCover As NoRaceWayCover
    Public NRCPartnumber As String = ""
    Public NRCON_Counter As Integer
    Public NRCGtable_Counter As Integer
    Public NRCON_Level As Integer()
    Public NRCOptions As String
    Public NRCOptiondescriptions As String
    Public NRCOptionComplete As Boolean
    Public NRCOption As NRCOptionType
    Public DoorSwing As DoorPanelSwing
    Public DoorHandle As DoorPanelHandle
    Public DoorSurface As DoorPanelSurface
    Public Topper As AttachTopperType
    Public CanopySide As CanopyLocation
    Public FTCType As FTCTypes
    Public StructuralCrossBar_PN As Boolean

    Private Panel_Type As PanelTypes
    Private Panel_Height As PanelHeights

    Public Sub New()
        PanelColor = mDeclare.cColor.panelColordefault
        OutsidePanel_Color = PanelColor
        InsidePanel_Color = PanelColor
        PanelACADColor = "008"
        PartNumber = ""
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Only PT_None hides the panel.
    ''' </summary>
    Public Property Type() As PanelTypes
        Get
            Return Panel_Type
        End Get
        Set(ByVal value As PanelTypes)
            Panel_Type = value
            Visible = (value <> PanelTypes.PT_None)
        End Set
    End Property

    Public Property pHeight() As PanelHeights
        Get
            Return Panel_Height
        End Get
        Set(ByVal value As PanelHeights)
            Panel_Height = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric text ("32"); callers convert it with CInt.
    ''' </summary>
    Public ReadOnly Property pHeightSTR() As String
        Get
            Return mPanelInfo.ConvertPanelHeight_PH_STR(Panel_Height)
        End Get
    End Property

    ''' <summary>
    ''' Kept in mPanelInfo, not in this panel; text and value are written together.
    ''' </summary>
    Public Property pHeightTotal() As PanelHeights
        Get
            Return mPanelInfo.TotalHeight
        End Get
        Set(ByVal value As PanelHeights)
            mPanelInfo.TotalHeightSTR = mPanelInfo.ConvertPanelHeight_PH_STR(value)
            mPanelInfo.TotalHeight = value
        End Set
    End Property

    ''' <summary>
    ''' True when a stack-on level holds an attached topper (or canopy).
    ''' </summary>
    Public ReadOnly Property AttachTopper() As Boolean
        Get
            Return HasStackOn(PanelTypes.PT_Topper)
        End Get
    End Property
    Public ReadOnly Property AttachCanopy() As Boolean
        Get
            Return HasStackOn(PanelTypes.PT_Canopy)
        End Get
    End Property

    Private Function HasStackOn(ByVal t As PanelTypes) As Boolean
        For i As Integer = 1 To 7
            If cPanel(i) IsNot Nothing AndAlso cPanel(i).Type = t Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Sum of the stack-on heights cPanel(1) to cPanel(StackOnCount); call it on cPanel(0), which
    ''' holds the count. No stack-on gives "0".
    ''' </summary>
    Public Function Find_TotalHeight_StackOnsSTR() As String
        Dim total As Integer
        For i As Integer = 1 To StackOnCount
            total += CInt(cPanel(i).pHeightSTR)
        Next
        Return CStr(total)
    End Function
#End Region

End Class
