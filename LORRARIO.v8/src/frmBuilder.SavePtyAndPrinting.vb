' Writes the builder's current state (panels, pads, color legend and notes) as a sectioned
' Key=Value text file through file number 1, and gathers print data by reloading each chosen saved
' type. DoPrint and DoPrintPreview go on only when newType and typeChanged are both False, then
' hand a list of type file names to SetPrintVariables. SetPrintVariables calls Load_PTY for each
' name and right after it reads the reloaded form state through SetupPanelOptionStructure,
' ColorTextLabel, ColorTextLabelTop and the notes. The shared state is cTile(0 To 14), cPanel(0 To
' 7), SelectedListIndex and the preview arrays, so every capture has to follow its own load and
' come before the next one.
Imports DragButtonLib.v8.PBDragButton.PanelLocations
Imports DragButtonLib.v8.PBDragButton.BaseHeights
Imports DragButtonLib.v8.PBDragButton.DockTypes

Imports SelreBex.v8.cPanelBuilder
Imports SelreBex.v8.cPanelInfo
Imports TorraZo.v8.cPanelTypePreview
Imports LORRARIO.v8.cHWPanel
Imports LORRARIO.v8.clsPanelWork
Imports LORRARIO.v8.HWPAD
Imports LORRARIO.v8.mPanelInfo
Imports LORRARIO.v8.mTileInfo
Imports LORRARIO.v8.mDeclare

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after a full write, or whatever SaveAs returns when the user confirms but
    ''' ReplaceExistingFile is still off. Returns False for an empty path, a declined overwrite or
    ''' any exception, and resets the cursor on each of those False paths.
    ''' </summary>
    Private Function Save_PTY(SavePath As String) As Boolean
        Dim x As Integer, i As Integer, iButton As Integer
        Try

            'Need to make sure that we got a full path before attempting to save a file
            'If just a filename is specified instead of full path, then an error will
            'be generated at this point
            If SavePath = "" Then
                MsgBox("No file path specified to save to.", MsgBoxStyle.Exclamation, "  No Save Path Specified")
                Cursor = Cursors.Default 'reset cursor to default
                Return False
            End If

            'delete exising xxxx.sif and xxxx.sym if the user wants to save it
            If cmm.ReplaceExistingFile Then
                ' When ReplaceExistingFile is already set, the old files are deleted without
                ' checking whether SavePath exists and without asking.
                cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
            Else
                ' Dir gives a non-empty name only when a normal file already exists at SavePath,
                ' so the overwrite prompt appears only in that case.
                If Dir(SavePath, vbNormal) <> "" Then
                    If cmm.ConfirmFileOverwrite(strPanelTypeName, STITLE) Then
                        ' ReplaceExistingFile is read again after the prompt. If it is still off,
                        ' control goes to SaveAs and nothing is written to SavePath here.
                        If cmm.ReplaceExistingFile Then
                            cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
                        Else
                            If SaveAs() Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    Else
                        'if the user DONT want ot overwrite the file, set changed FLAG to False
                        typeChanged = False

                        Cursor = Cursors.Default 'reset cursor to default
                        Return False
                    End If

                End If
            End If

            Status_Text_Icon("Saving PTY File...", Nothing)
            ' Closes file number 1 first so an earlier failed write cannot leave it open.
            ' OpenMode.Output then creates the file or truncates it.
            FileClose(1)
            FileOpen(1, SavePath, OpenMode.Output)

            ' Each section is a "[Name]" header followed by Key=Value lines, with a blank line
            ' between sections; Location= is always written with an empty value.
            PrintLine(1, "[PanelBuilder Info]")
            PrintLine(1, "Name=" & STITLE)
            PrintLine(1, "Version=" & strVersion)
            PrintLine(1, "Location=")
            PrintLine(1, "INI Location=" & strPathINI)

            PrintLine(1, "Panel Type=" & cboTypes.Text)

            PrintLine(1, "Panel Type Description=" & cPanel(0).TypeDescription)

            'print out the SIF TAG 3 info here
            If strsifTag3 <> "" Then
                PrintLine(1, "")
                PrintLine(1, "[SIF Tag 3]")
                PrintLine(1, "Tag 3=" & strsifTag3)
            End If


            PrintLine(1, "")
            PrintLine(1, "[Panels]")
            PrintLine(1, "Base Height=" & lblBaseHeight.Text)
            PrintLine(1, "Total Height=" & lblTotalHeight.Text)
            PrintLine(1, "Total Stack Height=" & lblStackHeight.Text) 'FIX: 8/15/2018 changed this line to Total Stack Height=

            'frm special
            PrintLine(1, "Topcap=" & cPanel(0).TopCap)
            PrintLine(1, "ShowPanelKit=" & bool_ShowKitPartNumbers.ToString)
            ' Covers the eight panel slots 0 to 7. Every slot writes its _Visible flag, but the
            ' other keys appear only for visible slots and carry the slot index as a prefix, so
            ' slot 3 writes "3_pType=...".
            For x = 0 To 7
                PrintLine(1, x & "_Visible=" & Insidepanel(x).Visible)
                If Insidepanel(x).Visible Then
                    PrintLine(1, x & "_pType=" & cPanel(x).Type)
                    PrintLine(1, x & "_pHeight=" & ConvertPanelHeight_PH_STR(cPanel(x).pHeight))
                    ' Colors are stored as OLE color integers from ColorTranslator.ToOle, so
                    ' ColorTranslator.FromOle turns them back into Color values.
                    PrintLine(1, x & "_pColor=" & ColorTranslator.ToOle(cPanel(x).PanelColor))
                    PrintLine(1, x & "_pColorOut=" & ColorTranslator.ToOle(Outsidepanel(x).BackColor))
                    PrintLine(1, x & "_pColorIn=" & ColorTranslator.ToOle(Insidepanel(x).BackColor))
                    PrintLine(1, x & "_pColor_ACAD=" & cPanel(x).PanelACADColor)

                    PrintLine(1, x & "_pPartNumber=" & cPanel(x).PartNumber)
                    PrintLine(1, x & "_pFTCType=" & cPanel(x).FTCType)
                    PrintLine(1, x & "_pStructuralCrossBar_PN=" & cPanel(x).StructuralCrossBar_PN.ToString)

                    ' Raceway, NRC and power keys belong to the base, so they are written only for
                    ' slot 0.
                    If x = 0 Then
                        PrintLine(1, 0 & "_pBaseRacewayCover=" & cPanel(x).Base_RacewayCover)
                        PrintLine(1, 0 & "_nrcON_Complete=" & cPanel(0).NRCOptionComplete.ToString)
                        PrintLine(1, 0 & "_nrcON_Counter=" & cPanel(0).NRCON_Counter.ToString)
                        PrintLine(1, 0 & "_nrcGtable_Counter=" & cPanel(0).NRCGtable_Counter.ToString)
                        If cPanel(0).NRCGtable_Counter > 0 Then
                            ' Writes one line per NRC level. For example, a counter of 2 writes
                            ' 0_1_nrcON_G_Counter and 0_2_nrcON_G_Counter, taken from
                            ' NRCON_Level(1) and NRCON_Level(2).
                            For iButton = 1 To cPanel(0).NRCGtable_Counter
                                PrintLine(1, 0 & "_" & iButton & "_nrcON_G_Counter=" & cPanel(0).NRCON_Level(iButton).ToString)
                            Next
                        End If

                        PrintLine(1, 0 & "_pBasePowerType=" & cPanel(x).Base_PowerType)
                    End If

                    ' Only door, canopy and topper panels add type-specific keys; any other type
                    ' writes none.
                    Select Case cPanel(x).Type
                        Case cHWPanel.PanelTypes.PT_Door
                            PrintLine(1, x & "_pDoorSwing=" & cPanel(x).DoorSwing)
                            PrintLine(1, x & "_pDoorSurface=" & cPanel(x).DoorSurface)
                            PrintLine(1, x & "_pDoorHandle=" & cPanel(x).DoorHandle)
                        Case cHWPanel.PanelTypes.PT_Canopy
                            PrintLine(1, x & "_pCanopyLocation=" & cPanel(x).CanopySide)
                        Case cHWPanel.PanelTypes.PT_Topper
                            PrintLine(1, x & "_pTopperScreen=" & cPanel(x).Topper)
                    End Select

                    PrintLine(1, x & "_pComplete=" & cPanel(x).Complete)
                    PrintLine(1, x & "_pONCounter=" & cPanel(x).FrameON_Counter)
                    PrintLine(1, x & "_pGtableCounter=" & cPanel(x).GTable_Counter)
                    If cPanel(x).GTable_Counter > 0 Then
                        ' Works like the NRC loop: a GTable_Counter of 2 on slot 4 writes
                        ' 4_1_pONGtableCounter and 4_2_pONGtableCounter.
                        For iButton = 1 To cPanel(x).GTable_Counter
                            PrintLine(1, x & "_" & iButton & "_pONGtableCounter=" & cPanel(x).FrameON_Level(iButton).ToString)
                        Next
                    End If
                End If
            Next x

            PrintLine(1, "")
            PrintLine(1, "[Pads]")
            ' Of the 15 pad slots, only placed pads that are not one of the three back types are
            ' written, so pad indexes in the file can have gaps. ButtonPlaced is True whenever it
            ' appears.
            For x = 0 To 14
                With cTile(x)
                    If .Placed Then
                        If Not (.Type = HWPAD.TileTypes.Open_PT_Back Or .Type = HWPAD.TileTypes.Glazed_Back_DblClr Or .Type = HWPAD.TileTypes.Glazed_Back_SnglClr) Then
                            PrintLine(1, "Pad_" & x & "_ButtonPlaced=" & True)
                            PrintLine(1, "Pad_" & x & "_PanelLevel=" & .Level)
                            PrintLine(1, "Pad_" & x & "_PanelLocation=" & .PanelLocation)
                            PrintLine(1, "Pad_" & x & "_PanelType=" & .Type)
                            PrintLine(1, "Pad_" & x & "_ButtonColor=" & ColorTranslator.ToOle(.ButtonColor))
                            PrintLine(1, "Pad_" & x & "_PanelHeight=" & ConvertTileHeight_TH_STR(.TileHeight))
                            PrintLine(1, "Pad_" & x & "_PanelInKit=" & .PanelInKit)
                            PrintLine(1, "Pad_" & x & "_TileStructural=" & .TileStructural)
                            PrintLine(1, "Pad_" & x & "_StackOnLevel=" & .StackOnLevel)
                            PrintLine(1, "Pad_" & x & "_PartNumber=" & .PartNumber)
                            PrintLine(1, "Pad_" & x & "_tComplete=" & .Complete)
                        End If
                    End If
                End With
            Next x

            'print the [color] label here 
            PrintLine(1, "")
            PrintLine(1, "[Color]")
            ' Legend entries 1 to 10 are written; index 0 of ColorColor and ColorText is never
            ' saved.
            For x = 1 To 10
                PrintLine(1, "Color_" & x & "_Color=" & ColorTranslator.ToOle(ColorColor(x)))
                PrintLine(1, "Color_" & x & "_Text=" & ColorText(x))
            Next x
            PrintLine(1, "")
            PrintLine(1, "[Notes]")
            ' Exactly three notes are written, Notes_0 to Notes_2.
            For x = 0 To 2
                PrintLine(1, "Notes_" & x & "=" & Text_Note(x))
            Next x

            ' PanelChanged is cleared only after every line is written. An exception jumps past
            ' this line and leaves the flag as it was.
            PanelChanged = False
            lstTypesList.Refresh()

            Status_Text_Icon("PTY File Saved.", Nothing)
            FileClose(1)

        Catch exp As Exception

            'trap out errors when trying to save a file that cant be saved 

            MsgBox(exp.Message & vbCr & vbCr & exp.ToString, MsgBoxStyle.Information, "Saving pty File  - Error")
            ' Closes file number 1 in the error path as well, so the next save can open it.
            FileClose(1)
            Cursor = Cursors.Default 'reset cursor to default

            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Checks all 15 pads for a placed level-1 pad with a 24-inch height on the given side. There
    ''' is no Exit For, so the last match wins. When nothing matches, the function returns its
    ''' default 0, the same value as a match at slot 0.
    ''' </summary>
    Private Function FindPadOnSupperBase(side As DragButtonLib.v8.PBDragButton.PanelLocations) As Integer
        Dim i As Integer
        For i = 0 To 14
            With cTile(i)
                If .Placed Then
                    If .Level = 1 And .TileHeight = HWPAD.TileHeights.height_24in Then 'if this is a supperbase pad then
                        If side = .PanelLocation Then 'look for the PAD we just clicked on
                            FindPadOnSupperBase = i
                        End If
                    End If
                End If
            End With
        Next i
    End Function
    ''' <summary>
    ''' Scans pnlTypeName(0 To pnlIndex) and skips empty or Nothing names; i counts loaded types
    ''' from 1. Most arrays are indexed by i - 1 and sized to SelectedListIndex slots, while the two
    ''' label arrays are indexed by i and get one extra slot. For example, names {"", "A.pty",
    ''' "B.pty"} with SelectedListIndex 2 put A in slot 0 (labels 1) and B in slot 1 (labels 2).
    ''' </summary>
    Public Sub SetPrintVariables(pnlIndex As Integer, pnlTypeName As String())
        Dim i As Integer, x As Integer, f0 As Integer

        ReDim PreviewPanelType(0 To SelectedListIndex - 1)
        ReDim TileColorTextLabel(0 To SelectedListIndex)
        ReDim TileColorTextLabelTop(0 To SelectedListIndex)
        ReDim PanelTypeBitmap(0 To SelectedListIndex - 1)
        ReDim strFabricLegend(0 To SelectedListIndex - 1, 0 To 1)
        ReDim Text_Notes(0 To SelectedListIndex - 1, 0 To 2)
        ReDim PreviewPanelTypeDescription(0 To SelectedListIndex - 1)


        ' Resets the option rows to a single element; SetupPanelOptionStructure then grows the
        ' array with Preserve for each loaded type.
        ReDim PanelOptionPreview(0)

        printPreview = True

        i = 1
        For x = 0 To pnlIndex
            If pnlTypeName(x) <> "" Then
                ' Everything captured below reads the state that Load_PTY leaves in the form, so
                ' it must run after this load and before the next one.
                If Load_PTY(strTheProjectPath & "\" & pnlTypeName(x)) Then
                    ' Lets the form handle pending messages, such as repaints, before pnlDesign is
                    ' captured as an image.
                    System.Windows.Forms.Application.DoEvents()

                    'first lets load the panel type information
                    'this is for printing out purposes only 
                    PreviewPanelType(i - 1) = strTheProjectPath & "\" & strPanelTypeName & ".pty"
                    PreviewPanelTypeDescription(i - 1) = cPanel(0).TypeDescription


                    TileColorTextLabel(i) = ColorTextLabel()
                    TileColorTextLabelTop(i) = ColorTextLabelTop()

                    PanelTypeBitmap(i - 1) = cCopy.GetFormImage(pnlDesign)

                    SetupPanelOptionStructure(i - 1)

                    ' Both legend columns get the same FabricColorLegend result.
                    For f0 = 0 To 1
                        strFabricLegend(i - 1, f0) = FabricColorLegend()
                    Next f0
                    For f0 = 0 To 2
                        Text_Notes(i - 1, f0) = Text_Note(f0)
                    Next f0
                    i = i + 1
                Else
                    ' A failed load returns at once. The INI print flags are not written, the form
                    ' stays visible, the preview is not shown and printPreview stays True.
                    Exit Sub 'if cant open a file exit sub
                End If
            End If
        Next x

        ' Sets both Print flags in the INI to False, then hides the form and opens the preview for
        ' SelectedListIndex types.
        cmm.INI_Write("Print", "MeVisible", "False", strPathINI)
        cmm.INI_Write("Print", "PrintClosed", "False", strPathINI)

        Visible = False
        ShowPrintPreview(SelectedListIndex)
    End Sub
    ''' <summary>
    ''' Fills option row set m from one shared row counter y: first the placed pads with a non-blank
    ''' caption and TileON_Counter &gt; 0, then the visible panels 7 down to 0 whose part number box
    ''' is visible and whose FrameON_Counter &gt; 0. Each new row grows all six arrays to the same
    ''' length, which keeps them parallel.
    ''' </summary>
    Private Sub SetupPanelOptionStructure(m As Integer)
        Dim y As Integer = -1
        Dim j As Integer, i As Integer
        For i = 0 To 14
            With cTile(i)
                If .Placed Then
                    If .Caption.Trim <> "" Then
                        If .TileON_Counter > 0 Then
                            y = y + 1
                            ' Grows the outer array so that index m exists, and Preserve keeps the
                            ' rows of earlier types.
                            ReDim Preserve PanelOptionPreview(0 To m)
                            ReDim Preserve PanelOptionPreview(m).Side(0 To y)
                            ReDim Preserve PanelOptionPreview(m).PN(0 To y)
                            ReDim Preserve PanelOptionPreview(m).OC(0 To y)
                            ReDim Preserve PanelOptionPreview(m).OD(0 To y)
                            ReDim Preserve PanelOptionPreview(m).UL(0 To y)
                            ReDim Preserve PanelOptionPreview(m).IndexLevel(0 To y)
                            PanelOptionPreview(m).PN(y) = .PartNumber
                            PanelOptionPreview(m).Side(y) = ConvertTileLocation_Str(.PanelLocation)
                            PanelOptionPreview(m).IndexLevel(y) = .Level
                            PanelOptionPreview(m).OC(y) = ""
                            PanelOptionPreview(m).OD(y) = ""
                            PanelOptionPreview(m).UL(y) = ""
                        End If
                    End If
                End If
            End With
        Next i

        For j = 7 To 0 Step -1
            With cPanel(j)
                If (.Visible) Then
                    If (pnlPartnumber(j).Visible) Then
                        If .FrameON_Counter > 0 Then
                            y = y + 1
                            ReDim Preserve PanelOptionPreview(0 To m)
                            ReDim Preserve PanelOptionPreview(m).Side(0 To y)
                            ReDim Preserve PanelOptionPreview(m).PN(0 To y)
                            ReDim Preserve PanelOptionPreview(m).OC(0 To y)
                            ReDim Preserve PanelOptionPreview(m).OD(0 To y)
                            ReDim Preserve PanelOptionPreview(m).UL(0 To y)
                            ReDim Preserve PanelOptionPreview(m).IndexLevel(0 To y)
                            With PanelOptionPreview(m)
                                .PN(y) = cPanel(j).PartNumber
                                .Side(y) = " "
                                ' The new element starts at 0 after the Preserve grow, so every
                                ' panel row ends with IndexLevel 1, unlike pad rows, which take
                                ' the pad's Level.
                                .IndexLevel(y) += 1
                                .OC(y) = ""
                                .OD(y) = ""
                                .UL(y) = ""
                            End With
                        End If
                    End If
                End If
            End With
        Next j

        ' ItemCount holds the last row index, not the number of rows, so three rows give 2. With
        ' no rows it is left unchanged.
        If y >= 0 Then PanelOptionPreview(m).ItemCount = y
    End Sub
    ''' <summary>Assign the row of pads</summary>
    Private Function ColorTextLabelTop() As String
        Dim i As Integer, y As Integer, x As Integer
        Dim xLocatation(7) As Integer
        Dim yLocatation(7) As Integer
        Dim colorLabel As String = ""
        Dim colorLabelTop As String = ""

        ' Returns "left|right", where each part is a comma list of pad Top - 60 values in pad
        ' index order. For example, an Outside pad at Top 200, an Inside pad at 260 and an Outside
        ' pad at 320 give "140,260|200".
        y = 0
        x = 0
        For i = 0 To 14
            With cTile(i)
                If .Placed Then
                    ' Any location other than Inside goes to the left group here.
                    ' ColorTextLabel takes only front pads for its left group.
                    If .PanelLocation = Inside Then 'rear 
                        yLocatation(y) = .Top - 60
                        If colorLabelTop = "" Then
                            ' The Integer is converted to text implicitly when it is assigned to
                            ' the String.
                            colorLabelTop = yLocatation(y)
                        Else
                            colorLabelTop = colorLabelTop & "," & yLocatation(y)
                        End If
                        y = y + 1
                    Else
                        'remember the y = i value that has junk on it
                        xLocatation(x) = cTile(i).Top - 60
                        If colorLabel = "" Then
                            colorLabel = xLocatation(x)
                        Else
                            colorLabel = colorLabel & "," & xLocatation(x)
                        End If
                        x = x + 1
                    End If
                End If
            End With
        Next i
        Return colorLabel & "|" & colorLabelTop
    End Function
    ''' <summary>Assign the row of pads</summary>
    Private Function ColorTextLabel() As String
        Dim i As Integer, y As Integer, x As Integer
        Dim xLabel(7) As String
        Dim YLabel(7) As String
        Dim colorLabel As String = ""
        Dim colorLabelTop As String = ""
        ' Same "left|right" layout as ColorTextLabelTop, but each entry is the legend text found
        ' for the pad's ButtonColor. Front (Outside) pads go left, Inside pads go right, and pads
        ' with any other location are left out. Note that x counts the Inside pads here.
        y = 0
        x = 0
        For i = 0 To 14
            With cTile(i)
                If .Placed Then
                    If .PanelLocation = Inside Then 'rear 
                        YLabel(x) = FindColorLabel(.ButtonColor, -1)
                        If colorLabelTop = "" Then
                            colorLabelTop = YLabel(x)
                        Else
                            colorLabelTop = colorLabelTop & "," & YLabel(x)
                        End If
                        x = x + 1
                    End If
                    If .PanelLocation = Outside Then 'front 
                        xLabel(y) = FindColorLabel(.ButtonColor, -1)
                        If colorLabel = "" Then
                            colorLabel = xLabel(y)
                        Else
                            colorLabel = colorLabel & "," & xLabel(y)
                        End If
                        y = y + 1
                    End If
                End If
            End With
        Next i
        Return colorLabel & "|" & colorLabelTop
    End Function
    Private Sub DoPrint()
        ' Printing needs a saved type. cPrint.DoPrint returns the count stored in
        ' SelectedListIndex, and a negative value skips gathering.
        If newType = False And typeChanged = False Then
            SelectedListIndex = cPrint.DoPrint(strTheProjectPath, My.Resources.PBHW)
            ' TotalPanelTypeToPrint is passed as the last index to scan in SelectedTypesToPrint.
            If SelectedListIndex >= 0 Then SetPrintVariables(cPrint.TotalPanelTypeToPrint, cPrint.SelectedTypesToPrint)
        Else
            MsgBox("To print, You must save this panel type.", vbInformation, STITLE)
        End If
    End Sub
    Private Sub DoPrintPreview()
        Dim i As Integer, pnlTypeName As String
        ' Nothing happens, with no message, unless panel slot 0 is showing.
        If (Outsidepanel(0).Visible) Then
            If newType = True Or typeChanged = True Then
                MsgBox("To preview, You must save this panel type.", vbInformation, "Panel Type Preview")
                Exit Sub
            End If

            'select correct panel type here and get the file name

            ReDim SelectedTypes(0 To lstTypesList.Items.Count - 1)
            'only preview the panel type just saved. (INCH 2.0)
            pnlTypeName = strPanelTypeName & ".pty"
            For i = 0 To lstTypesList.Items.Count - 1
                If pnlTypeName = CStr(lstTypesList.Items(i)) Then
                    SelectedTypes(i) = pnlTypeName
                    Exit For
                End If
            Next i
            ' Sizes the print arrays for exactly one type. If no list entry matched, nothing is
            ' loaded but the preview is still opened.
            SelectedListIndex = 1
            System.Windows.Forms.Application.DoEvents()
            SetPrintVariables(lstTypesList.Items.Count - 1, SelectedTypes)
        End If
    End Sub

End Class
