Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Palette"
    ''' <summary>
    ''' Each tab button's Tag is the index of the palette page it brings to the front.
    ''' </summary>
    Private Sub TabG_CheckedChanged(sender As Object, e As EventArgs) Handles TabG_0.CheckedChanged, TabG_1.CheckedChanged, TabG_2.CheckedChanged, TabG_3.CheckedChanged, TabG_4.CheckedChanged, TabG_5.CheckedChanged, TabG_6.CheckedChanged, TabG_7.CheckedChanged, TabG_8.CheckedChanged, TabG_9.CheckedChanged, TabG_10.CheckedChanged, TabG_11.CheckedChanged, TabG_12.CheckedChanged, TabG_13.CheckedChanged
        ' While Wait is set, or before Pages(0) exists, the handler leaves the buttons and pages
        ' as they are.
        If Wait Or Pages(0) Is Nothing Then Exit Sub
        ' Pages and Tab_Page are indexed by this Tag, so a Tag of 3 restyles Pages(3) and can
        ' raise Tab_Page(3).
        Dim P As Integer = cmm.ConvertStrToInt(CStr(CType(sender, RadioButton).Tag))
        ' CheckedChanged fires for both the button being unchecked and the one being checked, so
        ' this line flattens the new choice and restores the old one to Standard; only the checked
        ' one goes on to raise its page.
        Pages(P).FlatStyle = If(Pages(P).Checked, FlatStyle.Flat, FlatStyle.Standard)
        If Pages(P).Checked Then Tab_Page(P).BringToFront()
    End Sub
    ''' <summary>
    ''' MouseLeave puts back the default cursor that TabG_MouseMove replaced with the hand.
    ''' </summary>
    Private Sub TabG_MouseLeave(sender As Object, e As EventArgs) Handles TabG_0.MouseLeave, TabG_1.MouseLeave, TabG_2.MouseLeave, TabG_3.MouseLeave, TabG_4.MouseLeave, TabG_5.MouseLeave, TabG_6.MouseLeave, TabG_7.MouseLeave, TabG_8.MouseLeave, TabG_9.MouseLeave, TabG_10.MouseLeave, TabG_11.MouseLeave, TabG_12.MouseLeave, TabG_13.MouseLeave
        CType(sender, Control).Cursor = Cursors.Default
    End Sub
    Private Sub TabG_MouseMove(sender As Object, e As MouseEventArgs) Handles TabG_0.MouseMove, TabG_1.MouseMove, TabG_2.MouseMove, TabG_3.MouseMove, TabG_4.MouseMove, TabG_5.MouseMove, TabG_6.MouseMove, TabG_7.MouseMove, TabG_8.MouseMove, TabG_9.MouseMove, TabG_10.MouseMove, TabG_11.MouseMove, TabG_12.MouseMove, TabG_13.MouseMove
        CType(sender, Control).Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Picks a base frame: the picture's name gives the kind, its Tag the height. The options
    ''' dialog opens first (unless turned off); Cancel keeps the frame that was there.
    ''' </summary>
    Private Sub Ex_BaseFrame_MouseDown(sender As Object, e As EventArgs) Handles Ex_BaseFrame_0.MouseDown, Ex_BaseFrame_1.MouseDown, Ex_BaseFrame_2.MouseDown, Ex_BaseFrame_3.MouseDown, Ex_BaseFrame_4.MouseDown, Ex_BaseFrame_5.MouseDown,
        Ex_OpenBaseFrame_0.MouseDown, Ex_OpenBaseFrame_1.MouseDown, Ex_OpenBaseFrame_2.MouseDown, Ex_OpenBaseFrame_3.MouseDown, Ex_OpenBaseFrame_4.MouseDown, Ex_OpenBaseFrame_5.MouseDown,
        Ex_GlassFrame_RC0.MouseDown, Ex_GlassFrame_RC1.MouseDown, Ex_GlassFrame_RC2.MouseDown, Ex_GlassFrame_RC3.MouseDown, Ex_GlassFrame_RC4.MouseDown,
        Ex_GlassFrame_NRC0.Click, Ex_GlassFrame_NRC1.Click, Ex_GlassFrame_NRC2.Click, Ex_GlassFrame_NRC3.Click, Ex_GlassFrame_NRC4.Click,
        Ex_SlidingDoor0.MouseDown, Ex_SlidingDoor1.MouseDown, Ex_SlidingDoor2.MouseDown
        ' The Tag is an offset into heights, and the branches below shift it by kind: a base or
        ' open frame with Tag 2 gives heights(2), PH_50; a glass frame with Tag 0 gives
        ' heights(1), PH_42; a sliding door with Tag 2 gives heights(6), PH_82.
        Dim k As Integer = cmm.ConvertStrToInt(CStr(CType(sender, Control).Tag))
        Dim nm As String = CType(sender, Control).Name
        ' The current type and height are kept so a cancelled options dialog can put them back.
        Dim oldType As cHCPanel.PanelTypes = cPanel(0).Type
        Dim oldHeight As cHCPanel.PanelHeights = cPanel(0).pHeight
        ' Seven heights, index 0 to 6; a shifted Tag past 6 makes heights(k) throw.
        Dim heights() As cHCPanel.PanelHeights = {cHCPanel.PanelHeights.PH_34, cHCPanel.PanelHeights.PH_42, cHCPanel.PanelHeights.PH_50, cHCPanel.PanelHeights.PH_58, cHCPanel.PanelHeights.PH_66, cHCPanel.PanelHeights.PH_74, cHCPanel.PanelHeights.PH_82}
        ' Type is set before pHeight, whose setter reads it.
        If nm.StartsWith("Ex_BaseFrame") Then
            cPanel(0).Type = cHCPanel.PanelTypes.PT_Full
        ElseIf nm.StartsWith("Ex_OpenBaseFrame") Then
            cPanel(0).Type = cHCPanel.PanelTypes.PT_Open
        ElseIf nm.StartsWith("Ex_SlidingDoor") Then
            cPanel(0).Type = cHCPanel.PanelTypes.PT_SlidingDoor
            ' Sliding doors start four steps up the list, so Tag 0 means PH_66.
            k += 4
        Else
            ' "Ex_GlassFrame_NRC" does not start with "Ex_GlassFrame_RC", so the raceway and
            ' no-raceway glass pictures split cleanly here.
            cPanel(0).Type = If(nm.StartsWith("Ex_GlassFrame_RC"), cHCPanel.PanelTypes.PT_Glass, cHCPanel.PanelTypes.PT_Glass_NoRaceway)
            ' The glass sub-tab follows the chosen glass kind, so its page matches the frame just
            ' picked.
            Tab_Page7.SelectedTab = If(cPanel(0).Type = cHCPanel.PanelTypes.PT_Glass, tbglasspanel, tbglassNRW)
            ' Glass frames start one step up, so Tag 0 means PH_42.
            k += 1
        End If
        ' The new type and height are applied before the dialog so the options it shows belong to
        ' the frame being picked.
        cPanel(0).pHeight = heights(k)
        ' Cleared first so a Cancel left from an earlier dialog cannot undo this pick.
        Cancel = False
        ' With the dialog turned off, Cancel stays False and the pick always goes through.
        If ShowOptionWindow Then ShowPanelOption(True, False)
        ' On Cancel, the type is restored before the height, in the same order as above, and
        ' nothing below runs.
        If Cancel Then
            Cancel = False
            cPanel(0).Type = oldType
            cPanel(0).pHeight = oldHeight
            Exit Sub
        End If
        ' The old frame is cleared before the new part number and labels are written.
        ClearFrame()
        ' The part number is looked up from the new type and height text with "xx" as its third
        ' argument; SetListPanelPartnumber below reads it, so this lookup must come first.
        cPanel(0).PartNumber = FindPartNumber_Panel(cPanel(0).Type, cPanel(0).pHeightSTR, "xx")
        SetBaseFrameInfo()
        SetListPanelPartnumber(0, cPanel(0).PartNumber)
        SetPanelOptionLabel()
        ' With boolCatalogView False the panel is marked incomplete, with True its stored state is
        ' shown; either way the frame and top trim indicators end up hidden.
        CatalogView_Panel(0, boolCatalogView)
        ' Reached only on the confirmed path, so a cancelled pick never marks the type changed.
        typeChanged = True
    End Sub
    Private Sub Ex_BaseFrame_MouseMove(sender As Object, e As MouseEventArgs) Handles Ex_BaseFrame_0.MouseMove, Ex_BaseFrame_1.MouseMove, Ex_BaseFrame_2.MouseMove, Ex_BaseFrame_3.MouseMove, Ex_BaseFrame_4.MouseMove, Ex_BaseFrame_5.MouseMove,
        Ex_OpenBaseFrame_0.MouseMove, Ex_OpenBaseFrame_1.MouseMove, Ex_OpenBaseFrame_2.MouseMove, Ex_OpenBaseFrame_3.MouseMove, Ex_OpenBaseFrame_4.MouseMove, Ex_OpenBaseFrame_5.MouseMove,
        Ex_GlassFrame_RC0.MouseMove, Ex_GlassFrame_RC1.MouseMove, Ex_GlassFrame_RC2.MouseMove, Ex_GlassFrame_RC3.MouseMove, Ex_GlassFrame_RC4.MouseMove,
        Ex_GlassFrame_NRC0.MouseMove, Ex_GlassFrame_NRC1.MouseMove, Ex_GlassFrame_NRC2.MouseMove, Ex_GlassFrame_NRC3.MouseMove, Ex_GlassFrame_NRC4.MouseMove,
        Ex_SlidingDoor0.MouseMove, Ex_SlidingDoor1.MouseMove, Ex_SlidingDoor2.MouseMove
        CType(sender, Control).Cursor = Cursors.Hand
        ' The status bar hint shows while the pointer is over any frame picture.
        Status_Text_Icon("Click to select a base frame.", Nothing)
    End Sub

    Private Sub PanelOptions_MouseMove(sender As Object, e As MouseEventArgs) Handles PanelOptions1.MouseMove, PanelOptions2.MouseMove, PanelOptions5.MouseMove, PanelOptions6.MouseMove
        CType(sender, Control).Cursor = Cursors.Hand
        ' Only the cursor and status hint are set here for the option pictures.
        Status_Text_Icon("Click to select panel option.", Nothing)
    End Sub

    Private Sub Ex_Tile_MouseDown(sender As Object, e As MouseEventArgs) Handles EX_Open1.MouseDown, Ex_Glass1.MouseDown,
        Ex_Fabric_0.MouseDown, Ex_Fabric_1.MouseDown, Ex_Fabric_2.MouseDown, Ex_Fabric_3.MouseDown, Ex_Fabric_4.MouseDown, Ex_Fabric_5.MouseDown, Ex_Fabric_6.MouseDown, Ex_Fabric_7.MouseDown, Ex_Fabric_8.MouseDown,
        Ex_Fab_Green0.MouseDown, Ex_Fab_Green1.MouseDown, Ex_Fab_Green2.MouseDown, Ex_Fab_Green3.MouseDown, Ex_Fab_Green4.MouseDown, Ex_Fab_Green5.MouseDown, Ex_Fab_Green6.MouseDown, Ex_Fab_Green7.MouseDown, Ex_Fab_Green8.MouseDown,
        Ex_Laminate0.MouseDown, Ex_Laminate1.MouseDown, Ex_Laminate2.MouseDown, Ex_Laminate3.MouseDown, Ex_Laminate4.MouseDown, Ex_Laminate5.MouseDown, Ex_Laminate6.MouseDown, Ex_Laminate7.MouseDown, Ex_Laminate8.MouseDown,
        Ex_Special_0.MouseDown, Ex_Special_1.MouseDown, Ex_Special_2.MouseDown, Ex_Special_3.MouseDown, Ex_Special_4.MouseDown, Ex_Special_5.MouseDown, Ex_Special_6.MouseDown, Ex_Special_7.MouseDown, Ex_Special_8.MouseDown,
        Ex_Steel0.MouseDown, Ex_Steel1.MouseDown, Ex_Steel2.MouseDown, Ex_Steel3.MouseDown, Ex_Steel4.MouseDown,
        Ex_WoodSet_2.MouseDown, Ex_WoodSet_3.MouseDown, Ex_WoodSet_4.MouseDown, Ex_WoodSet_5.MouseDown, Ex_WoodSet_6.MouseDown, Ex_WoodSet_7.MouseDown,
        Ex_Wood_0.MouseDown, Ex_Wood_1.MouseDown, Ex_Wood_2.MouseDown, Ex_Wood_3.MouseDown, Ex_Wood_4.MouseDown, Ex_Wood_5.MouseDown, Ex_Wood_6.MouseDown, Ex_Wood_7.MouseDown, Ex_Wood_8.MouseDown
        ' Right and middle clicks are ignored, and so is any click while RunCatalog is set.
        If e.Button <> MouseButtons.Left Or mReadCatalog.RunCatalog Then Exit Sub
        Dim nm As String = CType(sender, PictureBox).Name
        Dim t As HCPAD.TileTypes
        ' Order matters: "Ex_WoodSet" must be tested before "Ex_Wood", which is a prefix of it.
        ' "Ex_Fab_Green" is not a prefix match for "Ex_Fabric", so those two do not clash.
        If nm.StartsWith("Ex_Fabric") Then
            t = HCPAD.TileTypes.Fabric
        ElseIf nm.StartsWith("Ex_Fab_Green") Then
            t = HCPAD.TileTypes.Fabric_Green
        ElseIf nm.StartsWith("Ex_Laminate") Then
            t = HCPAD.TileTypes.Laminate
        ElseIf nm.StartsWith("Ex_Special") Then
            t = HCPAD.TileTypes.Special
        ElseIf nm.StartsWith("Ex_Steel") Then
            t = HCPAD.TileTypes.Steel
        ElseIf nm.StartsWith("Ex_WoodSet") Then
            t = HCPAD.TileTypes.MatchedWoodSet
        ElseIf nm.StartsWith("Ex_Wood") Then
            t = HCPAD.TileTypes.Wood
        Else
            ' Only EX_Open1 and Ex_Glass1 reach here; the check compares the control itself, not
            ' its name.
            t = If(sender Is Ex_Glass1, HCPAD.TileTypes.Glass, HCPAD.TileTypes.Open)
        End If
        ' The picture's Tag goes on as text, together with the mouse arguments and the tile type
        ' chosen above.
        newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, t)
    End Sub

    ''' <summary>
    ''' As Ex_Laminate_Tech_MouseDown: the name's last digit picks double (1, 4), left (2, 5) or
    ''' right (3, 6).
    ''' </summary>
    Private Sub Ex_Technology_MouseDown(sender As Object, e As MouseEventArgs) Handles Ex_Technology_1.MouseDown, Ex_Technology_2.MouseDown, Ex_Technology_3.MouseDown, Ex_Technology_4.MouseDown, Ex_Technology_5.MouseDown, Ex_Technology_6.MouseDown,
        Ex_Fab_Green_Tech1.MouseDown, Ex_Fab_Green_Tech2.MouseDown, Ex_Fab_Green_Tech3.MouseDown, Ex_Fab_Green_Tech4.MouseDown, Ex_Fab_Green_Tech5.MouseDown, Ex_Fab_Green_Tech6.MouseDown
        ' The same left-button and RunCatalog guard as in Ex_Tile_MouseDown.
        If e.Button <> MouseButtons.Left Or mReadCatalog.RunCatalog Then Exit Sub
        ' The name prefix picks between the green-fabric and plain-fabric variants of each
        ' technology tile.
        Dim green As Boolean = CType(sender, PictureBox).Name.StartsWith("Ex_Fab_Green")
        ' Names end in 1 to 6, so each digit maps to one case; a name ending in any other
        ' character starts no tile.
        Select Case cmm.LastChar(CType(sender, PictureBox).Name)
            Case "1", "4"
                newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, If(green, HCPAD.TileTypes.Technology_FabGreen_Dbl, HCPAD.TileTypes.Technology_Fab_Dbl))
            Case "2", "5"
                newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, If(green, HCPAD.TileTypes.Technology_FabGreen_L, HCPAD.TileTypes.Technology_Fab_L))
            Case "3", "6"
                newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, If(green, HCPAD.TileTypes.Technology_FabGreen_R, HCPAD.TileTypes.Technology_Fab_R))
        End Select
    End Sub
