' Builds the names, insertion points, text positions and attribute values used when a panel
' assembly is written out as symbols, and writes 2D component records to file number 1. Each name
' is assembled from the panel list cPanel. Entry 0 is the base panel, and its height string, type,
' top cap and raceway or power settings go into most names. Higher entries supply the heights of
' stacked panels. FindAttribute maps an attribute index from 1 to 11 to a tag, prompt, value and
' alignment, and TextPlacementLocation uses the same indices to place that attribute's text on the
' tile.
Option Explicit On
Imports System
Imports Microsoft.Win32
Imports System.Math
Imports System.IO
Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Find Symbol Name and Insertion Point"
    Private Sub WriteSymbol_2D(MyComp As Integer, iSym As Integer, iWidth As Integer, SymType As String, SymName As String, LColor As String)
        'Draw 2D SIF symbols
        PrintLine(1, "")
        ' The section header joins the two indices, so iSym 3 with MyComp 1 gives "[Comp_3_1]".
        PrintLine(1, "[Comp_" & iSym & "_" & MyComp & "]")
        ' SymType is appended to the fixed "2D" prefix, so "Full" becomes "CT=2DFull".
        PrintLine(1, "CT=2D" + SymType)
        PrintLine(1, "LC=" & LColor)
        PrintLine(1, "SN=" & SymName)
        ' The values on this line and the next two are the same for every 2D component, whatever
        ' the symbol.
        PrintLine(1, "IP=0,0,0")
        PrintLine(1, "RT=0")
        PrintLine(1, "EX=1")
    End Sub
    Private Function TileInsertionPoint_3D(iWidth As Integer, iDepth As Double, tHeight As String) As String
        ' Integer division with / gives a Double here. Width 30, depth 2.5 and height "0" give
        ' "15,1.25,0", which is the centre of the tile's footprint at the given height.
        TileInsertionPoint_3D = iWidth / 2 & "," & iDepth / 2 & "," & tHeight
    End Function
    Private Function Symbol2DName(PWidth As Integer, SymType As String) As String
        'For 2D symbols
        With cPanel(0)
            ' Every name starts with "-HC1", then the width, then a suffix for the symbol type.
            ' For example, width 36 with "Full" gives "-HC136F_".
            Select Case SymType
                Case "Full"
                    Symbol2DName = "-" & "HC1" & PWidth & "F_"
                Case "Glass"
                    Symbol2DName = "-" & "HC1" & PWidth & "FG"
                Case "Open"
                    Symbol2DName = "-" & "HC1" & PWidth & "FO"
                Case "Sliding"
                    ' A sliding name is only produced when the base panel really is a sliding
                    ' door. Otherwise nothing is assigned, and the function returns Nothing.
                    If .Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
                        If .pSlidingDoorHandRight Then
                            Symbol2DName = "-" & "HC1" & PWidth & "DR"
                        Else
                            Symbol2DName = "-" & "HC1" & PWidth & "DL"
                        End If
                    End If
                Case "TopTrim"
                    ' The suffixes on this line and the next few append the base panel's current
                    ' setting. Top cap "A" at width 36 gives "-HC136TA".
                    Symbol2DName = "-" & "HC1" & PWidth & "T" & .TopCap
                Case "RacewayPower"
                    Symbol2DName = "-" & "HC1" & PWidth & "P" & .pRacewayPower
                Case "BeltlinePower"
                    Symbol2DName = "-" & "HC1" & PWidth & "B" & .pBeltlinePower
                Case "RacewayCover1"
                    Symbol2DName = "-" & "HC1" & PWidth & "R1" & .pRacewayCover_Inside
                Case "RacewayCover2"
                    Symbol2DName = "-" & "HC1" & PWidth & "R2" & .pRacewayCover_Outside
                Case "TechnologyI"
                    Symbol2DName = "-" & "HC1" & PWidth & "PI"
                Case "TechnologyO"
                    Symbol2DName = "-" & "HC1" & PWidth & "PO"
                Case Else
                    Symbol2DName = ""
            End Select
        End With
    End Function
    ''' <summary>
    ''' Unlike 2D names, 3D names start with a height string rather than "HC1", and every suffix
    ''' ends in "3".
    ''' </summary>
    Private Function Symbol3DName(iWidth As Integer, SymType As String, Optional StackerIndex As Int16 = 0, Optional ByVal PadType As HCPAD.TileTypes = HCPAD.TileTypes.None_PT, Optional PadHeight As String = "") As String
        'For 3D Symbols
        Symbol3DName = ""
        Select Case SymType
            Case "FullBase"
                ' Base names use the base panel's height string. Height "42" and width 30 give
                ' "-4230F_3".
                Symbol3DName = "-" & cPanel(0).pHeightSTR & iWidth & "F_3"
            Case "OpenBase"
                Symbol3DName = "-" & cPanel(0).pHeightSTR & iWidth & "FO3"
            Case "GlassBase"
                ' Glass base names depend on the panel type, and a glass base of any other type
                ' keeps the empty name.
                If cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then    'Frameless Glass Panel
                    Symbol3DName = "-" & cPanel(0).pHeightSTR & iWidth & "FFG3"
                ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass Then
                    Symbol3DName = "-" & cPanel(0).pHeightSTR & iWidth & "FG3"
                End If
            Case "Sliding"
                If cPanel(0).pSlidingDoorHandRight Then
                    Symbol3DName = "-" & cPanel(0).pHeightSTR & iWidth & "DR3"
                Else
                    Symbol3DName = "-" & cPanel(0).pHeightSTR & iWidth & "DL3"
                End If
            Case "Stacker"
                ' Stacker-style names take their height from the panel at StackerIndex. It
                ' defaults to 0, which is the base panel.
                Symbol3DName = "-" & cPanel(StackerIndex).pHeightSTR & iWidth & "S_3"
            Case "GlassStacker"
                Symbol3DName = "-" & cPanel(StackerIndex).pHeightSTR & iWidth & "G_3"
            Case "GlassTopper"
                Symbol3DName = "-" & cPanel(StackerIndex).pHeightSTR & iWidth & "GT3"
            Case "FramelessGlass"
                Symbol3DName = "-" & cPanel(StackerIndex).pHeightSTR & iWidth & "GF3"
            Case "TopTrim"
                ' Top trim has no height, so "__" takes its place. Caps other than W, A, HS or HG
                ' give no name.
                If cPanel(0).TopCap = "W" Then
                    Symbol3DName = "-" & "__" & iWidth & "TW3"
                ElseIf cPanel(0).TopCap = "A" Then
                    Symbol3DName = "-" & "__" & iWidth & "T_3"
                ElseIf cPanel(0).TopCap = "HS" Or cPanel(0).TopCap = "HG" Then
                    Symbol3DName = "-" & "__" & iWidth & "TS3"
                Else
                    Exit Function
                End If
            Case "RacewayCover1"
                ' Raceway covers always use the fixed height "08", followed by the inside or
                ' outside cover code.
                Symbol3DName = "-" & "08" & iWidth & "R" & cPanel(0).pRacewayCover_Inside & "3"
            Case "RacewayCover2"
                Symbol3DName = "-" & "08" & iWidth & "R" & cPanel(0).pRacewayCover_Outside & "3"
            Case "Pad"
                ' Pads are named from the pad type and height passed in, not from cPanel.
                Symbol3DName = FindSymbolNm3DPad(iWidth, PadType, PadHeight)
            Case Else
                Symbol3DName = ""
        End Select
    End Function
    Private Function FindSymbolNm3DPad(iWid As Integer, PadType As HCPAD.TileTypes, PadHeight As String) As String
        ' The prefix is "-", then the pad height, then the width. Height "12" and width 24 give
        ' "-1224" before a suffix is added.
        FindSymbolNm3DPad = PadHeight & iWid
        FindSymbolNm3DPad = "-" & FindSymbolNm3DPad
        Select Case PadType
            ' Types grouped on one Case line share a suffix, so all three fabric-like types map to
            ' "PA3". With Wood, the example above ends as "-1224PW3".
            Case HCPAD.TileTypes.Fabric, HCPAD.TileTypes.Special, HCPAD.TileTypes.Fabric_Green
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PA3"
            Case HCPAD.TileTypes.Wood, HCPAD.TileTypes.MatchedWoodSet '"W"
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PW3"
            Case HCPAD.TileTypes.Laminate 'pad 
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PL3"
            Case HCPAD.TileTypes.Steel 'pad 
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PP3"
            Case HCPAD.TileTypes.Markerboard 'pad 
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PM3"
            Case HCPAD.TileTypes.Technology_Fab_Dbl, HCPAD.TileTypes.Technology_Wood_Dbl, HCPAD.TileTypes.Technology_Laminate_Dbl, HCPAD.TileTypes.Technology_FabGreen_Dbl
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PT3"
            Case HCPAD.TileTypes.Technology_Fab_L, HCPAD.TileTypes.Technology_Wood_L, HCPAD.TileTypes.Technology_Laminate_L, HCPAD.TileTypes.Technology_FabGreen_L
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PTL3"
            Case HCPAD.TileTypes.Technology_Fab_R, HCPAD.TileTypes.Technology_Wood_R, HCPAD.TileTypes.Technology_Laminate_R, HCPAD.TileTypes.Technology_FabGreen_R
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PTR3"
            Case HCPAD.TileTypes.Slat
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PS3"
            Case HCPAD.TileTypes.Technology_Slat_Dbl
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PSB3"
            Case HCPAD.TileTypes.Technology_Slat_L
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PSL3"
            Case HCPAD.TileTypes.Technology_Slat_R
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PSR3"
            Case HCPAD.TileTypes.Open
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PO3"
            Case HCPAD.TileTypes.Glass
                FindSymbolNm3DPad = FindSymbolNm3DPad & "PY3"
            Case Else
                ' An unlisted pad type throws away the prefix and returns "", so callers see no
                ' name at all.
                FindSymbolNm3DPad = ""
        End Select
    End Function
    Private Function StackOnIPZ(StackOn1 As Boolean, StackOn2 As Boolean, StackOn3 As Boolean) As String
        'Find Insertion point Z
        Dim IPZ As Double
        ' The flags are tested in order, and the first true one decides. If none is true, all
        ' three panel heights are summed.
        If StackOn1 Then
            IPZ = cmm.ConvertStrToDbl(cPanel(0).pHeightSTR) - 0.91
        ElseIf StackOn2 Then
            ' With heights "42" and "12", this gives 42 + 12 - 0.91 = 53.09, returned as "53.09".
            IPZ = cmm.ConvertStrToDbl(cPanel(0).pHeightSTR) + cmm.ConvertStrToDbl(cPanel(1).pHeightSTR) - 0.91
        Else
            IPZ = cmm.ConvertStrToDbl(cPanel(0).pHeightSTR) + cmm.ConvertStrToDbl(cPanel(1).pHeightSTR) + cmm.ConvertStrToDbl(cPanel(2).pHeightSTR) - 0.91
        End If
        StackOnIPZ = CStr(IPZ)
    End Function
    Private Sub TextPlacementLocation(iAttribute As Int16, iWidth As Integer, iDepth As Double, ByRef X As Int16, ByRef Y As Int16, ByRef Z As Int16)
        'show text at different places of the tile
        'Origin of the symbol is assumed to be at top left corner
        'Maybe it is at back but it does not matter for the text.
        'But for the 3D stacker screen and power bar attribute needs to be offset in the vertical direction
        Select Case iAttribute
            ' These attributes all sit at the symbol origin, and Z stays 0 in every case.
            Case 1, 4, 8, 9, 10, 11
                'Partnumber, HC1, TYPE and tags
                X = 0
                Y = 0
                Z = 0
            Case 2
                'Quantity
                X = 0
                ' Quantity sits one unit behind the origin, so its text stays separate from the
                ' part number's.
                Y = -1
                Z = 0
            Case 3
                'Install Text
                X = iWidth / 2
                ' Depth 2.5 gives 7.5, which rounds to 8. This places the install text 5 units
                ' beyond the tile's depth.
                Y = iDepth + 5
                Z = 0
            Case 5
                'HC2
                X = 0
                Y = iDepth
                Z = 0
            Case 6
                'HC3
                X = iWidth
                Y = iDepth
                Z = 0
            Case 7
                'HC4
                X = iWidth
                Y = 0
                Z = 0
        End Select
    End Sub
