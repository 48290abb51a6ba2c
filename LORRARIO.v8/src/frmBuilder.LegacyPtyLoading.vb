' Loads an older panel save file, stored as INI sections and keys, and rebuilds the form's panel,
' stack, tile and crossbar state from it. Load_Old_Pty first checks the header, then sets the base
' panel cPanel(0). It derives stack panels cPanel(1..n) from the saved stack height and the
' topper, canopy, 10-inch and FTC flags, and replays them through AddStackOn. After that it reads
' base power and raceway, places tiles into cTile and snaps them, and restores crossbars 2 to 7.
' ConverteOldPadHeightToTileHeight turns the old numeric pad heights into tile heights, and every
' step works on form-level state shared with the rest of the class.
Imports System.Math
Imports System.Object
Imports SelreBex.v8.cComm
Imports DragButtonLib.v8.PBDragButton
Imports System.Net.WebRequestMethods
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.Design

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Load Old Pty"

    ''' <summary>
    ''' Returns True only when every step finishes. It returns False when the header does not match
    ''' or when any read or conversion throws. Nothing is rolled back, so any state set before an
    ''' exception stays on the form.
    ''' </summary>
    Private Function Load_Old_Pty(ByVal LoadPath As String) As Boolean

        Try

            Dim cnt As Integer
            Dim temp As String
            Dim i As Integer

            ' Holds the number of stack panels above the base. It stays 0 when the saved stack
            ' height is "0", and that skips the whole stack block.
            Dim strNumStackNPNS As Integer

            ' top and canopy start at their enum's zero value and keep it when the saved text
            ' matches no known option.
            Dim top As cHWPanel.AttachTopperType
            Dim canopy As cHWPanel.CanopyLocation

            ' Check to see if this is a project panel (PREMISE) program save file //////////////
            temp = cmm.INI_Read("PanelBuilder Info", "Name", LoadPath, "")
            ' A missing key reads as the empty default and fails this check, which stops the load
            ' before any form state is changed.
            If temp <> "New ProjectPanelHW" Then
                MsgBox("The file you are trying to load is not a valid ProjectPanel for PREMISE (Enhanced) save file.  Can not load file." & vbCr & vbCr & "Click OK to continue.", vbExclamation, "  Invalid File Type")
                Load_Old_Pty = False
                Exit Function
            End If
            strsifTag3 = cmm.INI_Read("SIF Tag 5", "Tag 5", LoadPath, "")

            temp = cmm.INI_Read("Panels", "Super Panel", LoadPath, "")
            ' CBool on an empty or non-Boolean string throws InvalidCastException, which ends in
            ' the Catch block. Super outranks Door, Door outranks Glazed, and anything else is
            ' Monolithic.
            If CBool(temp) Then
                cPanel(0).Type = cHWPanel.PanelTypes.PT_Super
            Else
                Dim blnDoor As Boolean = cmm.INI_Read("Panel Info", "Door", LoadPath, "")
                If CBool(blnDoor) Then
                    cPanel(0).Type = cHWPanel.PanelTypes.PT_Door
                    ' The saved value is compared with the upper-case text "RIGHT"; a value that
                    ' does not match gives L. The handle and surface checks below follow the same
                    ' pattern.
                    If cmm.INI_Read("Panel Info", "Door Swing", LoadPath, "") = UCase("Right") Then
                        cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.R
                    Else
                        cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L
                    End If
                    If cmm.INI_Read("Panel Info", "Door Handle", LoadPath, "") = UCase("Knob") Then
                        cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.K
                    Else
                        cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.A
                    End If
                    If cmm.INI_Read("Panel Info", "Door Surface", LoadPath, "") = UCase("Laminate") Then
                        cPanel(0).DoorSurface = cHWPanel.DoorPanelSurface.L
                    Else
                        cPanel(0).DoorSurface = cHWPanel.DoorPanelSurface.W
                    End If
                Else
                    Dim blnGlazed As Boolean = cmm.INI_Read("Panel Info", "Glazed", LoadPath, "")
                    If CBool(blnGlazed) Then
                        cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel
                    Else
                        cPanel(0).Type = cHWPanel.PanelTypes.PT_Monolithic
                    End If
                End If
            End If

            ' The saved color text is turned into an integer OLE color; an empty value throws.
            cPanel(0).PanelColor = System.Drawing.ColorTranslator.FromOle(cmm.INI_Read("Panels", "Inside Base Panel Color", LoadPath, ""))
            cPanel(0).pHeight = ConvertPanelHeight_STR_PH(cmm.INI_Read("Panels", "Base Panel Height", LoadPath, ""))
            SetPanelFrameHeights(0, cPanel(0).pHeight, False)

            ' Only slots 2, 3 and 4 set flags, although slots 0 and 1 are still read and must
            ' convert to Boolean. Flags are only ever set True here, so a True value already on
            ' the form carries over.
            For cnt = 0 To 4
                temp = cmm.INI_Read("Panels", "Panel_" & cnt & "_Visible", LoadPath, "")
                If CBool(temp) Then
                    If cnt = 2 Then
                        boolFTCAdded = True
                    ElseIf cnt = 3 Then
                        boolTopperAdded = True
                    ElseIf cnt = 4 Then
                        boolCanopyAdded = True
                    End If
                End If
            Next

            bool10InchAdded = cmm.INI_Read("Panels", "10 Inch Mark Visible", LoadPath, "")

            temp = cmm.INI_Read("Panels", "Stack Panel Height", LoadPath, "")
            If temp <> "0" Then
                ' The stack height is split into 16-unit slots using floating division, and CInt
                ' rounds half to even. A remainder of 8 is the top 24-unit panel and rounds down,
                ' so 48 gives 3, 40 gives 2 and 56 gives 3. Only
                ' the exact text "0" skips this, and an empty value throws.
                strNumStackNPNS = CInt(CInt(temp) / 16)
                If (CInt(temp) Mod 16) = 8 Then
                    strNumStackNPNS = CInt(temp) \ 16
                End If
            End If

            ' Example: a stack height of "48" gives 3 stack slots. The topper and canopy keys are
            ' read only inside this block, so with a height of "0" they are ignored.
            If strNumStackNPNS > 0 Then
                ' An unknown topper string leaves boolTopperAdded as the visibility loop set it,
                ' so a visible topper can still be placed with the default top value.
                Dim strTopper As String = cmm.INI_Read("Panel Info", "Attatched Toppers", LoadPath, "")
                If strTopper = "Fabric Scrim" Then
                    boolTopperAdded = True
                    top = cHWPanel.AttachTopperType.AT_Fabric
                ElseIf strTopper = "Translucent Rigid" Then
                    top = cHWPanel.AttachTopperType.AT_Translucent
                    boolTopperAdded = True
                End If

                Dim strCanopy As String = cmm.INI_Read("Panel Info", "Canopy", LoadPath, "")
                If strCanopy = "Inside" Then
                    canopy = cHWPanel.CanopyLocation.Inside
                    boolCanopyAdded = True
                ElseIf strCanopy = "Outside" Then
                    canopy = cHWPanel.CanopyLocation.Outside
                    boolCanopyAdded = True
                End If

                ' The canopy always takes the top slot n, and a topper takes n-1. Example: n=3
                ' with both gives StackOn, Topper, Canopy. With n=1 and both flags, only the
                ' canopy is placed, because i=n is tested first.
                If boolCanopyAdded Then
                    If Not boolTopperAdded Then
                        For i = 1 To strNumStackNPNS
                            If i = strNumStackNPNS Then
                                cPanel(i).Type = cHWPanel.PanelTypes.PT_Canopy
                                cPanel(i).CanopySide = canopy
                                cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                            Else
                                cPanel(i).Type = cHWPanel.PanelTypes.PT_StackOn
                                cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                            End If
                        Next

                    Else
                        For i = 1 To strNumStackNPNS
                            If i = strNumStackNPNS Then
                                cPanel(i).Type = cHWPanel.PanelTypes.PT_Canopy
                                cPanel(i).CanopySide = canopy
                                cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                            ElseIf i = strNumStackNPNS - 1 Then
                                cPanel(i).Type = cHWPanel.PanelTypes.PT_Topper
                                cPanel(i).Topper = top
                                cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                            Else
                                cPanel(i).Type = cHWPanel.PanelTypes.PT_StackOn
                                cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                            End If
                        Next

                    End If

                ElseIf boolTopperAdded Then
                    For i = 1 To strNumStackNPNS
                        If i = strNumStackNPNS Then
                            cPanel(i).Type = cHWPanel.PanelTypes.PT_Topper
                            cPanel(i).Topper = top
                            cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                        Else
                            cPanel(i).Type = cHWPanel.PanelTypes.PT_StackOn
                            cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                        End If
                    Next

                ElseIf bool10InchAdded Then
                    For i = 1 To strNumStackNPNS
                        cPanel(i).Type = cHWPanel.PanelTypes.PT_StackOn
                        If i = strNumStackNPNS Then
                            cPanel(i).pHeight = cHWPanel.PanelHeights.PH_10
                        Else
                            cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                        End If
                    Next

                ElseIf boolFTCAdded Then
                    For i = 1 To strNumStackNPNS
                        cPanel(i).Type = cHWPanel.PanelTypes.PT_StackOn
                        If i = strNumStackNPNS Then
                            cPanel(i).pHeight = cHWPanel.PanelHeights.PH_24
                        Else
                            cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                        End If
                    Next
                Else
                    For i = 1 To strNumStackNPNS
                        cPanel(i).Type = cHWPanel.PanelTypes.PT_StackOn
                        cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16
                    Next
                End If

                ' Slots 1 to 7 are all scanned, not just 1 to n, so any higher slot with a
                ' leftover stack type is also replayed. Codes passed to AddStackOn are 0, 1 and 2
                ' for stack-on heights 10, 16 and other, 3 and 4 for fabric and other toppers, and
                ' 5 and 6 for inside and outside canopies. cPanel must have at least eight
                ' entries.
                For i = 1 To 7
                    Select Case cPanel(i).Type
                        Case cHWPanel.PanelTypes.PT_Canopy
                            If cPanel(i).CanopySide = cHWPanel.CanopyLocation.Inside Then
                                AddStackOn(5, False)
                            Else
                                AddStackOn(6, False)
                            End If
                        Case cHWPanel.PanelTypes.PT_StackOn
                            If cPanel(i).pHeight = cHWPanel.PanelHeights.PH_10 Then
                                AddStackOn(0, False)
                            ElseIf cPanel(i).pHeight = cHWPanel.PanelHeights.PH_16 Then
                                AddStackOn(1, False)
                            Else
                                AddStackOn(2, False)
                            End If
                        Case cHWPanel.PanelTypes.PT_Topper
                            If cPanel(i).Topper = cHWPanel.AttachTopperType.AT_Fabric Then
                                AddStackOn(3, False)
                            Else
                                AddStackOn(4, False)
                            End If
                    End Select
                Next

            End If

            IncompleteOptions(False, 0)
            For i = 0 To 7
                IncompleteOptions(True, i)
            Next

            ' Assigned straight from the INI text through implicit conversion.
            cPanel(0).TopCap = cmm.INI_Read("Panel Info", "Top Cap", LoadPath, "")

            ' Each one-character code picks a power type. An empty or unknown code leaves
            ' Base_PowerType as it was.
            temp = cmm.INI_Read("Panel Info", "Base Power", LoadPath, "")
            With cPanel(0)
                If temp = "P" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_3Circuit
                ElseIf temp = "N" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_None
                ElseIf temp = "M" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_NonePoweredNYPA
                ElseIf temp = "E" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_3CirCuitNRC
                ElseIf temp = "A" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_OpenBase
                ElseIf temp = "Y" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_3CircuitNYC
                ElseIf temp = "R" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_3CircuitNYPA
                ElseIf temp = "2" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit22
                ElseIf temp = "W" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit22NYC
                ElseIf temp = "T" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit22NYPA
                ElseIf temp = "H" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit22NRC
                ElseIf temp = "4" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit31
                ElseIf temp = "V" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit31NYC
                ElseIf temp = "S" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit31NYPA
                ElseIf temp = "D" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_4Circuit31NRC
                ElseIf temp = "C" Then
                    .Base_PowerType = cHWPanel.PowerTypes.PW_Hardwire
                End If
                ' CInt on an empty value throws, which ends the load with False.
                .Base_RacewayCover = CInt(cmm.INI_Read("Panel Info", "Raceway Covers", LoadPath, ""))
            End With

            ' Pad slots 0 to 14 are checked, and only the exact text "True" restores a pad.
            For cnt = 0 To 14
                temp = cmm.INI_Read("Pads", "Pad_" & cnt & "_ButtonPlaced", LoadPath, "")
                If temp = "True" Then
                    With cTile(cnt)
                        .Placed = True
                        .Index = CShort(cnt)
                        ' The saved text is converted implicitly to the enum, so an empty value
                        ' throws.
                        Dim shPanelType As HWPAD.TileTypes = cmm.INI_Read("Pads", "Pad_" & cnt & "_PanelType", LoadPath, "")
                        ' Wood_Matched pads are cleared to an unplaced None_PT with height 0 and
                        ' no part number, so the snap step skips them. Wood_Matched_Top becomes
                        ' Wood_Sets.
                        If shPanelType = HWPAD.TileTypes.Wood_Matched Then
                            .Type = HWPAD.TileTypes.None_PT
                            .Placed = False
                        ElseIf shPanelType = HWPAD.TileTypes.Wood_Matched_Top Then
                            .Type = HWPAD.TileTypes.Wood_Sets
                        Else
                            .Type = shPanelType
                        End If

                        .PartNumber = cmm.INI_Read("Pads", "Pad_" & cnt & "_PartNumber", LoadPath, "")
                        temp = cmm.INI_Read("Pads", "Pad_" & cnt & "_PanelHeight", LoadPath, "")
                        If shPanelType = HWPAD.TileTypes.Wood_Matched Then
                            .TileHeight = HWPAD.TileHeights.height_0in
                            .PartNumber = ""
                        ElseIf shPanelType = HWPAD.TileTypes.Wood_Matched_Top Then
                            ' The height comes from the two characters after the first five of the
                            ' part number. For example, "ABCDE24X" gives "24", and a part number
                            ' shorter than seven characters throws.
                            .TileHeight = mTileInfo.ConvertTileHeight_STR_TH(.PartNumber.Substring(5, 2))
                        Else
                            ' Heights not in the converter's table come back as the TileHeights
                            ' zero value rather than raising an error.
                            .TileHeight = ConverteOldPadHeightToTileHeight(temp)
                        End If


                        .ButtonColor = System.Drawing.ColorTranslator.FromOle(cmm.INI_Read("Pads", "Pad_" & cnt & "_ButtonColor", LoadPath, ""))
                        .PanelInKit = cmm.INI_Read("Pads", "Pad_" & cnt & "_PanelInKit", LoadPath, "")
                        .Level = cmm.INI_Read("Pads", "Pad_" & cnt & "_PanelLevel", LoadPath, "")
                        .PanelLocation = cmm.INI_Read("Pads", "Pad_" & cnt & "_PanelLocation", LoadPath, "")
                        ' Runs before snapping, and snapping uses the PanelLocation that was just
                        ' read, so both reads must come first.
                        mTileInfo.IncompleteOptions_tile(cnt, False)

                        If CBool(.Placed) Then SnapTileIntoPlace(cnt, .PanelLocation, True, True)

                    End With
                End If
            Next

            ' All crossbars are cleared first, so slots with no saved key stay cleared.
            Call ClearStructuralCrossBar()

            ' A missing key skips its slot. A present key marks StructuralCrossbar True even when
            ' Visible is saved as False. Crossbar n is aligned to the top of outside panel n-1.
            For cnt = 2 To 7
                temp = cmm.INI_Read("Pads", "Pad_StructuralcrossBar_" & cnt & "_Visible", LoadPath, "")
                If temp <> "" Then
                    SCrossBar(cnt).Visible = CBool(temp)
                    StructuralCrossbar(cnt) = True
                    SCrossBar(cnt).Top = Outsidepanel(cnt - 1).Top
                End If
            Next

            newType = False

            ' The last four characters are dropped, so if the name is "Desk.pty" the combo shows
            ' "Desk". A name shorter than four characters throws.
            Dim strDW As String = FindFileName(LoadPath)
            strDW = strDW.Substring(0, Len(strDW) - 4)
            cboTypes.Text = strDW

            ' The cursor is reset on both success and failure.
            Me.Cursor = Cursors.Default

            Load_Old_Pty = True

        Catch ex As Exception
            ' The message shows both the short text and the full exception text with its stack
            ' trace.
            MsgBox(ex.Message & vbCr & ex.ToString, MsgBoxStyle.Information, "Open Old Pty File - Error")
            Me.Cursor = Cursors.Default
            Load_Old_Pty = False
        End Try

    End Function

    ''' <summary>
    ''' Maps old numeric pad heights to tile heights; for example, "615" gives height_24in. Any
    ''' unlisted text, including empty, falls through to End Function and returns the enum's zero
    ''' value.
    ''' </summary>
    Private Function ConverteOldPadHeightToTileHeight(ByVal old As String) As HWPAD.TileHeights

        Select Case old
            Case "300"
                Return HWPAD.TileHeights.Height_10in
            Case "405"
                Return HWPAD.TileHeights.Height_16in
            Case "615"
                Return HWPAD.TileHeights.height_24in
            Case "825"
                Return HWPAD.TileHeights.height_32in
            Case "1185"
                Return HWPAD.TileHeights.height_42in
            Case "1290"
                Return HWPAD.TileHeights.height_48in
            Case "1605"
                Return HWPAD.TileHeights.height_58in
            Case "1710"
                Return HWPAD.TileHeights.height_64in
        End Select

    End Function

#End Region

End Class
