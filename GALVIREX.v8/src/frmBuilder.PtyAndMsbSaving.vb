Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Save files"
    ''' <summary>
    ''' Writes the type as an INI text with every key Load_PTY reads. An existing file is replaced
    ''' only after the user agrees, unless oldFile says an old-format file is being converted.
    ''' </summary>
    Private Function Save_PTY(ByVal SavePath As String, ByVal oldFile As Boolean) As Boolean
        Dim x, i As Integer
        Try
            ' An empty path is refused with a message before anything on disk is touched, and
            ' False tells the caller nothing was saved.
            If SavePath = "" Then
                MsgBox("No file path specified to save to.", MsgBoxStyle.Exclamation, "  No Save Path Specified")
                Return False
            End If
            ' Load_PTY passes True when it writes a converted old-format file back over the path
            ' it just read, so the overwrite checks are skipped in that case.
            If Not oldFile Then
                ' When cmm.ReplaceExistingFile is already set, cmm.DeleteFiles runs for this type
                ' name and its three folders without asking first.
                If cmm.ReplaceExistingFile Then
                    cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
                ElseIf Dir(SavePath) <> "" Then
                    ' If the user declines, typeChanged is cleared and False is returned without
                    ' writing anything.
                    If Not cmm.ConfirmFileOverwrite(strPanelTypeName, STITLE) Then
                        typeChanged = False
                        Return False
                    End If
                    ' The flag is tested again after the prompt. If it is still not set, the save
                    ' is passed to SaveAs and its result is returned instead.
                    If Not cmm.ReplaceExistingFile Then Return SaveAs()
                    cmm.DeleteFiles(strPanelTypeName, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir)
                End If
            End If
            Status_Text_Icon("Saving PTY File...", Nothing)
            ' File number 1 is also used by Save_MSB, so any handle left open on it is closed
            ' before the file is reopened for output.
            FileClose(1)
            FileOpen(1, SavePath, OpenMode.Output)
            PrintLine(1, "[PanelBuilder Info]")
            ' Load_PTY accepts only files named pName.
            PrintLine(1, "Name=" & pName)
            ' Load_PTY keeps only the first character of Version and treats values below 3 as old
            ' format. strVersion must therefore start with a digit of 3 or more for the file to
            ' reload directly.
            PrintLine(1, "Version=" & strVersion)
            PrintLine(1, "Panel Type=" & strPanelTypeName)
            PrintLine(1, "Panel Type Description=" & cPanel(0).TypeDescription)
            PrintLine(1, "")
            PrintLine(1, "[SIF Tag 3]")
            PrintLine(1, "Tag 3=" & strTag3)
            PrintLine(1, "")
            PrintLine(1, "[Panels]")
            ' The heights are written from the label text. Load_PTY puts them back into the labels
            ' and parses Total Height again into pHeightTotal.
            PrintLine(1, "Base Height=" & lblBaseHeight.Text)
            PrintLine(1, "Total Height=" & lblTotalHeight.Text)
            PrintLine(1, "Total Stack Height=" & lblStackHeight.Text)
            With cPanel(0)
                PrintLine(1, "pTopTrim=" & .TopCap)
                PrintLine(1, "0_trON_Complete=" & .TopTrimOptionComplete)
                PrintLine(1, "0_trON_Counter=" & .TopTrimON_Counter)
                PrintLine(1, "0_trGtable_Counter=" & .TopTrim_Gtable_Counter)
                ' Levels are written from 1 to the counter, which matches the 1-based array
                ' Load_PTY rebuilds. A counter of 0 writes no level lines.
                For i = 1 To .TopTrim_Gtable_Counter
                    PrintLine(1, "0_" & i & "_trON_G_Counter=" & .TopTrimON_Level(i))
                Next
                PrintLine(1, "pRacewayPower=" & .pRacewayPower)
                ' Enum settings are stored as integers. Load_PTY reads them back with CInt and
                ' treats a blank value as none.
                PrintLine(1, "pRacewayPowerType=" & CInt(.pRacewayPowerType))
                PrintLine(1, "pBeltlinePower=" & .pBeltlinePower)
                PrintLine(1, "pBeltlinePowerType=" & CInt(.pBeltlinePowerType))
                PrintLine(1, "pBeltlineHeight=" & .pBeltlineHeight)
                PrintLine(1, "pStandingHeight=" & .pStandingHeight)
                PrintLine(1, "pBelowWorksurface=" & .pBelowWorksurface)
                PrintLine(1, "pRacewayCover_Inside=" & .pRacewayCover_Inside)
                PrintLine(1, "pRacewayCover_Outside=" & .pRacewayCover_Outside)
                PrintLine(1, "pAcousticalLevel=" & .pAcousticalLevel)
                ' The sliding-door keys are written for every panel type. Load_PTY reads them only
                ' for a sliding-door panel, and it uses CInt there, so those keys must be present.
                PrintLine(1, "pSlidingDoorHandRight=" & .pSlidingDoorHandRight)
                PrintLine(1, "pSlidingDoorLocking=" & CInt(.pSlidingDoorLocking))
                PrintLine(1, "pSlidingDoorInsert=" & CInt(.pSlidingDoorInsert))
            End With
            For x = 0 To 3
                With cPanel(x)
                    ' A Boolean joined to a string gives "True" or "False", and Load_PTY loads a
                    ' frame only when this value is exactly "True".
                    PrintLine(1, x & "_Visible=" & .Visible)
                    If .Visible Then
                        PrintLine(1, x & "_pType=" & CInt(.Type))
                        PrintLine(1, x & "_pHeightSTR=" & .pHeightSTR)
                        ' The glass mounting option is written for frame 0 as well, but Load_PTY
                        ' reads it only for frames 1 to 3.
                        PrintLine(1, x & "_pGlassMountingOption=" & CInt(.pGlassMountingOption))
                        PrintLine(1, x & "_pPanelTrim=" & .PanelTrim)
                        PrintLine(1, x & "_pInsertThickness=" & .InsertThickness)
                        PrintLine(1, x & "_pONCounter=" & .FrameON_Counter)
                        PrintLine(1, x & "_pGtableCounter=" & .GTable_Counter)
                        For i = 1 To .GTable_Counter
                            PrintLine(1, x & "_" & i & "_pONGtableCounter=" & .FrameON_Level(i))
                        Next
                        PrintLine(1, x & "_pComplete=" & .Complete)
                    End If
                End With
            Next
            PrintLine(1, "")
            PrintLine(1, "[Tiles]")
            ' Each tile keeps its slot number x, so the saved numbering can have gaps. Load_PTY
            ' gives each placed tile the next free control index.
            For x = 0 To 19
                With cTile(x)
                    If .Placed Then
                        PrintLine(1, "Tile_" & x & "_tPlaced=True")
                        PrintLine(1, "Tile_" & x & "_tType=" & CInt(.Type))
                        PrintLine(1, "Tile_" & x & "_tHeightSTR=" & .HeightSTR)
                        PrintLine(1, "Tile_" & x & "_tLocationSTR=" & CInt(.PanelLocation))
                        PrintLine(1, "Tile_" & x & "_tLevel=" & .Level)
                        PrintLine(1, "Tile_" & x & "_tStackOnLevel=" & .StackOnLevel)
                        ' ToOle stores the colour as an integer in BGR order, and Load_PTY
                        ' reverses it with FromOle.
                        PrintLine(1, "Tile_" & x & "_tColor=" & ColorTranslator.ToOle(.ButtonColor))
                        PrintLine(1, "Tile_" & x & "_tColor_ACAD=" & .ACADColor)
                        PrintLine(1, "Tile_" & x & "_tPartNumber=" & .PartNumber)
                        ' Load_PTY parses these positions with CShort, so values outside the Short
                        ' range make that load fail.
                        PrintLine(1, "Tile_" & x & "_tPlace_Left=" & .PlacedLeft)
                        PrintLine(1, "Tile_" & x & "_tPlace_Top=" & .PlacedTop)
                        PrintLine(1, "Tile_" & x & "_tPlace_Level=" & .PlacedLevel)
                        PrintLine(1, "Tile_" & x & "_tPlace_LocationSTR=" & CInt(.PlacedLocation))
                        PrintLine(1, "Tile_" & x & "_tPlace_Type=" & CInt(.Place_Type))
                        PrintLine(1, "Tile_" & x & "_tTechnology=" & .Technology)
                        PrintLine(1, "Tile_" & x & "_tPreconfigured=" & .Preconfigured)
                        PrintLine(1, "Tile_" & x & "_tComplete=" & .Complete)
                    End If
                End With
            Next
            PrintLine(1, "")
            PrintLine(1, "[Color]")
            ' Palette entries 1 to 10 are written, and slot 0 is not saved.
            For x = 1 To 10
                PrintLine(1, "Color_" & x & "_Color=" & ColorTranslator.ToOle(ColorColor(x)))
                PrintLine(1, "Color_" & x & "_Text=" & ColorText(x))
            Next
            PrintLine(1, "")
            PrintLine(1, "[Notes]")
            For x = 0 To 2
                PrintLine(1, "Notes_" & x & "=" & Text_Note(x))
            Next
            FileClose(1)
            Status_Text_Icon("PTY File Saved.", Nothing)
            Return True
        Catch ex As Exception
            ' The handle is closed so a failed save does not leave file 1 open. Lines written
            ' before the error stay in the file, and False is returned.
            FileClose(1)
            MsgBox(ex.Message, MsgBoxStyle.Information, "Saving pty File - Error")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the symbol file: the type name, then for every allowed width a PW= line and the 2D
    ''' plan symbol and 3D components (frames, top trim, tiles) in [Comp_width_n] sections.
    ''' </summary>
    Private Sub Save_MSB(ByVal FilePath As String)
        Dim w, n As Integer
        ' Any panel type not listed below keeps the Full and FullBase names.
        Dim base As String = "Full", base3D As String = "FullBase"
        Select Case cPanel(0).Type
            Case cHCPanel.PanelTypes.PT_Open
                base = "Open" : base3D = "OpenBase"
            Case cHCPanel.PanelTypes.PT_Glass, cHCPanel.PanelTypes.PT_Glass_NoRaceway
                base = "Glass" : base3D = "GlassBase"
            Case cHCPanel.PanelTypes.PT_SlidingDoor
                base = "Sliding" : base3D = "Sliding"
        End Select
        Try
            ' This uses the same file number 1 as Save_PTY, so any handle still open on it is
            ' closed first.
            FileClose(1)
            FileOpen(1, FilePath, OpenMode.Output)
            PrintLine(1, "PN=" & strPanelTypeName)
            ' The loop covers the widths 18, 24 and so on up to 72, which is ten candidates.
            ' WidthOK decides which of them get a PW= section.
            For w = 18 To 72 Step 6
                If WidthOK(w) Then
                    PrintLine(1, "PW=" & w)
                    ' n numbers the components and restarts at 1 for each width. The 2D symbol is
                    ' 1 and the base is 2, followed by stackers, trim and tiles. For example, two
                    ' stackers, a top trim and three tiles bring n to 8.
                    n = 1
                    WriteSymbol_2D(n, w, w, base, Symbol2DName(w, base), "HC1" & base)
                    n += 1
                    WriteSymbol_3D(n, w, w, base3D, 0, "0,0,0", Symbol3DName(w, base3D), cPanel(0).pHeightSTR)
                    ' Stack frames are cPanel(1) up to StackOnCount. StackOnIPZ is told which of
                    ' the first three stackers is being placed, which sets its height.
                    For s As Integer = 1 To cPanel(0).StackOnCount
                        Dim kind As String = "Stacker"
                        Select Case cPanel(s).Type
                            Case cHCPanel.PanelTypes.PT_GlassStack : kind = "GlassStacker"
                            Case cHCPanel.PanelTypes.PT_GlassTopper : kind = "GlassTopper"
                            Case cHCPanel.PanelTypes.PT_FramelessGlass : kind = "FramelessGlass"
                        End Select
                        n += 1
                        WriteSymbol_3D(n, w, w, kind, 0, "0,0," & StackOnIPZ(s = 1, s = 2, s = 3), Symbol3DName(w, kind, CShort(s)), cPanel(s).pHeightSTR)
                    Next
                    ' "N" means no top trim, as in Load_PTY. The trim is placed at the panel's
                    ' total height.
                    If cPanel(0).TopCap <> "N" Then
                        n += 1
                        WriteSymbol_3D(n, w, w, "TopTrim", 0, "0,0," & cPanel(0).pHeightTotal, Symbol3DName(w, "TopTrim"), cPanel(0).TopCap)
                    End If
                    For t As Integer = 0 To 19
                        If cTile(t).Placed Then
                            ' The tile's height uses integer division. For example, a Level of 4
                            ' and a TileHeight value of 48 give 48\24=2, then (4-2)*8=16, which is
                            ' passed as a string.
                            n += 1
                            ' Inside tiles face the other way.
                            WriteSymbol_3D(n, w, w, "Pad", If(cTile(t).PanelLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Inside, 180, 0), TileInsertionPoint_3D(w, 3, CStr((cTile(t).Level - cTile(t).TileHeight \ 24) * 8)), Symbol3DName(w, "Pad", 0, cTile(t).Type, cTile(t).HeightSTR), cTile(t).ACADColor)
                        End If
                    Next
                End If
            Next
            FileClose(1)
        Catch ex As Exception
            ' A failure is shown only in the message box. The Sub returns nothing, so callers
            ' cannot tell that the save failed.
            FileClose(1)
            MsgBox(ex.Message, MsgBoxStyle.Information, "Saving msb File - Error")
        End Try
    End Sub
#End Region

End Class