#End Region
#Region "Attribute routines"
    Public Function FindAtrValue(Widthh As Integer, AtrTag As String) As String
        ' Builds a dash-separated configuration string from the form's height labels and the panel
        ' list. The width is turned into text for joining.
        Dim width As String = Widthh
        Dim PanHeight As String = lblTotalHeight.Text
        Dim BasePanH As String = lblBaseHeight.Text
        ' The stack count is compared as text, so only the exact strings "0" to "3" are recognised
        ' below.
        Dim SoC As String = cPanel(0).StackOnCount
        Dim StackonPanHeight1 As String = ""
        Dim StackonPanHeight2 As String = ""
        ' Only the first two stacked heights are ever collected, so a count of "3" fills the same
        ' two as "2".
        Select Case SoC
            Case "1"
                StackonPanHeight1 = ConvertPanelHeight_PH_STR(cPanel(1).pHeight)
            Case "2"
                StackonPanHeight1 = ConvertPanelHeight_PH_STR(cPanel(1).pHeight)
                StackonPanHeight2 = ConvertPanelHeight_PH_STR(cPanel(2).pHeight)
            Case "3"
                StackonPanHeight1 = ConvertPanelHeight_PH_STR(cPanel(1).pHeight)
                StackonPanHeight2 = ConvertPanelHeight_PH_STR(cPanel(2).pHeight)
        End Select
        Dim BasePanType As String
        ' Both glass types are reported as "G", sliding doors as "D", and every other type as "M".
        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then
            BasePanType = "G"
        ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
            BasePanType = "D"
        Else
            BasePanType = "M"
        End If
        Dim TopCap As String = cPanel(0).TopCap
        ' HG and HS are both reported as "S", matching their shared 3D trim symbol.
        If TopCap = "HG" Or TopCap = "HS" Then TopCap = "S"
        If SoC = "1" Then
            ' As an example, width 30, total "54", cap "A", base type M, base "42", count "1" and
            ' stacked "12" give "30-54-A-M-42-1-12".
            Return width & "-" & PanHeight & "-" & TopCap & "-" & BasePanType & "-" & BasePanH & "-" & SoC & "-" & StackonPanHeight1
        ElseIf SoC = "2" Then
            Return width & "-" & PanHeight & "-" & TopCap & "-" & BasePanType & "-" & BasePanH & "-" & SoC & "-" & StackonPanHeight1 & "-" & StackonPanHeight2
        ElseIf SoC = "0" Then
            Return width & "-" & PanHeight & "-" & TopCap & "-" & BasePanType & "-" & BasePanH & "-" & SoC
        Else
            Return ""
        End If
    End Function
    Public Sub FindAttribute(iAttribute As Int16, ByRef sAttrTag As String, ByRef sAttrPrompt As String, ByRef sAttrVal As String, ByRef sAttrAj As String, iWid As Integer)
        'sATTRTAG is the tag value of the attribute needed for SMARTSKETCH, it is fixed for a particular type of attribute
        'sAttrVal is value of an attribute
        Select Case iAttribute
            Case 1
                sAttrTag = "PARTNUMB" : sAttrPrompt = "Part Number"
                ' Width 30 with "ABC " chosen in the combo box gives "30ABC.SIF", because the
                ' selected type is trimmed before joining.
                sAttrVal = iWid.ToString & Trim(cboTypes.Text) & ".SIF"
                sAttrAj = "BC"
            Case 2
                sAttrTag = "QUANT" : sAttrPrompt = "Quantity" : sAttrVal = "1"
                sAttrAj = "BC"
            Case 3
                sAttrTag = "ITEXT" : sAttrPrompt = "Install Text"
                sAttrVal = iWid.ToString & Trim(cboTypes.Text)
                sAttrAj = "MC"
            Case 4
                sAttrTag = "HC1" : sAttrPrompt = "Con1"
                ' HC1 to HC4 all get their value from FindAtrValue with the same width, so all
                ' four hold the same configuration string.
                sAttrVal = FindAtrValue(iWid, sAttrTag)
                ' These four attributes have an empty alignment, while the others use "BC", or
                ' "MC" for the install text.
                sAttrAj = ""
            Case 5
                sAttrTag = "HC2" : sAttrPrompt = "Con2"
                sAttrVal = FindAtrValue(iWid, sAttrTag)
                sAttrAj = ""
            Case 6
                sAttrTag = "HC3" : sAttrPrompt = "Con3"
                sAttrVal = FindAtrValue(iWid, sAttrTag)
                sAttrAj = ""
            Case 7
                sAttrTag = "HC4" : sAttrPrompt = "Con4"
                sAttrVal = FindAtrValue(iWid, sAttrTag)
                sAttrAj = ""
            Case 8
                sAttrTag = "TYPE" : sAttrPrompt = "TYPE Path"
                ' The value is a full path built from the SIF directory, the width and the panel
                ' type name, such as "<dir>\30<type>.sif".
                sAttrVal = strTheSIFFiles_Dir & "\" & iWid & strPanelTypeName & ".sif"
                sAttrAj = "BC"
            Case 9
                sAttrTag = "PST1" : sAttrPrompt = "Tag 1"
                ' The three tag attributes are created empty under fixed tags, ready to be filled
                ' in later.
                sAttrVal = ""
                sAttrAj = "BC"
            Case 10
                sAttrTag = "PST2" : sAttrPrompt = "Tag 2"
                sAttrVal = ""
                sAttrAj = "BC"
            Case 11
                sAttrTag = "PST3" : sAttrPrompt = "Tag 3"
                sAttrVal = ""
                sAttrAj = "BC"
        End Select
    End Sub
#End Region
End Class
