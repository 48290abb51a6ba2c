' Turns the loaded panel design into print-preview data and drives the designer's hover tooltips,
' status text, option indicators and guide-line painting. SetPrintVariables loads each named panel
' type in turn and, for each one, stores its file path, description, tile colour legends, a bitmap
' of pnlDesign, fabric legends and notes in shared arrays, then hides the form and opens the
' preview. It sets PrintPreview first, so the design panel's paint handler leaves its height guide
' out of the captured image. Hover handlers read option codes from cPanel(0), or from the panel
' chosen by a label's Tag, and pass the text to SetToolTips, which updates the shared ToolTip
' component and the status bar together. Mouse-move handlers set OptionEditing and
' topCapOptionEditing, and the catalog-view menu handler later reads these to choose between the
' frame indicator and the top-trim indicator.
Option Explicit On

Imports C1.Win.Command
Imports DragButtonLib.v8.PBDragButton
Imports SelreBex.v8
Imports GALVIREX.v8.mDeclare

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Printing"
    ''' <summary>
    ''' Builds the colour legend text for the placed tiles among slots 0 to 19, as "inside
    ''' labels|outside labels", in the order of ColorTextLabelTop. For example, inside tiles A and B
    ''' and one outside tile C give "A,B|C". With no tiles placed the result is "|".
    ''' </summary>
    Private Function ColorTextLabel() As String
        ' j counts outside labels and H counts inside labels. They advance
        ' independently, so each location's list is numbered from its own zero.
        Dim strColorTxtLabelBelt(79) As String
        ' strNoFrBelt collects the inside labels and strNoFrSingleBelt the outside ones. Each
        ' array has 80 entries, enough for the worst case of 20 slots each giving four colour sets
        ' (20 × 4 = 80).
        Dim strNoFrBelt As String = ""
        Dim strColorTxtLabelSingleBelt(79) As String
        Dim strNoFrSingleBelt As String = ""
        Dim i, j, H As Integer
        ' Only slots 0 to 19 are read, and unplaced slots add nothing. A tile whose PanelLocation
        ' is neither Outside nor Inside also adds nothing.
        For i = 0 To 19
            If cTile(i).Placed Then
                ' A preconfigured tile gives one label for each of its four colour sets that is
                ' set. Any other tile gives exactly one label, taken from its ButtonColor.
                If cTile(i).Preconfigured Then
                    If cTile(i).PanelLocation = PanelLocations.Outside Then
                        ' Colour sets equal to Nothing are skipped, so they neither take an array
                        ' slot nor add a comma.
                        If cTile(i).Set1Color <> Nothing Then
                            strColorTxtLabelSingleBelt(j) = FindTileColorLabel(cTile(i).Set1Color, i)
                            ' The first label starts the string and later ones are added after a
                            ' comma. If FindTileColorLabel returns an empty label, the string
                            ' stays empty, and the next label starts it with no leading comma.
                            If strNoFrSingleBelt = "" Then
                                strNoFrSingleBelt = strColorTxtLabelSingleBelt(j)
                            Else
                                strNoFrSingleBelt &= "," & strColorTxtLabelSingleBelt(j)
                            End If
                            j += 1
                        End If
                        If cTile(i).Set2Color <> Nothing Then
                            strColorTxtLabelSingleBelt(j) = FindTileColorLabel(cTile(i).Set2Color, i)
                            If strNoFrSingleBelt = "" Then
                                strNoFrSingleBelt = strColorTxtLabelSingleBelt(j)
                            Else
                                strNoFrSingleBelt &= "," & strColorTxtLabelSingleBelt(j)
                            End If
                            j += 1
                        End If
                        If cTile(i).Set3Color <> Nothing Then
                            strColorTxtLabelSingleBelt(j) = FindTileColorLabel(cTile(i).Set3Color, i)
                            If strNoFrSingleBelt = "" Then
                                strNoFrSingleBelt = strColorTxtLabelSingleBelt(j)
                            Else
                                strNoFrSingleBelt &= "," & strColorTxtLabelSingleBelt(j)
                            End If
                            j += 1
                        End If
                        If cTile(i).Set4Color <> Nothing Then
                            strColorTxtLabelSingleBelt(j) = FindTileColorLabel(cTile(i).Set4Color, i)
                            If strNoFrSingleBelt = "" Then
                                strNoFrSingleBelt = strColorTxtLabelSingleBelt(j)
                            Else
                                strNoFrSingleBelt &= "," & strColorTxtLabelSingleBelt(j)
                            End If
                            j += 1
                        End If

                    End If
                    ' The inside branch mirrors the outside one but writes to the other list and
                    ' counter, so one tile never adds to both lists.
                    If cTile(i).PanelLocation = PanelLocations.Inside Then
                        If cTile(i).Set1Color <> Nothing Then
                            strColorTxtLabelBelt(H) = FindTileColorLabel(cTile(i).Set1Color, i)
                            If strNoFrBelt = "" Then
                                strNoFrBelt = strColorTxtLabelBelt(H)
                            Else
                                strNoFrBelt &= "," & strColorTxtLabelBelt(H)
                            End If
                            H += 1
                        End If
                        If cTile(i).Set2Color <> Nothing Then
                            strColorTxtLabelBelt(H) = FindTileColorLabel(cTile(i).Set2Color, i)
                            If strNoFrBelt = "" Then
                                strNoFrBelt = strColorTxtLabelBelt(H)
                            Else
                                strNoFrBelt &= "," & strColorTxtLabelBelt(H)
                            End If
                            H += 1
                        End If
                        If cTile(i).Set3Color <> Nothing Then
                            strColorTxtLabelBelt(H) = FindTileColorLabel(cTile(i).Set3Color, i)
                            If strNoFrBelt = "" Then
                                strNoFrBelt = strColorTxtLabelBelt(H)
                            Else
                                strNoFrBelt &= "," & strColorTxtLabelBelt(H)
                            End If
                            H += 1
                        End If
                        If cTile(i).Set4Color <> Nothing Then
                            strColorTxtLabelBelt(H) = FindTileColorLabel(cTile(i).Set4Color, i)
                            If strNoFrBelt = "" Then
                                strNoFrBelt = strColorTxtLabelBelt(H)
                            Else
                                strNoFrBelt &= "," & strColorTxtLabelBelt(H)
                            End If
                            H += 1
                        End If

                    End If
                Else
                    ' A non-preconfigured tile is labelled by its single button colour, so it adds
                    ' one entry where a preconfigured tile can add up to four.
                    If cTile(i).PanelLocation = PanelLocations.Outside Then
                        strColorTxtLabelSingleBelt(j) = FindTileColorLabel(cTile(i).ButtonColor, i)
                        If strNoFrSingleBelt = "" Then
                            strNoFrSingleBelt = strColorTxtLabelSingleBelt(j)
                        Else
                            strNoFrSingleBelt &= "," & strColorTxtLabelSingleBelt(j)
                        End If
                        j += 1
                    End If
                    If cTile(i).PanelLocation = PanelLocations.Inside Then
                        strColorTxtLabelBelt(H) = FindTileColorLabel(cTile(i).ButtonColor, i)
                        If strNoFrBelt = "" Then
                            strNoFrBelt = strColorTxtLabelBelt(H)
                        Else
                            strNoFrBelt &= "," & strColorTxtLabelBelt(H)
                        End If
                        H += 1
                    End If
                End If
            End If
        Next
        ' Inside labels always come before the bar. For example, if only outside tiles C and D are
        ' placed, the result is "|C,D".
        Return strNoFrBelt & "|" & strNoFrSingleBelt
    End Function

    ''' <summary>
    ''' Sizes every preview array from SelectedListIndex and then fills one entry per non-empty name
    ''' in pnlTypeName(0..pnlIndex). The arrays are sized from SelectedListIndex, not from pnlIndex,
    ''' so the number of non-empty names must not exceed SelectedListIndex.
    ''' </summary>
    Public Sub SetPrintVariables(ByVal pnlIndex As Integer, ByVal pnlTypeName() As String)
        ReDim PreviewPanelType(SelectedListIndex - 1)
        ' The two colour-label arrays get one more slot than the others because they are filled
        ' from index 1 (NextPanelIndex). The other arrays are filled from index 0 (NextPanelIndex
        ' - 1).
        ReDim TileColorTextLabel(SelectedListIndex)
        ReDim TileColorTextLabelTop(SelectedListIndex)
        ReDim PanelTypeBitmap(SelectedListIndex - 1)
        ReDim strFabricLegend(SelectedListIndex - 1, 1)
        ReDim Text_Notes(SelectedListIndex - 1, 2)
        ReDim PreviewPanelTypeDescription(SelectedListIndex - 1)
        ReDim PanelOptionPreview(0)

        ' Set before any capture so pnlDesign_Paint skips its dashed max-height guide, which keeps
        ' that line out of the bitmaps taken below.
        PrintPreview = True
        Dim NextPanelIndex As Integer
        Dim TileType As Integer
        ' NextPanelIndex advances only for non-empty names, so entries are packed. For example,
        ' names {"A", "", "B"} fill zero-based slots 0 and 1.
        NextPanelIndex = 1
        Dim i As Integer


        For TileType = 0 To pnlIndex
            If pnlTypeName(TileType) <> "" Then
                ' If a load fails, the sub returns at once. Entries captured before that stay in
                ' the arrays, and the INI writes, the hiding of the form and ShowPrintPreview do
                ' not run.
                If Not Load_PTY(strTheProjectPath & "\" & pnlTypeName(TileType)) Then Exit Sub
                ' Lets pending window messages, including repaints from the load, be processed
                ' before pnlDesign is read back as an image.
                Application.DoEvents()

                ' Built from strPanelTypeName as it stands after the load, not from
                ' pnlTypeName(TileType).
                PreviewPanelType(NextPanelIndex - 1) = strTheProjectPath & "\" & strPanelTypeName & ".pty"
                PreviewPanelTypeDescription(NextPanelIndex - 1) = cPanel(0).TypeDescription
                ' ColorTextLabel and ColorTextLabelTop read cTile, so they must run after Load_PTY
                ' has replaced the tile data for this panel type.
                TileColorTextLabel(NextPanelIndex) = ColorTextLabel()
                TileColorTextLabelTop(NextPanelIndex) = ColorTextLabelTop()
                PanelTypeBitmap(NextPanelIndex - 1) = cCopy.GetFormImage(pnlDesign)
                Call SetupPanelOptionStructure(NextPanelIndex - 1)
                ' FabricColorLegend is called once for each of the two legend columns of the
                ' current panel.
                For i = 0 To 1
                    strFabricLegend(NextPanelIndex - 1, i) = FabricColorLegend()
                Next
                ' Copies the three current Text_Note entries, so the notes belong to the panel
                ' type just loaded.
                For i = 0 To 2
                    Text_Notes(NextPanelIndex - 1, i) = Text_Note(i)
                Next
                NextPanelIndex += 1
            End If
        Next

        ' Both Print flags in the INI file are reset to "False" before the form hides and the
        ' preview opens.
        cmm.INI_Write("Print", "MeVisible", "False", strPathINI)
        cmm.INI_Write("Print", "PrintClosed", "False", strPathINI)
        Visible = False

        ShowPrintPreview(mDeclare.SelectedListIndex)
    End Sub
#End Region

    'Capture the right mouse button when clicked inside the panel designer
    Private Sub pnlDesign_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlDesign.MouseDown, pnlSideLabel.MouseDown, lblOutside.MouseDown, lblInside.MouseDown, InsidePanel_raceway.MouseDown, OutsidePanel_raceway.MouseDown
        ' Shared by the designer panel, its labels and both raceways. A right click on any of them
        ' attaches mnuPopupPanel to pnlDesign, and only while OutsidePanel_0 is shown. Nothing
        ' here detaches it.
        If OutsidePanel_0.Visible Then
            If e.Button = Windows.Forms.MouseButtons.Right Then pnlDesign.ContextMenuStrip = mnuPopupPanel
        End If
    End Sub

    Private Sub pnlDesign_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlDesign.MouseMove
        ' The No cursor is shown while CtrL_Down is set; the two raceway handlers below apply the
        ' same rule.
        If CtrL_Down Then
            Cursor = Cursors.No
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btToolTip_Click(sender As Object, e As EventArgs) Handles btToolTip.Click
        ' Flips the tip setting before ShowTips runs, so ShowTips sees the new value.
        boolViewTips = Not boolViewTips
        Call ShowTips()
    End Sub

    Private Sub OutsidePanel_raceway_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles OutsidePanel_raceway.MouseMove
        If CtrL_Down Then
            Cursor = Cursors.No
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub InsidePanel_raceway_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InsidePanel_raceway.MouseMove
        If CtrL_Down Then
            Cursor = Cursors.No
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub mnuTileToDefault_Click(sender As Object, e As EventArgs) Handles mnuTileToDefault.Click
        ' Copies the status-bar default colour onto the current tile and derives its ACAD colour
        ' from that same colour, so the two stay consistent.
        mDeclare.cTile(IntcurrentTile).ButtonColor = picStatusBarColor.BackColor
        mDeclare.cTile(IntcurrentTile).ACADColor = cColor.FindACAD_Color(picStatusBarColor.BackColor)
    End Sub

    Private Sub mnuDefaultToTile_Click(sender As Object, e As EventArgs) Handles mnuDefaultToTile.Click
        ' Works in the opposite direction: the current tile's colour becomes the default, and it
        ' is saved to settings so it persists between sessions.
        picStatusBarColor.BackColor = mDeclare.cTile(IntcurrentTile).ButtonColor
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub

    Private Sub lblSlidingDoorHandedness_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblSlidingDoorHandedness.MouseDown, lblLocking.MouseDown, lblBeltlinePower.MouseDown, lblAcousticalLevel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
    End Sub
    Private Sub lblTopcap_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblTopCap.MouseDown
        ' Right clicks are ignored. A left click opens the top-cap options only while
        ' Outsidepanel(0) is visible, and then clears any Cancel left by that dialog.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        If Outsidepanel(0).Visible Then
            Call ShowPanelOption(False, True)
            If Cancel Then Cancel = False
        End If
    End Sub
#Region "Catalog View Tile"
    Private Sub CatalogView_Tile(ByVal index As Integer, Optional ByVal isFrame As Boolean = False, Optional ByVal isToptrim As Boolean = False, Optional ByVal editOption As Boolean = False)
        Dim c As HCPAD
        c = cTile(index)
        ' Only Special tiles are checked for incomplete options; other tile types and the optional
        ' flags have no effect here.
        If c.Type = HCPAD.TileTypes.Special Then
            Call IncompleteOptions(index)
        End If
        c = Nothing
    End Sub

    ''' <summary>
    ''' With CatalogView set, the complete or incomplete icon is shown from the stored state, and
    ''' IncompleteOptions runs only if the user cancelled. With CatalogView clear, the frame or top
    ''' trim is always flagged incomplete, and for a frame its Complete flag is cleared as well.
    ''' </summary>
    Private Sub CatalogView_Panel(ByVal index As Integer, Optional ByVal CatalogView As Boolean = True, Optional edition As Boolean = False, Optional toptrimOption As Boolean = False)
        If CatalogView Then
            If toptrimOption Then
                ' TopCap "N" means no top cap, so the top-trim indicator is cleared rather than
                ' marked.
                If cPanel(0).TopCap <> "N" Then
                    If cPanel(0).TopTrimOptionComplete Then
                        picTopTrimOption.Image = My.Resources.Complete

                    Else
                        picTopTrimOption.Image = My.Resources.Incomplete
                    End If
                Else
                    picTopTrimOption.Image = Nothing
                End If
                If Cancel Then
                    Cancel = False
                    Call IncompleteOptions(False, 0)
                End If
            Else
                If cPanel(index).Complete Then
                    lblFrameOPT(index).Image = My.Resources.Complete

                Else
                    lblFrameOPT(index).Image = My.Resources.Incomplete
                End If
                If Cancel Then
                    Cancel = False
                    Call IncompleteOptions(True, 0)
                End If
            End If
        Else
            If toptrimOption Then
                Call IncompleteOptions(False, 0)
                picTopTrimOption.Image = My.Resources.Incomplete
            Else
                Call IncompleteOptions(True, index)
                cPanel(index).Complete = False
                lblFrameOPT(index).Image = My.Resources.Incomplete
            End If
        End If
        ' Both indicators are hidden at the end of every path, whatever image was just assigned to
        ' them.
        lblFrameOPT(index).Visible = False
        picTopTrimOption.Visible = False
    End Sub

#End Region
    Private Sub mnuCatalogView_Panel_Click(sender As Object, e As System.EventArgs) Handles mnuCatalogView_Panel.Click
        ' topCapOptionEditing was set by the mouse moving over picTopTrimOption and chooses the
        ' top-trim branch. It is reset here after use, because MouseLeave does not reset it.
        Call CatalogView_Panel(selectedPanelIndex, True, True, topCapOptionEditing)
        topCapOptionEditing = False
        ' newProperty is true only while the property window is shown and updated, then set back
        ' to false.
        newProperty = True
        Call ShowPropertyWindow(False, False)
        Call PropertyWindowUpdtated(False, False)

        newProperty = False
    End Sub
    Private Sub pnlDesign_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles pnlDesign.Paint
        Dim p As Pen
        ' The guide appears only for full and open panel types, and never during print preview, so
        ' the captured bitmaps leave it out.
        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
            If Not PrintPreview Then
                p = New Pen(Color.CornflowerBlue, 1) With {
                .DashCap = Drawing2D.DashCap.Round, .DashStyle = Drawing2D.DashStyle.Dash}

                e.Graphics.DrawLine(p, 0, CInt(93), 362, CInt(93))
                Using f As New Font("Arial", 7)
                    e.Graphics.DrawString("Max Height 90""", f, Brushes.Fuchsia, 1, 80)
                End Using
                p.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles both InsidePanel_0 and OutsidePanel_0, but measures line positions from
    ''' Outsidepanel(0).Height in both cases. Each marker is solid black when its option flag is set
    ''' and dashed blue otherwise.
    ''' </summary>
    Private Sub OutsidePanel_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles OutsidePanel_0.Paint, InsidePanel_0.Paint
        Dim p As Pen
        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then
            p = New Pen(Color.CornflowerBlue, 1) With {
            .DashCap = Drawing2D.DashCap.Round,
            .DashStyle = Drawing2D.DashStyle.Dash
        }
            Dim BlackPen As New Pen(Brushes.Black, 2)
            ' The standing-height marker is drawn only when pHeight is at least 144, and the
            ' beltline marker only when it is at least 96. The below-worksurface marker is drawn
            ' for every height. For example, with a 300-pixel panel the markers sit at y = 180,
            ' 228 and 252.
            If cPanel(0).pHeight >= 144 Then
                If cPanel(0).pStandingHeight Then
                    e.Graphics.DrawLine(BlackPen, 5, CInt(Outsidepanel(0).Height - 120), 114, CInt(Outsidepanel(0).Height - 120))
                Else
                    e.Graphics.DrawLine(p, 5, CInt(Outsidepanel(0).Height - 120), 114, CInt(Outsidepanel(0).Height - 120))
                End If
            End If
            If cPanel(0).pHeight >= 96 Then
                If cPanel(0).pBeltlineHeight Then
                    e.Graphics.DrawLine(BlackPen, 5, CInt(Outsidepanel(0).Height - 72), 114, CInt(Outsidepanel(0).Height - 72))
                Else
                    e.Graphics.DrawLine(p, 5, CInt(Outsidepanel(0).Height - 72), 114, CInt(Outsidepanel(0).Height - 72))
                End If
            End If
            If cPanel(0).pBelowWorksurface Then
                e.Graphics.DrawLine(BlackPen, 5, CInt(Outsidepanel(0).Height - 48), 114, CInt(Outsidepanel(0).Height - 48))
            Else
                e.Graphics.DrawLine(p, 5, CInt(Outsidepanel(0).Height - 48), 114, CInt(Outsidepanel(0).Height - 48))
            End If
            p.Dispose()
            BlackPen.Dispose()
        End If
    End Sub

    Private Sub lblFrameOPT_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblFrame0OPT.MouseDown, lblFrame1OPT.MouseDown, lblFrame2OPT.MouseDown, lblFrame3OPT.MouseDown
        ' Each frame label's Tag holds its panel index, so all four labels share one handler.
        selectedPanelIndex = cmm.ConvertStrToInt(sender.Tag.ToString)
    End Sub

    Private Sub lblFrameOPT_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblFrame0OPT.MouseMove, lblFrame1OPT.MouseMove, lblFrame2OPT.MouseMove, lblFrame3OPT.MouseMove
        selectedPanelIndex = cmm.ConvertStrToInt(sender.Tag.ToString)
        OptionEditing = True
        ' The status bar tells the user whether this frame's options are still incomplete.
        If cPanel(selectedPanelIndex).Complete Then
            Call Status_Text_Icon("Right click for changing options.", Nothing)
        Else
            Call Status_Text_Icon("Option incomplete. Right click for Options.", Nothing)
        End If
    End Sub
    Private Sub lblFrameOPT_MouseHover(sender As Object, e As EventArgs) Handles lblFrame0OPT.MouseHover, lblFrame1OPT.MouseHover, lblFrame2OPT.MouseHover, lblFrame3OPT.MouseHover
        selectedPanelIndex = cmm.ConvertStrToInt(sender.Tag.ToString)
        ' A tooltip is built only when FrameON_Counter is above zero. The part number is passed as
        ' the tooltip title.
        If cPanel(selectedPanelIndex).FrameON_Counter > 0 Then
            Call ShowPanelColorOption(selectedPanelIndex, sender, cPanel(selectedPanelIndex).PartNumber)
        End If
    End Sub

    Private Sub picTopTrimOption_MouseHover(sender As Object, e As EventArgs) Handles picTopTrimOption.MouseHover
        ' The top trim always uses panel 0, with the top-cap part number as the title. When the
        ' trim has no options on, the tooltip text and title are cleared instead.
        If cPanel(0).TopTrimON_Counter > 0 Then
            Call ShowPanelColorOption(0, sender, cPanel(0).pTopcapPN, True)
            Call Status_Text_Icon("Right click for changing options.", Nothing)
        Else
            Call Status_Text_Icon("Option incomplete. Right click for Options.", Nothing)
            Call SetToolTips(sender, "", "")
        End If
    End Sub
    Private Sub picTopTrimOption_MouseLeave(sender As Object, e As EventArgs) Handles lblFrame1OPT.MouseLeave, lblFrame2OPT.MouseLeave, lblFrame3OPT.MouseLeave, lblFrame0OPT.MouseLeave, picTopTrimOption.MouseLeave
        ' Shared by all four frame labels and the top-trim picture. It clears OptionEditing and
        ' the shared tooltip title but leaves topCapOptionEditing set.
        OptionEditing = False
        ToolTip.ToolTipTitle = Nothing
    End Sub

    Private Sub picTopTrimOption_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picTopTrimOption.MouseMove
        topCapOptionEditing = True
        OptionEditing = True
    End Sub
    Private Function ShowPanelColorOption(ByVal index As Integer, _
                                         ByVal sender As Object, _
                                         Optional Title As String = "", _
                                         Optional ByVal isTopTrim As Boolean = False) As String
        ' Tips is a shared field and is reset here, so text from an earlier hover does not carry
        ' over.
        Tips = ""
        Try
            Dim strHeader As String
            strHeader = cmm.OptionsOnToolTip(1, "Option", "Description")
            strHeader &= "-----------------------------------------------------"
            With cPanel(index)
                ' For the top trim, the header is added only when a top cap is fitted (TopCap not
                ' "N"). Otherwise Tips stays empty and the tooltip shows nothing.
                If isTopTrim Then
                    If cPanel(0).TopCap <> "N" Then
                        Tips &= strHeader & vbCr
                    End If
                Else
                    Tips &= strHeader & vbCr
                End If
            End With
            ' SetToolTips writes Tips to the status bar, and the next line then replaces that text
            ' with the options hint.
            Call SetToolTips(sender, Tips, Title, ToolTipIcon.Info)
            Call Status_Text_Icon("Right click for Options", Nothing)

        Catch ex As Exception
            ' On an error the details are shown in a message box, and whatever Tips held by then
            ' is still returned.
            MsgBox(ex.Message & vbCr & ex.ToString, MsgBoxStyle.Information, STITLE)
        End Try
        Return Tips
    End Function

    'SET THE TOOL TIPS AS PER PARAMETERS
    Private Sub SetToolTips(ByVal sender As Object, _
                           ByVal text As String, _
                           Optional ByVal title As String = "", _
                           Optional ByVal ico As ToolTipIcon = Windows.Forms.ToolTipIcon.None)
        ' ToolTipTitle and ToolTipIcon belong to the whole ToolTip component, not to one control,
        ' so each call also changes the title and icon for every other control's tip.
        With ToolTip
            .ToolTipTitle = title
            .ToolTipIcon = ico
            .SetToolTip(sender, text)
            Call Status_Text_Icon(text, Nothing)
        End With
    End Sub
    Private Sub picTopTrimOption_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picTopTrimOption.MouseDown
    End Sub

    Private Sub lblAcousticalLevel_MouseHover(sender As Object, e As EventArgs) Handles lblAcousticalLevel.MouseHover

        ' Only code "R" counts as standard; any other code, including an empty one, is shown as
        ' high acoustical.
        If cPanel(0).pAcousticalLevel = "R" Then
            Call SetToolTips(lblAcousticalLevel, "Standard Acoustical", "Acoustical Level Option", ToolTipIcon.Info)
        Else
            Call SetToolTips(lblAcousticalLevel, "High Acoustical", "Acoustical Level Option", ToolTipIcon.Info)
        End If
    End Sub

    Private Sub lblSlidingDoorHandedness_MouseHover(sender As Object, e As EventArgs) Handles lblSlidingDoorHandedness.MouseHover
        Tips = ""

        If cPanel(0).pSlidingDoorHandRight Then
            Tips = "Right"
        Else
            Tips = "Left"
        End If
        Call SetToolTips(sender, Tips, "Handedness Option", ToolTipIcon.Info)
    End Sub

    Private Sub lblSlidingDoorHandedness_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblSlidingDoorHandedness.MouseMove
    End Sub

    Private Sub lblTopCap_MouseHover(sender As Object, e As EventArgs) Handles lblTopCap.MouseHover
        ' TopcapCaption turns the stored top-cap code into the text shown.
        Call SetToolTips(lblTopCap, TopcapCaption(cPanel(0).TopCap), "Top Cap Option", ToolTipIcon.Info)
    End Sub


    Private Sub lblBeltlinePower_MouseHover(sender As Object, e As EventArgs) Handles lblBeltlinePower.MouseHover
        ' Any code not listed, including "N", is shown as "No Beltline Power".
        Select Case cPanel(0).pBeltlinePower
            Case "3"
                Tips = "3-Circuit Power"
            Case "2"
                Tips = "4-Circuit 2+2 Power"
            Case "4"
                Tips = "4-Circuit 3+1 Power"
            Case "Y"
                Tips = "3-Circuit New York City Power"
            Case "W"
                Tips = "4-Circuit 2+2 New York City Power"
            Case "V"
                Tips = "4-Circuit 3+1 New York City Power"
            Case "C"
                Tips = "Hardwired"
            Case Else
                Tips = "No Beltline Power"
        End Select

        ' Height notes are added only when the code is not "N", always in the order standing,
        ' below work surface, beltline. For example, "2" with the standing and beltline flags set
        ' gives "4-Circuit 2+2 Power; Standing high; Beltline height".
        If cPanel(0).pBeltlinePower <> "N" Then
            If cPanel(0).pStandingHeight Then
                Tips &= "; Standing high"
            End If

            If cPanel(0).pBelowWorksurface Then
                Tips &= "; Below work surface"
            End If
            If cPanel(0).pBeltlineHeight Then
                Tips &= "; Beltline height"
            End If
        End If
        Call SetToolTips(lblBeltlinePower, Tips, "Beltline Power Option", ToolTipIcon.Info)
    End Sub

    Private Sub lblRacewayPower_MouseHover(sender As Object, e As EventArgs) Handles lblRacewayPower_0.MouseHover, lblRacewayPower_1.MouseHover
        ' This Select has no Case Else, so an unlisted code leaves Tips with whatever text it held
        ' from the last hover.
        Select Case cPanel(0).pRacewayPower
            Case "N"
                Tips = "No Raceway Power"
            Case "3"
                Tips = "3-Circuit Power"
            Case "2"
                Tips = "4-Circuit 2+2 Power"
            Case "4"
                Tips = "4-Circuit 3+1 Power"
            Case "Y"
                Tips = "3-Circuit New York City Power"
            Case "W"
                Tips = "4-Circuit 2+2 New York City Power"
            Case "V"
                Tips = "4-Circuit 3+1 New York City Power"
            Case "8"
                Tips = "3-Circuit Architectural Power"
            Case "Q"
                Tips = "3-Circuit, New York City, Architectural Power"
            Case "C"
                Tips = "Hardwire (Chicago) Power"
            Case "7"
                Tips = "4-Circuit 3+1 Architectural Power"
            Case "J"
                Tips = "4-Circuit 3+1, New York City, Architectural Power"
            Case "9"
                Tips = "4-Circuit 2+2 Architectural Power"
            Case "K"
                Tips = "4-Circuit 2+2, New York City, Architectural Power"
        End Select

        Call SetToolTips(sender, Tips, "Base Raceway Power Option", ToolTipIcon.Info)
    End Sub

    Private Sub lblCover_Inside_MouseHover(sender As Object, e As EventArgs) Handles lblCover_Inside.MouseHover
        ' Only codes H, B, G, N and O have text. Any other code leaves Tips holding its earlier
        ' value.
        Select Case cPanel(0).pRacewayCover_Inside
            Case "H"
                Tips = "Raceway Cover Inside with knockouts."
            Case "B"
                Tips = "Raceway Cover Inside without knockouts."
            Case "G"
                Tips = "Add Single Gang Raceway Cover."
            Case "N"
                Tips = "No Raceway Cover."
            Case "O"
                Tips = "Open Base."
        End Select

        Call SetToolTips(sender, Tips, "Raceway Cover Option", ToolTipIcon.Info)
    End Sub

End Class