#End Region

#Region "Type name"
    ''' <summary>
    ''' The box is the type name. Typing in it changes the type; text set by the code does not.
    ''' </summary>
    Private Sub cboTypes_TextChanged(sender As Object, e As EventArgs) Handles cboTypes.TextChanged
        ' The stored name follows every change, including text set by the code.
        strPanelTypeName = cboTypes.Text
        If cboTypes.Focused Then typeChanged = True
    End Sub
    Private Sub cboTypes_Click(sender As Object, e As EventArgs) Handles cboTypes.Click
        ' A click selects the whole name, ready to be typed over.
        cboTypes.SelectAll()
    End Sub
    Private Sub cboTypes_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTypes.KeyDown
        ' Enter saves in KeyUp; here it only stops the beep.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    Private Sub cboTypes_MouseMove(sender As Object, e As MouseEventArgs) Handles cboTypes.MouseMove
        ' The hint also appears in the status bar, because SetToolTips copies its text there.
        SetToolTips(cboTypes, "Type a panel type name, Enter saves", "Panel Type")
    End Sub
    Private Sub cboTypes_MouseLeave(sender As Object, e As EventArgs) Handles cboTypes.MouseLeave
        ' Empty text removes the tooltip and clears the status bar hint.
        SetToolTips(cboTypes, "", "")
    End Sub
#End Region

End Class
