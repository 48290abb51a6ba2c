' Handles the builder form's toolbar and menu commands, colour editing, the panel-type list, and
' saving a panel type. SaveFiles checks its preconditions and writes the .pty file first; only if
' that succeeds does it write the SIF, MSB and JPEG files and update the type list. WidthOK,
' Component2D, Component3D and FindInsideOutsideTiles read the shared cPanel(0) and cTile state
' (tiles 0 to 19) to validate widths and count components. WriteSymbol_3D appends one component
' section to file number 1, so its caller must already have that file open.
Imports SelreBex.v8.cComm
Imports System.Drawing.Imaging
Imports System.IO
Imports C1.Win.Command
Imports GALVIREX.v8.cAutoCAD3DMSB

Partial Public Class frmBuilder
    Inherits Form

#Region "Component Interface Event Handlers"


    ''' <summary>
    ''' Dispatches on each toolbar item's Tag string. Most tags are forwarded to Menu_Click under a
    ''' menu key, which differs from the tag for "New" and "Status". "Catalog" flips the button's
    ''' check state, copies it into boolCatalogView and saves it to settings so it persists between
    ''' sessions.
    ''' </summary>
    Private Sub MnuToolBar_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MnuToolBar.ItemClicked
        On Error Resume Next
        Select Case e.ClickedItem.Tag.ToString
            Case "New"
                Call Menu_Click("NEW")
            Case "Open"
                Call Menu_Click("Open")
            Case "Save"
                SaveFiles()
            Case "Print"
                DoPrint()
            Case "Preview"
                DoPrintPreview()
            Case "PN"
                Call Menu_Click("PN")
            Case "Graph"
                Call Menu_Click("Graph")
            Case "OnTop"
                Call Menu_Click("OnTop")
            Case "Status"
                Call Menu_Click("StatusBar")
            Case "Help"
                Call Menu_Click("Help")
            Case "Exit"
                Me.Close()
            Case "Catalog"
                btCatalogView.Checked = Not btCatalogView.Checked
                boolCatalogView = btCatalogView.Checked
                My.Settings.CatalogView = boolCatalogView
                My.Settings.Save()
        End Select

    End Sub

    Private Sub mnuPanelOptions_Click(sender As Object, e As EventArgs) Handles mnuPanelOptions.Click, PanelOptions1.Click, PanelOptions2.Click, PanelOptions5.Click, PanelOptions6.Click
        ' After the options dialog returns, Cancel is reset to false so the next operation that
        ' checks it starts from a clear flag.
        ShowPanelOption(False, False)

        If Cancel Then
            Cancel = False
        End If
    End Sub

    Private Sub mnuCPanel_Click(sender As Object, e As EventArgs) Handles mnuCPanel.Click
        ShowPanelOption(False, False)

        If Cancel Then
            Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Builds two space-separated lists for palette entries 1 to 10, the OLE colour integers and
    ''' the upper-cased labels, and passes them to the picker with the starting colour. If the user
    ''' confirms, the chosen colour goes to the current tile (with its matching ACAD colour) when
    ''' EditTile is true, or to the status-bar swatch otherwise. The picker's palette is then copied
    ''' back into ColorColor and ColorText, so palette edits persist.
    ''' </summary>
    Private Sub EditTileColor(LoadColor As System.Drawing.Color, EditTile As Boolean)

        Dim intColorCount As Int16
        Dim strColorList As String = ""
        Dim strTextList As String = ""
        ' TopMost is turned off while the picker is open and restored afterwards from
        ' boolAlwaysOnTop.
        Me.TopMost = False
        intColorCount = 1
        Do
            If strColorList = "" Then
                strColorList = CType(ColorTranslator.ToOle(ColorColor(intColorCount)), String)
            Else
                strColorList = strColorList & " " & (CType(ColorTranslator.ToOle(ColorColor(intColorCount)), String))
            End If
            intColorCount = intColorCount + 1
        Loop Until intColorCount > 10
        intColorCount = 1
        Do
            If intColorCount = 1 Then
                strTextList = UCase(ColorText(intColorCount))
            Else
                strTextList = strTextList & " " & UCase(ColorText(intColorCount))
            End If
            intColorCount = intColorCount + 1
        Loop Until intColorCount > 10
        cColor.LoadColorPicker(LoadColor, strColorList, strTextList)
        If cColor.OkToChangeColor Then
            If EditTile Then
                cTile(IntcurrentTile).ButtonColor = cColor.ColorToChangeTo
                cTile(IntcurrentTile).ACADColor = cColor.FindACAD_Color(cColor.ColorToChangeTo)
            Else
                picStatusBarColor.BackColor = cColor.ColorToChangeTo
            End If
            ' The palette is copied back only on confirm, so cancelling discards any palette edits
            ' made in the picker.
            intColorCount = 1
            Do
                ColorColor(intColorCount) = cColor.ColorPal_Color(intColorCount)
                ColorText(intColorCount) = cColor.ColorPal_Label(intColorCount)
                intColorCount = intColorCount + 1
            Loop Until intColorCount > 10
        End If
        If boolAlwaysOnTop Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If

    End Sub

    Private Sub mnuEditColor_Click(sender As Object, e As EventArgs) Handles mnuEditColor.Click

        ' newProperty is true only while the property window is shown and updated for the
        ' recoloured tile, then it is reset.
        EditTileColor(cTile(IntcurrentTile).ButtonColor, True)
        newProperty = True
        ShowPropertyWindow(False, True)

        PropertyWindowUpdtated(False, True)
        newProperty = False
    End Sub

    Private Sub picStatusBarColor_Click(sender As Object, e As EventArgs) Handles picStatusBarColor.Click
        ' The swatch colour is saved to settings even when the picker was cancelled; in that case
        ' it saves the unchanged colour.
        EditTileColor(picStatusBarColor.BackColor, False)
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        SaveFiles()
    End Sub

    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click
        Menu_Click("Open")
    End Sub

    Private Sub lstTypesList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstTypesList.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete hands the list and the project, 3D-symbol and SIF directories to the
                ' shared delete routine with the ".pty" extension. Enter opens a type only when
                ' SelectedListIndex shows a selection.
                cmm.DeletPanelTypeSelected(lstTypesList, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir, ".pty")
            Case Keys.Enter
                If SelectedListIndex >= 0 Then
                    OpenPanelTypeSelected()
                End If
        End Select
    End Sub
    Private Sub mnuCOpen_Click(sender As Object, e As EventArgs)
        ' Opens the selected type, or shows a prompt when SelectedListIndex is negative.
        If SelectedListIndex < 0 Then
            MsgBox("Please select one type to open.")
        Else
            OpenPanelTypeSelected()
        End If
    End Sub


    Private Sub mnuRefresh_Click(sender As Object, e As EventArgs)
        lstTypesList.Refresh()
    End Sub

    ''' <summary>
    ''' Selects every list entry one index at a time, from 0 to Count - 1.
    ''' </summary>
    Private Sub mnuSelectAll_Click(sender As Object, e As EventArgs)

        Dim ctr As Integer

        For ctr = 0 To lstTypesList.Items.Count - 1
            lstTypesList.SetSelected(ctr, True)
        Next
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs)
        ' sToDelete records whether the type shown in the editor is among the selected entries, so
        ' the editor can be cleared after deletion. The scan runs only when MultiselectedIndex
        ' returns a value above zero.
        Dim sToDelete As String = Nothing
        SelectedListIndex = MultiselectedIndex()
        If SelectedListIndex > 0 Then
            For i As Integer = 0 To lstTypesList.Items.Count - 1
                If SelectedTypes(i) = strPanelTypeName + ".pty" Then
                    sToDelete = SelectedTypes(i)
                End If
            Next
        End If

        ' ClearFrame and SetPanelUp run only when the delete routine returns true and the
        ' on-screen type's file name was among those selected.
        If cmm.DeletPanelTypeSelected(lstTypesList, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir, ".pty") Then
            'Clear the whole panel type just deleted if it was the one on screen.
            If sToDelete = strPanelTypeName + ".pty" Then
                ClearFrame()
                SetPanelUp()
            End If
        End If


    End Sub

    Private Sub mnuCPreview_Click(sender As Object, e As EventArgs)
        ' Passes the last list index and the SelectedTypes array to SetPrintVariables when
        ' MultiselectedIndex returns above zero.
        SelectedListIndex = MultiselectedIndex()
        If SelectedListIndex > 0 Then
            SetPrintVariables(lstTypesList.Items.Count - 1, SelectedTypes)
        Else
            MsgBox("Please select panel type to print.")
        End If
    End Sub


    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        DoPrintPreview()
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        DoPrint()
    End Sub

    Private Sub mnuInsertTile_Click(sender As Object, e As EventArgs) Handles mnuInsertTile.Click
        CaptureTile(IntcurrentTile)
    End Sub

