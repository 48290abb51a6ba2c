' Shared panel settings and the lookups that turn panel enum values into display text or short
' codes, and turn a few back again. The string and color fields are Public variables, not
' constants, so the conversion functions return whatever those fields hold when they are called.
' The height functions are a matched pair that convert between PanelHeights and the plain number
' text. A value that is not listed falls back to "0" or PH_0. FindPartNumber_NRC and
' ConvertPanelTypeToStirng read the shared cPanel array, so they depend on its current contents
' rather than only on their arguments.
Option Strict Off
Option Explicit On


Module mPanelInfo

    ''' <summary>
    ''' One-character top cap codes that TopCapText compares against. They are Public fields, so
    ''' reassigning one changes which input TopCapText accepts.
    ''' </summary>
    Public StandardTopCap As String = "S"
    Public WoodTopCap As String = "W"
    Public GroovedTopCap As String = "G"
    Public NoneTopCap As String = "N"

    'Total height of Panel
    Public TotalHeight As cHWPanel.PanelHeights
    ''' <summary>
    ''' Text form of the total height, of the kind ConvertPanelHeight_PH_STR produces. Nothing in
    ''' this module keeps it in step with TotalHeight.
    ''' </summary>
    Public TotalHeightSTR As String

    'power
    Public strCircuit3 As String = "3-Circuit"
    ''' <summary>
    ''' The texts from strCircuit3 down to strOpenBase are what ConverBaseRacewayPower_Str returns,
    ''' one per power type, spacing included.
    ''' </summary>
    Public strCircuit3NYC As String = "3-Circuit NYC"
    Public strCircuit3NYAP As String = "3-Circuit NYAP"
    Public strCircuit3NRC As String = "3-Circuit Power Base Raceway w/o base raceway cover"
    Public strCircuit4_2plus2 As String = "4-Circuit 2 + 2"
    Public strCircuit4_2plus2NYC As String = "4-Circuit 2 + 2 NYC"
    Public strCircuit4_2plus2NYAP As String = "4-Circuit 2 + 2  NYAP"
    Public strCircuit4_2plus2NRC As String = "4-Circuit(2+2) Power Base Raceway w/o base raceway cover"
    Public strCircuit4_3plus1 As String = "4-Circuit 3 + 1"
    Public strCircuit4_3plus1NYC As String = "4-Circuit 3 + 1 NYC"
    Public strCircuit4_3plus1NYAP As String = "4-Circuit 3 + 1  NYAP"
    Public strCircuit4_3plus1NRC As String = "4-Circuit(3+1) Power Base Raceway w/o base raceway cover"
    Public strNoPower As String = "Non-Powered Base Raceway"
    Public strNoPowerNYPA As String = "Non-Powered Base Raceway NYPA"
    Public strHardwire As String = "Hardwire"
    Public strOpenBase As String = "Open Base"

    'NoRaceWayCover
    Public strCover As String = "Cover to be ordered separately"
    ''' <summary>
    ''' These texts, with strCover above them, are what ConvertNoRacewayCover_NRC_Str returns, one
    ''' per NoRaceWayCover option. strCover also serves as its fallback for unlisted values.
    ''' </summary>
    Public strNoPowerAccess As String = "Without power/communication access"
    Public strPowerIn As String = "Power access - one side (inside)"
    Public strPowerOut As String = "Power access - one side (outside)"
    Public strPowerTwo As String = "Power access - two sides"
    Public strGangIn As String = "Power and single gang communications access - one side (inside)"
    Public strGangOut As String = "Power and single gang communications access - one side (outside)"
    Public strGangTwo As String = "Power and single gang communications - two sides"
    Public strInfoIn As String = "Power and info communications access - one side (inside)"
    Public strInfoOut As String = "power and info communications access - one side (outside)"
    Public strInfoTwo As String = "Power and info communications access - two sides"

    Public bool_ShowKitPartNumbers As Boolean

    'Panel Color
    Public panelColorEmpty As Color = ColorTranslator.FromOle(&HB0ACB0)
    Public panelColorFabric As Color = ColorTranslator.FromOle(&HD09868)
    Public panelColorGlazed As Color = ColorTranslator.FromOle(&HC0FF80)
    Public panelColorGlazedFrosted As Color = ColorTranslator.FromOle(&HE0FF80)
    Public panelColorGlazedBronzed As Color = ColorTranslator.FromOle(&HCCD0)
    Public panelColorPainted As Color = ColorTranslator.FromOle(&H808080)
    Public panelColorPaperMngt As Color = ColorTranslator.FromOle(&H802000)
    Public panelColorOpen As Color = ColorTranslator.FromOle(&HD8D8D8)
    Public panelColorMarkerboard As Color = ColorTranslator.FromOle(&HFFFFFF)
    Public panelColorWood As Color = ColorTranslator.FromOle(&H7498)
    Public panelColorSpecial As Color = ColorTranslator.FromOle(&HFFFF)
    Public panelColorTranslucent As Color = ColorTranslator.FromOle(&HFFFF80)

    ''' <summary>
    ''' Maps a one-character top cap code to its label. NoneTopCap and any unrecognised code,
    ''' including an empty string, both give "None", so the result cannot tell them apart.
    ''' </summary>
    Public Function TopCapText(ByVal TC As String) As String


        Select Case TC

            Case StandardTopCap
                Return "Standard"

            Case WoodTopCap
                Return "Wood"

            Case GroovedTopCap
                Return "Painted Grooved"

            Case NoneTopCap
                Return "None"

            Case Else
                Return "None"


        End Select
    End Function
    ''' <summary>
    ''' Maps each power type to a short code used in part numbers, for example PW_4Circuit22 gives
    ''' "2" and PW_3CircuitNYC gives "Y". PW_OpenBase gives the empty string, so it adds nothing to
    ''' a concatenated part number.
    ''' </summary>
    Public Function PowerTypeText(ByVal PT As cHWPanel.PowerTypes) As String

        Dim strPW As String

        Select Case PT
            Case cHWPanel.PowerTypes.PW_None
                strPW = "N"
            Case cHWPanel.PowerTypes.PW_NonePoweredNYPA
                strPW = "M"
            Case cHWPanel.PowerTypes.PW_OpenBase
                strPW = ""
            Case cHWPanel.PowerTypes.PW_3Circuit
                strPW = "P"
            Case cHWPanel.PowerTypes.PW_3CirCuitNRC
                strPW = "E"
            Case cHWPanel.PowerTypes.PW_3CircuitNYC
                strPW = "Y"
            Case cHWPanel.PowerTypes.PW_3CircuitNYPA
                strPW = "R"
            Case cHWPanel.PowerTypes.PW_4Circuit22
                strPW = "2"
            Case cHWPanel.PowerTypes.PW_4Circuit22NYC
                strPW = "W"
            Case cHWPanel.PowerTypes.PW_4Circuit22NYPA
                strPW = "T"
            Case cHWPanel.PowerTypes.PW_4Circuit22NRC
                strPW = "H"
            Case cHWPanel.PowerTypes.PW_4Circuit31
                strPW = "4"
            Case cHWPanel.PowerTypes.PW_4Circuit31NYC
                strPW = "V"
            Case cHWPanel.PowerTypes.PW_4Circuit31NYPA
                strPW = "S"
            Case cHWPanel.PowerTypes.PW_4Circuit31NRC
                strPW = "D"
            Case cHWPanel.PowerTypes.PW_Hardwire
                strPW = "C"

        End Select

        Return strPW


    End Function
    ''' <summary>
    ''' Converts a stored integer to a PanelTypes value, and is the only check on it. Enum.IsDefined
    ''' rejects any number that is not a member of the enum, for example -1, which shows "-1 is not
    ''' defined." and returns PT_None instead of casting.
    ''' </summary>
    Public Function ConvertPanelType_STR_PT(ByVal PanelType As Integer) As cHWPanel.PanelTypes


        If Not ([Enum].IsDefined(GetType(cHWPanel.PanelTypes), PanelType)) Then
            MsgBox(CStr(PanelType) & " is not defined.")
            Return cHWPanel.PanelTypes.PT_None
        End If

        Return CType(PanelType, cHWPanel.PanelTypes)

    End Function
    ''' <summary>
    ''' Gives the label for a panel type. Several labels differ from the enum names. PT_None and any
    ''' unlisted value return an empty string.
    ''' </summary>
    Public Function ConvertPanelType_PT_STR(ByVal PT As cHWPanel.PanelTypes) As String


        Select Case PT
            Case cHWPanel.PanelTypes.PT_Monolithic
                Return "Monolithic Panel"
            Case cHWPanel.PanelTypes.PT_GlassPanel
                Return "Glass Panel"
            Case cHWPanel.PanelTypes.PT_Canopy
                Return "Canopy"
            Case cHWPanel.PanelTypes.PT_Door
                Return "Door"
            Case cHWPanel.PanelTypes.PT_StackOn
                Return "Crossbar Kit" 'Stack on
            Case cHWPanel.PanelTypes.PT_Super
                Return "Super Panel"  'panel on top of panel not a frame
            Case cHWPanel.PanelTypes.PT_Topper
                Return "Attaced Screen" 'Topper
            Case Else
                Return ""
        End Select

    End Function
    ''' <summary>
    ''' Turns a height enum into its number as text, for example PH_58 gives "58". An unlisted value
    ''' also returns "0", the same as PH_0.
    ''' </summary>
    Public Function ConvertPanelHeight_PH_STR(ByVal PanelHeight As cHWPanel.PanelHeights) As String

        Select Case PanelHeight
            Case cHWPanel.PanelHeights.PH_0
                Return "0"
            Case cHWPanel.PanelHeights.PH_6
                Return "6"
            Case cHWPanel.PanelHeights.PH_10
                Return "10"
            Case cHWPanel.PanelHeights.PH_16
                Return "16"
            Case cHWPanel.PanelHeights.PH_24
                Return "24"
            Case cHWPanel.PanelHeights.PH_32
                Return "32"
            Case cHWPanel.PanelHeights.PH_42
                Return "42"
            Case cHWPanel.PanelHeights.PH_48
                Return "48"
            Case cHWPanel.PanelHeights.PH_53
                Return "53"
            Case cHWPanel.PanelHeights.PH_58
                Return "58"
            Case cHWPanel.PanelHeights.PH_64
                Return "64"
            Case cHWPanel.PanelHeights.PH_74
                Return "74"
            Case cHWPanel.PanelHeights.PH_69
                Return "69"
            Case cHWPanel.PanelHeights.PH_80
                Return "80"
            Case cHWPanel.PanelHeights.PH_96
                Return "96"
            Case cHWPanel.PanelHeights.PH_112
                Return "112"
            Case cHWPanel.PanelHeights.PH_115
                Return "115"
            Case cHWPanel.PanelHeights.PH_128
                Return "128"


        End Select


        Return "0"

    End Function
    ''' <summary>
    ''' Inverse of ConvertPanelHeight_PH_STR, and it needs an exact string match. Text such as " 58"
    ''' or "58.0" matches no case and returns PH_0, as does "0" itself.
    ''' </summary>
    Public Function ConvertPanelHeight_STR_PH(ByVal PanelHeight As String) As cHWPanel.PanelHeights

        Select Case PanelHeight
            Case "0"
                Return cHWPanel.PanelHeights.PH_0
            Case "6"
                Return cHWPanel.PanelHeights.PH_6
            Case "10"
                Return cHWPanel.PanelHeights.PH_10
            Case "16"
                Return cHWPanel.PanelHeights.PH_16
            Case "24"
                Return cHWPanel.PanelHeights.PH_24
            Case "32"
                Return cHWPanel.PanelHeights.PH_32
            Case "42"
                Return cHWPanel.PanelHeights.PH_42
            Case "48"
                Return cHWPanel.PanelHeights.PH_48
            Case "53"
                Return cHWPanel.PanelHeights.PH_53
            Case "58"
                Return cHWPanel.PanelHeights.PH_58
            Case "64"
                Return cHWPanel.PanelHeights.PH_64
            Case "74"
                Return cHWPanel.PanelHeights.PH_74
            Case "69"
                Return cHWPanel.PanelHeights.PH_69
            Case "80"
                Return cHWPanel.PanelHeights.PH_80
            Case "96"
                Return cHWPanel.PanelHeights.PH_96
            Case "112"
                Return cHWPanel.PanelHeights.PH_112
            Case "115"
                Return cHWPanel.PanelHeights.PH_115
            Case "128"
                Return cHWPanel.PanelHeights.PH_128


        End Select


        Return cHWPanel.PanelHeights.PH_0

    End Function
    ''' <summary>
    ''' Looks up the type of cPanel(Index), so Index must be a valid index into cPanel.
    ''' PT_Monolithic gives "Monolithic Panel".
    ''' </summary>
    Public Function ConvertPanelTypeToStirng(ByVal Index As Integer) As String

        Select Case cPanel(Index).Type
            Case cHWPanel.PanelTypes.PT_Monolithic
                Return "Monolithic Panel"
            Case cHWPanel.PanelTypes.PT_GlassPanel
                'Unused Options
            Case cHWPanel.PanelTypes.PT_Canopy
                'Unused Options
            Case cHWPanel.PanelTypes.PT_Door
                'Unused Options
            Case cHWPanel.PanelTypes.PT_StackOn
                'Unused Options
            Case cHWPanel.PanelTypes.PT_Super
                'Unused Options
            Case cHWPanel.PanelTypes.PT_Topper
                'Unused Options
        End Select


    End Function
    ''' <summary>
    ''' Returns the current value of the matching power text field, for example PW_4Circuit31NYC
    ''' gives strCircuit4_3plus1NYC. A value not listed returns an empty string.
    ''' </summary>
    Public Function ConverBaseRacewayPower_Str(ByVal PW As cHWPanel.PowerTypes) As String


        Select Case PW
            Case cHWPanel.PowerTypes.PW_3Circuit
                Return strCircuit3
            Case cHWPanel.PowerTypes.PW_3CircuitNYC
                Return strCircuit3NYC
            Case cHWPanel.PowerTypes.PW_3CircuitNYPA
                Return strCircuit3NYAP
            Case cHWPanel.PowerTypes.PW_3CirCuitNRC
                Return strCircuit3NRC
            Case cHWPanel.PowerTypes.PW_4Circuit22
                Return strCircuit4_2plus2
            Case cHWPanel.PowerTypes.PW_4Circuit22NYC
                Return strCircuit4_2plus2NYC
            Case cHWPanel.PowerTypes.PW_4Circuit22NYPA
                Return strCircuit4_2plus2NYAP
            Case cHWPanel.PowerTypes.PW_4Circuit22NRC
                Return strCircuit4_2plus2NRC
            Case cHWPanel.PowerTypes.PW_4Circuit31
                Return strCircuit4_3plus1
            Case cHWPanel.PowerTypes.PW_4Circuit31NYC
                Return strCircuit4_3plus1NYC
            Case cHWPanel.PowerTypes.PW_4Circuit31NYPA
                Return strCircuit4_3plus1NYAP
            Case cHWPanel.PowerTypes.PW_4Circuit31NRC
                Return strCircuit4_3plus1NRC
            Case cHWPanel.PowerTypes.PW_None
                Return strNoPower
            Case cHWPanel.PowerTypes.PW_NonePoweredNYPA
                Return strNoPowerNYPA
            Case cHWPanel.PowerTypes.PW_Hardwire
                Return strHardwire
            Case cHWPanel.PowerTypes.PW_OpenBase
                Return strOpenBase

        End Select

        Return ""

    End Function
    ''' <summary>
    ''' Maps a cover option to its text field. NRC_OrdSep and any unlisted value both give strCover.
    ''' </summary>
    Public Function ConvertNoRacewayCover_NRC_Str(ByVal NRC As cHWPanel.NoRaceWayCover) As String


        Select Case NRC

            Case cHWPanel.NoRaceWayCover.NRC_OrdSep
                Return strCover
            Case cHWPanel.NoRaceWayCover.NRC_NonePower
                Return strNoPowerAccess
            Case cHWPanel.NoRaceWayCover.NRC_PowerIn
                Return strPowerIn
            Case cHWPanel.NoRaceWayCover.NRC_PowerOut
                Return strPowerOut
            Case cHWPanel.NoRaceWayCover.NRC_PowerTwo
                Return strPowerTwo
            Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangIn
                Return strGangIn
            Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangOut
                Return strGangOut
            Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangTwo
                Return strGangTwo
            Case cHWPanel.NoRaceWayCover.NRC_PowerInfoIn
                Return strInfoIn
            Case cHWPanel.NoRaceWayCover.NRC_PowerInfoOut
                Return strInfoOut
            Case cHWPanel.NoRaceWayCover.NRC_PowerInfoTwo
                Return strInfoTwo
            Case Else
                Return strCover
        End Select

    End Function
    ''' <summary>
    ''' Builds a cover kit number only when cPanel(0)'s base power type is one of the three NRC
    ''' types; otherwise it returns an empty string. For example, sWidth "48" with NRC_PowerTwo
    ''' gives "NRC-48-PNPN". Each inside and outside pair shares one suffix, so NRC_PowerIn and
    ''' NRC_PowerOut both give "-NNPN". NRC_OrdSep falls to Case Else and returns an empty string.
    ''' </summary>
    Public Function FindPartNumber_NRC(ByVal sWidth As String, ByVal NRC_Options As cHWPanel.NoRaceWayCover) As String

        ' returns NRC-W=W NNNN modified Kit****************
        If cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_3CirCuitNRC Or cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit22NRC Or cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit31NRC Then
            Select Case NRC_Options

                Case cHWPanel.NoRaceWayCover.NRC_NonePower
                    Return "NRC-" & sWidth & "-NNNN"
                Case cHWPanel.NoRaceWayCover.NRC_PowerIn
                    Return "NRC-" & sWidth & "-NNPN"
                Case cHWPanel.NoRaceWayCover.NRC_PowerOut
                    Return "NRC-" & sWidth & "-NNPN"
                Case cHWPanel.NoRaceWayCover.NRC_PowerTwo
                    Return "NRC-" & sWidth & "-PNPN"
                Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangIn
                    Return "NRC-" & sWidth & "-NNPC"
                Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangOut
                    Return "NRC-" & sWidth & "-NNPC"
                Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangTwo
                    Return "NRC-" & sWidth & "-PCPC"
                Case cHWPanel.NoRaceWayCover.NRC_PowerInfoIn
                    Return "NRC-" & sWidth & "-NNPF"
                Case cHWPanel.NoRaceWayCover.NRC_PowerInfoOut
                    Return "NRC-" & sWidth & "-NNPF"
                Case cHWPanel.NoRaceWayCover.NRC_PowerInfoTwo
                    Return "NRC-" & sWidth & "-PFPF"
                Case Else
                    Return ""
            End Select
        End If


        Return ""
    End Function

End Module
