' Event handlers for the builder form: mouse handlers on the palette picture boxes, the inside and
' outside panels, key handlers, and menu commands. A left press on a palette picture starts a tile
' through newTile_MouseDown, and later moves and releases on the palette controls go to
' TileMouseMove and TileMouseUp while Dragging is set. Ctrl-insert works in steps that share
' state. CaptureTile records a source tile and sets Captured. Holding Ctrl sets CtrL_Down and
' clears Dragging. Moving over a panel tests the spot and sets Ctrl_Insert through InsertStatus. A
' left click then calls InsertTile, which copies the captured tile into a free slot. View toggles
' keep menu checks and toolbar buttons matched and save each choice to My.Settings.
Imports System.IO
Imports DragButtonLib.v8.PBDragButton.PanelLocations
Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Mouse"
    ''' <summary>
    ''' Starts a laminate technology tile from one of six palette pictures. The result of
    ''' cmm.LastChar on the control's name is matched against the digits the names end in: 1 or 4
    ''' gives the Dbl type, 2 or 5 the L type, and 3 or 6 the R type. For example, Ex_Laminate_Tech5
    ''' gives "5" and so Technology_Laminate_L. The picture's Tag, read as a string, goes to
    ''' newTile_MouseDown with that type. Nothing happens for other buttons or while
    ''' mReadCatalog.RunCatalog is True.
    ''' </summary>
    Private Sub Ex_Laminate_Tech_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Ex_Laminate_Tech4.MouseDown, Ex_Laminate_Tech1.MouseDown, Ex_Laminate_Tech2.MouseDown, Ex_Laminate_Tech5.MouseDown, Ex_Laminate_Tech3.MouseDown, Ex_Laminate_Tech6.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And mReadCatalog.RunCatalog = False Then
            Select Case cmm.LastChar(CType(sender, PictureBox).Name.ToString)
                Case "1", "4"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Laminate_Dbl)
                Case "2", "5"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Laminate_L)
                Case "3", "6"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Laminate_R)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the laminate handler, but only three slat pictures exist, so each digit
    ''' maps to one type: 1 Dbl, 2 L, 3 R.
    ''' </summary>
    Private Sub Ex_Slat_Tech_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Ex_Slat_Tech1.MouseDown, Ex_Slat_Tech2.MouseDown, Ex_Slat_Tech3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And mReadCatalog.RunCatalog = False Then
            Select Case cmm.LastChar(CType(sender, PictureBox).Name.ToString)
                Case "1"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Slat_Dbl)
                Case "2"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Slat_L)
                Case "3"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Slat_R)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Wood technology counterpart of the laminate handler, with the same pairing of digits 1/4,
    ''' 2/5 and 3/6 onto the Dbl, L and R types.
    ''' </summary>
    Private Sub Ex_Wood_Tech_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Wood_Tech1.MouseDown, Wood_Tech4.MouseDown, Wood_Tech2.MouseDown, Wood_Tech5.MouseDown, Wood_Tech3.MouseDown, Wood_Tech6.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And mReadCatalog.RunCatalog = False Then
            Select Case cmm.LastChar(CType(sender, PictureBox).Name.ToString)
                Case "1", "4"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Wood_Dbl)
                Case "2", "5"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Wood_L)
                Case "3", "6"
                    newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Technology_Wood_R)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Every markerboard picture starts a Markerboard tile; only its Tag differs between the four
    ''' controls.
    ''' </summary>
    Private Sub Ex_Markboard_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Ex_Markboard_3.MouseDown, Ex_Markboard_2.MouseDown, Ex_Markboard_1.MouseDown, Ex_Markboard_0.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And mReadCatalog.RunCatalog = False Then newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Markerboard)
    End Sub
    ''' <summary>
    ''' Both slat pictures start a plain Slat tile, told apart only by their Tag.
    ''' </summary>
    Private Sub Ex_Slat_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Ex_Slat_1.MouseDown, Ex_Slat_0.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And mReadCatalog.RunCatalog = False Then newTile_MouseDown(CStr(CType(sender, PictureBox).Tag), e, HCPAD.TileTypes.Slat)
    End Sub
    ''' <summary>
    ''' Whenever the pointer leaves any palette picture, or the tab page that holds them, the form
    ''' cursor goes back to the default set by the MouseMove handler below.
    ''' </summary>
    Private Sub Ex_Tiles_MouseLeave(sender As Object, e As System.EventArgs) Handles _
        EX_Open1.MouseLeave, Ex_Slat_0.MouseLeave, Ex_Slat_1.MouseLeave,
        Ex_Special_0.MouseLeave, Ex_Special_1.MouseLeave, Ex_Special_2.MouseLeave, Ex_Special_3.MouseLeave, Ex_Special_4.MouseLeave, Ex_Special_5.MouseLeave, Ex_Special_6.MouseLeave, Ex_Special_7.MouseLeave, Ex_Special_8.MouseLeave,
    Ex_Technology_1.MouseLeave, Ex_Technology_2.MouseLeave, Ex_Technology_3.MouseLeave, Ex_Technology_4.MouseLeave, Ex_Technology_5.MouseLeave, Ex_Technology_6.MouseLeave,
    Ex_Steel0.MouseLeave, Ex_Steel1.MouseLeave, Ex_Steel2.MouseLeave, Ex_Steel3.MouseLeave, Ex_Steel4.MouseLeave,
    Ex_Fabric_0.MouseLeave, Ex_Fabric_1.MouseLeave, Ex_Fabric_2.MouseLeave, Ex_Fabric_3.MouseLeave, Ex_Fabric_4.MouseLeave, Ex_Fabric_5.MouseLeave, Ex_Fabric_6.MouseLeave, Ex_Fabric_7.MouseLeave, Ex_Fabric_8.MouseLeave,
    Ex_Slat_Tech1.MouseLeave, Ex_Slat_Tech2.MouseLeave, Ex_Slat_Tech3.MouseLeave,
    Ex_Laminate0.MouseLeave, Ex_Laminate1.MouseLeave, Ex_Laminate2.MouseLeave, Ex_Laminate3.MouseLeave, Ex_Laminate4.MouseLeave, Ex_Laminate5.MouseLeave, Ex_Laminate6.MouseLeave, Ex_Laminate7.MouseLeave,
    Ex_Glass1.MouseLeave, Ex_Laminate_Tech1.MouseLeave, Ex_Laminate_Tech2.MouseLeave, Ex_Laminate_Tech3.MouseLeave, Ex_Laminate_Tech4.MouseLeave, Ex_Laminate_Tech5.MouseLeave, Ex_Laminate_Tech6.MouseLeave,
    Ex_WoodSet_2.MouseLeave, Ex_WoodSet_3.MouseLeave, Ex_WoodSet_4.MouseLeave, Ex_WoodSet_5.MouseLeave, Ex_WoodSet_6.MouseLeave, Ex_WoodSet_7.MouseLeave,
    Wood_Tech1.MouseLeave, Wood_Tech2.MouseLeave, Wood_Tech3.MouseLeave, Wood_Tech4.MouseLeave, Wood_Tech5.MouseLeave, Wood_Tech6.MouseLeave,
    Ex_Markboard_0.MouseLeave, Ex_Markboard_1.MouseLeave, Ex_Markboard_2.MouseLeave, Ex_Markboard_3.MouseLeave,
    Ex_Fab_Green0.MouseLeave, Ex_Fab_Green1.MouseLeave, Ex_Fab_Green2.MouseLeave, Ex_Fab_Green3.MouseLeave, Ex_Fab_Green4.MouseLeave, Ex_Fab_Green5.MouseLeave, Ex_Fab_Green6.MouseLeave, Ex_Fab_Green7.MouseLeave, Ex_Fab_Green8.MouseLeave,
    Ex_Fab_Green_Tech1.MouseLeave, Ex_Fab_Green_Tech2.MouseLeave, Ex_Fab_Green_Tech3.MouseLeave, Ex_Fab_Green_Tech4.MouseLeave, Ex_Fab_Green_Tech5.MouseLeave, Ex_Fab_Green_Tech6.MouseLeave,
    Ex_Laminate8.MouseLeave, Tab_Page13.MouseLeave, Ex_Wood_0.MouseLeave, Ex_Wood_1.MouseLeave, Ex_Wood_2.MouseLeave, Ex_Wood_3.MouseLeave, Ex_Wood_4.MouseLeave, Ex_Wood_5.MouseLeave, Ex_Wood_6.MouseLeave, Ex_Wood_7.MouseLeave, Ex_Wood_8.MouseLeave

        Me.Cursor() = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared MouseMove for the palette pictures. During a drag, it only forwards the move to
    ''' TileMouseMove for the tile in mTileInfo.IntcurrentTile.
    ''' </summary>
    Private Sub Ex_WoodSet_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        EX_Open1.MouseMove, Ex_Slat_0.MouseMove, Ex_Slat_1.MouseMove,
        Ex_Special_0.MouseMove, Ex_Special_1.MouseMove, Ex_Special_2.MouseMove, Ex_Special_3.MouseMove, Ex_Special_4.MouseMove, Ex_Special_5.MouseMove, Ex_Special_6.MouseMove, Ex_Special_7.MouseMove, Ex_Special_8.MouseMove,
    Ex_Technology_1.MouseMove, Ex_Technology_2.MouseMove, Ex_Technology_3.MouseMove, Ex_Technology_4.MouseMove, Ex_Technology_5.MouseMove, Ex_Technology_6.MouseMove,
    Ex_Steel0.MouseMove, Ex_Steel1.MouseMove, Ex_Steel2.MouseMove, Ex_Steel3.MouseMove, Ex_Steel4.MouseMove,
    Ex_Fabric_0.MouseMove, Ex_Fabric_1.MouseMove, Ex_Fabric_2.MouseMove, Ex_Fabric_3.MouseMove, Ex_Fabric_4.MouseMove, Ex_Fabric_5.MouseMove, Ex_Fabric_6.MouseMove, Ex_Fabric_7.MouseMove, Ex_Fabric_8.MouseMove,
    Ex_Slat_Tech1.MouseMove, Ex_Slat_Tech2.MouseMove, Ex_Slat_Tech3.MouseMove,
    Ex_Laminate0.MouseMove, Ex_Laminate1.MouseMove, Ex_Laminate2.MouseMove, Ex_Laminate3.MouseMove, Ex_Laminate4.MouseMove, Ex_Laminate5.MouseMove, Ex_Laminate6.MouseMove, Ex_Laminate7.MouseMove, Ex_Laminate8.MouseMove,
    Ex_Glass1.MouseMove, Ex_Laminate_Tech1.MouseMove, Ex_Laminate_Tech2.MouseMove, Ex_Laminate_Tech3.MouseMove, Ex_Laminate_Tech4.MouseMove, Ex_Laminate_Tech5.MouseMove, Ex_Laminate_Tech6.MouseMove,
    Ex_WoodSet_2.MouseMove, Ex_WoodSet_3.MouseMove, Ex_WoodSet_4.MouseMove, Ex_WoodSet_5.MouseMove, Ex_WoodSet_6.MouseMove, Ex_WoodSet_7.MouseMove,
    Wood_Tech1.MouseMove, Wood_Tech2.MouseMove, Wood_Tech3.MouseMove, Wood_Tech4.MouseMove, Wood_Tech5.MouseMove, Wood_Tech6.MouseMove,
    Ex_Markboard_0.MouseMove, Ex_Markboard_1.MouseMove, Ex_Markboard_2.MouseMove, Ex_Markboard_3.MouseMove,
    Ex_Fab_Green0.MouseMove, Ex_Fab_Green1.MouseMove, Ex_Fab_Green2.MouseMove, Ex_Fab_Green3.MouseMove, Ex_Fab_Green4.MouseMove, Ex_Fab_Green5.MouseMove, Ex_Fab_Green6.MouseMove, Ex_Fab_Green7.MouseMove, Ex_Fab_Green8.MouseMove,
    Ex_Fab_Green_Tech1.MouseMove, Ex_Fab_Green_Tech2.MouseMove, Ex_Fab_Green_Tech3.MouseMove, Ex_Fab_Green_Tech4.MouseMove, Ex_Fab_Green_Tech5.MouseMove, Ex_Fab_Green_Tech6.MouseMove,
    Ex_Wood_0.MouseMove, Ex_Wood_1.MouseMove, Ex_Wood_2.MouseMove, Ex_Wood_3.MouseMove, Ex_Wood_4.MouseMove, Ex_Wood_5.MouseMove, Ex_Wood_6.MouseMove, Ex_Wood_7.MouseMove, Ex_Wood_8.MouseMove


        If Dragging Then
            TileMouseMove(mTileInfo.IntcurrentTile)
        Else
            ' When no drag is running, the cursor shows whether a palette pick is possible: the
            ' plain cursor while the catalog runs (the MouseDown handlers ignore clicks then), and
            ' otherwise custom cursor 1.
            If mReadCatalog.RunCatalog = True Then
                Me.Cursor() = Cursors.Default
            Else
                Me.Cursor() = cCursors.customCursors(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ends a drag that started on a palette picture by passing the current tile to TileMouseUp
    ''' with False. A release with no drag running does nothing.
    ''' </summary>
    Private Sub Ex_WoodSet_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        EX_Open1.MouseUp, Ex_Slat_0.MouseUp, Ex_Slat_1.MouseUp,
        Ex_Special_0.MouseUp, Ex_Special_1.MouseUp, Ex_Special_2.MouseUp, Ex_Special_3.MouseUp, Ex_Special_4.MouseUp, Ex_Special_5.MouseUp, Ex_Special_6.MouseUp, Ex_Special_7.MouseUp, Ex_Special_8.MouseUp,
    Ex_Technology_1.MouseUp, Ex_Technology_2.MouseUp, Ex_Technology_3.MouseUp, Ex_Technology_4.MouseUp, Ex_Technology_5.MouseUp, Ex_Technology_6.MouseUp,
    Ex_Steel0.MouseUp, Ex_Steel1.MouseUp, Ex_Steel2.MouseUp, Ex_Steel3.MouseUp, Ex_Steel4.MouseUp,
    Ex_Fabric_0.MouseUp, Ex_Fabric_1.MouseUp, Ex_Fabric_2.MouseUp, Ex_Fabric_3.MouseUp, Ex_Fabric_4.MouseUp, Ex_Fabric_5.MouseUp, Ex_Fabric_6.MouseUp, Ex_Fabric_7.MouseUp, Ex_Fabric_8.MouseUp,
    Ex_Slat_Tech1.MouseUp, Ex_Slat_Tech2.MouseUp, Ex_Slat_Tech3.MouseUp,
    Ex_Laminate0.MouseUp, Ex_Laminate1.MouseUp, Ex_Laminate2.MouseUp, Ex_Laminate3.MouseUp, Ex_Laminate4.MouseUp, Ex_Laminate5.MouseUp, Ex_Laminate6.MouseUp, Ex_Laminate7.MouseUp, Ex_Laminate8.MouseUp,
    Ex_Glass1.MouseUp, Ex_Laminate_Tech1.MouseUp, Ex_Laminate_Tech2.MouseUp, Ex_Laminate_Tech3.MouseUp, Ex_Laminate_Tech4.MouseUp, Ex_Laminate_Tech5.MouseUp, Ex_Laminate_Tech6.MouseUp,
    Ex_WoodSet_2.MouseUp, Ex_WoodSet_3.MouseUp, Ex_WoodSet_4.MouseUp, Ex_WoodSet_5.MouseUp, Ex_WoodSet_6.MouseUp, Ex_WoodSet_7.MouseUp,
    Wood_Tech1.MouseUp, Wood_Tech2.MouseUp, Wood_Tech3.MouseUp, Wood_Tech4.MouseUp, Wood_Tech5.MouseUp, Wood_Tech6.MouseUp,
    Ex_Markboard_0.MouseUp, Ex_Markboard_1.MouseUp, Ex_Markboard_2.MouseUp, Ex_Markboard_3.MouseUp,
    Ex_Fab_Green0.MouseUp, Ex_Fab_Green1.MouseUp, Ex_Fab_Green2.MouseUp, Ex_Fab_Green3.MouseUp, Ex_Fab_Green4.MouseUp, Ex_Fab_Green5.MouseUp, Ex_Fab_Green6.MouseUp, Ex_Fab_Green7.MouseUp, Ex_Fab_Green8.MouseUp,
    Ex_Fab_Green_Tech1.MouseUp, Ex_Fab_Green_Tech2.MouseUp, Ex_Fab_Green_Tech3.MouseUp, Ex_Fab_Green_Tech4.MouseUp, Ex_Fab_Green_Tech5.MouseUp, Ex_Fab_Green_Tech6.MouseUp,
    Ex_Wood_0.MouseUp, Ex_Wood_1.MouseUp, Ex_Wood_2.MouseUp, Ex_Wood_3.MouseUp, Ex_Wood_4.MouseUp, Ex_Wood_5.MouseUp, Ex_Wood_6.MouseUp, Ex_Wood_7.MouseUp, Ex_Wood_8.MouseUp

        If Dragging Then
            TileMouseUp(mTileInfo.IntcurrentTile, False)
        End If

    End Sub

    ''' <summary>
    ''' Tracks the pointer over an inside panel while a captured tile is held with Ctrl. It works
    ''' out where the tile would land and tells the user through the cursor and status bar whether
    ''' it can be inserted there.
    ''' </summary>
    Private Sub InsidePanel_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
    InsidePanel_2.MouseMove, InsidePanel_1.MouseMove, InsidePanel_0.MouseMove

        ' The panel's Tag is converted to the index used for Insidepanel, so each panel's Tag must
        ' hold its own position in that array. The index is kept in selectedPanelIndex, which the
        ' Properties menu also uses.
        selectedPanelIndex = cmm.ConvertStrToInt(CStr(CType(sender, Panel).Tag))

        ' With no captured tile, the handler only shows the right-click hint, and Ctrl_Insert
        ' keeps whatever InsertStatus last set.
        If mDeclare.Captured = False Then
            Status_Text_Icon("Right click for options.", Nothing)
        Else
            ' The user moved the mouse over top of a panel while holding the left mouse button down. 
            CType(Insidepanel(selectedPanelIndex), Control).Focus()
            CType(Insidepanel(selectedPanelIndex), Control).Cursor() = Cursors.Default

            Dim frameLeft, frameRight, frameTop, frameBottom As Int32
            Dim padLeft, padRight, padTop, padBottom As Int32

            ' The tile outline is taken in the same coordinates for all panels: pointer position
            ' plus the panel's offset plus panelLeft or mDeclare.panelTop, with the top raised 5
            ' pixels. For example, e.Y = 20, panel Top = 100 and panelTop = 50 give padTop = 165.
            ' A captured tile 40 high then gives padBottom = 205.
            padLeft = e.X + CType(Insidepanel(selectedPanelIndex), Control).Left + panelLeft
            padRight = padLeft + CType(cTile(Captured_Index), Control).Width
            padTop = e.Y + CType(Insidepanel(selectedPanelIndex), Control).Top + mDeclare.panelTop - 5
            padBottom = padTop + CType(cTile(Captured_Index), Control).Height
            ' The allowed vertical range runs from the top of the panel at index
            ' cPanel(0).StackOnCount down to the bottom of panel 0, so it grows as stack-ons are
            ' added.
            frameTop = CType(Insidepanel(cPanel(0).StackOnCount), Control).Top + mDeclare.panelTop
            frameBottom = CType(Insidepanel(0), Control).Bottom + mDeclare.panelTop
            frameLeft = CType(Insidepanel(selectedPanelIndex), Control).Left + panelLeft
            frameRight = frameLeft + CType(Insidepanel(selectedPanelIndex), Control).Width

            ' The placement test runs only while Ctrl is held. Without Ctrl, the arrow cursor is
            ' shown and Ctrl_Insert is not updated.
            If CtrL_Down = True Then
                'Level is used to insert the tile into the correct position based upon its level (2nd character)
                Insert_Level = mTileInfo.CheckTileLevel(padTop - 5)
                'check to make sure item is between the top and bottom of the frame
                If padTop > frameTop And padBottom <= frameBottom Then
                    ' Status item 2 shows the computed level and item 1 shows which face is
                    ' targeted. The KeyUp handler clears both.
                    StatusBar.Items(2).Text = CStr(Insert_Level)
                    StatusBar.Items(1).Text = "Inside"
                    ' InsertStatus sets Ctrl_Insert as well as returning the cursor, so this test
                    ' is what arms or disarms the next click for InsertTile.
                    If BadInsertionPoint(padLeft, padTop, padBottom) Then
                        CType(Insidepanel(selectedPanelIndex), Control).Cursor() = InsertStatus(False)
                    Else
                        CType(Insidepanel(selectedPanelIndex), Control).Cursor() = InsertStatus(True)
                    End If
                Else
                    ' Outside the frame's vertical range, the form cursor rather than the panel
                    ' cursor changes, and Ctrl_Insert is cleared.
                    Me.Cursor() = InsertStatus(False)
                End If
            Else
                Me.Cursor() = Cursors.Arrow
            End If
        End If

    End Sub

    Private Sub InsidePanel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        InsidePanel_2.MouseDown, InsidePanel_1.MouseDown, InsidePanel_0.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then InsertTile(Inside)
    End Sub

    Private Sub OutsidePanel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        OutsidePanel_0.MouseDown, OutsidePanel_2.MouseDown, OutsidePanel_1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then InsertTile(Outside)
    End Sub
    ''' <summary>
    ''' Mirror of InsidePanel_MouseMove for the outside face. It uses Outsidepanel for every offset
    ''' and writes "Outside" to the status bar, and the rest of the logic is the same.
    ''' </summary>
    Private Sub OutsidePanel_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        OutsidePanel_0.MouseMove, OutsidePanel_2.MouseMove, OutsidePanel_1.MouseMove

        ' As on the inside, the panel's Tag is its index into Outsidepanel and is stored in
        ' selectedPanelIndex.
        selectedPanelIndex = cmm.ConvertStrToInt(CStr(CType(sender, Panel).Tag))

        If mDeclare.Captured = False Then
            Status_Text_Icon("Right click for options.", Nothing)
        Else
            ' The user moved the mouse over top of a panel while holding the left mouse button down. 

            CType(Outsidepanel(selectedPanelIndex), Control).Cursor() = Cursors.Default
            CType(Outsidepanel(selectedPanelIndex), Control).Focus()

            Dim frameLeft, frameRight, frameTop, frameBottom As Int32
            Dim padLeft, padRight, padTop, padBottom As Int32

            ' always know where the outline of the panel is
            padLeft = e.X + CType(Outsidepanel(selectedPanelIndex), Control).Left + panelLeft
            padRight = padLeft + CType(cTile(Captured_Index), Control).Width
            padTop = e.Y + CType(Outsidepanel(selectedPanelIndex), Control).Top + mDeclare.panelTop - 5
            padBottom = padTop + CType(cTile(Captured_Index), Control).Height
            ' The frame range again spans from the stack-on panel at index StackOnCount down to
            ' panel 0, measured on the outside panels.
            frameTop = CType(Outsidepanel(cPanel(0).StackOnCount), Control).Top + mDeclare.panelTop
            frameBottom = CType(Outsidepanel(0), Control).Bottom + mDeclare.panelTop
            frameLeft = CType(Outsidepanel(selectedPanelIndex), Control).Left + panelLeft
            frameRight = frameLeft + CType(Outsidepanel(selectedPanelIndex), Control).Width

            ' Ctrl must be down for the position test. Otherwise the arrow cursor is shown and
            ' Ctrl_Insert keeps its last value.
            If CtrL_Down = True Then
                'Level is used to insert the tile into the correct position based upon its level (2nd character)
                Insert_Level = mTileInfo.CheckTileLevel(padTop - 5)
                'check to make sure item is between the top and bottom of the frame
                If padTop > frameTop And padBottom <= frameBottom Then
                    ' The level computed from padTop - 5 goes to status item 2 so the user sees
                    ' where the tile would go.
                    StatusBar.Items(2).Text = CStr(Insert_Level)
                    StatusBar.Items(1).Text = "Outside"
                    ' The result decides both the panel cursor and the Ctrl_Insert flag that
                    ' OutsidePanel_MouseDown depends on through InsertTile.
                    If BadInsertionPoint(padLeft, padTop, padBottom) Then
                        CType(Outsidepanel(selectedPanelIndex), Control).Cursor = InsertStatus(False)
                    Else
                        CType(Outsidepanel(selectedPanelIndex), Control).Cursor() = InsertStatus(True)
                    End If
                Else
                    ' Outside the frame's vertical range, the insertion is refused and Ctrl_Insert
                    ' is cleared.
                    Me.Cursor() = InsertStatus(False)
                End If
            Else
                Me.Cursor() = Cursors.Arrow
            End If
        End If

    End Sub
    ''' <summary>
    ''' Turns a placement test into a cursor and sets Ctrl_Insert to match, so the last mouse move
    ''' decides whether a click inserts. A bad point shows the No cursor with a red icon, and a good
    ''' point shows the default cursor with a green icon.
    ''' </summary>
    Private Function InsertStatus(ByVal goodPoint As Boolean) As Cursor

        If goodPoint = False Then
            Ctrl_Insert = False
            Status_Text_Icon("Cannot insert tile.", My.Resources.Button_Red)
            InsertStatus = Cursors.No
        Else ' Good insertion point is good
            Ctrl_Insert = True
            Status_Text_Icon("Click to insert tile.", My.Resources.Button_Green)
            InsertStatus = Cursors.Default
        End If
    End Function

#End Region

#Region "Key Events"
    ''' <summary>
    ''' Pressing Ctrl while a tile is captured switches from dragging to insert mode. Clearing
    ''' Dragging stops the palette MouseMove and MouseUp handlers from forwarding to TileMouseMove
    ''' and TileMouseUp. Any other key clears CtrL_Down, which disables insertion until Ctrl is
    ''' pressed again.
    ''' </summary>
    Private Sub frmBuilder_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ControlKey And mDeclare.Captured = True Then
            CtrL_Down = True
            Dragging = False
        Else
            CtrL_Down = False
        End If
    End Sub
    ''' <summary>
    ''' Releasing any key leaves insert mode and clears the level, face and message on the status
    ''' bar. Ctrl_Insert keeps its value, but InsertTile also needs CtrL_Down, so no insert can
    ''' happen until Ctrl is pressed again.
    ''' </summary>
    Private Sub frmBuilder_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        CtrL_Down = False
        StatusBar.Items(2).Text = "" 'clear out the status bar text
        StatusBar.Items(1).Text = "" 'clear out the status bar text
        Status_Text_Icon("", Nothing)
    End Sub
    ''' <summary>
    ''' Records which tile is the insertion source and sets Captured. The panel MouseMove handlers
    ''' read this tile's size, and InsertTile copies its properties.
    ''' </summary>
    Public Sub CaptureTile(ByVal Index As Int32)
        Captured_Index = Index
        mDeclare.Captured = True
    End Sub
    ''' <summary>
    ''' Reports True when the proposed tile, with left edge X1 and vertical span Y1 to Y2, would
    ''' cover the top of a placed tile. Only the 20 slots 0 to 19 are checked, and unplaced slots
    ''' are skipped. If no slot matches, the function returns False by default.
    ''' </summary>
    Private Function BadInsertionPoint(ByVal X1 As Int32, ByVal Y1 As Int32, ByVal Y2 As Int32) As Boolean
        ' Only the left X of the new tile is tested. It counts as hitting a placed tile when it
        ' lies from 10 pixels left of that tile's left edge to its right edge.
        For I = 0 To 19
            If cTile(I).Placed = True Then '1st check if any tiles are in the way
                Dim padTop, padBottom, padRight, padLeft As Int32
                'get the boundaries of the tile
                padTop = CType(cTile(I), Control).Top
                padBottom = padTop + CType(cTile(I), Control).Height
                padLeft = CType(cTile(I), Control).Left
                padRight = CType(cTile(I), Control).Left + CType(cTile(I), Control).Width
                ''check if the top right corner of the tile is within 10 pixels of an existing tile
                'only need to check the top right corner 
                'if the top right corner is clear than no other tile can be inserted at that point
                If X1 <= padRight And X1 >= padLeft - 10 Then
                    ' Example: a placed tile with Top 200, Left 50 and Width 100, and a new tile
                    ' with X1 = 120, Y1 = 180 and Y2 = 220. X1 lies within 40 to 150, Y1 is not
                    ' below 200, and Y2 runs past 210, so the point is bad. With Y2 = 205, the
                    ' 10-pixel overlap is tolerated and the point is accepted.
                    If Y1 <= padTop And Y2 > padTop + 10 Then ' make sure the bottom isn't already 10 pixels into next tile
                        ' someone tried to insert a tile in a bad location i.e. on top of an existing tile.
                        BadInsertionPoint = True
                        Exit Function
                    End If
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Inserts a copy of the captured tile into the chosen face. All three flags must be set:
    ''' Captured from CaptureTile, CtrL_Down from KeyDown, and Ctrl_Insert from the last panel mouse
    ''' move. A click without them does nothing.
    ''' </summary>
    Private Sub InsertTile(ByVal TheLocation As DragButtonLib.v8.PBDragButton.PanelLocations)
        If mDeclare.Captured = True And CtrL_Down = True And Ctrl_Insert = True Then
            Dim TileToInsert As HCPAD
            Dim intI As Int16
            'Need to find a free cTile 1st
            intI = mTileInfo.FindAvailableTileIndex()
            ' FindAvailableTileIndex returns 100 when no slot is free. In that case the user is
            ' told and no tile changes.
            If intI = 100 Then
                MsgBox("Ran out of tiles to insert.", MsgBoxStyle.Critical, "  Could Not Find Available Tile")
                Exit Sub
            End If
            ' TileToInsert refers to the object held in cTile(intI), so every assignment below
            ' changes that slot directly.
            TileToInsert = cTile(intI)
            TileToInsert.Enabled = True
            TileToInsert.Placed = True
            TileToInsert.Type = cTile(Captured_Index).Type
            TileToInsert.Picture = cTile(Captured_Index).Picture
            TileToInsert.ButtonColor = cTile(Captured_Index).ButtonColor 'Sets the "TAG4" processing
            TileToInsert.ACADColor = cTile(Captured_Index).ACADColor    'Sets the "TAG5" processing
            TileToInsert.StackOnLevel = cTile(Captured_Index).StackOnLevel
            CType(TileToInsert, Control).Height = CType(cTile(Captured_Index), Control).Height
            TileToInsert.TileHeight = cTile(Captured_Index).TileHeight
            TileToInsert.Index = intI
            ' Level comes from Insert_Level, computed during the last panel mouse move, and the
            ' face comes from the caller. Index is set to the slot's own number rather than copied
            ' from the source.
            TileToInsert.Level = Insert_Level
            TileToInsert.PanelLocation = TheLocation
            TileToInsert.TileBottom = cTile(Captured_Index).TileBottom
            TileToInsert.Preconfigured = cTile(Captured_Index).Preconfigured
            TileToInsert.Set1Color = cTile(Captured_Index).Set1Color
            TileToInsert.Set2Color = cTile(Captured_Index).Set2Color
            TileToInsert.Set3Color = cTile(Captured_Index).Set3Color
            TileToInsert.Set4Color = cTile(Captured_Index).Set4Color
            TileToInsert.Set1ACADColor = cTile(Captured_Index).Set1ACADColor
            TileToInsert.Set2ACADColor = cTile(Captured_Index).Set2ACADColor
            TileToInsert.Set3ACADColor = cTile(Captured_Index).Set3ACADColor
            TileToInsert.Set4ACADColor = cTile(Captured_Index).Set4ACADColor
            TileToInsert.Technology = cTile(Captured_Index).Technology
            '---------------------------------------------------------------------------------
            'Load "Special" information for each type of tile
            '---------------------------------------------------------------------------------
            TileToInsert.TileON_Counter = cTile(Captured_Index).TileON_Counter
            TileToInsert.TileON_Level = cTile(Captured_Index).TileON_Level
            TileToInsert.TileOptionDescriptions = cTile(Captured_Index).TileOptionDescriptions
            TileToInsert.TileOptions = cTile(Captured_Index).TileOptions
            '---------------------------------------------------------------------------------
            TileToInsert.GTable_Counter = cTile(Captured_Index).GTable_Counter
            TileToInsert.Complete = cTile(Captured_Index).Complete
            ' Snapping takes only the slot index and face, so all copied values, including height
            ' and level, are set before this call. The tile is made visible only after it has been
            ' snapped.
            SnapTileIntoPlace(intI, TheLocation) 'snaps tile into place
            '----------------------------------------------------------------
            TileToInsert.Visible = True
            ' This releases only the local reference; the tile stays in cTile(intI).
            TileToInsert = Nothing
        End If
    End Sub

