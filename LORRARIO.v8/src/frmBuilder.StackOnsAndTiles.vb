Imports DragButtonLib.v8.PBDragButton

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Levels and stack-ons"
    ''' <summary>
    ''' Top of panel p in form coordinates, where the tiles (children of the form) sit.
    ''' </summary>
    Private Function PanelTopOnForm(ByVal p As Integer) As Integer
        Return panelTop + Outsidepanel(p).Top
    End Function

    ''' <summary>
    ''' Tile level n is panel n - 1: Tile_Level n holds that panel's top on the form, or 0 when the
    ''' panel is not shown, as CheckTileLevel expects.
    ''' </summary>
    Private Sub SetupLevel()
        Dim lv(6) As Integer
        For p As Integer = 0 To 6
            If cPanel(p) IsNot Nothing AndAlso cPanel(p).Visible AndAlso cPanel(p).pHeight <> cHWPanel.PanelHeights.PH_0 Then lv(p) = PanelTopOnForm(p)
        Next
        Tile_Level1 = lv(0) : Tile_Level2 = lv(1) : Tile_Level3 = lv(2) : Tile_Level4 = lv(3)
        Tile_Level5 = lv(4) : Tile_Level6 = lv(5) : Tile_Level7 = lv(6)
    End Sub

    ''' <summary>
    ''' Puts a stack-on on top of the stack. Kind is the Expl_Stackon index: 0, 1, 2 = 10", 16",
    ''' 24" (FTC) stack-on, 3, 4 = fabric, translucent topper, 5, 6 = inside, outside canopy.
    ''' </summary>
    Private Sub AddStackOn(ByVal kind As Integer, ByVal newPanel As Boolean)
        Dim n As Integer = cPanel(0).StackOnCount + 1
        If n > 7 Then Exit Sub
        With cPanel(n)
            Select Case kind
                Case 0, 1, 2
                    .Type = cHWPanel.PanelTypes.PT_StackOn
                    If kind = 0 Then .pHeight = cHWPanel.PanelHeights.PH_10 : bool10InchAdded = True
                    If kind = 1 Then .pHeight = cHWPanel.PanelHeights.PH_16 : bool16InchAdded = True
                    If kind = 2 Then .pHeight = cHWPanel.PanelHeights.PH_24 : boolFTCAdded = True
                Case 3, 4
                    .Type = cHWPanel.PanelTypes.PT_Topper
                    .Topper = If(kind = 3, cHWPanel.AttachTopperType.AT_Fabric, cHWPanel.AttachTopperType.AT_Translucent)
                    .pHeight = cHWPanel.PanelHeights.PH_16
                    boolTopperAdded = True
                Case Else
                    .Type = cHWPanel.PanelTypes.PT_Canopy
                    .CanopySide = If(kind = 5, cHWPanel.CanopyLocation.Inside, cHWPanel.CanopyLocation.Outside)
                    .pHeight = cHWPanel.PanelHeights.PH_16
                    boolCanopyAdded = True
            End Select
        End With
        lblStackOn_Indicator(kind).Text = mComm.ConvertStrToInt(lblStackOn_Indicator(kind).Text) + 1
        cPanel(0).StackOnCount = n
        cPanel(n).PartNumber = FindPartNumber_StackOn(n)
        lblNumberOfStack.Text = "(" & n & ")"
        IncompleteOptions(True, n)
        If newPanel Then typeChanged = True
        ' A new 24" stack-on asks for its FTC finish here (SelectFTC), so it comes last.
        SetPanelFrameHeights(n, cPanel(n).pHeight, newPanel)
    End Sub

    ''' <summary>
    ''' The Expl_Stackon index AddStackOn takes for the stack-on at level index i.
    ''' </summary>
    Private Function StackOnKind(ByVal i As Integer) As Integer
        With cPanel(i)
            Select Case .Type
                Case cHWPanel.PanelTypes.PT_Topper
                    Return If(.Topper = cHWPanel.AttachTopperType.AT_Fabric, 3, 4)
                Case cHWPanel.PanelTypes.PT_Canopy
                    Return If(.CanopySide = cHWPanel.CanopyLocation.Inside, 5, 6)
                Case Else
                    Return If(.pHeight = cHWPanel.PanelHeights.PH_10, 0, If(.pHeight = cHWPanel.PanelHeights.PH_16, 1, 2))
            End Select
        End With
    End Function

    ''' <summary>
    ''' The finish of a new 24" (FTC) stack-on. Cancel takes the stack-on off again; OK puts the
    ''' picked pair of 24" tiles on it, outside finish first.
    ''' </summary>
    Private Sub SelectFTC()
        Dim dlg As New frmFTCPick
        dlg.ShowDialog()
        Dim n As Integer = cPanel(0).StackOnCount
        If Cancel OrElse cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Canceled Then
            Cancel = False
            StackOn_Remove(n)
            Exit Sub
        End If
        Dim finish() As HWPAD.TileTypes = {HWPAD.TileTypes.Fabric, HWPAD.TileTypes.Wood, HWPAD.TileTypes.Open_PT}
        Dim pair() As String = cPanel(0).FTCType.ToString.Split("_"c)
        For s As Integer = 1 To 2
            Dim t As HWPAD.TileTypes = finish(Array.IndexOf({"Fbrc", "Wood", "Open"}, pair(s)))
            ' An open tile brings its own back tile, so the inside one is not added again.
            If s = 2 AndAlso t = HWPAD.TileTypes.Open_PT Then Exit For
            Dim i As Short = FindAvailableTileIndex()
            If i = 100 Then Exit For
            NewTile(i, t, HWPAD.TileHeights.height_24in)
            cTile(i).Top = PanelTopOnForm(n)
            SnapTileIntoPlace(i, If(s = 1, PanelLocations.Outside, PanelLocations.Inside))
        Next
    End Sub

    Private Sub ClearStructuralCrossBar()
        For i As Integer = 2 To 7
            StructuralCrossbar(i) = False
            SCrossBar(i).Visible = False
        Next
    End Sub
