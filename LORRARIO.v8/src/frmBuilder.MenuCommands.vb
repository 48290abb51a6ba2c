' Drives the builder form's menu and toolbar commands: view toggles, project file loading, panel
' image capture and saving, stack-on removal, tile clearing, and copying outside tiles to the
' inside panel. Every routine works on the form's shared fixed arrays: 15 tile buttons in cTile
' and 8 panel levels in cPanel, with level 0 as the main panel. Most commands flip a form-level
' Boolean and then call a routine that applies it. Routines that change tiles finish by calling
' AssignAllPartNumbers, which rebuilds captions, option markers and frame labels from the current
' state. PicturePanelType briefly hides the option markers so that the captured panel image leaves
' them out.
Imports System.IO
Imports DragButtonLib.v8

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    'Toolbar Status

    Private Sub AssignAllTileImage()
        ' Refreshes the image of every one of the 15 tile slots, placed or not.
        For index = 0 To 14
            AssignTileImage(index)
        Next
    End Sub

    ''' <summary>
    ''' All placed tiles get pad part numbers before the main panel's part number is computed,
    ''' because the second pass reads cPanel(0).PartNumber.
    ''' </summary>
    Private Sub AssignAllPartNumbers()
        For index = 0 To 14
            If cTile(index).Placed Then
                cTile(index).PartNumber = FindPartNumber_Pad(index)
            End If
        Next
        cPanel(0).PartNumber = FindPartNumber_Panel()
        For index = 0 To 14
            If cTile(index).Placed Then
                If bool_PartNumberVisible Then
                    ' When kit part numbers are shown, a placed 32-inch tile that is not a
                    ' markerboard takes the main panel's part number, unless that number has "NN"
                    ' at its third and fourth characters, in which case the tile keeps its own pad
                    ' number.
                    If cTile(index).TileHeight = HWPAD.TileHeights.height_32in And mPanelInfo.bool_ShowKitPartNumbers And cTile(index).Type <> HWPAD.TileTypes.Markerboard Then
                        If cPanel(0).PartNumber.Substring(2, 2) = "NN" Then
                            cTile(index).Caption = cTile(index).PartNumber
                        Else
                            cTile(index).PartNumber = cPanel(0).PartNumber
                            cTile(index).Caption = cTile(index).PartNumber
                        End If
                    Else
                        cTile(index).Caption = cTile(index).PartNumber
                    End If
                Else
                    ' With part numbers hidden, the caption shows the pad type text for the tile's
                    ' type and height instead.
                    cTile(index).Caption = FindPadType_Index_Str(cTile(index).Type, cTile(index).TileHeight)
                End If
                cTile(index).Refresh()
            End If
        Next

        ' Third pass, run only while part numbers are visible. In-kit tiles on the inside face
        ' lose their caption and option picture. Non-kit open or glazed back tiles on the inside
        ' also hide the option picture, and every other placed tile shows it.
        If bool_PartNumberVisible Then
            For index = 0 To 14
                If cTile(index).Placed Then
                    If cTile(index).PanelInKit Then
                        If cTile(index).PanelLocation = PBDragButton.PanelLocations.Inside Then
                            cTile(index).Caption = ""
                            cTile(index).picOption.Visible = False
                        Else
                            cTile(index).picOption.Visible = True
                        End If
                        cTile(index).Refresh()
                    Else
                        If cTile(index).PanelLocation = PBDragButton.PanelLocations.Inside Then
                            If cTile(index).Type = HWPAD.TileTypes.Open_PT_Back Or cTile(index).Type = HWPAD.TileTypes.Glazed_Back_DblClr Or cTile(index).Type = HWPAD.TileTypes.Glazed_Back_SnglClr Then
                                cTile(index).picOption.Visible = False
                            Else
                                cTile(index).picOption.Visible = True
                            End If
                        Else
                            cTile(index).picOption.Visible = True
                        End If
                        cTile(index).Refresh()
                    End If
                End If
            Next
        End If

        ' The 8 frame labels show either the panel type text or the panel part number, following
        ' the part-number toggle.
        If Not bool_PartNumberVisible Then
            For index = 0 To 7
                lblFramePN(index).Text = mPanelInfo.ConvertPanelType_PT_STR(cPanel(index).Type)
            Next
        Else
            ' Holds one flag per level, 0 through 7. A level is flagged when any placed tile at
            ' that stack level is in a kit.
            Dim boolInKit(7) As Boolean
            If mPanelInfo.bool_ShowKitPartNumbers Then
                For index2 = 0 To 7
                    ' Only super and stack-on panels change their part-number panel's visibility
                    ' here; every level still gets its label text on the next steps.
                    If cPanel(index2).Type = cHWPanel.PanelTypes.PT_Super Or cPanel(index2).Type = cHWPanel.PanelTypes.PT_StackOn Then
                        For index = 0 To 14
                            If cTile(index).Placed Then
                                If cTile(index).StackOnLevel = index2 And cTile(index).PanelInKit Then
                                    boolInKit(index2) = True
                                    Exit For
                                End If
                            End If
                        Next
                        If boolInKit(index2) Then
                            pnlPartnumber(index2).Visible = False
                        Else
                            pnlPartnumber(index2).Visible = True
                        End If
                    End If
                    lblFramePN(index2).Text = cPanel(index2).PartNumber
                Next
            Else
                For index = 0 To 7
                    If cPanel(index).Visible Then
                        ' Without kit part numbers, a visible 24-inch panel has its part-number
                        ' panel hidden and any other visible panel shows it. Invisible panels keep
                        ' their label and panel untouched.
                        If cPanel(index).pHeight = cHWPanel.PanelHeights.PH_24 Then
                            pnlPartnumber(index).Visible = False
                        Else
                            pnlPartnumber(index).Visible = True
                        End If
                        lblFramePN(index).Text = cPanel(index).PartNumber
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as any placed tile at a stack level from 0 to 7 is in a kit, and False
    ''' when none is. Tiles whose level falls outside 0 to 7 are never counted.
    ''' </summary>
    Private Function FindPanelInkit() As Boolean
        For stackOnLevel = 0 To 7
            For index = 0 To 14
                If cTile(index).Placed Then
                    If cTile(index).StackOnLevel = stackOnLevel And cTile(index).PanelInKit Then
                        Return True
                    End If
                End If
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' Applies boolViewTips to the menu check, the toolbar button and the tooltip component, and
    ''' saves it to the user settings so it lasts to the next run.
    ''' </summary>
    Private Sub ShowTips()
        mnuShowTip.Checked = boolViewTips
        btToolTip.Checked = boolViewTips
        ToolTip.Active = boolViewTips
        My.Settings.ViewTips = boolViewTips
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Saves the Tag 5 choice, mirrors it into bool_Tag5_IsColor, and keeps the two Tag 5 menu
    ''' items mutually exclusive.
    ''' </summary>
    Private Sub sifOption_Color(optionColor As Boolean)
        'optionColor = True ==> use color
        'optionColor = False ==> use stackon level
        My.Settings.Tag5IsColor = optionColor
        My.Settings.Save()
        bool_Tag5_IsColor = optionColor
        mnuSIFTag5Color.Checked = optionColor
        mnuSIFTag5SideLevel.Checked = Not optionColor
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' BuiltPanel is cleared before closing, so any code that reads it after the form closes
        ' sees no built panel.
        BuiltPanel = False
        Me.Close()
    End Sub

    Private Sub mnuSIFTag4_Click(sender As Object, e As EventArgs) Handles mnuSIFTag4.Click
        ' Flips the menu check and uses it as the new Tag 4 value, which is saved to the settings
        ' right away.
        mnuSIFTag4.Checked = Not (mnuSIFTag4.Checked)
        bool_Tag4 = mnuSIFTag4.Checked
        My.Settings.Tag4 = bool_Tag4
        My.Settings.Save()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Menu_Click("NEW")
    End Sub

    Private Sub mnuGraphic_Click(sender As Object, e As EventArgs) Handles mnuGraphic.Click
        Menu_Click("Graph")
    End Sub

    Private Sub mnuPN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPN.Click
        Menu_Click("PN")
    End Sub

    ''' <summary>
    ''' Captures the pnlType area as a bitmap, resizes it, and stores it in bmpPanelType.
    ''' </summary>
    Private Sub PicturePanelType()

        ' Option markers are hidden for the capture. DoEvents lets the form repaint before
        ' GetFormImage reads it, so the markers do not appear in the image.
        OptionCheckMarkerOff(False)
        Application.DoEvents()
        Dim oldImage As Bitmap = bmpPanelType
        Dim capturedImage As Bitmap = cCopy.GetFormImage(pnlType)
        bmpPanelType = cmm.ResizedBitmap("0.85", capturedImage)
        ' The full-size capture is disposed once resized, and the previous bmpPanelType only after
        ' the new one replaces it, so the field never points at a disposed bitmap.
        capturedImage.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
        ' Passing True shows markers on every placed tile except the inside ones
        ' OptionCheckMarkerOff keeps hidden, so visibility is not simply restored to what it was
        ' before the capture.
        OptionCheckMarkerOff(True)

    End Sub

    Private Sub SavePanelBMP(filePath As String)
        ' Any error in capturing or writing is swallowed, and execution continues with the next
        ' statement.
        On Error Resume Next
        Dim savePath As String
        ' Persists a bitmap to a file.
        Dim i As System.Drawing.Imaging.ImageFormat = Imaging.ImageFormat.Jpeg

        PicturePanelType()
        ' ImageFormat.Jpeg.ToString gives "Jpeg", so a filePath of "C:\p\frame" is written as
        ' "C:\p\frame.Jpeg". FileMode.Create overwrites an existing file of that name.
        savePath = filePath & "." & i.ToString
        ' Saved through a FileStream, which takes the backslash path as every other file here does.
        Using fs As New IO.FileStream(savePath, IO.FileMode.Create)
            bmpPanelType.Save(fs, i)
        End Using

    End Sub

    ''' <summary>
    ''' The taking argument is the visibility given to option pictures and to the outside frames'
    ''' option labels.
    ''' </summary>
    Private Sub OptionCheckMarkerOff(ByVal taking As Boolean)

        For index As Integer = 0 To 14
            If cTile(index).Placed Then
                ' Open and glazed back tiles keep their option picture hidden while part numbers
                ' are visible, as AssignAllPartNumbers leaves them.
                If (cTile(index).PanelInKit Or bool_PartNumberVisible And (cTile(index).Type = HWPAD.TileTypes.Open_PT_Back Or cTile(index).Type = HWPAD.TileTypes.Glazed_Back_DblClr Or cTile(index).Type = HWPAD.TileTypes.Glazed_Back_SnglClr)) And cTile(index).PanelLocation = PBDragButton.PanelLocations.Inside Then
                    cTile(index).picOption.Visible = False
                Else
                    cTile(index).picOption.Visible = taking
                End If
            End If
        Next

        For index As Integer = 0 To 7
            ' Only the option labels of outside panels that are visible change.
            If Outsidepanel(index).Visible Then
                lblFrameOPT(index).Visible = taking
            End If
        Next
    End Sub

    ''' <summary>
    ''' Routes a menu command by its fixed key string. A key not listed here does nothing.
    ''' </summary>
    Private Sub Menu_Click(mnuName As String)
        Select Case mnuName
            Case "Open"
                ' ******************* Show openfile dialog
                Dim strFile As Stream, intBackSlashAt As Integer
                Dim Dialog As New OpenFileDialog
                With Dialog
                    .DefaultExt = "pty"
                    .Title = "Select ProjectPanel Save File To Open"
                    .FileName = ""
                    .Filter = "pty files (*.pty)|*.pty|All files (*.*)|*.*"
                    .InitialDirectory = strTheProjectPath
                End With
                If Dialog.ShowDialog = DialogResult.OK Then
                    ' The stream is opened only to confirm the file can be read. Load_PTY works
                    ' from the file name, and the stream is closed afterwards whether or not the
                    ' load succeeds.
                    strFile = Dialog.OpenFile()
                    If Not strFile Is Nothing Then
                        If Load_PTY(Dialog.FileName) Then
                            'Read strating from the back for the end of directory (for file name only)
                            intBackSlashAt = InStrRev(Dialog.FileName.Replace("/", "\"), "\") 'Mono gives "/"
                            If intBackSlashAt > 0 Then
                                'Truncate the file extension
                                strPanelTypeName = Dialog.FileName.ToCharArray(intBackSlashAt, Dialog.FileName.Length - intBackSlashAt - 4)
                            End If
                            PicturePanelType()
                        Else
                            ' When Load_PTY fails, the list selection goes back to its first entry
                            ' and no new panel image is taken.
                            SelectedListIndex = 0
                        End If
                        strFile.Close()
                    End If
                End If
            Case "PN"
                ' Each toggle key flips its flag first and then calls the routine that applies the
                ' new value.
                bool_PartNumberVisible = Not (bool_PartNumberVisible)
                ViewPN()

            Case "Graph"
                bool_PadImageVisible = Not (bool_PadImageVisible)
                ViewImg()
            Case "NEW"
                ' The frame is cleared before SetPanelUp builds the fresh panel.
                ClearFrame()
                SetPanelUp()
            Case "OnTop"
                boolAlwaysOnTop = Not (boolAlwaysOnTop)
                AllWaysOnTop()
            Case "StatusBar"
                boolViewStatusBar = Not (boolViewStatusBar)
                ViewStatusbar()

            Case "Help"
                Dim pbhw As New cPBHW
                cmm.ShowSplash(True, pbhw.PanelBuilderBitmap, "Version: " & galteVanVersion, "Mitavan © 2025. All rights reserved.")

        End Select
    End Sub

    Private Sub mnuPath_Click(sender As Object, e As EventArgs) Handles mnuPath.Click
        cmm.ShowProjectPath(strTheProjectPath)
        ' The form stops being topmost after the project path is shown.
        Me.TopMost = False
    End Sub

    Private Sub mnuOnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnTop.Click
        Menu_Click("OnTop")
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Menu_Click("Help")
    End Sub

    Private Sub mnuStatusbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatusbar.Click
        Menu_Click("StatusBar")
    End Sub

    Private Sub mnuShowTip_Click(sender As Object, e As EventArgs) Handles mnuShowTip.Click
        boolViewTips = Not (boolViewTips)
        ShowTips()
    End Sub

    Private Sub mnuSIFTag5SideLevel_Click(sender As Object, e As EventArgs) Handles mnuSIFTag5SideLevel.Click
        sifOption_Color(False)
    End Sub

    Private Sub mnuSIFTag5Color_Click(sender As Object, e As EventArgs) Handles mnuSIFTag5Color.Click
        sifOption_Color(True)
    End Sub

    Private Sub mnuSIFTag3_Click(sender As Object, e As EventArgs) Handles mnuSIFTAG3.Click
        'reset the SIF Tag 3 value
        Dim answer As String
        ' Topmost is turned off so that this form cannot cover the input box, then set back from
        ' boolAlwaysOnTop.
        Me.TopMost = False
        answer = InputBox(vbLf & "Enter the new SIF Tag 3 value below:", "SIF Tag 3 Value", strsifTag3)
        ' An empty answer, which InputBox also returns on Cancel, keeps the current Tag 3 value.
        ' Any other answer is stored and pushed to the main frame's properties.
        If answer <> "" Then
            strsifTag3 = answer
            UpdateFrameProperty(0)
        End If
        Me.TopMost = boolAlwaysOnTop
    End Sub


    ''' <summary>
    ''' The count is read once before the loop because each StackOn_Remove call lowers StackOnCount.
    ''' With 3 stack-ons, three calls run and the count ends at 0.
    ''' </summary>
    Private Sub RemoveAllStackOns()
        If cPanel(0).StackOnCount = 0 Then Exit Sub
        Dim strackOn As Integer = cPanel(0).StackOnCount
        For t = 1 To strackOn
            Me.StackOn_Remove(t)
        Next
    End Sub

    ''' <summary>
    ''' Always removes the topmost stack-on, the one at level StackOnCount. Index only chooses which
    ''' panel has its border reset and whose Insidepanel height shrinks pnlType. With no stack-ons,
    ''' nothing changes.
    ''' </summary>
    Public Sub StackOn_Remove(Index As Integer)
        Dim last_stackOn As Integer = cPanel(0).StackOnCount
        Dim tileIndex As Integer
        If last_stackOn > 0 Then
            For tileIndex = 0 To 14
                If cTile(tileIndex).Placed Then
                    If cTile(tileIndex).StackOnLevel = last_stackOn Then
                        ' Every placed tile sitting on the level being removed is cleared first.
                        ClearPad(tileIndex)
                    End If
                End If
            Next
            ' The indicator counter for the removed piece's kind goes down by one, and its "added"
            ' flag is reset. A topper that is neither fabric nor translucent changes no counter
            ' but still resets boolTopperAdded.
            Select Case cPanel(last_stackOn).Type
                Case cHWPanel.PanelTypes.PT_StackOn
                    Select Case cPanel(last_stackOn).pHeight
                        Case cHWPanel.PanelHeights.PH_10
                            lblStackOn_Indicator(0).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(0).Text) - 1
                            bool10InchAdded = False
                        Case cHWPanel.PanelHeights.PH_16
                            lblStackOn_Indicator(1).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(1).Text) - 1
                            bool16InchAdded = False
                        Case cHWPanel.PanelHeights.PH_24
                            lblStackOn_Indicator(2).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(2).Text) - 1
                            boolFTCAdded = False
                    End Select
                Case cHWPanel.PanelTypes.PT_Topper
                    If cPanel(last_stackOn).Topper = cHWPanel.AttachTopperType.AT_Fabric Then
                        lblStackOn_Indicator(3).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(3).Text) - 1
                    ElseIf cPanel(last_stackOn).Topper = cHWPanel.AttachTopperType.AT_Translucent Then
                        lblStackOn_Indicator(4).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(4).Text) - 1
                    End If
                    boolTopperAdded = False
                Case cHWPanel.PanelTypes.PT_Canopy
                    If cPanel(last_stackOn).CanopySide = cHWPanel.CanopyLocation.Inside Then
                        lblStackOn_Indicator(5).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(5).Text) - 1
                    Else
                        lblStackOn_Indicator(6).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(6).Text) - 1
                    End If
                    boolCanopyAdded = False

            End Select
            cPanel(last_stackOn).pHeight = cHWPanel.PanelHeights.PH_0
            Outsidepanel(last_stackOn).Visible = False
            Insidepanel(last_stackOn).Visible = False

            Outsidepanel(Index).BorderStyle = BorderStyle.FixedSingle
            Insidepanel(Index).BorderStyle = Outsidepanel(Index).BorderStyle
            Outsidepanel(last_stackOn).BackgroundImage = Nothing
            Insidepanel(last_stackOn).BackgroundImage = Nothing

            pnlPartnumber(last_stackOn).Visible = False
            cPanel(last_stackOn).PartNumber = ""
            cPanel(last_stackOn).Type = cHWPanel.PanelTypes.PT_None
            ' The count drops by one before the heights are recomputed. The total height is the
            ' stack height plus the base height, and at 0 stack-ons the stack height is "0".
            cPanel(0).StackOnCount = last_stackOn - 1
            If cPanel(0).StackOnCount > 0 Then
                lblStackHeight.Text = cPanel(0).Find_TotalHeight_StackOnsSTR
            Else
                lblStackHeight.Text = "0"
            End If
            lblTotalHeight.Text = mComm.ConvertStrToInt(lblStackHeight.Text) + mComm.ConvertStrToInt(lblBaseHeight.Text)
            cPanel(0).pHeightTotal = mPanelInfo.ConvertPanelHeight_STR_PH(lblTotalHeight.Text)

            lblNumberOfStack.Text = "(" & cPanel(0).StackOnCount & ")"

            ' pnlType loses the removed level's height and moves down by the same amount, so its
            ' bottom edge stays in place. panelTop is then recalculated as the offset from the
            ' design panel down to pnlType.
            pnlType.Height = pnlType.Height - Insidepanel(Index).Height
            pnlType.Top = pnlType.Top + Insidepanel(Index).Height
            panelTop = pnlDesign.Top + pnlGroup.Top + pnlType.Top

        End If
    End Sub

    ''' <summary>
    ''' Walks all 15 slots whether placed or not. Each 24-inch slot it meets clears every placed
    ''' 24-inch tile and removes the top stack-on, while any other slot is cleared directly. The
    ''' structural crossbar is cleared last.
    ''' </summary>
    Private Sub ClearAlltiles()

        For index As Integer = 0 To 14
            If cTile(index).TileHeight = HWPAD.TileHeights.height_24in Then
                For index2 = 0 To 14
                    If cTile(index2).Placed Then
                        If cTile(index2).TileHeight = HWPAD.TileHeights.height_24in Then
                            ClearPad(index2)
                        End If
                    End If
                Next
                StackOn_Remove(cPanel(0).StackOnCount)
            Else
                ClearPad(index)
            End If
        Next
        ClearStructuralCrossBar()

    End Sub

    ''' <summary>
    ''' Removes the topmost stack-on. mnuCRemoveTop below does the same.
    ''' </summary>
    Private Sub mnuRemoveTop_Click(sender As Object, e As EventArgs) Handles mnuRemoveTop.Click
        StackOn_Remove(cPanel(0).StackOnCount)
    End Sub

    Private Sub mnuCRemoveTop_Click(sender As Object, e As EventArgs) Handles mnuCRemoveTop.Click
        StackOn_Remove(cPanel(0).StackOnCount)
    End Sub

    ''' <summary>
    ''' Removes every stack-on, top first. The C-prefixed handlers below repeat their plain
    ''' counterparts.
    ''' </summary>
    Private Sub mnuRemoveAll_Click(sender As Object, e As EventArgs) Handles mnuRemoveAll.Click
        RemoveAllStackOns()
    End Sub

    Private Sub mnuCRemoveAll_Click(sender As Object, e As EventArgs) Handles mnuCRemoveAll.Click
        RemoveAllStackOns()
    End Sub

    Private Sub mnuClearAll_Click(sender As Object, e As EventArgs) Handles mnuClearAll.Click
        ' Clearing runs only when CheckIfTilesPlaced reports at least one placed tile.
        If CheckIfTilesPlaced() Then ClearAlltiles()
    End Sub

    Private Sub mnuCClearAll_Click(sender As Object, e As EventArgs) Handles mnuCClearAll.Click
        If CheckIfTilesPlaced() Then ClearAlltiles()
    End Sub

    Private Sub mnuDeleteTile_Click(sender As Object, e As EventArgs) Handles mnuDeleteTile.Click

        ' The tile chosen for deletion is the one at IntcurrentTile.
        If cTile(IntcurrentTile).TileHeight = HWPAD.TileHeights.height_24in Then
            'This is a FTC type tile, need to take off the stackon
            ''Clear all tiles
            For index2 = 0 To 14
                If cTile(index2).Placed Then
                    If cTile(index2).TileHeight = HWPAD.TileHeights.height_24in Then
                        ClearPad(index2)
                    End If
                End If
            Next
            ' All placed 24-inch tiles are cleared before the top stack-on is removed, so no
            ' 24-inch tile is left on the level that disappears.
            StackOn_Remove(cPanel(0).StackOnCount)
        Else
            ClearPad(IntcurrentTile)
            ' A single deleted tile is followed by CheckForStrays. Either branch ends by
            ' rebuilding part numbers and captions.
            CheckForStrays()
        End If
        AssignAllPartNumbers()
    End Sub

    Private Sub mnuMatch_Click(sender As Object, e As EventArgs) Handles mnuMatch.Click
        MatchInside2Outside()
    End Sub

    Private Sub mnuCMatch_Click(sender As Object, e As EventArgs) Handles mnuCMatch.Click
        MatchInside2Outside()
    End Sub

    ''' <summary>
    ''' Replaces the inside tiles with copies of the outside ones. Open and glazed back tiles
    ''' already inside are kept, and open or glazed front tiles outside are not copied.
    ''' </summary>
    Private Sub MatchInside2Outside()
        Dim next_open_index As Short
        '-----------------------------THIS -IF- STATEMENT IS NEVER EVALUATED TO TRUE
        Dim result As MsgBoxResult
        If result = MsgBoxResult.No Then Exit Sub
        '------------------------------------------------------------------------
        'clear all Main panel back tiles
        For index As Integer = 0 To 14
            With cTile(index)
                If .PanelLocation = PBDragButton.PanelLocations.Inside Then
                    If .Placed Then
                        If .Type <> HWPAD.TileTypes.Open_PT_Back And .Type <> HWPAD.TileTypes.Glazed_Back_SnglClr And .Type <> HWPAD.TileTypes.Glazed_Back_DblClr Then
                            ClearPad(index)
                        End If
                    End If
                End If
            End With
        Next

        'Move all Main panel front pads to Main panel back
        For index As Integer = 0 To 14
            If cTile(index).Placed And cTile(index).PanelLocation = PBDragButton.PanelLocations.Outside Then
                If cTile(index).Type <> HWPAD.TileTypes.Open_PT And cTile(index).Type <> HWPAD.TileTypes.Glazed_SnglClear And cTile(index).Type <> HWPAD.TileTypes.Glazed_DblClear Then
                    ' FindAvailableTileIndex returns 100 when none of the 15 slots is free. Any
                    ' other value is the slot that receives the copy.
                    next_open_index = FindAvailableTileIndex()
                    If next_open_index <> 100 Then
                        ' The copy takes the source's type, height, level, options, part number
                        ' and kit flags. It is placed on the inside panel at insidepanelleft and
                        ' at the same top, with its Placed values set to match.
                        With cTile(next_open_index)
                            .Index = next_open_index
                            .Enabled = True
                            .Placed = True
                            .Placeable = PBDragButton.PlacementConstants.Place_OK
                            .Type = cTile(index).Type
                            .Height = cTile(index).Height
                            .TileHeight = cTile(index).TileHeight
                            .Caption = cTile(index).Caption
                            .ButtonColor = cTile(index).ButtonColor
                            .ACADColor = cTile(index).ACADColor
                            .StackOnLevel = cTile(index).StackOnLevel
                            .Level = cTile(index).Level
                            .PanelLocation = PBDragButton.PanelLocations.Inside
                            .Top = cTile(index).Top
                            .Left = insidepanelleft
                            .PlacedLeft = .Left
                            .PlacedLevel = cTile(index).Level
                            .PlacedLocation = .PanelLocation
                            .PlacedTop = cTile(index).Top
                            .Placed_Type = cTile(index).Type
                            .PartNumber = cTile(index).PartNumber
                            .Caption = cTile(index).Caption
                            .Picture = cTile(index).Picture
                            .TileON_Counter = cTile(index).TileON_Counter
                            .TileON_Level = cTile(index).TileON_Level
                            .TileOptionDescriptions = cTile(index).TileOptionDescriptions
                            .TileOptions = cTile(index).TileOptions
                            .GTable_Counter = cTile(index).GTable_Counter
                            .PanelInKit = cTile(index).PanelInKit
                            .TileStructural = cTile(index).TileStructural
                            If mPanelInfo.bool_ShowKitPartNumbers Then
                                ' The options check runs on the source tile. Complete is copied
                                ' only after that call, so the copy takes the source's state as
                                ' the check leaves it.
                                IncompleteOptions_tile(index, False)
                            End If
                            .Complete = cTile(index).Complete
                            .BringToFront()
                            .Visible = True
                            ' Part numbers and captions are rebuilt after each copy, not once at
                            ' the end.
                            AssignAllPartNumbers()
                        End With
                    Else
                        ' When the slots run out, copying stops. Tiles already copied stay placed,
                        ' and the outside tiles not yet reached are not copied.
                        MsgBox("Ran out of tiles to place", MsgBoxStyle.Critical, "  No More Tiles Available")
                        Exit For
                    End If
                End If
            End If
        Next

    End Sub


End Class
