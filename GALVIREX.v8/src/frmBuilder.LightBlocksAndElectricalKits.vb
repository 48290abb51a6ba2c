' Counts the light blocks and technology tiles that a layout needs, and writes electrical kit
' records to an output file that is already open. Share_Needed_LightBlock looks at the placed
' tiles in cTile. It either pairs inside and outside tiles on the same level or, when
' FindPreconfiguredTile reports true, checks fixed levels on one panel side. AdditionalLightBlock
' applies that count only to full or open panels. NeedVZAD_R tallies technology tiles into the
' shared VZAR total. Each kit routine writes one PN, MC, QT, T3, T5 record to file number 1, which
' the caller must open first.
Imports System.Drawing.Printing
Imports DragButtonLib.v8.PBDragButton
Imports GALVIREX.v8.mDeclare

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one less than the number of usable levels found, and never less than zero. A level
    ''' counts only when its tiles are placed and nothing is stacked on them (StackOnLevel &lt;= 0).
    ''' </summary>
    Private Function Share_Needed_LightBlock() As Short
        Dim i As Short
        Dim j As Short
        Dim iFound As Short = 0
        ' Holds up to four tile levels for the matched-wood branch. A slot left at -1 matches only
        ' a tile whose Level is -1.
        Dim iWood(3) As Short
        For j = 0 To 3
            iWood(j) = -1
        Next

        ' Runs before the loops, which read boolFoundInside, boolFoundOutside, intTileInside and
        ' intTileOutside.
        FindInsideOutsideTiles()

        If FindPreconfiguredTile() = False Then

            ' Tries each of the ten inside slots against the ten outside slots. Exit For leaves
            ' only the inner loop, so each inside slot adds at most one, for a total of at most
            ' ten.
            For i = 0 To 9
                For j = 0 To 9
                    If boolFoundInside(i) = True And boolFoundOutside(j) = True Then
                        If cTile(intTileInside(i)).Placed = True And cTile(intTileOutside(j)).Placed = True Then
                            If cTile(intTileInside(i)).Level = cTile(intTileOutside(j)).Level Then
                                If cTile(intTileInside(i)).StackOnLevel <= 0 And cTile(intTileOutside(j)).StackOnLevel <= 0 Then
                                    iFound += 1
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            Next i

        Else
            Dim piType As PanelLocations
            ' Only the first placed MatchedWoodSet among the 20 tiles sets the levels and the
            ' panel side; later ones are ignored. For example, TH_40 gives levels 2, 4 and 5 and
            ' leaves iWood(3) at -1.
            For i = 0 To 19
                If cTile(i).Placed Then
                    If cTile(i).Type = HCPAD.TileTypes.MatchedWoodSet Then
                        Select Case cTile(i).TileHeight
                            Case HCPAD.TileHeights.TH_24
                                iWood(0) = 2
                                iWood(1) = 3
                            Case HCPAD.TileHeights.TH_32
                                iWood(0) = 2
                                iWood(1) = 4
                            Case HCPAD.TileHeights.TH_40
                                iWood(0) = 2
                                iWood(1) = 4
                                iWood(2) = 5
                            Case HCPAD.TileHeights.TH_48
                                iWood(0) = 2
                                iWood(1) = 4
                                iWood(2) = 6
                            Case HCPAD.TileHeights.TH_56
                                iWood(0) = 2
                                iWood(1) = 4
                                iWood(2) = 6
                                iWood(3) = 7
                            Case HCPAD.TileHeights.TH_64
                                iWood(0) = 2
                                iWood(1) = 4
                                iWood(2) = 6
                                iWood(3) = 8

                        End Select
                        piType = cTile(i).PanelLocation
                        Exit For
                    End If
                End If
            Next

            ' Only that wood set's side is scanned. Each wood level adds one if any tile on that
            ' side sits at the level with nothing stacked on it. For example, TH_40 with free
            ' outside tiles at levels 2 and 4 but none at 5 gives iFound 2, so the function
            ' returns 1.
            If piType = PanelLocations.Outside Then
                'Check only the outside tiles
                For i = 0 To 3
                    For j = 0 To 9
                        If cTile(intTileOutside(j)).Placed Then
                            If cTile(intTileOutside(j)).Level = iWood(i) Then
                                If cTile(intTileOutside(j)).StackOnLevel <= 0 Then
                                    iFound += 1
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                Next i
            Else
                For i = 0 To 3
                    For j = 0 To 9
                        If cTile(intTileInside(j)).Placed Then
                            If cTile(intTileInside(j)).Level = iWood(i) Then
                                If cTile(intTileInside(j)).StackOnLevel <= 0 Then
                                    iFound += 1
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                Next i
            End If
        End If

        iFound -= 1 'Subtract 1 because we only need 1 more set of  blocks
        ' When nothing was found, iFound is -1 at this point, so the result is held at 0.
        If iFound >= 0 Then
            Return iFound
        Else
            Return 0
        End If

    End Function
    'V7.1. Updated the function. It doesn't need any parameters since
    'we are calling form code. This will fix all the call to this function
    Private Function AdditionalLightBlock() As Double

        ' Only the first panel's type decides. Any other type gives no additional light block.
        If cPanel(0).Type = cHCPanel.PanelTypes.PT_Full Or cPanel(0).Type = cHCPanel.PanelTypes.PT_Open Then

            Dim iAdd As Double = Share_Needed_LightBlock()
            If iAdd >= 0 Then
                Return iAdd
            Else
                Return 0.0
            End If
        Else
            Return 0.0
        End If

    End Function
    ''' <summary>
    ''' Scans all 20 tiles. Double technology tiles count 2 and left or right ones count 1, whatever
    ''' their finish. The same amount is added to the form-level VZAR, so calling the function twice
    ''' adds those tiles to VZAR twice.
    ''' </summary>
    Private Function NeedVZAD_R() As Integer
        Dim nFound As Integer = 0
        Dim i As Integer = 0
        ' Do...Loop Until tests after the body, so indexes 0 through 19 are all visited.
        Do
            With cTile(i)
                If .Placed Then
                    Select Case .Type
                        Case HCPAD.TileTypes.Technology_Wood_Dbl, HCPAD.TileTypes.Technology_Slat_Dbl, HCPAD.TileTypes.Technology_Laminate_Dbl
                            nFound += 2
                            VZAR += 2
                        Case HCPAD.TileTypes.Technology_Wood_L, HCPAD.TileTypes.Technology_Wood_R, HCPAD.TileTypes.Technology_Slat_L, HCPAD.TileTypes.Technology_Slat_R, _
                                HCPAD.TileTypes.Technology_Laminate_L, HCPAD.TileTypes.Technology_Laminate_R
                            nFound += 1
                            VZAR += 1
                        Case HCPAD.TileTypes.Technology_Fab_Dbl, HCPAD.TileTypes.Technology_FabGreen_Dbl
                            nFound += 2
                            VZAR += 2
                        Case HCPAD.TileTypes.Technology_Fab_L, HCPAD.TileTypes.Technology_Fab_R, HCPAD.TileTypes.Technology_FabGreen_L, HCPAD.TileTypes.Technology_FabGreen_R
                            nFound += 1
                            VZAR += 1
                    End Select
                End If
            End With
            i += 1
        Loop Until i > 19

        Return nFound

    End Function
    ''' <summary>
    ''' Places the width after "VZEP-00" in the part number, so width "36" and power "A" give
    ''' VZEP-0036-A. Qty is written as given and defaults to 1.
    ''' </summary>
    Private Sub NonBeltlineRetrofitKit(ByVal theWidth As String, ByVal theBeltlinePower As String, T3 As String, Optional Qty As String = "1")
        'No need we now have option to place power TILE so specification given T3 

        PrintLine(1, "PN=VZEP-00" & theWidth & "-" & theBeltlinePower)
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=" & Qty)
        PrintLine(1, "T3=" & T3)
        PrintLine(1, "T5=Non Beltline Retrofit Kit")
        ' Each record here ends with a second T3 line taken from the form-level strTag3, after the
        ' T3 value the caller passed in.
        PrintLine(1, "T3=" & strTag3)

    End Sub
    ''' <summary>
    ''' Writes a harness record with quantity fixed at 1. Only the beltline power changes the part
    ''' number.
    ''' </summary>
    Private Sub BelowWorksurfaceVerticalPowerHarness(ByVal theBeltlinePower As String, T3 As String)
        'Needed for loads of 68 watts or more

        PrintLine(1, "PN=VZEJ-0U00-" & theBeltlinePower)
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=1")
        PrintLine(1, "T3=" & T3)
        PrintLine(1, "T5=Below Worksurface Vertical  Power Harness")
        PrintLine(1, "T3=" & strTag3)

    End Sub
    ''' <summary>
    ''' Writes the standing-height harness record with quantity 1, using the 0S00 part number form.
    ''' </summary>
    Private Sub StandingHeightVerticalPowerHarness(ByVal theBeltlinePower As String, Tag3 As String)
        ' If bLoads>=68 And Standing ht. panel Then you need a vertical POWER KIT in standing panels

        PrintLine(1, "PN=VZEJ-0S00-" & theBeltlinePower)
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=1")
        PrintLine(1, "T3=" & Tag3)
        PrintLine(1, "T5=Standing Height Vertical Power Harness")
        PrintLine(1, "T3=" & strTag3)
    End Sub
    ''' <summary>
    ''' Writes the beltline harness record with quantity 1, using the 0B00 part number form.
    ''' </summary>
    Private Sub BeltlineVerticalPowerHarness(ByVal theBeltlinePower As String, tag3 As String)

        PrintLine(1, "PN=VZEJ-0B00-" & theBeltlinePower)
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=1")
        PrintLine(1, "T3=" & tag3)
        PrintLine(1, "T5=Beltline Vertical Power Harness")
        PrintLine(1, "T3=" & strTag3)

    End Sub
    ''' <summary>
    ''' Writes a connector record whose part number is built from theBeltlinePower, with quantity 1.
    ''' </summary>
    Private Sub PowerConnector(ByVal theBeltlinePower As String, tag3 As String, theWidth As String)

        '5042 kit needs a connector

        PrintLine(1, "PN=VZEJ-0038-" & theBeltlinePower)
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=1")
        PrintLine(1, "T3=" & tag3)
        PrintLine(1, "T5=Power Connector")
        PrintLine(1, "T3=" & strTag3)

    End Sub
    ''' <summary>
    ''' Places the width after "VZEK-42", so width "36" and power "A" give VZEK-4236-A.
    ''' </summary>
    Private Sub BeltlinePowerRetrofitKit(ByVal theWidth As String, ByVal theBeltlinePower As String, tag3 As String)
        PrintLine(1, "PN=VZEK-42" & theWidth & "-" & theBeltlinePower)
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=1")
        PrintLine(1, "T3=" & tag3)
        PrintLine(1, "T5=Beltline Power Retrofit Kit")
        PrintLine(1, "T3=" & strTag3)
    End Sub
    ''' <summary>
    ''' Writes a fixed part number VZEK-4200-C. Only the quantity and the tag change between calls.
    ''' </summary>
    Private Sub HardwirePowerKit(tag3 As String, Optional Qty As String = "1")

        PrintLine(1, "PN=VZEK-4200-C")
        PrintLine(1, "MC=HHN")
        PrintLine(1, "QT=" & Qty)
        PrintLine(1, "T3=" & tag3)
        PrintLine(1, "T5=Beltline Power Retrofit Kit")
        PrintLine(1, "T3=" & strTag3)
    End Sub

End Class