#End Region

#Region "Tiles"
    ''' <summary>
    ''' Palette Tag to tile height: 0 = 32", 1 = 24", 2 = 16", 3 = 10", 4 = 42", 5 = 48", 6 = 64",
    ''' 7 = 58", 8 = 74", 9 = 80".
    ''' </summary>
    Private ReadOnly PaletteHeights() As HWPAD.TileHeights = {HWPAD.TileHeights.height_32in, HWPAD.TileHeights.height_24in, HWPAD.TileHeights.Height_16in,
        HWPAD.TileHeights.Height_10in, HWPAD.TileHeights.height_42in, HWPAD.TileHeights.height_48in, HWPAD.TileHeights.height_64in,
        HWPAD.TileHeights.height_58in, HWPAD.TileHeights.height_74in, HWPAD.TileHeights.height_80in}

    ''' <summary>
    ''' Makes tile i a new, not yet placed tile. The height goes first because the caption follows
    ''' it; fabric tiles take the default colour of the status bar.
    ''' </summary>
    Private Sub NewTile(ByVal i As Short, ByVal TileType As HWPAD.TileTypes, ByVal height As HWPAD.TileHeights)
        With cTile(i)
            .Index = i
            .TileHeight = height
            .Type = TileType
            If CStr(.Tag) = "Fabric" Then
                .ButtonColor = picStatusBarColor.BackColor
                .ACADColor = cColor.FindACAD_Color(.ButtonColor)
            End If
            .Placed = False
            .Visible = True
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Starts dragging a new tile out of a palette box; the box keeps the mouse, so its MouseMove
    ''' and MouseUp carry the drag.
    ''' </summary>
    Private Sub newTile_MouseDown(ByVal tag As String, ByVal e As MouseEventArgs, ByVal TileType As HWPAD.TileTypes)
        Dim i As Short = FindAvailableTileIndex()
        If i = 100 Then
            MsgBox("Ran out of tiles to place", MsgBoxStyle.Critical, "  No More Tiles Available")
            Exit Sub
        End If
        IntcurrentTile = i
        NewTile(i, TileType, PaletteHeights(mComm.ConvertStrToInt(tag)))
        mouseX = e.X : mouseY = e.Y
        Dim p As Point = PointToClient(Cursor.Position)
        cTile(i).TileMove(p.X - mouseX, p.Y - mouseY)
        Dragging = True
    End Sub

    Private Sub TileMouseMove(ByVal idx As Integer)
        Dim p As Point = PointToClient(Cursor.Position)
        cTile(idx).TileMove(p.X - mouseX, p.Y - mouseY)
        If TileDropPanel(idx, Nothing) >= 0 Then
            cTile(idx).Placeable = PlacementConstants.Place_OK
        Else
            cTile(idx).Placeable = PlacementConstants.Place_NotOK
        End If
    End Sub

    ''' <summary>
    ''' Drops the dragged tile. Where it does not fit, a new tile is cleared and a placed one goes
    ''' back to where it was.
    ''' </summary>
    Private Sub TileMouseUp(ByVal idx As Integer, ByVal existing As Boolean)
        Dragging = False
        Dim side As PanelLocations
        Dim p As Integer = TileDropPanel(idx, side)
        If p < 0 Then
            With cTile(idx)
                If existing Then
                    .TileMove(.PlacedLeft, .PlacedTop)
                    .Placeable = PlacementConstants.Place_Default
                    AssignTileImage(idx)
                Else
                    ClearPad(idx)
                End If
            End With
            Status_Text_Icon("The tile does not fit there.", Nothing)
            Exit Sub
        End If
        cTile(idx).Top = PanelTopOnForm(p)
        SnapTileIntoPlace(idx, side)
        If existing Then CheckForStrays()
    End Sub

    ''' <summary>
    ''' The panel the tile fits on, or -1. Its centre picks the face; its top must lie on a panel
    ''' (up to TileDriftAllowance above it) that takes tiles, and the tile must fill that panel, or
    ''' it and the ones below, exactly. The place must be free, on both faces for an open or glazed
    ''' tile.
    ''' </summary>
    Private Function TileDropPanel(ByVal idx As Integer, ByRef side As PanelLocations) As Integer
        Dim t As HWPAD = cTile(idx)
        Dim cx As Integer = t.Left + t.Width \ 2
        If cx >= outsidepanelleft AndAlso cx < outsidepanelleft + Outsidepanel(0).Width Then
            side = PanelLocations.Outside
        ElseIf cx >= insidepanelleft AndAlso cx < insidepanelleft + Insidepanel(0).Width Then
            side = PanelLocations.Inside
        Else
            Return -1
        End If
        For p As Integer = cPanel(0).StackOnCount To 0 Step -1
            Dim top As Integer = PanelTopOnForm(p)
            If t.Top + TileDriftAllowance >= top AndAlso t.Top < top + Outsidepanel(p).Height Then
                Dim h As Integer = 0, q As Integer = p
                Do While q >= 0 AndAlso h < t.Height AndAlso TakesTiles(q)
                    h += Outsidepanel(q).Height
                    q -= 1
                Loop
                If h <> t.Height Then Return -1
                For j As Integer = 0 To 14
                    If j <> idx AndAlso cTile(j).Placed AndAlso (cTile(j).PanelLocation = side OrElse BackType(t.Type) <> HWPAD.TileTypes.None_PT) _
                        AndAlso cTile(j).Top < top + t.Height AndAlso cTile(j).Top + cTile(j).Height > top Then Return -1
                Next
                Return p
            End If
        Next
        Return -1
    End Function

    Private Function TakesTiles(ByVal p As Integer) As Boolean
        Select Case cPanel(p).Type
            Case cHWPanel.PanelTypes.PT_Super, cHWPanel.PanelTypes.PT_Monolithic, cHWPanel.PanelTypes.PT_StackOn
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The tile an open or glazed tile puts on the other face; None_PT for every other type.
    ''' </summary>
    Private Function BackType(ByVal t As HWPAD.TileTypes) As HWPAD.TileTypes
        Select Case t
            Case HWPAD.TileTypes.Open_PT : Return HWPAD.TileTypes.Open_PT_Back
            Case HWPAD.TileTypes.Glazed_DblClear : Return HWPAD.TileTypes.Glazed_Back_DblClr
            Case HWPAD.TileTypes.Glazed_SnglClear : Return HWPAD.TileTypes.Glazed_Back_SnglClr
        End Select
        Return HWPAD.TileTypes.None_PT
    End Function

    ''' <summary>
    ''' Places tile Index on a face at its Top (or, with ByLevel, at the top of its Level), works out
    ''' Level and StackOnLevel, and adds the back tile of an open or glazed one. Loading leaves the
    ''' options, part numbers and changed flag to the loader.
    ''' </summary>
    Private Sub SnapTileIntoPlace(ByVal Index As Integer, ByVal Location As PanelLocations, Optional ByVal ByLevel As Boolean = False, Optional ByVal Loading As Boolean = False)
        With cTile(Index)
            If ByLevel Then .Top = PanelTopOnForm(.Level - 1)
            .Left = If(Location = PanelLocations.Inside, insidepanelleft, outsidepanelleft)
            .Level = CheckTileLevel(.Top)
            .StackOnLevel = .Level - 1
            .PanelLocation = Location
            .PlacedLocation = Location
            .PlacedLeft = .Left
            .PlacedTop = .Top
            .PlacedLevel = .Level
            .Placed_Type = .Type
            .Placeable = PlacementConstants.Place_Default
            .Placed = True
            .Visible = True
            .BringToFront()
        End With
        Dim back As HWPAD.TileTypes = BackType(cTile(Index).Type)
        If back <> HWPAD.TileTypes.None_PT Then
            Dim b As Short = FindAvailableTileIndex()
            If b <> 100 Then
                NewTile(b, back, cTile(Index).TileHeight)
                cTile(b).Top = cTile(Index).Top
                SnapTileIntoPlace(b, If(Location = PanelLocations.Inside, PanelLocations.Outside, PanelLocations.Inside), False, True)
            End If
        End If
        AssignTileImage(Index)
        If Not Loading Then
            IncompleteOptions_tile(Index)
            AssignAllPartNumbers()
            typeChanged = True
        End If
    End Sub

    ''' <summary>
    ''' The placed tile on the other face at the same level, or 100 when there is none.
    ''' </summary>
    Private Function FindPad_OppositeSide_Idx(ByVal idx As Integer) As Integer
        For j As Integer = 0 To 14
            If j <> idx AndAlso cTile(j).Placed AndAlso cTile(j).Level = cTile(idx).Level AndAlso cTile(j).PanelLocation <> cTile(idx).PanelLocation Then Return j
        Next
        Return 100
    End Function

    Private Sub cTile_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        IntcurrentTile = CType(sender, HWPAD).Index
        If e.Button = MouseButtons.Left AndAlso Not mReadCatalog.RunCatalog Then
            mouseX = e.X : mouseY = e.Y
            Dragging = True
            cTile(IntcurrentTile).BringToFront()
        End If
    End Sub

    Private Sub cTile_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Dragging Then
            TileMouseMove(IntcurrentTile)
        Else
            Status_Text_Icon("Drag to move the tile, right click for options.", Nothing)
        End If
    End Sub

    Private Sub cTile_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Dragging Then TileMouseUp(IntcurrentTile, True)
    End Sub

    Private Sub cTile_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Status_Text_Icon("", Nothing)
    End Sub
#End Region

End Class