#End Region

#Region "Menu"
    Private Sub mnuClose_Click(sender As System.Object, e As System.EventArgs) Handles mnuClose.Click
        ' BuiltPanel is cleared before the form closes.
        BuiltPanel = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Flips the TAG4 menu check, copies it into bool_TAG4, and saves it to the Tag4 setting at
    ''' once.
    ''' </summary>
    Private Sub mnuSIFTag4_Click(sender As System.Object, e As System.EventArgs) Handles mnuSIFTag4.Click
        mnuSIFTag4.Checked = Not (mnuSIFTag4.Checked)
        bool_TAG4 = mnuSIFTag4.Checked
        With My.Settings
            .Tag4 = bool_TAG4
            .Save()
        End With
    End Sub
    Private Sub mnuNew_Click(sender As System.Object, e As System.EventArgs) Handles mnuNew.Click
        Menu_Click("NEW")
    End Sub
    Private Sub mnuGraphic_Click(sender As System.Object, e As System.EventArgs) Handles mnuGraphic.Click
        Menu_Click("Graph")
    End Sub
    Private Sub mnuPN_Click(sender As System.Object, e As System.EventArgs) Handles mnuPN.Click
        Menu_Click("PN")
    End Sub
    ''' <summary>
    ''' Runs a menu command chosen by a string key. The keys are case-sensitive and must match the
    ''' literals below exactly; an unknown key does nothing.
    ''' </summary>
    Private Sub Menu_Click(ByVal mnuName As String)
        Select Case mnuName
            Case "Open"
                Dim fOpen As New OpenFileDialog
                With fOpen
                    .DefaultExt = "pty"
                    .Title = "Select ProjectPanel Save File To Open"
                    .FileName = ""
                    .Filter = "pty files (*.pty)|*.pty|All files (*.*)|*.*"
                    .InitialDirectory = mDeclare.strTheProjectPath
                    ' The chosen file is opened as a stream before Load_PTY is given the file
                    ' name, and that stream is closed after the load result has been handled.
                    If .ShowDialog() = DialogResult.OK Then
                        Dim fStream As Stream = .OpenFile()
                        If fStream IsNot Nothing Then
                            If Load_PTY(.FileName) = True Then
                                ' InStrRev is 1-based, so Position, used as a 0-based index,
                                ' points just past the last separator.
                                Dim Position As Integer = InStrRev(.FileName.Replace("/", "\"), "\") 'Find the last occurance of "\" (Mono gives "/")
                                If Position > 0 Then 'If "\" was found, parse the file name from the path
                                    mDeclare.strPanelTypeName = .FileName.ToCharArray(Position, .FileName.Length - Position - 4)
                                End If
                                PicturePanelType() 'Need to know which type of panel and tile colors to use
                            Else
                                ' When the load fails, the selected list index goes back to 0 and
                                ' the panel type name is not changed.
                                mDeclare.SelectedListIndex = 0
                            End If
                            fStream.Close()
                        End If
                    End If
                End With
            Case "PN"
                ' Each view toggle flips its flag first. The following routine then updates the
                ' controls and saves the setting from that flag.
                mDeclare.boolViewPartNumber = Not (mDeclare.boolViewPartNumber)
                ViewPN()
            Case "Graph"
                mDeclare.boolViewImgOnTile = Not (mDeclare.boolViewImgOnTile)
                ViewImg()
            Case "NEW"
                ClearFrame()
                SetPanelUp()
            Case "OnTop"
                boolAlwaysOnTop = Not (boolAlwaysOnTop)
                AllWaysOnTop()
            Case "StatusBar"
                boolViewStatusBar = Not (boolViewStatusBar)
                ViewStatusbar()
            Case "Help"
                ' Shows the splash screen with the bitmap from a new cPBHC and the version from
                ' mDeclare.galteVanVersion.
                Dim cartman As New cPBHC
                Dim ver As String = mDeclare.galteVanVersion
                cmm.ShowSplash(True, cartman.PanelBuilderBitmap, "Version: " & ver, "Mitavan, © 2025. All rights reserved.")
        End Select
    End Sub
    Private Sub mnuPath_Click(sender As System.Object, e As System.EventArgs) Handles mnuPath.Click
        cmm.ShowProjectPath(mDeclare.strTheProjectPath)
        ' TopMost is cleared without changing boolAlwaysOnTop, so the menu check, the toolbar
        ' button and the saved AlwaysOnTop setting keep their earlier state.
        Me.TopMost = False
    End Sub
    Private Sub mnuOnTop_Click(sender As System.Object, e As System.EventArgs) Handles mnuOnTop.Click
        Menu_Click("OnTop")
    End Sub
    Private Sub mnuAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuAbout.Click
        Menu_Click("Help")
    End Sub
    Private Sub mnuStatusbar_Click(sender As System.Object, e As System.EventArgs) Handles mnuStatusbar.Click
        Menu_Click("StatusBar")
    End Sub
    Private Sub mnuShowTip_Click(sender As System.Object, e As System.EventArgs) Handles mnuShowTip.Click
        boolViewTips = Not (boolViewTips)
        ShowTips()
    End Sub
    Private Sub mnuSIFTag5SideLevel_Click(sender As System.Object, e As System.EventArgs) Handles mnuSIFTag5SideLevel.Click
        sifOption_Color(False)
    End Sub
    ''' <summary>
    ''' Applies boolAlwaysOnTop to the form, to the toolbar button and menu checks, and to the pin
    ''' image, and saves the setting. The menu item reuses the button's image so both always show
    ''' the same state.
    ''' </summary>
    Private Sub AllWaysOnTop()
        Me.TopMost = boolAlwaysOnTop
        btOnTop.Checked = boolAlwaysOnTop
        mnuOnTop.Checked = boolAlwaysOnTop
        If boolAlwaysOnTop = True Then
            btOnTop.Image = My.Resources.Tacked
        Else
            btOnTop.Image = My.Resources.Tack
        End If
        mnuOnTop.Image = btOnTop.Image
        With My.Settings
            .AlwaysOnTop = boolAlwaysOnTop
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' Shows or hides the status bar and sets the form to one of two stored heights,
    ''' HeightNoStatusbar or HeightStatusbar. It then saves the choice.
    ''' </summary>
    Private Sub ViewStatusbar()
        mnuStatusbar.Checked = boolViewStatusBar
        btStatus.Checked = boolViewStatusBar
        StatusBar.Visible = boolViewStatusBar
        If boolViewStatusBar = False Then
            Me.Height = HeightNoStatusbar
        Else
            Me.Height = HeightStatusbar
        End If
        With My.Settings
            .ViewStatusBar = boolViewStatusBar
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' After saving the setting, it reassigns part numbers on all 20 tile slots and on panels 0 to
    ''' 3 so every tile and panel reflects the new view.
    ''' </summary>
    Private Sub ViewPN()
        btPN.Checked = boolViewPartNumber
        mnuPN.Checked = boolViewPartNumber
        With My.Settings
            .ViewPartNumber = boolViewPartNumber
            .Save()
        End With
        For I = 0 To 19
            AssignTilePartnumber(I)
        Next I
        For J = 0 To 3
            AssignPanelPartNumber(CInt(J))
        Next J
    End Sub
    ''' <summary>
    ''' After saving, it redraws the images on all tiles through AssignAllTileImage.
    ''' </summary>
    Private Sub ViewImg()
        btGraphic.Checked = boolViewImgOnTile
        mnuGraphic.Checked = boolViewImgOnTile
        With My.Settings
            .ViewImgOnTile = boolViewImgOnTile
            .Save()
        End With
        AssignAllTileImage()
    End Sub
    ''' <summary>
    ''' Switching ToolTip.Active turns every tooltip on the form on or off together. The choice is
    ''' also saved.
    ''' </summary>
    Private Sub ShowTips()
        mnuShowTip.Checked = boolViewTips
        btToolTip.Checked = boolViewTips
        ToolTip.Active = boolViewTips
        With My.Settings
            .ViewTips = boolViewTips
            .Save()
        End With
    End Sub
    ''' <summary>
    ''' The TAG5 Color and Side Level menu items act as a pair: one is checked and the other
    ''' cleared. The chosen mode is stored in bool_TAG5_IsColor and the Tag5IsColor setting.
    ''' </summary>
    Private Sub sifOption_Color(ByVal optionColor As Boolean) 'just a handy sub to set the mnuSIFTag5SIFColor
        bool_TAG5_IsColor = optionColor
        mnuSIFTag5Color.Checked = optionColor
        mnuSIFTag5SideLevel.Checked = Not (optionColor)
        With My.Settings
            .Tag5IsColor = optionColor
            .Save()
        End With
    End Sub
    Private Sub mnuSIFTag5Color_Click(sender As System.Object, e As System.EventArgs) Handles mnuSIFTag5Color.Click
        sifOption_Color(True)

    End Sub

#End Region

#Region "MouseClick"
    ''' <summary>
    ''' Removes the topmost stack-on by passing the current count on panel 0. The context-menu
    ''' version below does the same.
    ''' </summary>
    Private Sub mnuRemoveTop_Click(sender As System.Object, e As System.EventArgs) Handles mnuRemoveTop.Click
        StackOn_Remove(cPanel(0).StackOnCount)
    End Sub
    Private Sub mnuCRemoveTop_Click(sender As System.Object, e As System.EventArgs) Handles mnuCRemoveTop.Click
        StackOn_Remove(cPanel(0).StackOnCount)
    End Sub
    Private Sub mnuRemoveAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuRemoveAll.Click
        RemoveAllStackOns()
    End Sub
    Private Sub mnuCRemoveAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuCRemoveAll.Click
        RemoveAllStackOns()
    End Sub
    ''' <summary>
    ''' Clearing runs only when mTileInfo reports placed tiles, so an empty frame is left alone. The
    ''' context-menu version uses the same check.
    ''' </summary>
    Private Sub mnuClearAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuClearAll.Click
        If mTileInfo.CheckIfTilesPlaced() = True Then
            ClearAllTiles()
        End If
    End Sub
    Private Sub mnuCClearAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuCClearAll.Click
        If mTileInfo.CheckIfTilesPlaced() = True Then
            ClearAllTiles()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both the main and context Properties items. It acts on the panel last
    ''' entered by the mouse, as stored by the MouseMove handlers.
    ''' </summary>
    Private Sub mnuProperties_Click(sender As System.Object, e As System.EventArgs) Handles mnuProperties.Click, mnuCProperties.Click
        UpdateFrameProperty(selectedPanelIndex)
    End Sub
    Private Sub mnuDeleteTile_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteTile.Click
        ' Acts on the last tile the user worked with, not on the tile under the menu. A glass or
        ' open tile goes with its twin on the other face.
        Dim twin As Integer = TwinOf(mTileInfo.IntcurrentTile)
        If twin <> 100 Then mTileInfo.ClearTile(twin)
        mTileInfo.ClearTile(mTileInfo.IntcurrentTile)
    End Sub
    Private Sub mnuTileProperties_Click(sender As System.Object, e As System.EventArgs) Handles mnuTileProperties.Click
        ' Opens properties for the last tile worked with, taken from mTileInfo.IntcurrentTile.
        UpdatePadProperty(mTileInfo.IntcurrentTile)
    End Sub
    ''' <summary>
    ''' The main and context Match items both call MatchInside2Outside.
    ''' </summary>
    Private Sub mnuMatch_Click(sender As System.Object, e As System.EventArgs) Handles mnuMatch.Click
        MatchInside2Outside()
    End Sub

    Private Sub mnuCMatch_Click(sender As System.Object, e As System.EventArgs) Handles mnuCMatch.Click
        MatchInside2Outside()
    End Sub
#End Region
End Class
