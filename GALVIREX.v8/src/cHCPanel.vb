''' <summary>
''' Holds the settings of one panel or stack-on and keeps related settings in step when key values
''' change. Setting Type shows or hides the panel, picks its colour and clears the power, raceway
''' and acoustic settings listed for that type. Setting pHeight clears beltline power on a full or
''' open panel at PH_34. The base panel sits at cPanel(0) and holds the stack-on count and the top
''' cap. StackOn_Add fills cPanel(1) to cPanel(3), and Find_TotalHeight_StackOns sums their heights.
''' Total height is kept in mPanelInfo rather than on the instance, and both the constructor and
''' pHeightTotal write it.
''' </summary>
Public Class cHCPanel
    Inherits SelreBex.v8.cPanelInfo


    Public panelPriceLine As SelreBex.v8.cPriceLineInfoStructure.PriceLine
    Public ToptrimPriceLine As SelreBex.v8.cPriceLineInfoStructure.PriceLine

    Public Non_Beltline_Retrofit_Kit As String
    Public Beltline_Retrofit_Kit As String

    Public Data_Blank_Cover As String
    Public Receptacle_Blank_Cover As String
    Public BelowWs_Vertical_Power_Harness As String
    Public Beltline_Vertical_Power_Harness As String
    Public StandingHeight_Vertical_Power_Harness As String
    Public Power_Connetor As String
    Public Single_Gang As String = "VZAP-0000-G"
    Public Hardwire_Power_Kit As String
    ''' <summary>
    ''' Both defaults are read from mPanelInfo when the object is created, so a later change there
    ''' does not reach an existing panel.
    ''' </summary>
    Public InsertThickness As String = mPanelInfo.insertThickness4
    Public PanelTrim As String = mPanelInfo.AluminumPanelTrim

#Region "VARIABLE DECLARATION"

    Private Panel_Color As System.Drawing.Color
    Private Panel_ColorACAD As String
    Private Panel_Index As Short
    Private Panel_IsStackOn As Boolean
    Private Panel_Height As PanelHeights
    Private Panel_PartNumber As String
    Private Panel_Type As PanelTypes
    Private Panel_RacewayPower As String
    Private Panel_BaseRacewayPowerType As BaseRacewayPowerType
    Private Panel_BeltlinePowerType As BeltlinePowerType
    Private Panel_BeltlinePower As String
    ''' <summary>
    ''' Raceway covers start as "N". The Type setter sets both to "O" for open panels and back to
    ''' "N" for glass-without-raceway and sliding-door panels.
    ''' </summary>
    Private Panel_RacewayCover_Out As String = "N"
    Private Panel_RacewayCover_In As String = "N"
    Private Panel_AcousticalLevel As String
    Private Panel_BeltlineHeight As Boolean
    Private Panel_StandingHeight As Boolean
    Private Panel_BelowWorksurface As Boolean
    Private Panel_WorkHeightPower As Boolean
    Private Panel_SlidingDoorInsert As SlidingDoorInsert
    Private Panel_SlidingDoorLock As SlidingDoorLock
    Private Panel_SlidingDoorHandRight As Boolean

    Private Panle_TopCapPartnumber As String
    Private Panel_TopTrim_Option As Boolean
    Private Panel_BelowWorksurfaceCutout As String

    ''' <summary>
    ''' Starts as N. The Type setter changes it to S for frameless glass and glass topper panels,
    ''' and switching to any other type leaves it as it was.
    ''' </summary>
    Private GlassTopperMountingOption As GlassTopperMountingOptions = GlassTopperMountingOptions.N

    ''' <summary>
    ''' Starts every panel as a full PH_34 panel with the default colour, colour code "008", no part
    ''' number and no work-height power.
    ''' </summary>
    Public Sub New()

        Panel_Color = mDeclare.cColor.panelColordefault
        Panel_ColorACAD = "008"
        Panel_Type = PanelTypes.PT_Full
        Panel_Height = PanelHeights.PH_34
        Panel_PartNumber = ""
        ' Writes the total in mPanelInfo, which pHeightTotal reads, so creating a panel overwrites
        ' any total stored there before.
        mPanelInfo.TotalHeight = PanelHeights.PH_34
        mPanelInfo.TotalHeightSTR = "34"
        Panel_WorkHeightPower = False
    End Sub


#End Region

#Region "Properties"
    <System.ComponentModel.Browsable(False)>
    Public Property pGlassMountingOption() As GlassTopperMountingOptions
        Get
            Return GlassTopperMountingOption
        End Get
        Set(value As GlassTopperMountingOptions)
            GlassTopperMountingOption = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public ReadOnly Property pBelowWorksurfaceCutout() As String
        Get
            ' Derived on every read: True gives "O" and False gives "N". There is no setter, so
            ' change pBelowWorksurface instead.
            If pBelowWorksurface Then
                pBelowWorksurfaceCutout = "O"
            Else
                pBelowWorksurfaceCutout = "N"
            End If

        End Get
    End Property
    ''' <summary>
    ''' Values are not in declaration order: Circuit_4_2_2 is 2 and Circuit_3 is 3. Code that stores
    ''' or compares the integers must use these numbers, not the positions.
    ''' </summary>
    Enum BeltlinePowerType
        none = 0
        Hardwire = 1
        Circuit_3 = 3
        Circuit_4_2_2 = 2
        Circuit_4_3_1 = 4
    End Enum
    ''' <summary>
    ''' Plain storage. The pHeight and Type setters reset it to none in the cases they handle.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property pBeltlinePowerType() As BeltlinePowerType
        Get

            Return Panel_BeltlinePowerType

        End Get
        Set(value As BeltlinePowerType)

            Panel_BeltlinePowerType = value

        End Set
    End Property
    ''' <summary>
    ''' Same members and numbers as BeltlinePowerType, but a separate type used for the base
    ''' raceway.
    ''' </summary>
    Enum BaseRacewayPowerType
        none = 0
        Hardwire = 1
        Circuit_3 = 3
        Circuit_4_2_2 = 2
        Circuit_4_3_1 = 4
    End Enum
    <System.ComponentModel.Browsable(False)>
    Public Property pRacewayPowerType() As BaseRacewayPowerType
        Get

            Return Panel_BaseRacewayPowerType

        End Get
        Set(value As BaseRacewayPowerType)

            Panel_BaseRacewayPowerType = value

        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property TopTrimOptionComplete() As Boolean
        Get
            Return Panel_TopTrim_Option
        End Get
        Set(ByVal value As Boolean)
            Panel_TopTrim_Option = value
        End Set
    End Property

    ''' <summary>
    ''' StackOn_Add refreshes this on cPanel(0) from TopCap through
    ''' mPanelInfo.PanelTopCapPartnumber.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property pTopcapPN() As String

        Get

            Return Panle_TopCapPartnumber

        End Get
        Set(ByVal value As String)

            Panle_TopCapPartnumber = value

        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pSlidingDoorHandRight() As Boolean
        Get
            Return Panel_SlidingDoorHandRight
        End Get
        Set(value As Boolean)
            Panel_SlidingDoorHandRight = value
        End Set
    End Property


    Enum SlidingDoorLock
        N = 0
        L = 1
    End Enum
    <System.ComponentModel.Browsable(False)>
    Public Property pSlidingDoorLocking() As SlidingDoorLock
        Get
            Return Panel_SlidingDoorLock
        End Get
        Set(value As SlidingDoorLock)
            Panel_SlidingDoorLock = value
        End Set
    End Property


    ''' <summary>
    ''' Members are declared out of numeric order. N is 0, so a new panel's sliding door insert,
    ''' like its lock, starts as N.
    ''' </summary>
    Enum SlidingDoorInsert
        G = 1
        X = 2
        N = 0
    End Enum
    <System.ComponentModel.Browsable(False)>
    Public Property pSlidingDoorInsert() As SlidingDoorInsert
        Get
            Return Panel_SlidingDoorInsert
        End Get
        Set(value As SlidingDoorInsert)
            Panel_SlidingDoorInsert = value
        End Set
    End Property
    ''' <summary>
    ''' Member values are not the numbers in the names (PH_24 is 72, PH_34 is 73). Code that needs
    ''' the height as text or as a number goes through the mPanelInfo conversions, as pHeightSTR
    ''' does, instead of casting.
    ''' </summary>
    Enum PanelHeights
        PH_0 = 0
        PH_2 = 6
        PH_8 = 24
        PH_12 = 36
        PH_16 = 48
        PH_24 = 72
        PH_34 = 73
        PH_42 = 96
        PH_50 = 120
        PH_58 = 144
        PH_66 = 168
        PH_74 = 192
        PH_82 = 216
    End Enum

    ''' <summary>
    ''' Unlike PanelHeights, each value equals the number in its name.
    ''' </summary>
    Enum PanelWidths
        PW_0 = 0
        PW_18 = 18
        PW_24 = 24
        PW_30 = 30
        PW_36 = 36
        PW_42 = 42
        PW_48 = 48
        PW_60 = 60
        PW_72 = 72
    End Enum


    ''' <summary>
    ''' pHeight, pHeightSTR and Type carry no Browsable(False) attribute, so they are the properties
    ''' of this class that a property grid lists.
    ''' </summary>
    Public Property pHeight() As PanelHeights
        Get
            Return Panel_Height
        End Get
        Set(ByVal value As PanelHeights)
            Panel_Height = value
            ' Checked after the value is stored, using the current Type. Example: a full panel set
            ' to PH_34 gets beltline power type none and beltline power "N". Other heights leave
            ' both as they were.
            If (Type = PanelTypes.PT_Open Or Type = PanelTypes.PT_Full) And Panel_Height = PanelHeights.PH_34 Then
                pBeltlinePowerType = BeltlinePowerType.none
                pBeltlinePower = "N"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Find_TotalHeight_StackOnsSTR adds these texts together as numbers, one per stack-on.
    ''' </summary>
    Public ReadOnly Property pHeightSTR() As String
        Get
            Return mPanelInfo.ConvertPanelHeight_PH_STR(Panel_Height)
        End Get
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pHeightTotal() As PanelHeights
        Get
            Return mPanelInfo.TotalHeight
        End Get
        Set(ByVal value As PanelHeights)
            ' Both the enum and its text live in mPanelInfo. The text is refreshed together with
            ' the value so the two stay matched.
            mPanelInfo.TotalHeightSTR = mPanelInfo.ConvertPanelHeight_PH_STR(value)
            mPanelInfo.TotalHeight = value
        End Set
    End Property


    <System.ComponentModel.Browsable(False)>
    Public Property pHeightTotalSTR() As String
        Get
            Return mPanelInfo.TotalHeightSTR
        End Get
        Set(value As String)
            ' An assignment only shows a warning box and leaves the stored text unchanged. The
            ' text changes only through pHeightTotal or the constructor.
            MsgBox("The property 'pHeightTotalSTR' is Read-Only." & vbCr &
                    "Use the 'pHeightTotal' property instead.",
                     MsgBoxStyle.Exclamation,
                     "  Can't Modify Property")
        End Set
    End Property

    Public Enum PanelTypes
        PT_None = 0
        PT_Full = 1
        PT_Glass = 2
        PT_Stack = 3
        PT_GlassStack = 4
        PT_Glass_NoRaceway = 5
        PT_SlidingDoor = 6
        PT_Open = 7
        PT_FramelessGlass = 8
        PT_GlassTopper = 9
    End Enum

    Public Property Type() As PanelTypes
        Get
            Return Panel_Type
        End Get
        Set(ByVal value As PanelTypes)
            Panel_Type = value
            ' PT_None hides the panel through the base class, and every other type makes it
            ' visible again.
            If Panel_Type = PanelTypes.PT_None Then
                MyBase.Visible = False
            Else
                MyBase.Visible = True
            End If
            ' Types with no case here, such as PT_Stack and PT_GlassStack, change only visibility.
            ' StackOn_Add sets the colours for those.
            Select Case Panel_Type
                Case PanelTypes.PT_Full
                    MyBase.PanelColor = mDeclare.cColor.panelColordefault
                    Panel_ColorACAD = "008"

                ' An open panel drops raceway power and sets both raceway covers to "O". Beltline
                ' power is left as it was.
                Case PanelTypes.PT_Open
                    MyBase.PanelColor = mDeclare.cColor.panelColordefault
                    Panel_ColorACAD = "008"
                    pRacewayPower = "N"
                    pRacewayCover_Inside = "O"
                    pRacewayCover_Outside = "O"
                    pRacewayPowerType = BaseRacewayPowerType.none

                ' Glass with a raceway keeps its raceway settings. It clears the beltline power
                ' text and the acoustical level, but not the beltline power type.
                Case PanelTypes.PT_Glass
                    MyBase.PanelColor = mDeclare.cColor.tileColorGlazed
                    Panel_ColorACAD = "131"
                    pBeltlinePower = "N"
                    pAcousticalLevel = "N"

                ' These two types clear every power, raceway-cover and acoustical setting and
                ' switch to the glazed colour with code "131".
                Case PanelTypes.PT_Glass_NoRaceway, PanelTypes.PT_SlidingDoor
                    MyBase.PanelColor = mDeclare.cColor.tileColorGlazed
                    Panel_ColorACAD = "131"
                    pBeltlinePower = "N"
                    pAcousticalLevel = "N"
                    pRacewayCover_Inside = "N"
                    pRacewayCover_Outside = "N"
                    pRacewayPower = "N"
                    pRacewayPowerType = BaseRacewayPowerType.none
                    pBeltlinePowerType = BeltlinePowerType.none

                ' Only the mounting option changes here. Colour and power keep their previous
                ' values, and StackOn_Add sets the glazed colour for stack-ons of these types.
                Case PanelTypes.PT_FramelessGlass
                    GlassTopperMountingOption = GlassTopperMountingOptions.S
                Case PanelTypes.PT_GlassTopper
                    GlassTopperMountingOption = GlassTopperMountingOptions.S
            End Select
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pRacewayPower() As String
        Get
            Return Panel_RacewayPower
        End Get
        Set(ByVal value As String)
            Panel_RacewayPower = value
        End Set
    End Property


    <System.ComponentModel.Browsable(False)>
    Public Property pRacewayCover_Outside() As String
        Get
            Return Panel_RacewayCover_Out
        End Get
        Set(ByVal value As String)
            Panel_RacewayCover_Out = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pRacewayCover_Inside() As String
        Get
            Return Panel_RacewayCover_In
        End Get
        Set(ByVal value As String)
            Panel_RacewayCover_In = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pBeltlinePower() As String
        Get
            Return Panel_BeltlinePower
        End Get
        Set(ByVal value As String)
            Panel_BeltlinePower = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pBeltlineHeight() As Boolean
        Get
            Return Panel_BeltlineHeight
        End Get
        Set(ByVal value As Boolean)
            Panel_BeltlineHeight = value
        End Set
    End Property


    <System.ComponentModel.Browsable(False)>
    Public Property pStandingHeight() As Boolean
        Get
            Return Panel_StandingHeight
        End Get
        Set(ByVal value As Boolean)
            Panel_StandingHeight = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pBelowWorksurface() As Boolean
        Get
            Return Panel_BelowWorksurface
        End Get
        Set(ByVal value As Boolean)
            Panel_BelowWorksurface = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)>
    Public Property pAcousticalLevel() As String
        Get
            Return Panel_AcousticalLevel
        End Get
        Set(ByVal value As String)
            Panel_AcousticalLevel = value
        End Set
    End Property
#End Region

#Region "Stack Ons"
    Enum GlassTopperMountingOptions
        S = 1
        V = 2
        D = 3
        N = 0
    End Enum
    ''' <summary>
    ''' Works on the shared array, not on this instance. cPanel(0) holds the count and the top cap,
    ''' and the new stack-on takes the next slot from cPanel(1) to cPanel(3).
    ''' </summary>
    Sub StackOn_Add(ByVal StackOnHeight As PanelHeights, ByVal PanelType As PanelTypes)

        ' A fourth stack-on is refused silently, and the caller gets no signal that nothing was
        ' added.
        If cPanel(0).StackOnCount = 3 Then
            Return
        End If
        Dim newHeight = StackOnHeight
        ' The count is raised before it is used as an index. With no stack-ons yet, the first one
        ' lands in cPanel(1) and the count becomes 1.
        cPanel(0).StackOnCount = cPanel(0).StackOnCount + 1
        Dim i = cPanel(0).StackOnCount
        ' Type is set before pHeight so the pHeight setter's full/open PH_34 check sees the new
        ' type.
        cPanel(i).Type = PanelType
        cPanel(i).pHeight = newHeight


        ' A glass stack switches a steel top cap HS to HG, and a plain stack switches HG back
        ' to HS. Colour is set on cPanel(i), not on this instance.
        If PanelType = PanelTypes.PT_GlassStack Then
            ' Only HS is swapped, so other caps keep their code.
            If cPanel(0).TopCap <> "N" Then
                If cPanel(0).TopCap = "HS" Then
                    cPanel(0).TopCap = "HG"
                End If
            End If

            cPanel(i).PanelColor = mDeclare.cColor.tileColorGlazed
            cPanel(i).Panel_ColorACAD = "131"

        ElseIf PanelType = PanelTypes.PT_Stack Then
            If cPanel(0).TopCap <> "N" Then
                If cPanel(0).TopCap = "HG" Then
                    cPanel(0).TopCap = "HS"
                End If
            End If

            cPanel(i).PanelColor = mDeclare.cColor.panelColordefault
            cPanel(i).Panel_ColorACAD = "008"

        ElseIf PanelType = PanelTypes.PT_FramelessGlass Or PanelType = PanelTypes.PT_GlassTopper Then
            ' These types remove the top cap altogether, so the part number below is looked up for
            ' "N".
            cPanel(0).TopCap = "N"
            cPanel(i).PanelColor = mDeclare.cColor.tileColorGlazed
            cPanel(i).Panel_ColorACAD = "131"
        End If
        ' Runs for every stack-on type, including types that match no branch above, so the part
        ' number follows the current cap even when the cap did not change.
        cPanel(0).pTopcapPN = mPanelInfo.PanelTopCapPartnumber(cPanel(0).TopCap)
    End Sub
    ''' <summary>
    ''' Sums cPanel(1) to cPanel(count), using the count kept on cPanel(0). For example, heights
    ''' reading "8" and "16" give "24", which is then converted back to PanelHeights. CShort
    ''' throws if either text is not numeric.
    ''' </summary>
    Function Find_TotalHeight_StackOns() As PanelHeights

        Return (mPanelInfo.ConvertPanelHeight_STR_PH(cPanel(0).Find_TotalHeight_StackOnsSTR()))

    End Function
    ''' <summary>
    ''' Reads StackOnCount from the instance it is called on, so it gives the stack-on total only
    ''' when called on cPanel(0), as Find_TotalHeight_StackOns does. With a count of 0 the loop is
    ''' skipped and "0" is returned.
    ''' </summary>
    Public Function Find_TotalHeight_StackOnsSTR() As String

        Dim TotalStackOnHeight As Short
        Dim i As Integer
        Dim lastStackOn As Integer = MyBase.StackOnCount
        For i = 1 To lastStackOn Step 1
            TotalStackOnHeight = TotalStackOnHeight + CShort(cPanel(i).pHeightSTR)
        Next
        Return CStr(TotalStackOnHeight)
    End Function

#End Region

End Class
