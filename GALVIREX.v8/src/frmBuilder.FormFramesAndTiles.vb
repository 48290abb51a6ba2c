Imports DragButtonLib.v8

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The palette picture of each tile slot, kept so the View Images toggle can put it back.
    ''' </summary>
    Private tileImage(19) As Image

#Region "Form"
    Private Sub frmBuilder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono raises Load again when the form is shown after its ShowDialog has ended (the print
        ' preview hides it); the form is set up once.
        If Pages(0) IsNot Nothing Then Exit Sub
        Try
            PanelBuilderClosed = False
            CurrentSelectedType = cmm.INI_Read(iniFileName, "Current Selected Type", strPathINI, "")
            HeightStatusbar = Me.Height
            HeightNoStatusbar = Me.Height - StatusBar.Height
            lstTypeHeight = lstTypesList.Height
            ' The panel area's position on the form is the sum of its containers' offsets.
            panelLeft = pnlDesign.Left + pnlGroup.Left + pnlType.Left
            insidepanelleft = InsidePanel_0.Left + panelLeft + 1
            outsidepanelleft = OutsidePanel_0.Left + panelLeft + 1
            For i As Integer = 0 To 3
                cPanel(i) = New cHCPanel
            Next
            SetControlArray()
            mBtmap.Load_imgBaseFrame()
            GetPanelSettings()
            With lstTypesList
                .BeginUpdate()
                .Items.Clear()
                Dim Type As String = Dir(strTheProjectPath & "\" & "*.pty")
                While Type <> Nothing
                    .Items.Add(Type)
                    Type = Dir()
                End While
                .EndUpdate()
            End With
            ' Default palette: the colours of cColor, labelled FB1 to FB10 in slots 1 to 10.
            With cColor
                ColorColor = {Color.Empty, .Color_1, .Color_2, .Color_3, .Color_4, .Color_5, .Color_6, .Color_7, .Color_8, .Color_9, .Color_10}
            End With
            ColorText = {"", "FB1", "FB2", "FB3", "FB4", "FB5", "FB6", "FB7", "FB8", "FB9", "FB10"}
            cCursors.LoadCustomCursors()
            If Not PMRegistered Then
                DisableProjectPanel()
            Else
                EnableProjectPanel()
            End If
            ' The designer has TabG_5 checked already, so its page is brought up here.
            TabG_5.Checked = True
            TabG_CheckedChanged(TabG_5, EventArgs.Empty)
            ' Reopens the type that was current when the builder last closed.
            If CurrentSelectedType <> "" AndAlso Load_PTY(strTheProjectPath & "\" & CurrentSelectedType & ".pty") Then
                CurrentSelectedType = ""
            Else
                ClearFrame()
                SetPanelUp()
            End If
            Timer.Enabled = True
        Catch ex As Exception
            ' A load error is shown and the form still opens.
            MsgBox(ex.ToString & vbCr & vbCr & ex.Message, MsgBoxStyle.Information, "ProjectPanel Form Load")
        End Try
    End Sub

    Private Sub DisableProjectPanel()
        mnuPrint.Enabled = False
        mnuPrintPreview.Enabled = False
        mnuSave.Enabled = False
        cboTypes.Enabled = False
        mnuHelp.Enabled = False
    End Sub
    Private Sub EnableProjectPanel()
        mnuPrint.Enabled = True
        mnuPrintPreview.Enabled = True
        mnuSave.Enabled = True
        cboTypes.Enabled = True
        mnuHelp.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the control arrays and creates the twenty tiles on the form.
    ''' </summary>
    Private Sub SetControlArray()
        Pages = {TabG_0, TabG_1, TabG_2, TabG_3, TabG_4, TabG_5, TabG_6, TabG_7, TabG_8, TabG_9, TabG_10, TabG_11, TabG_12, TabG_13}
        Tab_Page = {Tab_Page0, Tab_Page1, Tab_Page2, Tab_Page3, Tab_Page4, Tab_Page5, Tab_Page6, Tab_Page7, Tab_Page8, Tab_Page9, Tab_Page10, Tab_Page11, Tab_Page12, Tab_Page13}
        Ex_BaseFrame = {Ex_BaseFrame_0, Ex_BaseFrame_1, Ex_BaseFrame_2, Ex_BaseFrame_3, Ex_BaseFrame_4, Ex_BaseFrame_5}
        Ex_OpenBaseFrame = {Ex_OpenBaseFrame_0, Ex_OpenBaseFrame_1, Ex_OpenBaseFrame_2, Ex_OpenBaseFrame_3, Ex_OpenBaseFrame_4, Ex_OpenBaseFrame_5}
        Ex_GlassFrameRC = {Ex_GlassFrame_RC0, Ex_GlassFrame_RC1, Ex_GlassFrame_RC2, Ex_GlassFrame_RC3, Ex_GlassFrame_RC4}
        Ex_GlassFrameNRC = {Ex_GlassFrame_NRC0, Ex_GlassFrame_NRC1, Ex_GlassFrame_NRC2, Ex_GlassFrame_NRC3, Ex_GlassFrame_NRC4}
        InsideStackOn = {InsideStackOn_0, InsideStackOn_1, InsideStackOn_2, InsideStackOn_3}
        OutsideStackOn = {OutsideStackOn_0, OutsideStackOn_1, OutsideStackOn_2, OutsideStackOn_3}
        PanelOptions(1) = PanelOptions1
        PanelOptions(2) = PanelOptions2
        PanelOptions(5) = PanelOptions5
        PanelOptions(6) = PanelOptions6
        Outsidepanel = {OutsidePanel_0, OutsidePanel_1, OutsidePanel_2, OutsidePanel_3}
        Insidepanel = {InsidePanel_0, InsidePanel_1, InsidePanel_2, InsidePanel_3}
        For X As Integer = 0 To 3
            Outsidepanel(X).Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
            Insidepanel(X).Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
        Next
        lblFramePN = {lblFrame0PN, lblFrame1PN, lblFrame2PN, lblFrame3PN}
        lblFrameOPT = {lblFrame0OPT, lblFrame1OPT, lblFrame2OPT, lblFrame3OPT}
        pnlPartnumber = {pnlPartnumber0, pnlPartnumber1, pnlPartnumber2, pnlPartnumber3}
        For i As Integer = 0 To 19
            _HCPAd = New HCPAD()
            With _HCPAd
                .Name = "HCPAD" & i
                .Index = CShort(i)
                .Visible = False
                .ContextMenuStrip = mnuPopupTile
                .Width = OutsidePanel_0.Width - 2
                Me.Controls.Add(_HCPAd)
                AddHandler .MouseDown, AddressOf cTile_MouseDown
                AddHandler .MouseMove, AddressOf cTile_MouseMove
                AddHandler .MouseUp, AddressOf cTile_MouseUp
            End With
            cTile(i) = _HCPAd
            mTileInfo.ClearTile(i)
        Next
    End Sub

    Private Sub GetPanelSettings()
        ' One bad setting does not stop the others from loading.
        On Error Resume Next
        boolAlwaysOnTop = My.Settings.AlwaysOnTop
        AllWaysOnTop()
        boolViewStatusBar = My.Settings.ViewStatusBar
        ViewStatusbar()
        boolViewPartNumber = My.Settings.ViewPartNumber
        ViewPN()
        boolViewImgOnTile = My.Settings.ViewImgOnTile
        ViewImg()
        boolViewTips = My.Settings.ViewTips
        ShowTips()
        sifOption_Color(My.Settings.Tag5IsColor)
        bool_TAG4 = My.Settings.Tag4
        mnuSIFTag4.Checked = bool_TAG4
        boolCatalogView = My.Settings.CatalogView
        btCatalogView.Checked = boolCatalogView
        picStatusBarColor.BackColor = My.Settings.FabricColor
    End Sub

    Private Sub frmBuilder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        PicturePanelType()
        cmm.INI_Write("Print", "MeVisible", "True", strPathINI)
        cmm.INI_Write("Print", "PrintClosed", "False", strPathINI)
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        If PanelBuilderClosed Then Timer.Enabled = False : Exit Sub
        If PMRegistered = False Then
            Me.Text = STITLE & " - Panel Builder   [ " & strTheProjectName & " ] - DEMO MODE"
        Else
            Me.Text = STITLE & " - Panel Builder [" & strTheProjectName & " - " & strPanelTypeName & ".pty]"
        End If
        ' The preview writes PrintClosed=True when it closes; the builder then shows again.
        If PrintPreview AndAlso cmm.INI_Read("Print", "PrintClosed", strPathINI, "") = "True" Then Visible = True
    End Sub

    Private Sub frmBuilder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If PromptForSaving() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Asks to save a changed type. True means Cancel: the form stays open.
    ''' </summary>
    Private Function PromptForSaving() As Boolean
        If Not typeChanged Then Return False
        Select Case MsgBox("Do you want to save changes to " & Chr(34) & If(strPanelTypeName = "", "Untitled", strPanelTypeName) & Chr(34) & " ?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, STITLE)
            Case MsgBoxResult.Cancel
                Return True
            Case MsgBoxResult.No
                typeChanged = False
            Case Else
                ' Closing goes on only if the save succeeded.
                If strPanelTypeName = "" Then Return Not SaveAs() Else Return Not SaveFiles()
        End Select
        Return False
    End Function

    Private Function SaveAs() As Boolean
        If Outsidepanel(0).Visible = False Then Return False
        Dim Orgname As String = strPanelTypeName
        Using FD As New SaveFileDialog With {.Title = "Save As", .Filter = "pty files (*.pty)|*.pty|All files (*.*)|*.*", .DefaultExt = "pty", .InitialDirectory = strTheProjectPath, .FileName = strPanelTypeName & ".pty"}
            If FD.ShowDialog() <> DialogResult.OK Then Return False
            strPanelTypeName = IO.Path.GetFileNameWithoutExtension(FD.FileName.Replace("\", "/"))
        End Using
        cboTypes.Text = strPanelTypeName
        If strPanelTypeName = Orgname Then cmm.ReplaceExistingFile = True
        Return SaveFiles()
    End Function

    Private Sub frmBuilder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        PanelBuilderClosed = True
        ' Read back by the next Load to reopen the same type.
        cmm.INI_Write(iniFileName, "Current Selected Type", strPanelTypeName, strPathINI)
        cPBHC.PrintPreviewClosed = Not PrintPreview
        Timer.Enabled = False
    End Sub

    Private Sub Status_Text_Icon(ByVal txt As String, Optional ByVal imgName As Image = Nothing)
        mPanelBuilder.Status_Text_Icon(StatusBar, txt, imgName)
    End Sub
#End Region

#Region "Frames"
    ''' <summary>
    ''' Removes all tiles, options and stack frames and empties the name and description.
    ''' </summary>
    Private Sub ClearFrame()
        ClearAllTiles()
        For ii As Integer = 0 To 3
            With cPanel(ii)
                .FrameON_Counter = 0
                .FrameOptions = ""
                .Complete = False
                lblFrameOPT(ii).Image = My.Resources.Incomplete
            End With
        Next
        With cPanel(0)
            .TopTrimON_Counter = 0
            .TopTrim_Gtable_Counter = 0
            .TopTrimON_Level = Nothing
            .TopTrimOptions = ""
            .TopTrimOptionComplete = False
            picTopTrimOption.Image = My.Resources.Incomplete
        End With
        Outsidepanel(0).BackgroundImage = Nothing
        Insidepanel(0).BackgroundImage = Nothing
        RemoveAllStackOns()
        ClearExFrameImage()
        strTag3 = ""
        cboTypes.Text = ""
        txtPanelTypeDescription.Text = ""
        typeChanged = False
    End Sub

    ''' <summary>
    ''' Hides every frame and sets it to no type, ready for a new base frame.
    ''' </summary>
    Private Sub SetPanelUp()
        For ii As Integer = 0 To 3
            With cPanel(ii)
                .Visible = False
                Outsidepanel(ii).Visible = False
                Insidepanel(ii).Visible = False
                .pHeight = cHCPanel.PanelHeights.PH_0
                .Type = cHCPanel.PanelTypes.PT_None
                pnlPartnumber(ii).Visible = False
            End With
        Next
        cPanel(0).TopCap = "N"
        For Each p As Integer In {1, 2, 5, 6}
            PanelOptions(p).Visible = False
        Next
        pnlTopCap.Visible = False
        pnlType.Visible = False
    End Sub

    Private Sub SetBaseFrameInfo()
        SetPanelFrameHeights(0, cPanel(0).pHeight)
        SetExFrameImage(cPanel(0).Type)
        Select Case cPanel(0).Type
            Case cHCPanel.PanelTypes.PT_Full, cHCPanel.PanelTypes.PT_Open
                Outsidepanel(0).BackgroundImage = My.Resources.Frame
            Case cHCPanel.PanelTypes.PT_Glass, cHCPanel.PanelTypes.PT_Glass_NoRaceway
                Outsidepanel(0).BackgroundImage = My.Resources.GlassFrame
        End Select
        Insidepanel(0).BackgroundImage = Outsidepanel(0).BackgroundImage
        For Each p As Integer In {1, 2, 5, 6}
            PanelOptions(p).Visible = (p = CInt(If(cPanel(0).Type = cHCPanel.PanelTypes.PT_Open, cHCPanel.PanelTypes.PT_Full, cPanel(0).Type)))
        Next
    End Sub

    ''' <summary>
    ''' Sizes and shows frame index (0 is the base) on top of the frame below it. The PanelHeights
    ''' value is the frame's height in pixels. pnlType grows upward, its bottom edge stays put.
    ''' </summary>
    Private Sub SetPanelFrameHeights(ByVal index As Integer, ByVal PnlHeight As cHCPanel.PanelHeights)
        Dim YBT As Integer = OutsidePanel_raceway.Top - PnlHeight
        If index >= 1 Then YBT = Outsidepanel(index - 1).Top - PnlHeight
        pnlType.Visible = True
        Insidepanel(index).Height = PnlHeight
        Insidepanel(index).Top = YBT
        Insidepanel(index).Left = Insidepanel(0).Left
        Outsidepanel(index).Height = PnlHeight
        Outsidepanel(index).Top = YBT
        Outsidepanel(index).Left = Outsidepanel(0).Left
        Insidepanel(index).Visible = True
        Outsidepanel(index).Visible = True
        cPanel(index).Visible = True

        lblBaseHeight.Text = cPanel(0).pHeightSTR
        lblStackHeight.Text = cPanel(0).Find_TotalHeight_StackOnsSTR
        lblTotalHeight.Text = cmm.ConvertStrToInt(lblStackHeight.Text) + cmm.ConvertStrToInt(lblBaseHeight.Text)
        cPanel(0).pHeightTotal = mPanelInfo.ConvertPanelHeight_STR_PH(lblTotalHeight.Text)

        Dim YMT As Integer = pnlType.Top + pnlType.Height
        If index = 0 Then
            pnlType.Height = CInt(PnlHeight) + OutsidePanel_raceway.Height + pnlSideLabel.Height + pnlTopCap.Height + 1
        Else
            pnlType.Height = pnlType.Height + CInt(PnlHeight)
        End If
        pnlType.Top = YMT - pnlType.Height
        panelTop = pnlDesign.Top + pnlGroup.Top + pnlType.Top
        ' The part number sits right of the frame, in pnlDesign coordinates.
        pnlPartnumber(index).Location = New Point(pnlType.Right + 1, Outsidepanel(index).Top + pnlType.Top)
        pnlPartnumber(index).Visible = True
        lblFramePN(index).Text = cPanel(index).PartNumber
        pnlTopCap.Visible = True
        SetupLevel()
        newType = True
    End Sub

    ''' <summary>
    ''' Tile_Level1 to 10 are the form tops of tiles whose top is 1 to 10 steps of 8" (24 pixels)
    ''' above the bottom of the base frame. A tile's Level is the step its top is on.
    ''' </summary>
    Private Sub SetupLevel()
        Dim b As Integer = Outsidepanel(0).Top + Outsidepanel(0).Height + panelTop + 1
        Tile_Level1 = b - 24
        Tile_Level2 = b - 48
        Tile_Level3 = b - 72
        Tile_Level4 = b - 96
        Tile_Level5 = b - 120
        Tile_Level6 = b - 144
        Tile_Level7 = b - 168
        Tile_Level8 = b - 192
        Tile_Level9 = b - 216
        Tile_Level10 = b - 240
    End Sub

    ''' <summary>
    ''' Shows the palette picture of the chosen base frame in its selected ("a") form.
    ''' </summary>
    Private Sub SetExFrameImage(ByVal FrameType As cHCPanel.PanelTypes)
        ' PH_34 (73) gives 0, PH_42 (96) gives 1 and so on up to PH_74 (192), 5.
        Dim k As Integer = (CInt(cPanel(0).pHeight) - 72) \ 24
        Select Case FrameType
            Case cHCPanel.PanelTypes.PT_Full
                ClearExFrameImage()
                Ex_BaseFrame(k).Image = imgBaseFrame_a(k)
            Case cHCPanel.PanelTypes.PT_Open
                ClearExFrameImage()
                Ex_OpenBaseFrame(k).Image = imgOpenBaseFrame_a(k)
            Case cHCPanel.PanelTypes.PT_Glass
                ClearExFrameImage()
                Ex_GlassFrameRC(k - 1).Image = imgGlassFrame0_a(k - 1)
            Case cHCPanel.PanelTypes.PT_Glass_NoRaceway
                ClearExFrameImage()
                Ex_GlassFrameNRC(k - 1).Image = imgGlassFrame0_a(k - 1)
        End Select
    End Sub

    Private Sub ClearExFrameImage()
        For i As Integer = 0 To 5
            Ex_BaseFrame(i).Image = imgBaseFrame(i)
            Ex_OpenBaseFrame(i).Image = imgOpenBaseFrame(i)
        Next
        For i As Integer = 0 To 4
            Ex_GlassFrameRC(i).Image = imgGlassFrame(i)
            Ex_GlassFrameNRC(i).Image = imgGlassFrame0(i)
        Next
    End Sub

    Private Sub SetTopcap()
        pnlTopCap.Visible = Outsidepanel(0).Visible
        lblTopCap.Text = TopcapCaption(cPanel(0).TopCap)
        cPanel(0).pTopcapPN = PanelTopCapPartnumber(cPanel(0).TopCap)
    End Sub

    Private Sub setBaseRacewayPowerLbl(ByVal outside As Boolean, ByVal inside As Boolean)
        bRacewayPower1.Visible = outside
        bRacewayPower2.Visible = outside
        bRacewayPower3.Visible = inside
        bRacewayPower4.Visible = inside
    End Sub
    Private Sub setBeltlinePowerLable(ByVal show As Boolean, ByVal top As Integer)
        For Each c As Control In {lblBeltlinePower1, lblBeltlinePower2, lblBeltlinePower3, lblBeltlinePower4}
            c.Visible = show
            c.Top = top
        Next
    End Sub
    Private Sub setBellowWorksurfaceHeightPowerLable(ByVal show As Boolean, ByVal top As Integer)
        For Each c As Control In {lblWorkSurfacePower1, lblWorkSurfacePower2, lblWorkSurfacePower3, lblWorkSurfacePower4}
            c.Visible = show
            c.Top = top
        Next
    End Sub
    Private Sub setStandareHeightPowerLable(ByVal show As Boolean, ByVal top As Integer)
        For Each c As Control In {lblStandardHeightPower1, lblStandardHeightPower2, lblStandardHeightPower3, lblStandardHeightPower4}
            c.Visible = show
            c.Top = top
        Next
    End Sub

    ''' <summary>
    ''' Opens the panel options dialog on cPanel(0). Unless it is cancelled, the part number is
    ''' rebuilt and, for a frame already on the panel, the option labels are redrawn.
    ''' </summary>
    Private Sub ShowPanelOption(ByVal newPanel As Boolean, ByVal topCapOnly As Boolean)
        Using dlg As New frmOptions_Panel
            dlg.SetupFormLayout(topCapOnly)
            dlg.ShowDialog(Me)
        End Using
        If Cancel Then Exit Sub
        cPanel(0).PartNumber = FindPartNumber_Panel(cPanel(0).Type, cPanel(0).pHeightSTR, "xx")
        If Not newPanel Then
            SetListPanelPartnumber(0, cPanel(0).PartNumber)
            SetPanelOptionLabel()
            typeChanged = True
        End If
    End Sub

    ''' <summary>
    ''' isFrame True marks frame Index incomplete, False the top trim.
    ''' </summary>
    Private Sub IncompleteOptions(ByVal isFrame As Boolean, ByVal Index As Integer)
        If isFrame Then
            cPanel(Index).FrameON_Counter = 1
            cPanel(Index).Complete = False
            lblFrameOPT(Index).Image = My.Resources.Incomplete
        Else
            cPanel(0).TopTrimON_Counter = 1
            cPanel(0).TopTrimOptionComplete = False
            picTopTrimOption.Image = My.Resources.Incomplete
        End If
    End Sub
    ''' <summary>
    ''' Marks the options of tile Index incomplete.
    ''' </summary>
    Private Sub IncompleteOptions(ByVal Index As Integer)
        cTile(Index).TileON_Counter = 1
        cTile(Index).Complete = False
    End Sub

    Private Sub RemoveAllStackOns()
        For t As Integer = cPanel(0).StackOnCount To 1 Step -1
            StackOn_Remove(t)
        Next
    End Sub

    ''' <summary>
    ''' Removes the top stack frame with its tiles, and counts it off its palette button.
    ''' </summary>
    Public Sub StackOn_Remove(ByVal Index As Integer)
        Dim last As Integer = cPanel(0).StackOnCount
        If last = 0 Then Exit Sub
        For t As Integer = 0 To 19
            If cTile(t).Placed And cTile(t).StackOnLevel = last Then mTileInfo.ClearTile(t)
        Next
        ' The palette button (Tag 0 to 8) that added this kind of frame, as in Ex_AddFrame_MouseDown.
        Dim k As Integer
        Select Case cPanel(last).Type
            Case cHCPanel.PanelTypes.PT_GlassStack
                k = If(cPanel(last).pHeight = cHCPanel.PanelHeights.PH_24, 2, 1)
            Case cHCPanel.PanelTypes.PT_FramelessGlass
                k = If(cPanel(last).pHeight = cHCPanel.PanelHeights.PH_8, 5, If(cPanel(last).pHeight = cHCPanel.PanelHeights.PH_12, 4, 3))
            Case cHCPanel.PanelTypes.PT_GlassTopper
                k = If(cPanel(last).pHeight = cHCPanel.PanelHeights.PH_8, 6, If(cPanel(last).pHeight = cHCPanel.PanelHeights.PH_12, 7, 8))
        End Select
        Dim lbl As Control = Me.Controls.Find("lblStackNumber_" & k, True)(0)
        lbl.Text = CShort(lbl.Text) - 1
        If lbl.Text = "0" Then
            CType(Me.Controls.Find("Ex_AddFrame_" & k, True)(0), PictureBox).Image = CType(New ComponentModel.ComponentResourceManager(GetType(frmBuilder)).GetObject("Ex_AddFrame_" & k & ".Image"), Image)
        End If
        Dim h As Integer = Insidepanel(last).Height
        cPanel(last).pHeight = cHCPanel.PanelHeights.PH_0
        cPanel(last).Type = cHCPanel.PanelTypes.PT_None
        cPanel(last).PartNumber = ""
        Outsidepanel(last).Visible = False
        Insidepanel(last).Visible = False
        Outsidepanel(last).BackgroundImage = Nothing
        Insidepanel(last).BackgroundImage = Nothing
        pnlPartnumber(last).Visible = False
        cPanel(0).StackOnCount = last - 1
        lblStackHeight.Text = cPanel(0).Find_TotalHeight_StackOnsSTR
        lblTotalHeight.Text = cmm.ConvertStrToInt(lblStackHeight.Text) + cmm.ConvertStrToInt(lblBaseHeight.Text)
        cPanel(0).pHeightTotal = mPanelInfo.ConvertPanelHeight_STR_PH(lblTotalHeight.Text)
        lblNumberOfStack.Text = "(" & cPanel(0).StackOnCount & ")"
        SetStackFrameMark(cPanel(cPanel(0).StackOnCount).Type = cHCPanel.PanelTypes.PT_Stack)
        ' pnlType shrinks from the top, so the frames below stay where they are.
        pnlType.Height = pnlType.Height - h
        pnlType.Top = pnlType.Top + h
        panelTop = pnlDesign.Top + pnlGroup.Top + pnlType.Top
        ' A steel top cap follows the new top frame, by the options' rule for full and open frames.
        If (cPanel(0).TopCap = "HG" Or cPanel(0).TopCap = "HS") And (cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open) Then
            cPanel(0).TopCap = If(cPanel(cPanel(0).StackOnCount).Type = cHCPanel.PanelTypes.PT_GlassStack, "HG", "HS")
        End If
        SetTopcap()
    End Sub
#End Region

#Region "Tiles"
    Private Sub ClearAllTiles()
        For i As Integer = 0 To 19
            mTileInfo.ClearTile(i)
        Next
    End Sub

    ''' <summary>
    ''' Copies the inside tiles onto the outside face, replacing the outside tiles. Glass and open
    ''' tiles pass through the panel, so they are on both faces already (TileMouseUp) and are left alone.
    ''' </summary>
    Private Sub MatchInside2Outside()
        For i As Integer = 0 To 19
            If cTile(i).Placed And cTile(i).PanelLocation = PBDragButton.PanelLocations.Outside And Not PassThrough(i) Then mTileInfo.ClearTile(i)
        Next
        For i As Integer = 0 To 19
            If cTile(i).Placed And cTile(i).PanelLocation = PBDragButton.PanelLocations.Inside And Not PassThrough(i) Then
                If Not CopyTile(i, PBDragButton.PanelLocations.Outside) Then Exit For
            End If
        Next
        typeChanged = True
    End Sub

    ''' <summary>
    ''' Puts a copy of tile i at its level on face loc; False when no tile is free.
    ''' </summary>
    Private Function CopyTile(ByVal i As Integer, ByVal loc As PBDragButton.PanelLocations) As Boolean
        Dim n As Short = FindAvailableTileIndex()
        If n = 100 Then
            MsgBox("Ran out of tiles to insert.", MsgBoxStyle.Critical, "  Could Not Find Available Tile")
            Return False
        End If
        With cTile(n)
            .Index = n
            .Type = cTile(i).Type
            .TileHeight = cTile(i).TileHeight
            .ButtonColor = cTile(i).ButtonColor
            .ACADColor = cTile(i).ACADColor
            .Technology = cTile(i).Technology
            .Preconfigured = cTile(i).Preconfigured
            PreconfiguredTileSetColor(n, cTile(i).Set1Color, cTile(i).Set2Color, cTile(i).Set3Color, cTile(i).Set4Color)
            .TileON_Counter = cTile(i).TileON_Counter
            .TileOptions = cTile(i).TileOptions
            .Complete = cTile(i).Complete
            .Level = cTile(i).Level
            tileImage(n) = tileImage(i)
        End With
        SnapTileIntoPlace(n, loc)
        Return True
    End Function
    Private Function PassThrough(ByVal i As Integer) As Boolean
        Return cTile(i).Type = HCPAD.TileTypes.Glass Or cTile(i).Type = HCPAD.TileTypes.Open
    End Function

    ''' <summary>
    ''' The tile on the other face that placed glass or open tile i stands with, or 100.
    ''' </summary>
    Private Function TwinOf(ByVal i As Integer) As Integer
        Return If(cTile(i).Placed AndAlso PassThrough(i), FindTile_OppositeSide_Index(i), 100)
    End Function

    Private Sub AssignAllTileImage()
        For i As Integer = 0 To 19
            If cTile(i).Placed Then cTile(i).Picture = If(boolViewImgOnTile, tileImage(i), Nothing)
        Next
    End Sub

    ''' <summary>
    ''' Starts dragging a new tile from a palette picture. Tag k of the picture is the height: (k + 1)
    ''' times 8".
    ''' </summary>
    Private Sub newTile_MouseDown(ByVal Tag As String, ByVal e As MouseEventArgs, ByVal TileType As HCPAD.TileTypes)
        If Outsidepanel(0).Visible = False Then
            Status_Text_Icon("Select base frame first.", My.Resources.Button_Red)
            Exit Sub
        End If
        Dim i As Short = FindAvailableTileIndex()
        If i = 100 Then
            MsgBox("Ran out of tiles to insert.", MsgBoxStyle.Critical, "  Could Not Find Available Tile")
            Exit Sub
        End If
        ' The palette picture under the mouse goes onto the tile.
        Dim src As Control = Me, pt As Point = Control.MousePosition
        While src.GetChildAtPoint(src.PointToClient(pt)) IsNot Nothing
            src = src.GetChildAtPoint(src.PointToClient(pt))
        End While
        tileImage(i) = If(TypeOf src Is PictureBox, CType(src, PictureBox).Image, Nothing)
        With cTile(i)
            .Index = i
            .Type = TileType
            .Technology = TileType.ToString.StartsWith("Technology")
            .TileHeight = CType((cmm.ConvertStrToInt(Tag) + 1) * 24, HCPAD.TileHeights)
            .Width = Outsidepanel(0).Width - 2
            .Visible = True
            .BringToFront()
        End With
        IntcurrentTile = i
        DragX = cTile(i).Width \ 2
        DragY = 5
        Dragging = True
        TileMouseMove(i)
    End Sub

    ''' <summary>
    ''' Moves the dragged tile with the mouse and shows whether it fits where it is.
    ''' </summary>
    Private Sub TileMouseMove(ByVal i As Integer)
        Dim p As Point = PointToClient(Control.MousePosition)
        cTile(i).Location = New Point(p.X - DragX, p.Y - DragY)
        Dim loc As PBDragButton.PanelLocations, lvl As Short
        If TileFits(i, loc, lvl) Then
            cTile(i).Placeable = PBDragButton.PlacementConstants.Place_OK
            Me.Cursor = cCursors.customCursors(1)
            Status_Text_Icon(If(loc = PBDragButton.PanelLocations.Inside, "Inside", "Outside") & " level " & lvl, My.Resources.Button_Green)
        Else
            cTile(i).Placeable = PBDragButton.PlacementConstants.Place_NotOK
            Me.Cursor = cCursors.customCursors(6)
            Status_Text_Icon("The tile does not fit here.", My.Resources.Button_Red)
        End If
    End Sub

    ''' <summary>
    ''' Drops the dragged tile: it snaps into place where it fits. Otherwise a moved tile goes
    ''' back to where it was and a new one is removed.
    ''' </summary>
    Private Sub TileMouseUp(ByVal i As Integer, ByVal movedTile As Boolean)
        Dragging = False
        Me.Cursor = Cursors.Default
        Dim loc As PBDragButton.PanelLocations, lvl As Short
        ' A glass or open tile stands on both faces: its twin on the other face moves with it.
        Dim twin As Integer = TwinOf(i)
        If TileFits(i, loc, lvl) Then
            If twin <> 100 Then mTileInfo.ClearTile(twin)
            cTile(i).Level = lvl
            SnapTileIntoPlace(i, loc)
            If PassThrough(i) Then CopyTile(i, If(loc = PBDragButton.PanelLocations.Inside, PBDragButton.PanelLocations.Outside, PBDragButton.PanelLocations.Inside))
            typeChanged = True
        ElseIf movedTile Then
            cTile(i).Level = cTile(i).PlacedLevel
            SnapTileIntoPlace(i, cTile(i).PlacedLocation)
        Else
            mTileInfo.ClearTile(i)
        End If
        Status_Text_Icon("", Nothing)
    End Sub

    ''' <summary>
    ''' Finds the face and level under tile i. It fits when its middle is over a face, it lies
    ''' between the bottom of the base frame and the top of the stack (as for Ctrl-insert, a tile
    ''' may reach from one frame into the next), and it covers no other tile on that face (on both
    ''' faces for a glass or open tile, leaving out its own twin).
    ''' </summary>
    Private Function TileFits(ByVal i As Integer, ByRef loc As PBDragButton.PanelLocations, ByRef lvl As Short) As Boolean
        Dim mid As Integer = cTile(i).Left + cTile(i).Width \ 2
        If mid >= outsidepanelleft And mid < outsidepanelleft + Outsidepanel(0).Width Then
            loc = PBDragButton.PanelLocations.Outside
        ElseIf mid >= insidepanelleft And mid < insidepanelleft + Insidepanel(0).Width Then
            loc = PBDragButton.PanelLocations.Inside
        Else
            Return False
        End If
        lvl = CheckTileLevel(cTile(i).Top)
        Dim steps As Integer = cTile(i).TileHeight \ 24
        If lvl - steps < 0 OrElse FrameOfStep(lvl) < 0 Then Return False
        Dim twin As Integer = TwinOf(i)
        For j As Integer = 0 To 19
            If j <> i AndAlso j <> twin AndAlso cTile(j).Placed AndAlso (cTile(j).PanelLocation = loc Or PassThrough(i)) Then
                If lvl - steps < cTile(j).Level And cTile(j).Level - cTile(j).TileHeight \ 24 < lvl Then Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The frame (0 base, 1 to 3 stacks) that holds step s (1 is the lowest 8"), or -1 above the
    ''' top frame.
    ''' </summary>
    Private Function FrameOfStep(ByVal s As Integer) As Integer
        Dim top As Integer
        For f As Integer = 0 To cPanel(0).StackOnCount
            top += CInt(cPanel(f).pHeight) \ 24
            If s <= top Then Return f
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Puts tile i on face loc with its top on its Level and shows it as placed.
    ''' </summary>
    Public Sub SnapTileIntoPlace(ByVal i As Integer, ByVal loc As PBDragButton.PanelLocations)
        With cTile(i)
            .PanelLocation = loc
            .Width = Outsidepanel(0).Width - 2
            .Left = If(loc = PBDragButton.PanelLocations.Inside, insidepanelleft, outsidepanelleft)
            .Top = Tile_Level1 - (.Level - 1) * 24
            .StackOnLevel = Math.Max(0, FrameOfStep(.Level))
            .PlacedLeft = .Left
            .PlacedTop = .Top
            .PlacedLevel = .Level
            .PlacedLocation = loc
            .Place_Type = .Type
            .Placed = True
            .Placeable = PBDragButton.PlacementConstants.Place_Default
            .PartNumber = FindPartNumber_Tile(i, .HeightSTR, "xx")
            .Picture = If(boolViewImgOnTile, tileImage(i), Nothing)
            .Visible = True
            .BringToFront()
        End With
        AssignTilePartnumber(i)
    End Sub

    Private Sub cTile_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        IntcurrentTile = CType(sender, HCPAD).Index
        If e.Button = MouseButtons.Left And Not CtrL_Down Then
            DragX = e.X
            DragY = e.Y
            Dragging = True
            cTile(IntcurrentTile).BringToFront()
        End If
    End Sub
    Private Sub cTile_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Dragging Then TileMouseMove(IntcurrentTile) Else Status_Text_Icon("Right click for tile options.", Nothing)
    End Sub
    Private Sub cTile_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Dragging Then TileMouseUp(IntcurrentTile, True)
    End Sub

    ''' <summary>
    ''' The palette label (FB1 ...) of a colour, or the tile's type when it is no palette colour.
    ''' </summary>
    Private Function FindTileColorLabel(ByVal TheColor As Color, ByVal Index As Integer) As String
        For k As Integer = 1 To 10
            If TheColor.ToArgb = ColorColor(k).ToArgb Then Return ColorText(k)
        Next
        Return ConvertTileType_TT_STR(cTile(Index).Type)
    End Function

    Private Function FindPreconfiguredTile() As Boolean
        For i As Integer = 0 To 19
            If cTile(i).Placed And cTile(i).Type = HCPAD.TileTypes.MatchedWoodSet Then Return True
        Next
        Return False
    End Function

    Private Sub PreconfiguredTileSetColor(ByVal i As Integer, ByVal c1 As Color, ByVal c2 As Color, ByVal c3 As Color, ByVal c4 As Color)
        With cTile(i)
            .Set1Color = c1
            .Set2Color = c2
            .Set3Color = c3
            .Set4Color = c4
            .Set1ACADColor = If(c1.IsEmpty, "", cColor.FindACAD_Color(c1))
            .Set2ACADColor = If(c2.IsEmpty, "", cColor.FindACAD_Color(c2))
            .Set3ACADColor = If(c3.IsEmpty, "", cColor.FindACAD_Color(c3))
            .Set4ACADColor = If(c4.IsEmpty, "", cColor.FindACAD_Color(c4))
        End With
    End Sub

    ''' <summary>
    ''' Levels of the base frame where a tile meets on one face only; each takes half a light
    ''' block.
    ''' </summary>
    Private Function HalfLightBlock() As Integer
        Dim n As Integer
        FindInsideOutsideTiles()
        For l As Integer = 1 To 10
            If boolFoundInside(l) Xor boolFoundOutside(l) Then
                If cTile(If(boolFoundInside(l), intTileInside(l), intTileOutside(l))).StackOnLevel <= 0 Then n += 1
            End If
        Next
        Return n
    End Function

    ''' <summary>
    ''' True when tile t has its top at the top of frame p.
    ''' </summary>
    Private Function TileAtTopPositionOfPanelFrame(ByVal p As Integer, ByVal t As Integer) As Boolean
        Return cTile(t).StackOnLevel = p AndAlso Math.Abs(cTile(t).Top - (Outsidepanel(p).Top + panelTop)) <= TILEDRIFTALLOWANCE
    End Function

    ''' <summary>
    ''' The placed tile at the same level on the other face, or 100 for none.
    ''' </summary>
    Private Function FindTile_OppositeSide_Index(ByVal i As Integer) As Integer
        For j As Integer = 0 To 19
            If j <> i AndAlso cTile(j).Placed AndAlso cTile(j).Level = cTile(i).Level AndAlso cTile(j).PanelLocation <> cTile(i).PanelLocation Then Return j
        Next
        Return 100
    End Function
#End Region

End Class
