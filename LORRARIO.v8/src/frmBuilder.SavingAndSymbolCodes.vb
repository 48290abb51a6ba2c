' Works out the save-time data for the panel being built and writes the output files. This covers
' whether the tile layout is complete, which widths are allowed, which pads sit inside and
' outside, which pads are ported, how many components there are and which symbol names to use.
' Every method reads shared form state, mainly cPanel(0) for the panel's type, power and cap
' settings and cTile(0) to cTile(14) for the tiles. Several methods store their results in
' form-level flags and arrays instead of returning them. SaveFiles is the save entry point: it
' checks the name and project path, measures completeness and writes the type file, and only for a
' complete panel goes on to the further outputs. The component and code writers send keyed text
' lines to file number 1, and the ported pad name reads flags that FindPortedSide sets, so those
' names mean something only after that scan.
Imports System.Configuration
Imports System.Drawing.Printing
Imports LORRARIO.v8.mDeclare
Imports LORRARIO.v8.mComm
Imports C1.Win.Command
Imports System.Diagnostics.FileVersionInfo
Imports SelreBex.v8


Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    '----- creates an array for the 6 panels
    '----- that make up each preview

    '----- Detects In and Out pads
    '----- Store in and out pad index

    Dim d As Integer

    '----- look for type designation of panel directly across from the one being placed
    Private Sub FindOppositeIndexLetter(ByVal PadOppositeIndex As Integer)

        ' Turns the tile at the given index into a one-letter type code plus power flags, stored
        ' in form-level fields rather than returned. An index of 100 means there is no opposite
        ' tile, so the method returns at once and the fields still hold the values an earlier call
        ' left.
        If PadOppositeIndex = 100 Then
            Exit Sub
        End If

        ' A tile type not named in any Case also leaves all four fields unchanged. Most types get
        ' a letter, with power False and "N" for both power strings. The off-modular and
        ' Technolegy group is the only one that sets power True, with an empty letter and empty
        ' power strings.
        Select Case cTile(PadOppositeIndex).Type

            ' None_PT differs from the other "_" cases (glazed back and open back) because it
            ' leaves the power strings empty instead of "N".
            Case HWPAD.TileTypes.None_PT
                PadOppositeIndex_Type = "_"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = ""
                OppositeSide_PowerComm = ""

            Case HWPAD.TileTypes.Acoustic
                PadOppositeIndex_Type = "A"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Fabric
                PadOppositeIndex_Type = "F"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Glazed_Back_DblClr, HWPAD.TileTypes.Glazed_Back_SnglClr
                PadOppositeIndex_Type = "_"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Glazed_DblClear, HWPAD.TileTypes.Glazed_SnglClear
                PadOppositeIndex_Type = "G"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Markerboard
                PadOppositeIndex_Type = "M"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Open_PT_Back
                PadOppositeIndex_Type = "_"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Open_PT
                PadOppositeIndex_Type = "O"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Painted
                PadOppositeIndex_Type = "P"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"

            Case HWPAD.TileTypes.Off_Mdl_Fabric, HWPAD.TileTypes.Off_Mdl_Acoustic, HWPAD.TileTypes.Off_Mdl_Painted, HWPAD.TileTypes.Off_Mdl_Wood, HWPAD.TileTypes.Off_Mdl_Translucent, HWPAD.TileTypes.Off_Mdl_Perforated, HWPAD.TileTypes.Technolegy_Fab, HWPAD.TileTypes.Technolegy_Slat
                PadOppositeIndex_Type = ""
                OppositeSide_Power = True
                OppositeSide_PowerNumber = ""
                OppositeSide_PowerComm = ""

            Case HWPAD.TileTypes.Wood, HWPAD.TileTypes.Wood_Sets
                PadOppositeIndex_Type = "W"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Perforated
                PadOppositeIndex_Type = "H"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Slat
                PadOppositeIndex_Type = "Y"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Fabric_Hard
                PadOppositeIndex_Type = "Z"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Translucent
                PadOppositeIndex_Type = "X"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Scrim
                PadOppositeIndex_Type = "K"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Special
                PadOppositeIndex_Type = "C"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
            Case HWPAD.TileTypes.Monolithic_Removable
                PadOppositeIndex_Type = "R"
                OppositeSide_Power = False
                OppositeSide_PowerNumber = "N"
                OppositeSide_PowerComm = "N"
        End Select

    End Sub

