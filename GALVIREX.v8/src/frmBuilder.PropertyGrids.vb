' Handles the builder form's tooltips, the panel-type toolbar, and the three property grids (panel
' frame, top trim, tile) that edit the shared cPanel and cTile arrays. The Update*Property methods
' swap a new property object into a grid. ShowPropertyWindow brings that grid forward, and
' PropertyWindowUpdtated redraws it after edits. While a grid's object is being replaced, the
' form-level newProperty flag is held True so the SelectedGridItemChanged handlers exit early.
' Edits to the SIF Tag 3 value are copied into strTag3, which each newly built property object
' receives.
Imports System.ComponentModel

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "tooltips"
    Private Sub lblCover_Outside_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCover_Outside.MouseHover
        ' Picks the tooltip text from the one-letter cover code on the first panel; any other code
        ' leaves Tips with its previous value.
        Select Case cPanel(0).pRacewayCover_Outside
            Case "H"
                Tips = "Raceway Cover Outside with knockouts."
            Case "B"
                Tips = "Raceway Cover Outside without knockouts."
            Case "G"
                Tips = "Add Single Gang Raceway Cover."
            Case "N"
                Tips = "No Raceway Cover."
            Case "O"
                Tips = "Open Base."
        End Select


        SetToolTips(sender, Tips, "Raceway Cover Option", ToolTipIcon.Info)
    End Sub
    Private Sub lblLocking_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocking.MouseHover
        If cPanel(0).pSlidingDoorLocking = cHCPanel.SlidingDoorLock.L Then
            Tips = "Locking"
        Else
            Tips = "Non-Locking"
        End If

        SetToolTips(sender, Tips, "Locking Options", ToolTipIcon.Info)

    End Sub
    ''' <summary>
    ''' Moving over the side label clears the tooltip text, icon and title so the next SetToolTips
    ''' call starts from a blank tip.
    ''' </summary>
    Private Sub pnlSideLabel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSideLabel.MouseMove
        Tips = ""
        ToolTip.ToolTipIcon = ToolTipIcon.None
        ToolTip.ToolTipTitle = Nothing
    End Sub
    Private Sub lblFrame0PN_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFrame0PN.MouseLeave, lblFrame2PN.MouseLeave, lblFrame1PN.MouseLeave, lblFrame3PN.MouseLeave
        Dim I As Integer = CType(sender, Label).Tag
        Tips = ""
        Status_Text_Icon(Tips, Nothing)
    End Sub

    ''' <summary>
    ''' All four frame part-number labels share this handler; each label's Tag holds its index,
    ''' which selects both the matching lblFramePN text and the panel-type string used as the tip
    ''' title.
    ''' </summary>
    Private Sub lblFrame1PN_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFrame0PN.MouseHover, lblFrame2PN.MouseHover, lblFrame1PN.MouseHover, lblFrame3PN.MouseHover
        Dim I As Integer = CType(sender, Label).Tag
        Tips = ConvertPanelTypeToStirng(I)
        SetToolTips(sender, lblFramePN(I).Text, Tips, ToolTipIcon.Info)
    End Sub
#End Region

    Private Sub PanelTypeToolBar_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles PanelTypeTooBar.ItemClicked
        Dim Tag As String = e.ClickedItem.Tag.ToString

        ' The toolbar dispatches on each item's Tag string rather than on the item itself.
        Select Case Tag
            Case "Save"
                SaveFiles()

            Case "Open"
                ' Opening needs a current selection; a negative index means nothing is selected.
                If SelectedListIndex < 0 Then
                    MsgBox("Please select one type to open.", vbInformation, STITLE)
                Else
                    OpenPanelTypeSelected()

                End If

            Case "Preview"
                ' Preview and Delete both refresh SelectedListIndex and SelectedTypes through
                ' MultiselectedIndex before acting on the selection.
                SelectedListIndex = MultiselectedIndex()
                If SelectedListIndex > 0 Then
                    SetPrintVariables(lstTypesList.Items.Count - 1, SelectedTypes)
                Else
                    MsgBox("Please select panel type(s) to preview.", vbInformation, STITLE)
                End If

            Case "Delete"
                Dim delType As String = Nothing
                SelectedListIndex = MultiselectedIndex()
                If SelectedListIndex > 0 Then
                    ' Records whether the type currently loaded in the builder (strPanelTypeName
                    ' plus ".pty") is among the selected types, so the editor can be cleared if
                    ' that file is deleted.
                    For Ix As Integer = 0 To lstTypesList.Items.Count - 1
                        If SelectedTypes(Ix) = strPanelTypeName & ".pty" Then
                            delType = SelectedTypes(Ix)
                        End If
                    Next
                End If
                ' The delete call runs whatever the selection count is; only a True result
                ' together with a match on the loaded type resets the frame through ClearFrame and
                ' SetPanelUp.
                If cmm.DeletPanelTypeSelected(lstTypesList, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir, ".pty") Then
                    If delType = strPanelTypeName & ".pty" Then
                        ClearFrame()
                        SetPanelUp()
                    End If
                End If

            Case "Refresh"
                lstTypesList.Refresh()

            Case "Select"
                For I As Integer = 0 To lstTypesList.Items.Count - 1
                    lstTypesList.SetSelected(I, True)
                Next

        End Select
    End Sub

    Private Sub PropertyGrid_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PanelPropertyGrid.PropertyValueChanged
        ' The part number is reassigned before any other step, so every property change is
        ' reflected in the panel's part number.
        AssignPanelPartNumber(0)

        Select Case e.ChangedItem.PropertyDescriptor.Name
            Case "Tag3"
                ' Keeps strTag3 in step with the grid, so the next property object built by
                ' UpdateFrameProperty, UpdatePadProperty or UpdateToptrimProperty shows the same
                ' tag.
                strTag3 = e.ChangedItem.Value
        End Select
        PropertyWindowUpdtated()

        ' Marks the open type as changed.
        typeChanged = True

    End Sub
    Private Sub PanelPropertyGrid_SelectedGridItemChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.SelectedGridItemChangedEventArgs) Handles PanelPropertyGrid.SelectedGridItemChanged
        ' Set while a new object is being loaded into a grid, so selection changes caused by that
        ' swap are ignored.
        If newProperty Then Exit Sub

        ' Rows with these labels are skipped before PropertyDescriptor.Name is read.
        If e.NewSelection.Label = "Panel Frame" Or e.NewSelection.Label = "SIF Tag" Then
            Exit Sub
        End If

        Select Case e.NewSelection.PropertyDescriptor.Name
            Case "Options"
                CatalogView_Panel(selectedPanelIndex, True, True, False)
        End Select
        ' Re-selects the current item after the catalog view so focus returns to the grid row.
        PanelPropertyGrid.SelectedGridItem.Select()

    End Sub
    Private Sub ElementPropertyGrid_SelectedGridItemChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.SelectedGridItemChangedEventArgs) Handles ElementPropertyGrid.SelectedGridItemChanged
        If newProperty Then Exit Sub

        ' cTile is indexed by IntcurrentTile, so a negative value means no tile is current and
        ' nothing can be read.
        If IntcurrentTile < 0 Then Exit Sub

        If e.NewSelection.Label = "Pad" Or e.NewSelection.Label = "SIF Tag" Then
            Exit Sub
        End If

        Select Case e.NewSelection.PropertyDescriptor.Name
            Case "Options"
                ' Special tiles have no catalog options; IncompleteOptions is applied to them
                ' instead and the grid is redrawn to show the result.
                If cTile(IntcurrentTile).Type = HCPAD.TileTypes.Special Then
                    MsgBox("No options Available.", vbInformation)
                    IncompleteOptions(IntcurrentTile)
                    ElementPropertyGrid.Refresh()
                Else
                    GetTileCatalogView()
                End If
                ElementPropertyGrid.SelectedGridItem.Select()
            Case "Color"

                ' The colour editor opens only for tiles whose Tag is "Fabric"; other tiles ignore
                ' selection of the Color row.
                If cTile(IntcurrentTile).Tag.ToString = "Fabric" Then
                    EditTileColor(cTile(IntcurrentTile).ButtonColor, True)
                    ElementPropertyGrid.SelectedGridItem.Select()
                End If

        End Select
    End Sub
    Private Sub lstTypesList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypesList.Leave
        lstTypesList.Update()
    End Sub
    Private Sub ElementPropertyGrid_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles ElementPropertyGrid.PropertyValueChanged
        With cTile(IntcurrentTile)

            Select Case e.ChangedItem.PropertyDescriptor.Name

                ' A colour change only needs the tile itself redrawn.
                Case "Color"
                    .Refresh()
                Case "Options"
                    If cTile(IntcurrentTile).Type = HCPAD.TileTypes.Special Then
                        IncompleteOptions(IntcurrentTile)
                        ElementPropertyGrid.Refresh()
                    End If

                Case "Tag3"
                    strTag3 = e.ChangedItem.Value

            End Select

            ' The False, True pair selects the element (tile) grid in PropertyWindowUpdtated.
            PropertyWindowUpdtated(False, True)

            typeChanged = True

        End With
    End Sub
    Private Sub GetTileCatalogView()

        ' Only a tile with a positive TileON_Counter that is Glass or Open has its option state
        ' copied to the tile on the opposite side, so both faces carry the same counter, options
        ' and completion flag.
        If cTile(IntcurrentTile).TileON_Counter > 0 Then
            If cTile(IntcurrentTile).Type = HCPAD.TileTypes.Glass Or cTile(IntcurrentTile).Type = HCPAD.TileTypes.Open Then
                Dim i As Integer = FindTile_OppositeSide_Index(IntcurrentTile)
                ' A result of 100 from FindTile_OppositeSide_Index stops the copy.
                If i = 100 Then Exit Sub
                cTile(i).TileON_Counter = cTile(IntcurrentTile).TileON_Counter
                cTile(i).TileOptions = cTile(IntcurrentTile).TileOptions
                cTile(i).Complete = cTile(IntcurrentTile).Complete

            End If
        Else

        End If
    End Sub
    Private Sub mnuCatalogView_Tile_Click(sender As Object, e As EventArgs) Handles mnuCatalogView_Tile.Click
        GetTileCatalogView()

        ' newProperty brackets the grid refresh so the SelectedGridItemChanged handlers do not
        ' start another catalog view.
        newProperty = True
        ShowPropertyWindow(False, True)
        PropertyWindowUpdtated(False, True)
        newProperty = False

    End Sub

    Private Sub UpdateFrameProperty(ByVal I As Integer)

        ' The grid is emptied first, so a hidden panel leaves it blank rather than showing the
        ' previous panel's properties.
        PanelPropertyGrid.SelectedObject = Nothing
        newProperty = True

        With cPanel(I)
            If .Visible Then
                PanelPropertyGrid.SelectedObject = New cPanelFrameProperty(strTag3, I)
                PanelPropertyGrid.Refresh()
            End If
        End With
        ' The frame property window is shown even when the panel is hidden and the grid is empty.
        ShowPropertyWindow()
        newProperty = False

    End Sub
    Private Sub UpdatePadProperty(ByVal I As Integer)
        ElementPropertyGrid.SelectedObject = Nothing
        newProperty = True

        With cTile(I)

            ' A tile that is not placed leaves the element grid empty and does not bring the tile
            ' window forward.
            If .Placed Then
                ElementPropertyGrid.SelectedObject = New cPadProperty(strTag3, I)
                ElementPropertyGrid.Refresh()
                ShowPropertyWindow(False, True)
            End If
        End With

        newProperty = False
    End Sub
    Private Sub lstTypesList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypesList.MouseEnter
        ' Expands the type list to 142 by 340 only while it is at its collapsed height and its
        ' items need more room; entering pnlGroup or leaving pnlProperty shrinks it back to
        ' lstTypeHeight.
        If lstTypesList.Height = lstTypeHeight And lstTypesList.PreferredHeight > lstTypeHeight Then
            lstTypesList.Size = New Size(142, 340)
        End If

    End Sub
    Private Sub pnlGroup_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGroup.MouseEnter
        If lstTypesList.Height > lstTypeHeight Then
            lstTypesList.Size = New Size(142, lstTypeHeight)

        End If
    End Sub

    Private Sub pnlProperty_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlProperty.MouseLeave
        If lstTypesList.Height > lstTypeHeight Then
            lstTypesList.Size = New Size(142, lstTypeHeight)
        End If

    End Sub

    Private Sub UpdateToptrimProperty()
        ToptrimPropertyGrid.SelectedObject = Nothing
        With cPanel(0)
            ToptrimPropertyGrid.SelectedObject = New cTopTrimProperty(strTag3)
        End With
        ShowPropertyWindow(True)

    End Sub
    Private Sub ShowPropertyWindow(Optional ByVal isToptrim As Boolean = False, Optional ByVal tile As Boolean = False)
        ' The tile flag overrides isToptrim; for example, ShowPropertyWindow(True, True) still
        ' shows the tile grid.
        If Not tile Then
            If isToptrim Then
                lblProperties.Text = "Toptrim Properties"
                ToptrimPropertyGrid.BringToFront()
            Else
                lblProperties.Text = "Panel Frame Properties"
                PanelPropertyGrid.BringToFront()
            End If
        Else
            ElementPropertyGrid.BringToFront()
            lblProperties.Text = "Tile Properties"
        End If

        ' Each call also switches the docking tab to the page that hosts the property grids.
        C1DockingTab1.SelectedTab = C1DockingTabPage2
    End Sub
    Private Sub PropertyWindowUpdtated(Optional ByVal isToptrim As Boolean = False, Optional ByVal isFascia As Boolean = False)

        ' isFascia True selects the element grid whatever isToptrim is; otherwise isToptrim
        ' chooses between the top-trim and panel grids.
        If Not isFascia Then
            If isToptrim Then
                ToptrimPropertyGrid.Update()
                ToptrimPropertyGrid.Refresh()

            Else
                PanelPropertyGrid.Update()
                PanelPropertyGrid.Refresh()
            End If
        Else
            ElementPropertyGrid.Update()
            ElementPropertyGrid.Refresh()
        End If

    End Sub
    Private Sub UpdatePanelOptionMenu()
        Dim allTiles As Boolean
        ' allTiles becomes True as soon as any of tiles 0 to 14 is placed, which enables the clear
        ' and match menu items.
        For I As Integer = 0 To 14
            If cTile(I).Placed Then
                allTiles = True
                Exit For
            End If
        Next

        mnuCClearAll.Enabled = allTiles
        mnuClearAll.Enabled = allTiles
        mnuMatch.Enabled = allTiles
        mnuCMatch.Enabled = allTiles
        mnuPanelOptions.Enabled = cPanel(0).Visible

        ' The remove items follow the visibility of the panel at index cPanel(0).StackOnCount, the
        ' panel at the top of the stack count.
        mnuCRemoveTop.Enabled = cPanel(cPanel(0).StackOnCount).Visible
        mnuCRemoveAll.Enabled = cPanel(cPanel(0).StackOnCount).Visible

        mnuRemoveAll.Enabled = cPanel(cPanel(0).StackOnCount).Visible

        mnuRemoveTop.Enabled = cPanel(cPanel(0).StackOnCount).Visible
    End Sub
    Private Sub mnuPopupPanel_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuPopupPanel.Opening
        UpdatePanelOptionMenu()

        ' OptionEditing is reset after it enables the catalog item, so it enables the item for one
        ' opening only; topCapOptionEditing is left unchanged.
        If OptionEditing Or topCapOptionEditing Then
            mnuCatalogView_Panel.Enabled = True
            OptionEditing = False

        Else
            mnuCatalogView_Panel.Enabled = False
        End If
    End Sub
    Private Sub mnuOptions_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions.DropDownOpening
        UpdatePanelOptionMenu()

    End Sub
    Private Sub TextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter saves only when a type name has been typed in cboTypes.
        If e.KeyCode = Keys.Enter Then
            If cboTypes.Text <> "" Then
                SaveFiles()
            End If
        End If
    End Sub

    Private Sub txtPanelTypeDescription_TextChanged(sender As Object, e As EventArgs) Handles txtPanelTypeDescription.TextChanged
        ' Each keystroke writes the description into the first panel and redraws the panel grid,
        ' so the grid always matches the text box.
        cPanel(0).TypeDescription = txtPanelTypeDescription.Text
        PanelPropertyGrid.Refresh()
        PanelPropertyGrid.Update()
    End Sub
    Private Sub txtPanelTypeDescription_MouseHover(sender As Object, e As EventArgs) Handles txtPanelTypeDescription.MouseHover
        SetToolTips(CType(sender, TextBox), txtPanelTypeDescription.Text, "", ToolTipIcon.None)

    End Sub

    Private Sub txtPanelTypeDescription_Leave(sender As Object, e As EventArgs) Handles txtPanelTypeDescription.Leave
        SetToolTips(CType(sender, Control), "", "", ToolTipIcon.None)
    End Sub

    Private Sub pnlType_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlType.MouseUp
        ' Clicking the type panel makes the first panel the one used by the panel catalog view.
        selectedPanelIndex = 0

    End Sub

    ''' <summary>
    ''' Shared by the type name box and the description box, so Enter in either saves once a type
    ''' name exists.
    ''' </summary>
    Private Sub cboTypes_KeyUp(sender As Object, e As KeyEventArgs) Handles cboTypes.KeyUp, txtPanelTypeDescription.KeyUp
        If e.KeyCode = Keys.Enter Then
            If cboTypes.Text <> "" Then
                SaveFiles()
            End If
        End If

    End Sub
    Private Sub mnuPopupTile_Opened(sender As Object, e As EventArgs) Handles mnuPopupTile.Opened
        ' Matches the grid handler: Special tiles offer no catalog view.
        If cTile(IntcurrentTile).Type = HCPAD.TileTypes.Special Then
            mnuCatalogView_Tile.Enabled = False
        Else
            mnuCatalogView_Tile.Enabled = True

        End If
    End Sub
    Private Sub frmBuilder_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            If PrintPreview Then
                ' The flag is cleared first so the notes are reloaded only once after each
                ' preview.
                PrintPreview = False
                ' The preview may have saved new notes into the .pty of the type the builder holds.
                For i As Integer = 0 To 2
                    ' Reads Notes_0 to Notes_2 from the Notes section of the loaded type's file,
                    ' with "" for any missing key.
                    Text_Note(i) = cmm.INI_Read("Notes", "Notes_" & CStr(i), strTheProjectPath & "\" & strPanelTypeName & ".pty", "")
                Next
            End If
        End If
    End Sub
    Private Sub mnuSIFTAG3_Click(sender As Object, e As EventArgs) Handles mnuSIFTAG3.Click
        Dim newsif3 As String
        ' TopMost is dropped so the input box is not hidden behind the form, then restored from
        ' boolAlwaysOnTop.
        TopMost = False

        newsif3 = InputBox(vbLf & "Enter the new SIF Tag 3 value below:", "SIF Tag 3 Value", strTag3)

        ' InputBox returns "" on Cancel, so cancelling or clearing the box keeps the current tag.
        If newsif3 <> "" Then
            strTag3 = newsif3
            ' Rebuilding the frame property object makes the grid show the new strTag3.
            UpdateFrameProperty(0)
        End If

        TopMost = boolAlwaysOnTop

    End Sub

End Class
