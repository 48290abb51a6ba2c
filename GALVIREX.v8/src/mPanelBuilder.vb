' Builds the panel print preview and small helpers on the shared state in mDeclare.
' ShowPrintPreview joins the label arrays into semicolon lists and passes them, with the bitmaps,
' legends and notes, to an external preview object. FabricColorLegend formats ColorText into one
' legend line. FindPartNumber_Full puts a width into a part-number pattern. TileToFloor and
' TileAtBottom scan the tile slots for a placed tile on a given side whose bottom reaches the
' outside panel's bottom edge.
Imports System.Reflection
Imports TorraZo.v8.cPanelTypePreview

Module mPanelBuilder
    Public PanelOptionPreview() As SelreBex.v8.cPanelBuilder.PanelOptionPreviewType
    Public Sub ShowPrintPreview(ByVal pnlIndex As Integer)
        Dim ctr As Integer
        Dim surface As Bitmap
        surface = My.Resources.Surface

        Try
            Dim TitleColorLabel As String = ""
            Dim TitleColorLabelTop As String = ""
            ' Reads indices 1 to pnlIndex and skips index 0. A pnlIndex of 0 leaves both strings
            ' empty. For example, labels "A", "B" and "C" with pnlIndex 3 give "A;B;C".
            For ctr = 1 To pnlIndex
                ' The separator is decided by whether this is the first entry, so no
                ' leading ";" is produced.
                If ctr = 1 Then
                    TitleColorLabel = TileColorTextLabel(ctr)
                    TitleColorLabelTop = TileColorTextLabelTop(ctr)
                Else : TitleColorLabel = TitleColorLabel & ";" & TileColorTextLabel(ctr)
                    TitleColorLabelTop = TitleColorLabelTop & ";" & TileColorTextLabelTop(ctr)
                End If
            Next

            Dim P As New TorraZo.v8.cPanelTypePreview

            ' A False result only beeps. Any exception is shown in full in a message box instead.
            If P.LoadPrintPreview(PanelTypeBitmap, TitleColorLabelTop, TitleColorLabel, _
                                    PreviewPanelType, strFabricLegend, 760, surface, Text_Notes, 9, pnlIndex, _
                                    PreviewPanelTypeDescription, PanelOptionPreview, My.Resources.GALVIREX, _
                                     strPathINI, runInsideProjectSpec, 530, False) = False Then
                Beep()
            End If
            P = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Print Preview - Error")
        End Try
    End Sub

    Public Function FabricColorLegend() As String

        Dim sSpaces As String = ""
        ' Entry 6 is preceded by a comma and the other entries by four spaces, which splits the
        ' line into two groups. For example, entries 5 and 6 give "…=Color5,Grey=Color6".
        For Legend = 1 To 10
            If sSpaces = "" Then
                sSpaces = ColorText(Legend) & "=Color" & Legend
            Else
                If Legend <= 5 Then
                    sSpaces = sSpaces & "    " & ColorText(Legend) & "=" & "Color" & Legend
                ElseIf Legend = 6 Then

                    sSpaces = sSpaces & "," & ColorText(Legend) & "=" & "Color" & Legend

                Else
                    sSpaces = sSpaces & "    " & ColorText(Legend) & "=" & "Color" & Legend
                End If
            End If
        Next
        Return sSpaces
    End Function

    Public Sub Status_Text_Icon(ByVal StatBar As StatusStrip, ByVal txt As String, Optional ByVal imgName As Image = Nothing)
        ' Item 0 must exist. The default icon is used when no image is passed.
        With StatBar.Items(0)
            .Text = txt
            If imgName Is Nothing Then
                .Image = My.Resources.Button_Default
            Else
                .Image = imgName

            End If
        End With
    End Sub

    Public Function FindPartNumber_Full(ByVal PartNumberToChange As String, ByVal TheWidth As String) As String
        'When converting 58W to Width XX(12),XX(18),XX(24)
        Dim Pos1 As Integer = InStr(UCase(PartNumberToChange), "XX")
        If Pos1 > 0 Then
            Dim p As String = PartNumberToChange
            'Replace W-'XX' --> 'W-'18'
            Mid(p, Pos1, 2) = TheWidth
            FindPartNumber_Full = p
        Else
            Return PartNumberToChange
        End If
    End Function

    Public Function TileToFloor(ByVal PlacedPanelLocation As DragButtonLib.v8.PBDragButton.PanelLocations) As Int16
        TileToFloor = -1
        For i As Int16 = 0 To 19
            If cTile(i).Placed = True And cTile(i).PanelLocation = PlacedPanelLocation Then
                ' The tile is picked only if its bottom passes the threshold. For example, a panel
                ' Top of 10, Height of 200 and panelTop of 5 give 216, so a tile ending at 220
                ' qualifies. The result is -1 if no tile qualifies.
                If cTile(i).TileHeight + cTile(i).Top > Outsidepanel(0).Height + Outsidepanel(0).Top + (panelTop) + 1 Then
                    TileToFloor = i
                    Exit For
                End If
            End If
        Next
    End Function
    Public Function TileAtBottom(ByVal PlacedSide As DragButtonLib.v8.PBDragButton.PanelLocations) As Int16
        Dim i As Int16
        TileAtBottom = -1
        For i = 0 To 19
            If cTile(i).Placed And cTile(i).PanelLocation = PlacedSide And cTile(i).Height > 24 Then
                ' Unlike TileToFloor, this uses Height, skips tiles of height 24 or less, and
                ' needs exact equality. In the same example only a bottom of 216 matches.
                If cTile(i).Height + cTile(i).Top = Outsidepanel(0).Height + Outsidepanel(0).Top + panelTop + 1 Then ' 1 To handle rounding errors
                    TileAtBottom = i
                    Exit For
                End If
            End If
        Next
    End Function
End Module