#End Region
#Region "Changed Code"

    ''' <summary>
    ''' DoEvents lets pending paints finish so the capture of pnlType shows the current layout. The
    ''' capture is scaled by the "0.85" factor into a new bitmap. The raw capture is then disposed,
    ''' and the previous bmpPanelType is disposed only after the field points to the new image.
    ''' </summary>
    Private Sub PicturePanelType()
        Application.DoEvents()
        Dim oldImage As Bitmap = bmpPanelType
        Dim capturedImage As Bitmap = cCopy.GetFormImage(pnlType)
        bmpPanelType = cmm.ResizedBitmap("0.85", capturedImage)
        capturedImage.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' The file name is the path plus "." plus ImageFormat.ToString, so for JPEG the extension is
    ''' ".Jpeg". On Error Resume Next means a failed capture or write is not reported, and SaveFiles
    ''' still reports the save as successful.
    ''' </summary>
    Private Sub SavePanelBMP(filePath As String)
        On Error Resume Next
        Dim strFileName As String
        Dim imgFormat As ImageFormat = ImageFormat.Jpeg
        PicturePanelType()
        strFileName = filePath & "." & imgFormat.ToString
        ' Saved through a FileStream, which takes the backslash path as the other files here do.
        Using fs As New FileStream(strFileName, FileMode.Create)
            bmpPanelType.Save(fs, imgFormat)
        End Using
    End Sub

    ''' <summary>
    ''' Sets the option markers of placed tiles 0 to 14, and the frame option labels 0 to 3 whose
    ''' outside panel is visible, to the value of taking; true shows them and false hides them.
    ''' </summary>
    Private Sub OptionCheckMarkerOff(taking As Boolean)
        Dim intCount As Integer = 0
        Do
            If cTile(intCount).Placed Then
                cTile(intCount).picOption.Visible = taking
            End If
            intCount = intCount + 1
        Loop Until intCount > 14
        intCount = 0
        Do
            If Outsidepanel(intCount).Visible Then
                lblFrameOPT(intCount).Visible = taking
            End If
            intCount = intCount + 1
        Loop Until intCount > 3
    End Sub

    Private Sub LoadingSplashScreen()
    End Sub

    ''' <summary>
    ''' Returns false without writing anything when there is no panel type, no project path or no
    ''' type name; an empty name just moves focus to cboTypes. The name is normalised by
    ''' ValidPanelTypeName and written back to the combo. The wait cursor and Wait flag are reset on
    ''' both the success and the failure path.
    ''' </summary>
    Private Function SaveFiles() As Boolean
        Dim bSaved As Boolean
        If cPanel(0).Type = cHCPanel.PanelTypes.PT_None Then
            MsgBox("There is currently no type to save.", MsgBoxStyle.Information, "Save File")
            bSaved = False
        Else
            If strTheProjectPath = "" Then
                MsgBox("There is currently no project path set." & vbCr & "Save files are saved to the project directory, so can not continue.", MsgBoxStyle.Exclamation, "  No Project Path Specified - Can Not Save")
                bSaved = False
            Else
                If strPanelTypeName = "" Then
                    cboTypes.Focus()
                    bSaved = False
                Else
                    strPanelTypeName = SelreBex.v8.cValidation.ValidPanelTypeName(strPanelTypeName)
                    cboTypes.Text = strPanelTypeName
                    Me.Cursor = Cursors.WaitCursor
                    Wait = True
                    ' The .pty file is the gate: SIF, MSB and the JPEG are written only after it
                    ' succeeds, and their own results are not checked. The .pty goes to the
                    ' project path, the .msb to the 3D-symbol directory, and the SIF output and
                    ' the image to the SIF directory.
                    If Save_PTY(strTheProjectPath & "\" & strPanelTypeName & ".pty", False) Then
                        Save_SIF(strTheSIFFiles_Dir)
                        Save_MSB(strThe3DSym_Dir & "\" & strPanelTypeName & ".msb")
                        SavePanelBMP(strTheSIFFiles_Dir & "\" & strPanelTypeName)
                        Dim strTypeFile As String = strPanelTypeName & ".pty"
                        Dim intItem As Integer
                        With lstTypesList
                            .BeginUpdate()
                            ' FindString matches by prefix, so an existing entry that starts with
                            ' the file name prevents a duplicate. The current selection is
                            ' cleared, and the saved entry is then selected with the same lookup.
                            If .FindString(strTypeFile) < 0 Then
                                .Items.Add(strTypeFile)
                            End If
                            For intItem = 0 To lstTypesList.Items.Count - 1
                                If .SelectedIndex = intItem Then
                                    .SetSelected(intItem, False)
                                End If
                            Next
                            .SelectedIndex = .FindString(strTypeFile)
                            .EndUpdate()
                        End With
                        ' On success, the newType, typeChanged and ReplaceExistingFile flags are
                        ' reset and the first docking tab is shown.
                        newType = False
                        If typeChanged Then
                            typeChanged = False
                        End If
                        bSaved = True
                        cmm.ReplaceExistingFile = False
                        C1DockingTab1.SelectedTab = C1DockingTabPage1
                        Status_Text_Icon("File saved.", Nothing)
                    Else
                        Status_Text_Icon("File not saved.", Nothing)
                        bSaved = False
                    End If
                    Me.Cursor = Cursors.Default
                    Wait = False
                End If
            End If
        End If
        Return bSaved
    End Function

    ''' <summary>
    ''' Clears the found flags for slots 1 to 11, then scans tiles 0 to 19. Each placed Inside or
    ''' Outside tile at level 1 to 10 stores its index in intTileInside or intTileOutside under that
    ''' level. A later tile on the same level and side overwrites an earlier one, so the highest
    ''' index wins. Tiles at other levels are ignored. The index arrays are not cleared, so they are
    ''' valid only where the matching flag is true.
    ''' </summary>
    Private Sub FindInsideOutsideTiles()
        Dim intTile As Short = 1
        Do
            boolFoundInside(intTile) = False
            boolFoundOutside(intTile) = False
            intTile = intTile + 1
        Loop Until intTile > 11
        intTile = 0
        Do
            If cTile(intTile).Placed Then
                If cTile(intTile).PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Inside Then
                    If cTile(intTile).Level = 1 Then
                        intTileInside(1) = intTile
                        boolFoundInside(1) = True
                    ElseIf cTile(intTile).Level = 2 Then
                        intTileInside(2) = intTile
                        boolFoundInside(2) = True
                    ElseIf cTile(intTile).Level = 3 Then
                        intTileInside(3) = intTile
                        boolFoundInside(3) = True
                    ElseIf cTile(intTile).Level = 4 Then
                        intTileInside(4) = intTile
                        boolFoundInside(4) = True
                    ElseIf cTile(intTile).Level = 5 Then
                        intTileInside(5) = intTile
                        boolFoundInside(5) = True
                    ElseIf cTile(intTile).Level = 6 Then
                        intTileInside(6) = intTile
                        boolFoundInside(6) = True
                    ElseIf cTile(intTile).Level = 7 Then
                        intTileInside(7) = intTile
                        boolFoundInside(7) = True
                    ElseIf cTile(intTile).Level = 8 Then
                        intTileInside(8) = intTile
                        boolFoundInside(8) = True
                    ElseIf cTile(intTile).Level = 9 Then
                        intTileInside(9) = intTile
                        boolFoundInside(9) = True
                    ElseIf cTile(intTile).Level = 10 Then
                        intTileInside(10) = intTile
                        boolFoundInside(10) = True
                    End If
                ElseIf cTile(intTile).PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Outside Then
                    If cTile(intTile).Level = 1 Then
                        intTileOutside(1) = intTile
                        boolFoundOutside(1) = True
                    ElseIf cTile(intTile).Level = 2 Then
                        intTileOutside(2) = intTile
                        boolFoundOutside(2) = True
                    ElseIf cTile(intTile).Level = 3 Then
                        intTileOutside(3) = intTile
                        boolFoundOutside(3) = True
                    ElseIf cTile(intTile).Level = 4 Then
                        intTileOutside(4) = intTile
                        boolFoundOutside(4) = True
                    ElseIf cTile(intTile).Level = 5 Then
                        intTileOutside(5) = intTile
                        boolFoundOutside(5) = True
                    ElseIf cTile(intTile).Level = 6 Then
                        intTileOutside(6) = intTile
                        boolFoundOutside(6) = True
                    ElseIf cTile(intTile).Level = 7 Then
                        intTileOutside(7) = intTile
                        boolFoundOutside(7) = True
                    ElseIf cTile(intTile).Level = 8 Then
                        intTileOutside(8) = intTile
                        boolFoundOutside(8) = True
                    ElseIf cTile(intTile).Level = 9 Then
                        intTileOutside(9) = intTile
                        boolFoundOutside(9) = True
                    ElseIf cTile(intTile).Level = 10 Then
                        intTileOutside(10) = intTile
                        boolFoundOutside(10) = True
                    End If
                End If
            End If
            intTile = intTile + 1
        Loop Until intTile > 19
    End Sub

    ''' <summary>
    ''' Width 66 is always rejected. Sliding doors accept only 36 or 42. Glass and Glass_NoRaceway
    ''' return from their own width lists before the tile checks run. Other panels check width
    ''' against height: below 96 they allow 18 (conditionally) and 24 to 60 in steps of 6; from 96
    ''' up they allow any width, with 18 conditional. The placed-tile checks then apply.
    ''' </summary>
    Private Function WidthOK(TheWidth As Integer) As Boolean
        Dim intTile As Short
        Dim bOK As Boolean = True
        If TheWidth = 66 Then
            Return False
        ElseIf cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor Then
            If TheWidth = 36 Or TheWidth = 42 Then
                Return True
            Else
                Return False
            End If
        Else
            If cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass Then
                Select Case TheWidth
                    Case 18
                        ' Width 18 needs no raceway or beltline power, and each raceway cover must
                        ' be N, B or G; the non-glass checks below also accept O.
                        If cPanel(0).pRacewayPower = "N" And cPanel(0).pBeltlinePower = "N" And (cPanel(0).pRacewayCover_Inside = "N" Or cPanel(0).pRacewayCover_Inside = "B" Or cPanel(0).pRacewayCover_Inside = "G") And (cPanel(0).pRacewayCover_Outside = "N" Or cPanel(0).pRacewayCover_Outside = "B" Or cPanel(0).pRacewayCover_Outside = "G") Then
                            Return True
                        End If
                        Return False
                    Case 24, 30, 36, 42, 48
                        Return True
                    Case Else
                        Return False
                End Select
            End If
            If cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass_NoRaceway Then
                Select Case TheWidth
                    Case 18, 24, 30, 36, 42, 48
                        Return True
                    Case Else
                        Return False
                End Select
            End If
            If cPanel(0).pHeight < 96 Then
                Select Case TheWidth
                    Case 18
                        If cPanel(0).pRacewayPower = "N" And cPanel(0).pBeltlinePower = "N" And (cPanel(0).pRacewayCover_Inside = "N" Or cPanel(0).pRacewayCover_Inside = "B" Or cPanel(0).pRacewayCover_Inside = "G" Or cPanel(0).pRacewayCover_Inside = "O") And (cPanel(0).pRacewayCover_Outside = "N" Or cPanel(0).pRacewayCover_Outside = "B" Or cPanel(0).pRacewayCover_Outside = "G" Or cPanel(0).pRacewayCover_Outside = "O") Then
                            bOK = True
                        Else
                            bOK = False
                        End If
                    Case 24, 30, 36, 42, 48, 54, 60
                        bOK = True
                    Case Else
                        bOK = False
                End Select
            Else
                Select Case TheWidth
                    Case 18
                        If cPanel(0).pRacewayPower = "N" And cPanel(0).pBeltlinePower = "N" And (cPanel(0).pRacewayCover_Inside = "N" Or cPanel(0).pRacewayCover_Inside = "B" Or cPanel(0).pRacewayCover_Inside = "G" Or cPanel(0).pRacewayCover_Inside = "O") And (cPanel(0).pRacewayCover_Outside = "N" Or cPanel(0).pRacewayCover_Outside = "B" Or cPanel(0).pRacewayCover_Outside = "G" Or cPanel(0).pRacewayCover_Outside = "O") Then
                            bOK = True
                        Else
                            bOK = False
                        End If
                    Case Else
                        bOK = True
                End Select
            End If
            ' Once bOK is false, the Placed And bOK test skips every remaining tile, so a single
            ' failing tile rejects the width. Example: a panel 96 or taller at width 72 passes the
            ' height check, but a placed Fabric tile with TileHeight 192 or more sets bOK to false
            ' and the function returns false.
            intTile = 0
            Do
                With cTile(intTile)
                    If .Placed And bOK Then
                        If .Technology Then
                            ' Technology tiles reject width 18, and at width 24 they reject the
                            ' five double (Dbl) variants.
                            If TheWidth = 18 Then
                                bOK = False
                            ElseIf TheWidth = 24 Then
                                If .Type = HCPAD.TileTypes.Technology_Fab_Dbl Or .Type = HCPAD.TileTypes.Technology_FabGreen_Dbl Or .Type = HCPAD.TileTypes.Technology_Laminate_Dbl Or .Type = HCPAD.TileTypes.Technology_Slat_Dbl Or .Type = HCPAD.TileTypes.Technology_Wood_Dbl Then
                                    bOK = False
                                End If
                            End If
                        Else
                            If .Type = HCPAD.TileTypes.Fabric Or .Type = HCPAD.TileTypes.Fabric_Green Then
                                If .TileHeight < 192 Then
                                    bOK = True
                                Else
                                    Select Case TheWidth
                                        Case 72
                                            bOK = False
                                        Case Else
                                            bOK = True
                                    End Select
                                End If
                            ElseIf .Type = HCPAD.TileTypes.Wood Then
                                If .TileHeight < 168 Then
                                    bOK = True
                                Else
                                    Select Case TheWidth
                                        Case 18, 24, 30, 36, 42, 48
                                            bOK = True
                                        Case Else
                                            bOK = False
                                    End Select
                                End If
                            ElseIf .Type = HCPAD.TileTypes.MatchedWoodSet Then
                                ' A matched wood set at TH_56 or TH_64 allows only widths below
                                ' 72; other heights are accepted.
                                If .TileHeight = HCPAD.TileHeights.TH_56 Or .TileHeight = HCPAD.TileHeights.TH_64 Then
                                    If TheWidth < 72 Then
                                        bOK = True
                                    Else
                                        bOK = False
                                    End If
                                Else
                                    bOK = True
                                End If
                            Else
                                bOK = True
                            End If
                        End If
                    End If
                End With
                intTile = intTile + 1
            Loop Until intTile > 19
            Return bOK
        End If
    End Function

    ''' <summary>
    ''' Starts at 1 and adds one for each raceway cover and the top cap that is not "N". The two
    ''' power tests add 2 whenever either power is set: with only raceway power, the first If and
    ''' the second ElseIf each add 1. Each side then adds 1 at most for a placed Technology tile,
    ''' because Exit Do stops at the first one. Example: both covers, no cap, raceway power and one
    ''' inside Technology tile give 1+2+2+1 = 6.
    ''' </summary>
    Private Function Component2D() As Short
        Dim intTile As Short
        Dim intCount As Short = 1
        With cPanel(0)
            If .pRacewayCover_Inside <> "N" Then
                intCount = intCount + 1
            End If
            If .pRacewayCover_Outside <> "N" Then
                intCount = intCount + 1
            End If
            If .TopCap <> "N" Then
                intCount = intCount + 1
            End If
            If .pRacewayPower <> "N" Then
                intCount = intCount + 1
            ElseIf .pBeltlinePower <> "N" Then
                intCount = intCount + 1
            End If
            If .pBeltlinePower <> "N" Then
                intCount = intCount + 1
            ElseIf .pRacewayPower <> "N" Then
                intCount = intCount + 1
            End If
        End With
        intTile = 0
        Do
            If cTile(intTile).Placed Then
                If cTile(intTile).PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Inside Then
                    If cTile(intTile).Technology Then
                        intCount = intCount + 1
                        Exit Do
                    End If
                End If
            End If
            intTile = intTile + 1
        Loop Until intTile > 19
        intTile = 0
        Do
            If cTile(intTile).Placed Then
                If cTile(intTile).PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Outside Then
                    If cTile(intTile).Technology Then
                        intCount = intCount + 1
                        Exit Do
                    End If
                End If
            End If
            intTile = intTile + 1
        Loop Until intTile > 19
        Return intCount
    End Function

    ''' <summary>
    ''' Starts at 1 for panel types 1, 2 and 5 to 7, otherwise 0, then adds StackOnCount, the top
    ''' cap and each raceway cover that is not "N". Each placed tile adds 1, except matched wood
    ''' sets, which add 2, 3 or 4 by height pair; a matched wood set at an unlisted height adds
    ''' nothing. Example: type 1, StackOnCount 2, cap and inside cover set, one TH_40 matched set
    ''' and two other tiles give 1+2+1+1+3+2 = 10.
    ''' </summary>
    Private Function Component3D() As Short
        Dim intCount As Short
        Dim intTile As Short
        With cPanel(0)
            Select Case .Type
                Case 1, 2, 5 To 7
                    intCount = 1
            End Select
            If .StackOnCount > 0 Then
                intCount = intCount + .StackOnCount
            End If
            If .TopCap <> "N" Then
                intCount = intCount + 1
            End If
            If .pRacewayCover_Inside <> "N" Then
                intCount = intCount + 1
            End If
            If .pRacewayCover_Outside <> "N" Then
                intCount = intCount + 1
            End If
        End With
        intTile = 0
        Do
            If cTile(intTile).Placed Then
                Select Case cTile(intTile).Type
                    Case HCPAD.TileTypes.MatchedWoodSet
                        Select Case cTile(intTile).TileHeight
                            Case HCPAD.TileHeights.TH_24, HCPAD.TileHeights.TH_32
                                intCount = intCount + 2
                            Case HCPAD.TileHeights.TH_40, HCPAD.TileHeights.TH_48
                                intCount = intCount + 3
                            Case HCPAD.TileHeights.TH_56, HCPAD.TileHeights.TH_64
                                intCount = intCount + 4
                        End Select
                    Case Else
                        intCount = intCount + 1
                End Select
            End If
            intTile = intTile + 1
        Loop Until intTile > 19
        Return intCount
    End Function

    ''' <summary>
    ''' Writes one component section to file number 1, which the caller must already have opened.
    ''' The header joins iSym and MyComp, so iSym 3 and MyComp 2 give "[Comp_3_2]". The section
    ''' records the "3D"-prefixed type, the "HC3"-prefixed layer colour, the symbol name, the
    ''' insertion point and the rotation, and always ends with EX=0.
    ''' </summary>
    Private Sub WriteSymbol_3D(MyComp As Integer, iSym As Integer, iWidth As Integer, SymType As String, RT As Short, iP As String, SymName As String, LayerColor As String)
        PrintLine(1, "")
        PrintLine(1, "[Comp_" & CStr(iSym) & "_" & CStr(MyComp) & "]")
        PrintLine(1, "CT=3D" & SymType)
        PrintLine(1, "LC=HC3" & LayerColor)
        PrintLine(1, "SN=" & SymName)
        PrintLine(1, "IP=" & iP)
        PrintLine(1, "RT=" & CStr(RT))
        PrintLine(1, "EX=0")
    End Sub

#End Region

End Class
