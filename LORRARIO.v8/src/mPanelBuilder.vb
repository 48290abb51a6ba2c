' Panel-builder helpers that read the shared state in mDeclare. They check for off-modular pads,
' launch the print preview, build the fabric colour legend string, and provide small error, path
' and string utilities. ShowPrintPreview joins the per-panel labels into semicolon lists. It then
' passes those lists, with the shared bitmaps, legends and notes, to cPanelTypePreview.
Imports LORRARIO
Imports SelreBex.v8.cPanelBuilder

Module mPanelBuilder
    Public PanelOptionPreview() As PanelOptionPreviewType
    Public strVersion As String
    Public galteVanVersion As String

    ''' <summary>
    ''' The check runs only when panel 0 has top cap G or N. It scans tile slots 0 to 14, skips
    ''' unplaced tiles, and returns True at the first placed off-modular type; otherwise it returns
    ''' False.
    ''' </summary>
    Public Function DetectOffModalarPads() As Boolean
        Dim i As Integer
        Dim m_it As HWPAD.TileTypes

        If ((cPanel(0).TopCap = "G") Or (cPanel(0).TopCap = "N")) Then
            For i = 0 To 14
                If mDeclare.cTile(i).Placed Then
                    m_it = mDeclare.cTile(i).Type
                    Select Case m_it
                        Case HWPAD.TileTypes.Off_Mdl_Fabric, HWPAD.TileTypes.Off_Mdl_Acoustic, HWPAD.TileTypes.Off_Mdl_Painted, _
                                HWPAD.TileTypes.Off_Mdl_Wood, _
                                HWPAD.TileTypes.Off_Mdl_Translucent, HWPAD.TileTypes.Off_Mdl_Perforated
                            Return True
                    End Select
                End If
            Next
        End If

        Return False
    End Function

    Public Function AppPath() As String
        AppPath = AppDomain.CurrentDomain.BaseDirectory()
    End Function

    Public Function AppName() As String
        AppName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
    End Function

    Public Sub ShowPrintPreview(ByVal pnlIndex As Integer)
        Dim i As Integer
        Dim bmpBackGround As Bitmap = My.Resources.surface

        Try
            Dim Cc As String = ""
            Dim strTemp1 As String = ""
            ' With pnlIndex 3 and labels a, b, c this gives "a;b;c"; with pnlIndex 0 the loop does
            ' not run and both lists stay empty.
            For i = 1 To pnlIndex ' be careful here the tile bitmap x and y bitmaps are not always the same
                ' The test is on the loop position, so an empty label still keeps its place in
                ' the list and later positions stay aligned with their panels.
                If i = 1 Then
                    Cc = TileColorTextLabel(i)
                    strTemp1 = TileColorTextLabelTop(i)
                Else
                    Cc = Cc & ";" & TileColorTextLabel(i)
                    strTemp1 = strTemp1 & ";" & TileColorTextLabelTop(i)
                End If
            Next
            ' The lists are built even when running inside the project spec, but no preview is
            ' shown in that case.
            If runInsideProjectSpec Then Exit Sub
            Dim pp As New TorraZo.v8.cPanelTypePreview

            ' A False result only beeps. Exceptions from the label arrays or the preview are shown
            ' in a message box instead of being passed up.
            If Not pp.LoadPrintPreview(PanelTypeBitmap,
                                        strTemp1,
                                        Cc,
                                        PreviewPanelType,
                                        strFabricLegend,
                                        710,
                                        bmpBackGround,
                                        Text_Notes,
                                        9,
                                        pnlIndex,
                                        PreviewPanelTypeDescription,
                                        PanelOptionPreview,
                                        My.Resources.PBHW,
                                        strPathINI,
                                        runInsideProjectSpec,
                                        530,
                                        False) Then Beep()
            pp = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString, vbCritical, "Panel Builder - Error")
        End Try

    End Sub

    ''' <summary>
    ''' Entries 1 to 5 are separated by four spaces, entry 6 follows a comma, and 7 to 10 again use
    ''' four spaces: "A=Color1    B=Color2 ... E=Color5,F=Color6    G=Color7".
    ''' </summary>
    Public Function FabricColorLegend() As String
        Dim FabricLegend As String = ""
        Dim i As Integer
        For i = 1 To 10
            If FabricLegend = "" Then
                FabricLegend = ColorText(i) & "=Color" & CStr(i)
            Else
                If i <= 5 Then
                    FabricLegend = FabricLegend & "    " & ColorText(i) & "=Color" & CStr(i)
                Else
                    If i = 6 Then
                        FabricLegend = FabricLegend & "," & ColorText(i) & "=Color" & CStr(i)
                    Else
                        FabricLegend = FabricLegend & "    " & ColorText(i) & "=Color" & CStr(i)
                    End If
                End If
            End If
        Next i
        Return (FabricLegend)
    End Function

    ''' <summary>
    ''' Reads the Err object, so it must be called while Err still holds the error being reported;
    ''' it then clears Err.
    ''' </summary>
    Public Sub ErrMsg(ByVal Text As String)
        MsgBox("An Error Occured when  " & Text & Chr(13) & Chr(13) & _
                  "Error Description = " & Err.Description & Chr(13) & _
                  "Error Number = " & CStr(Err.Number), _
                  MsgBoxStyle.Exclamation, Err.Source & " - Error ")
        Err.Clear()
    End Sub

    Public Function LastChar(ByVal s As String) As String
        ' An empty string throws, because Substring gets a start index of -1.
        LastChar = s.Substring(s.Length - 1)
    End Function

End Module