#Region " Saving "

    '----- two number must match for save
    Private Function CheckIfPanelComplete() As Boolean

        ' It is true if the pattern is finished.
        ' It is false if the pattern is unfinished (not all tiles have
        ' been placed).
        '
        ' One common need is to find out whether or not  the
        ' pattern is finished. The Complete property is True if picture
        ' completely filled with pads.

        Dim isComplete As Boolean

        ' Completeness compares a target built from the three stack-on indicator labels with a
        ' weighted count of placed tiles. The labels are summed and doubled, so 2, 1 and 1 give 8.
        ' Each label's text must convert to Integer or CType throws.
        isComplete = False

        '----- wieldina model bug, blionk for super model
        Dim stackon_ind As Integer = CType(lblStackOn_Indicator(0).Text, Integer) + CType(lblStackOn_Indicator(1).Text, Integer) + CType(lblStackOn_Indicator(2).Text, Integer)

        stackon_ind = stackon_ind * 2

        ' A super panel raises the target by 2, so the example above becomes 10.
        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Super Then
            stackon_ind = stackon_ind + 2
        End If

        Debug.Print(stackon_ind)

        Dim tileTotal As Integer

        ' When all indicators are zero and the panel is not a super panel, the target is 0. The
        ' tile scan is then skipped, tileTotal stays 0 and the panel counts as complete.
        If stackon_ind <> 0 Then

            Dim I As Integer

            ' All 15 tile slots are checked, but only placed tiles add to the total.
            For I = 0 To 14
                With cTile(I)
                    If .Placed Then
                        '----- add 1/4
                        If .Type = HWPAD.TileTypes.Markerboard _
                        And .TileHeight = HWPAD.TileHeights.height_32in Then
                            ' A 32 inch markerboard weighs 2 units.
                            tileTotal = tileTotal + 2
                            '----- tmp model, because of painted nylon trim.
                        ElseIf .Type = HWPAD.TileTypes.Monolithic_Removable _
                        Or .Type = HWPAD.TileTypes.Wood_Sets Then
                            ' Removable monolithic and wood set tiles weigh by height: 3 for 42 or
                            ' 48 inch, 4 for 58 or 64, and 5 for 74 or 80. At any other height
                            ' they add nothing.
                            If .TileHeight = HWPAD.TileHeights.height_42in _
                            Or .TileHeight = HWPAD.TileHeights.height_48in Then
                                tileTotal = tileTotal + 3
                            ElseIf .TileHeight = HWPAD.TileHeights.height_58in _
                            Or .TileHeight = HWPAD.TileHeights.height_64in Then
                                tileTotal = tileTotal + 4
                            ElseIf .TileHeight = HWPAD.TileHeights.height_74in _
                            Or .TileHeight = HWPAD.TileHeights.height_80in Then
                                tileTotal = tileTotal + 5
                            End If
                        Else
                            ' Every other placed tile goes through Increase1.
                            Increase1(tileTotal)
                        End If
                    End If
                End With
            Next I

        End If


        ' The panel is complete once the weighted total reaches or passes the target. Example with
        ' a target of 8: a 32 inch markerboard (2) plus a 58 inch removable tile (4) gives 6,
        ' which is short of 8, so the result is False.
        If tileTotal < stackon_ind Then
            isComplete = False
        Else
            isComplete = True
        End If

        Return isComplete
    End Function

    ''' <summary>
    ''' Checks the input, writes the type file and, for a complete panel, the further outputs, then
    ''' updates the saved-types list. It returns True only when Save_PTY succeeded. The three early
    ''' checks return before the wait cursor and the Wait flag are set, so nothing needs undoing on
    ''' those paths.
    ''' </summary>
    Private Function SaveFiles() As Boolean

        ' It saves the SIF and PTY files

        Dim strPtyFileName As String
        Dim bRet As Boolean
        Dim Message As String
        Dim ComponentYN As Boolean

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_None Then
            MsgBox("There is currently no type to save.", MsgBoxStyle.Information, "Save File")
            Return False
        End If

        '----- force save of panel type name
        If (strPanelTypeName = "") Then
            MsgBox("Panel Type name cannot be empty.", MsgBoxStyle.Information, "  Invalid Panel Type Name")

            ' When the name is empty and the total-height label is numeric, that label is copied
            ' into the types box as a name for the next attempt.
            If IsNumeric(Me.lblTotalHeight.Text) Then

                Me.cboTypes.Text = Me.lblTotalHeight.Text
            End If

            Return False
        End If

        If strTheProjectPath = "" Then
            MsgBox("There is currently no project path set." & vbCr & _
                           "Save files are saved to the project directory, so can not continue.", _
            MsgBoxStyle.Exclamation, "  No Project Path Specified - Can Not Save")
            Return False
        End If

        'make sure any name typed in save will work
        strPanelTypeName = cValidation.ValidPanelTypeName(strPanelTypeName)

        ' The cleaned name is shown in the box and used in every output path below, so the file
        ' names match the text the user sees.
        Me.cboTypes.Text = strPanelTypeName

        ' The type file goes straight into the project folder with the .pty extension. The other
        ' outputs go to strTheSIFFiles_Dir and strThe3DSym_Dir.
        strPtyFileName = strTheProjectPath & "\" & strPanelTypeName & ".pty"


        ' Now that SI Files are going to be part of the PanelType setup database
        ' SIs need to be created when the PTY is saved
        ComponentYN = CheckIfPanelComplete()

        'Saving & Setting up busybox
        Me.Cursor = Cursors.WaitCursor
        ' Wait stays True for the whole save and is cleared at the end on both the success path
        ' and the failure path.
        Wait = True

        ' Save_PTY runs for complete and incomplete panels alike, and its result alone decides
        ' success. ComponentYN, measured just before, only decides whether the SIF, MSB and bitmap
        ' outputs follow.
        bRet = Save_PTY(strPtyFileName)
        Debug.Print(bRet)

        If bRet Then

            If ComponentYN Then
                ' The SIF call gets only the directory, while the MSB and bitmap calls get full
                ' paths built from the panel type name.
                Save_SIF(strTheSIFFiles_Dir)
                Save_MSB(strThe3DSym_Dir & "\" & strPanelTypeName & ".msb")
                SavePanelBMP(strTheSIFFiles_Dir & "\" & strPanelTypeName)
            Else
                Message = "You have not yet finished this panel and it is therefore an invalid panel." & Chr(13) & _
                            " The panel will be saved so that you can load it in the panel builder in the future, " & _
                        "but no .SIF file will be created for it, and you will not be able to use it in AutoCAD." & Chr(13) & Chr(13) & _
                        "Once you have completed this panel, a .SIF file will be created for it and you'll be able to " & _
                        "use it in AutoCAD."
                MsgBox(Message, MsgBoxStyle.Critical, "  Panel Invalid - Not Completed")

            End If

            Dim strListName As String = strPanelTypeName & ".pty"
            Dim m As Integer
            With lstTypesList
                ' FindString matches by prefix and ignores case, so the entry is added only when
                ' no list item starts with the same text. The loop then clears the current
                ' selection before the saved entry is selected.
                If .FindString(strListName) < 0 Then .Items.Add(strListName)
                For m = 0 To lstTypesList.Items.Count - 1
                    If .SelectedIndex = m Then .SetSelected(m, False)
                Next m
                .SelectedIndex = .FindString(strListName)
            End With
            ' After a successful save the type is no longer new and the changed flag is cleared.
            ' cmm.ReplaceExistingFile is also reset to False before the view switches to the panel
            ' types tab.
            newType = False

            Status_Text_Icon("File Saved", Nothing)
            If typeChanged = True Then
                typeChanged = False
            End If
            SaveFiles = True
            cmm.ReplaceExistingFile = False
            C1DockingTab1.SelectedTab = c1dtpPanelTypes1
        Else
            ' On failure the list, the flags and the selected tab stay as they were.
            Status_Text_Icon("File not saved.", Nothing)
            SaveFiles = False
        End If

        'End of Busybox if
        Me.Cursor = Cursors.Default
        Wait = False

    End Function

#End Region

    '-----clear index of existing inside/outside pads
    Private Sub FindInsideOutsidePads()
        'Find inside and outside Pad
        Dim I As Integer

        '----- initialiaze detect levels
        '      matrices
        For I = 1 To 7
            ' Scans the 15 tiles and records, for each level from 1 to 7, which placed tile index
            ' sits inside and which sits outside. Only the Found flags are reset, and PadInside
            ' and PadOutside keep old indexes for levels not found. A level's index therefore
            ' means something only when its Found flag is True.
            FoundInside(I) = False
            FoundOutside(I) = False
        Next I

        '----- look for pads, set found pad index as array index
        '      of level
        For I = 0 To 14
            With cTile(I)
                If .Placed Then

                    ' Levels outside 1 to 7 and tiles with any other location are ignored. If two
                    ' placed tiles share a location and level, the higher index wins because it is
                    ' written last.
                    If .PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Inside Then

                        If .Level = 1 Then
                            PadInside(1) = I
                            FoundInside(1) = True
                        ElseIf .Level = 2 Then
                            PadInside(2) = I
                            FoundInside(2) = True
                        ElseIf .Level = 3 Then
                            PadInside(3) = I
                            FoundInside(3) = True
                        ElseIf .Level = 4 Then
                            PadInside(4) = I
                            FoundInside(4) = True
                        ElseIf .Level = 5 Then
                            PadInside(5) = I
                            FoundInside(5) = True
                        ElseIf .Level = 6 Then
                            PadInside(6) = I
                            FoundInside(6) = True
                        ElseIf .Level = 7 Then
                            PadInside(7) = I
                            FoundInside(7) = True
                        End If

                    ElseIf .PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Outside Then

                        If .Level = 1 Then
                            PadOutside(1) = I
                            FoundOutside(1) = True
                        ElseIf .Level = 2 Then
                            PadOutside(2) = I
                            FoundOutside(2) = True
                        ElseIf .Level = 3 Then
                            PadOutside(3) = I
                            FoundOutside(3) = True
                        ElseIf .Level = 4 Then
                            PadOutside(4) = I
                            FoundOutside(4) = True
                        ElseIf .Level = 5 Then
                            PadOutside(5) = I
                            FoundOutside(5) = True
                        ElseIf .Level = 6 Then
                            PadOutside(6) = I
                            FoundOutside(6) = True
                        ElseIf .Level = 7 Then
                            PadOutside(7) = I
                            FoundOutside(7) = True
                        End If

                    End If

                End If
            End With

        Next I


        ' DoEvents lets the form handle pending window messages before control returns to the
        ' caller.
        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Returns the part after the last slash or backslash, treating both as separators. Replacing
    ''' one character with another keeps every position, so the index found in the changed text also
    ''' works on the original. Example: "C:\a/b.pty" has its last separator at position 5, which
    ''' gives "b.pty". Text with no separator comes back unchanged.
    ''' </summary>
    Private Function FindFileName(ByVal FileName As String) As String
        Dim BackSlash As Integer
        Dim hold As String

        'Returns just the file name without the dir
        BackSlash = InStrRev(FileName.Replace("/", "\"), "\")
        If BackSlash > 0 Then
            hold = Mid(FileName, BackSlash + 1)
        Else
            hold = FileName
        End If
        Return hold
    End Function

    ''' <summary>
    ''' Decides whether the current setup allows the given width in inches, checking power, then
    ''' panel type, then placed tiles. Any failing rule returns False at once; otherwise the end
    ''' returns True.
    ''' </summary>
    Private Function WidthOK(ByVal Panel_Width As Integer) As Boolean
        '11/11/05
        'Checks the configuration and returns its Availably based on the Panel Width

        Select Case cPanel(0).Base_PowerType
            ' Assigning WidthOK here does not end the function, so the panel type and tile checks
            ' below still run.
            Case cHWPanel.PowerTypes.PW_None, cHWPanel.PowerTypes.PW_NonePoweredNYPA, cHWPanel.PowerTypes.PW_OpenBase
                WidthOK = True

            ' These powered bases rule out 18 inch panels only.
            Case cHWPanel.PowerTypes.PW_3Circuit, cHWPanel.PowerTypes.PW_4Circuit22, cHWPanel.PowerTypes.PW_4Circuit31
                If Panel_Width = 18 Then
                    Return False
                End If
            ' NRC bases depend on the raceway cover. The in, out and two covers reject 18, and the
            ' other single-gang and info covers reject 18 and 24. The single-gang two cover
            ' rejects 18, 24 and 30, so 36 is the smallest width it passes here.
            Case cHWPanel.PowerTypes.PW_3CirCuitNRC, cHWPanel.PowerTypes.PW_4Circuit22NRC, cHWPanel.PowerTypes.PW_4Circuit31NRC
                Select Case cPanel(0).Base_RacewayCover
                    Case cHWPanel.NoRaceWayCover.NRC_OrdSep, cHWPanel.NoRaceWayCover.NRC_NonePower
                        WidthOK = True
                    Case cHWPanel.NoRaceWayCover.NRC_PowerIn, cHWPanel.NoRaceWayCover.NRC_PowerOut, cHWPanel.NoRaceWayCover.NRC_PowerTwo
                        If Panel_Width = 18 Then
                            Return False
                        End If
                    Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangIn, cHWPanel.NoRaceWayCover.NRC_PowerSingleGangOut, cHWPanel.NoRaceWayCover.NRC_PowerInfoIn, cHWPanel.NoRaceWayCover.NRC_PowerInfoOut, cHWPanel.NoRaceWayCover.NRC_PowerInfoTwo
                        If Panel_Width = 18 Or Panel_Width = 24 Then
                            Return False
                        End If
                    Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangTwo
                        If Panel_Width = 18 Or Panel_Width = 24 Or Panel_Width = 30 Then
                            Return False
                        End If
                End Select
        End Select


        ' Glass panels accept only 24 inches and door panels only 36 or 42, whatever the power
        ' rules allowed.
        If cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel Then
            If Panel_Width <> 24 Then
                Return False 'No need to worry about others
            Else
                'Mark the Bottom Trim as already adjust
                Dim BottomTrimAdjust As Boolean = True
            End If
        End If

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
            If Panel_Width <> 36 And Panel_Width <> 42 Then
                Return False
            Else
                Dim BottomTrimAdjust As Boolean = True
            End If
        End If

        For I = 0 To 14
            With cTile(I)
                If .Placed Then
                    ' Tile types are compared as Integer. Hard fabric, slat, translucent,
                    ' off-modular and removable tiles rule out 18 inches, and Technolegy tiles
                    ' rule out 18 and 24.
                    Select Case CInt(.Type)

                        Case HWPAD.TileTypes.Fabric_Hard, HWPAD.TileTypes.Slat, HWPAD.TileTypes.Translucent
                            If Panel_Width = 18 Then
                                Return False
                            End If
                        Case HWPAD.TileTypes.Off_Mdl_Fabric, HWPAD.TileTypes.Off_Mdl_Acoustic, HWPAD.TileTypes.Off_Mdl_Painted, HWPAD.TileTypes.Off_Mdl_Wood, HWPAD.TileTypes.Off_Mdl_Translucent, HWPAD.TileTypes.Off_Mdl_Perforated
                            If Panel_Width = 18 Then
                                Return False
                            End If
                        Case HWPAD.TileTypes.Monolithic_Removable
                            If Panel_Width = 18 Then
                                Return False
                            End If
                        Case HWPAD.TileTypes.Technolegy_Fab, HWPAD.TileTypes.Technolegy_Slat
                            If Panel_Width = 18 Or Panel_Width = 24 Then
                                Return False
                            End If
                    End Select
                End If
            End With
        Next I
        Return True
    End Function

    ''' <summary>
    ''' Resets the six found flags and both ported-side flags, so the scan that follows starts from
    ''' False.
    ''' </summary>
    Private Sub ClearPortedside()
        PortedInside = False
        Portedoutside = False

        Outside_FoundCob = False
        Outside_FoundPow = False
        Outside_FoundComm = False
        Inside_FoundComm = False
        Inside_FoundPow = False
        Inside_FoundCob = False
    End Sub

    ''' <summary>
    ''' Marks a side as ported when a placed Technolegy_Fab tile is found on it, and both sides can
    ''' be marked. Within this file only the Cob flags are set here; the Comm and Pow flags stay
    ''' False after the reset.
    ''' </summary>
    Private Sub FindPortedSide()
        ClearPortedside()

        For I = 0 To 14
            With cTile(I)
                If .Placed Then
                    If .Type = HWPAD.TileTypes.Technolegy_Fab Then
                        If .PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Outside Then
                            Portedoutside = True
                            Outside_FoundCob = True
                        ElseIf .PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Inside Then
                            PortedInside = True
                            Inside_FoundCob = True
                        End If
                    End If
                End If
            End With
        Next I

    End Sub

    ''' <summary>
    ''' Counts 2D components: one for the base panel, plus one for each placed off-modular or
    ''' Technolegy tile.
    ''' </summary>
    Private Function Component2D() As Integer
        'For Now Just Return the number of Symbols
        Dim ComponentCount As Integer
        'First Find the Number of Components
        ComponentCount = 1

        ' Visible outside panels 1 to 5 count only for topper and canopy types; for any other type
        ' this loop adds nothing.
        For J = 1 To 5
            If Outsidepanel(J).Visible = True Then
                If cPanel(0).Type = cHWPanel.PanelTypes.PT_Topper Or cPanel(0).Type = cHWPanel.PanelTypes.PT_Canopy Then
                    Increase1(ComponentCount)
                End If
            End If
        Next J

        For I = 0 To 14
            With cTile(I)
                If .Placed Then
                    Select Case .Type
                        Case HWPAD.TileTypes.Off_Mdl_Acoustic, HWPAD.TileTypes.Off_Mdl_Fabric, HWPAD.TileTypes.Off_Mdl_Painted, HWPAD.TileTypes.Off_Mdl_Perforated, HWPAD.TileTypes.Off_Mdl_Translucent, HWPAD.TileTypes.Off_Mdl_Wood, HWPAD.TileTypes.Technolegy_Fab, HWPAD.TileTypes.Technolegy_Slat
                            Increase1(ComponentCount)
                    End Select
                End If
            End With
        Next I

        Return ComponentCount

    End Function

    ''' <summary>
    ''' Counts 3D components from a starting value that depends on the panel type: door 1, glass 2,
    ''' monolithic 3, super 1 and any other type 0.
    ''' </summary>
    Private Function Component3D() As Integer
        'First Find the Number of Components
        Dim ComponentCount As Integer

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
            ComponentCount = 1
        ElseIf cPanel(0).Type = cHWPanel.PanelTypes.PT_GlassPanel Then
            ComponentCount = 2
        ElseIf cPanel(0).Type = cHWPanel.PanelTypes.PT_Monolithic Then
            ComponentCount = 3
        ElseIf cPanel(0).Type = cHWPanel.PanelTypes.PT_Super Then
            ComponentCount = 1
        End If

        For J = 1 To 5
            If Outsidepanel(J).Visible Then
                If cPanel(0).Type = cHWPanel.PanelTypes.PT_Topper Or cPanel(0).Type = cHWPanel.PanelTypes.PT_Canopy Then
                    Increase1(ComponentCount)
                End If
            End If
        Next J

        ' Every placed tile adds one except glazed back, open back and none tiles, which the empty
        ' Case skips.
        For I = 0 To 14
            With cTile(I)
                If .Placed Then
                    ' Only the 3d symbol is needed
                    Select Case CInt(.Type)
                        Case HWPAD.TileTypes.Glazed_Back_SnglClr, HWPAD.TileTypes.Glazed_Back_DblClr, HWPAD.TileTypes.Open_PT_Back, HWPAD.TileTypes.None_PT
                        Case Else
                            Increase1(ComponentCount)
                    End Select

                End If
            End With
        Next I

        ' Any top cap other than "N" adds one more component.
        If cPanel(0).TopCap <> "N" Then Increase1(ComponentCount)

        Return ComponentCount
    End Function

    ''' <summary>
    ''' Writes the closing keys of a 2D component section: an insertion point at the origin, zero
    ''' rotation and EX=1, where the 3D writers use EX=0. The lines go to file number 1, which must
    ''' already be open for output or PrintLine throws.
    ''' </summary>
    Private Sub Component2D_Codes2()

        PrintLine(1, "IP=" & "0,0,0")
        PrintLine(1, "RT=" & "0")
        PrintLine(1, "EX=" & "1")

    End Sub

    ''' <summary>
    ''' Starts a 2D component section with a blank line, a "[Comp_s_c]" header from the two
    ''' counters, and a CT line that appends " Panel" to the symbol text. Example: 3, 2 and "Base"
    ''' give [Comp_3_2] and CT=Base Panel. Keys written after this call fall under this header until
    ''' the next one.
    ''' </summary>
    Private Sub Component2D_Codes(ByVal symCount As Integer, ByVal ComCount As Integer, ByVal thisSymbol As String)

        PrintLine(1, "")
        PrintLine(1, "[Comp_" & symCount & "_" & ComCount & "]")
        PrintLine(1, "CT=" & thisSymbol & " Panel")

    End Sub

    ''' <summary>
    ''' Writes only the blank line and the section header for a 3D component. The keys under it come
    ''' from later calls such as Component3D_Codes2 or RaceWay3D_Codes.
    ''' </summary>
    Private Sub Component3D_Codes1(ByVal symCount As Integer, ByVal thisComponent As Integer)

        PrintLine(1, "")
        PrintLine(1, "[Comp_" & symCount & "_" & thisComponent & "]")

    End Sub

    ''' <summary>
    ''' Puts the insertion point at the center of the width and depth, at height Z. The / operator
    ''' divides as Double, so odd sizes give halves: width 31 and depth 25 at Z 0 write
    ''' IP=15.5,12.5,0.
    ''' </summary>
    Private Sub Component3D_Codes2(ByVal iWidth As Integer, ByVal Depth As Integer, ByVal Z As Integer, ByVal RT As Integer)

        PrintLine(1, "IP=" & iWidth / 2 & "," & Depth / 2 & "," & Z)
        PrintLine(1, "RT=" & RT)
        PrintLine(1, "EX=" & "0")

    End Sub

    ''' <summary>
    ''' Writes the full key set for a raceway under a header that is already written. It uses layer
    ''' HW3RACEWAY-008 and the name from SymbolName3D_Raceway, centered the same way as
    ''' Component3D_Codes2 but at height 0.
    ''' </summary>
    Private Sub RaceWay3D_Codes(ByVal thisSymbol As String, ByVal iWidth As Integer, ByVal Depth As Integer)

        PrintLine(1, "CT=" & thisSymbol & " RaceWay")
        PrintLine(1, "LC=HW3RACEWAY-008")
        PrintLine(1, "SN=" & SymbolName3D_Raceway(iWidth))
        PrintLine(1, "IP=" & iWidth / 2 & "," & Depth / 2 & ",0")
        PrintLine(1, "RT=0")
        PrintLine(1, "EX=0")

    End Sub

    ''' <summary>
    ''' Builds the 3D raceway name as "-00" plus the width, followed by a three-character code. The
    ''' code comes from the base power type and, for NRC bases, from the raceway cover. Example:
    ''' width 30 with no power gives "-0030BN3". A width of 120 gives "-00120" before the code,
    ''' because no padding is applied.
    ''' </summary>
    Function SymbolName3D_Raceway(ByVal RacewayWidth As Integer) As String
        '      0  = No Power
        '      1  = 3 Circuit                                  'OK
        '      2  = 3 circuit With 1 20Amp NEMA L520, 1 15Amp Switch
        '      3  = 3 circuit, 18" Receptacles only.
        '      4  = 4 Circuit 2-2 duplex
        '      5  = 4 Circuit 3-1 duplex                       'OK
        '      6  = Hardwire
        '      7  = 3 '' 3 Circuit NYC
        '      8  = 3 '' 3 Circuit NYPA
        '      9  = 3 '' 4 Circuit 2-2 NYC
        '      10 = 3 '' 4 Circuit 2-2 NYPA
        '      11 = 3 '' 4 Circuit 3-1 NYC
        '      12 = 3 '' 4 Circuit 3-1 NYPA
        '      Of the new circuit 20A Dplx/Quad, its ordering
        '      is different, but the table should yield the same
        '      SN.
        '
        '      13 = "Port for NRC Raceway - Order Separately"
        '      14 = "None - Power Matting Only"
        '      15 = "Base panel includes power for C13 and L6-20"
        '      16 = "Base panel includes power for C13 and L6-20" 15 & 16 have same table result
        '      17 = Power for two C13 cords (single-gang C14) available from the factory - furnish power in this section which is field joined to the factory power stub.
        '      19 = "Power for two L6-20 cords (single-gang 6-20R) available from the factory - furnish power in this section which is field joined to the factory power stub."
        '      20 = 3 circuit NRC
        '      21 = Base panel includes power for two C13 cords per module (single-gang C14) which are field joined to the info-tech power cords.
        '      22 = Base panel includes power for two L6-20 cords per module (single-gang 6-20R) which is are joined to the info-tech power cord.

        '      The Power String produced for the Template String may
        '       take one of 7 values:
        '        PS1, PS2, PS3, PS4, PS5, PS6, and PS7. The mapping

        'NOTE For Downition please see Wpanspecs.xls for logic on how I came up with this

        Dim coreName As String = "-00" & RacewayWidth

        Select Case cPanel(0).Base_PowerType
            Case cHWPanel.PowerTypes.PW_OpenBase
                Return coreName & "BO3"
            Case cHWPanel.PowerTypes.PW_None '0
                Return coreName & "BN3"
            Case cHWPanel.PowerTypes.PW_NonePoweredNYPA
                Return coreName & "BM3"
            ' Standard, NYC and NYPA circuit bases and hardwire all share the BP3 code.
            Case cHWPanel.PowerTypes.PW_3Circuit, cHWPanel.PowerTypes.PW_4Circuit22, _
                cHWPanel.PowerTypes.PW_4Circuit31, cHWPanel.PowerTypes.PW_Hardwire
                Return coreName & "BP3"
            Case cHWPanel.PowerTypes.PW_3CircuitNYC, cHWPanel.PowerTypes.PW_3CircuitNYPA, _
                cHWPanel.PowerTypes.PW_4Circuit22NYC, cHWPanel.PowerTypes.PW_4Circuit22NYPA, _
                cHWPanel.PowerTypes.PW_4Circuit31NYC, cHWPanel.PowerTypes.PW_4Circuit31NYPA

                Return coreName & "BP3"
            ' For NRC bases the cover picks the code. Ordered-separately and none-power covers use
            ' the same BN3 code as an unpowered base, and the two cover uses BP3 like a standard
            ' powered base.
            Case cHWPanel.PowerTypes.PW_3CirCuitNRC, cHWPanel.PowerTypes.PW_4Circuit22NRC, cHWPanel.PowerTypes.PW_4Circuit31NRC

                Select Case cPanel(0).Base_RacewayCover
                    Case cHWPanel.NoRaceWayCover.NRC_OrdSep, cHWPanel.NoRaceWayCover.NRC_NonePower
                        Return coreName & "BN3"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerIn
                        Return coreName & "B13"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerOut
                        Return coreName & "B23"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerTwo
                        Return coreName & "BP3"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangIn
                        Return coreName & "B33"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangOut
                        Return coreName & "B43"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerSingleGangTwo
                        Return coreName & "B53"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerInfoIn
                        Return coreName & "B63"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerInfoOut
                        Return coreName & "B73"
                    Case cHWPanel.NoRaceWayCover.NRC_PowerInfoTwo
                        Return coreName & "B83"
                End Select


        End Select

    End Function

    ''' <summary>
    ''' Returns a fixed layer name for the base panel; the next function returns a fixed one for
    ''' ported pads.
    ''' </summary>
    Private Function LayerColor2D_BasePanel() As String
        'We do not have a color yet?
        LayerColor2D_BasePanel = "Panels_201-001"
    End Function

    Private Function LayerColor2D_PortedPad() As String
        'We do not have a color yet?
        LayerColor2D_PortedPad = "ELECT_215-005"
    End Function

    ''' <summary>
    ''' Builds a 2D base name from the prefix that Symbol2DName_Prefx gives for the width text, plus
    ''' a two-letter suffix. Doors take DA to DD from swing L or R and handle A or K. Other panels
    ''' choose by power base and by whether TopCap is "G": open base gives A_ or O_, unpowered gives
    ''' G_ or F_, and powered gives GP or FP. Example: an unpowered panel with TopCap "G" gets the
    ''' prefix followed by "G_".
    ''' </summary>
    Function Symbol2DName_Base(ByVal PWidth As Integer) As String

        Dim PanelWidth As String = Symbol2DName_Prefx(Trim(CStr(PWidth)))

        If cPanel(0).Type = cHWPanel.PanelTypes.PT_Door Then
            If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L And cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.A Then
                Return PanelWidth & "DA"
            End If
            If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.L And cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.K Then
                Return PanelWidth & "DB"
            End If
            If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.R And cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.A Then
                Return PanelWidth & "DC"
            End If
            If cPanel(0).DoorSwing = cHWPanel.DoorPanelSwing.R And cPanel(0).DoorHandle = cHWPanel.DoorPanelHandle.K Then
                Return PanelWidth & "DD"
            End If
        Else
            If cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_OpenBase Then
                If cPanel(0).TopCap = "G" Then
                    Return PanelWidth & "A_"
                Else
                    Return PanelWidth & "O_"
                End If
            ElseIf cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_None Or cPanel(0).Base_PowerType = cHWPanel.PowerTypes.PW_NonePoweredNYPA Then
                If cPanel(0).TopCap = "G" Then
                    Return PanelWidth & "G_"
                Else
                    Return PanelWidth & "F_"
                End If
            Else
                If cPanel(0).TopCap = "G" Then
                    Return PanelWidth & "GP"
                Else
                    Return PanelWidth & "FP"
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Inside wins over outside when both are flagged. Within a side, Comm is checked first, then
    ''' Pow, then Cob, giving PC, PP or PU inside and PD, PE or PF outside. An empty string means no
    ''' matching flag. After FindPortedSide alone only the Cob flags can be set, so PU or PF is the
    ''' result in that case.
    ''' </summary>
    Private Function Symbol2DName_PortedPad(ByVal InsidePortedTile As Boolean, ByVal OutsidePortedTile As Boolean, ByVal PWidth As Integer) As String

        Dim Prefx As String
        Prefx = Symbol2DName_Prefx(Trim(CStr(PWidth)))

        If InsidePortedTile = True Then '-----only inside found
            If Inside_FoundComm = True Then
                Return Prefx & "PC" '"Inside Com"
            ElseIf Inside_FoundPow = True Then
                Return Prefx & "PP" '"Inside Pow"
            ElseIf Inside_FoundCob = True Then
                Return Prefx & "PU"
            End If
        ElseIf OutsidePortedTile Then
            If Outside_FoundComm = True Then
                Return Prefx & "PD"
            ElseIf Outside_FoundPow = True Then
                Return Prefx & "PE"
            ElseIf Outside_FoundCob = True Then
                Return Prefx & "PF"
            End If
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Adds UI for an inside bay or UO for an outside one to the width prefix, checking inside
    ''' first.
    ''' </summary>
    Private Function Symbol2DName_UtilityBay(ByVal InsideUB As Boolean, ByVal OutsideUB As Boolean, ByVal PWidth As Integer) As String
        Dim Prefx As String

        Prefx = Symbol2DName_Prefx(Trim(CStr(PWidth)))

        If InsideUB = True Then
            Return Prefx & "UI"
        ElseIf OutsideUB = True Then
            Return Prefx & "UO"
        End If

    End Function

    ''' <summary>
    ''' Follows the same pattern for off-modular tiles, with MI for inside and MO for outside,
    ''' checking inside first.
    ''' </summary>
    Private Function Symbol2DName_OffModular(ByVal InsideOM As Boolean, ByVal OutsideOM As Boolean, ByVal PWidth As Integer) As String

        Dim InsideOffModPrefx As String
        Dim OutsideOffModPrefx As String
        Dim Prefx As String

        Prefx = Symbol2DName_Prefx(Trim(CStr(PWidth)))

        If InsideOM = True Then
            InsideOffModPrefx = Prefx & "MI"
            Symbol2DName_OffModular = InsideOffModPrefx
        ElseIf OutsideOM = True Then
            OutsideOffModPrefx = Prefx & "MO"
            Symbol2DName_OffModular = OutsideOffModPrefx
        End If

    End Function

End Class
