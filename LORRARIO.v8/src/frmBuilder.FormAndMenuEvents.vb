' Handles the builder form's toolbar, menu, panel-type list and tab-button events, and runs the
' form's load and close sequence. Toolbar clicks are routed by each item's Tag string to shared
' routines such as Menu_Click and SaveFiles, or to the list handlers. At load the panel-type list
' is filled with the project folder's .pty files; a type is opened through Load_PTY and deleted
' through cmm, and the design frame is cleared when the loaded type is deleted. Closing first runs
' PromptForSaving, which can cancel the close; CloseBuilder then writes the current type name to
' the INI file, and the next load reads it back to reopen that type. Color edits pass the shared
' ten-entry palette to cColor as space-separated strings and copy the edited palette back
' afterwards.
#Region "Imports"

Imports System.Runtime.InteropServices

Imports System.Windows.Forms
Imports C1.Framework
Imports C1.Win.Command


#End Region

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Frame Menu Events"

    ''' <summary>
    ''' Routes by the clicked item's Tag, not its text, so an item whose Tag matches no case does
    ''' nothing. On Error Resume Next makes errors raised in any branch be ignored.
    ''' </summary>
    Private Sub MnuToolBar_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MnuToolBar.ItemClicked
        On Error Resume Next

        Select Case e.ClickedItem.Tag.ToString()

            Case "New"
                Menu_Click("NEW")
            Case "Open"
                Menu_Click("Open")
            Case "Save"
                SaveFiles()
            Case "Print"
                DoPrint()
            Case "Preview"
                DoPrintPreview()
            Case "PN"
                Menu_Click("PN")
            Case "Graph"
                Menu_Click("Graph")
            Case "Kit"
                ' The flag is flipped before ViewKit so the view redraws in the new state.
                bool_ShowKitPartNumbers = Not bool_ShowKitPartNumbers
                ViewKit()
            Case "OnTop"
                Menu_Click("OnTop")
            Case "Status"
                Menu_Click("StatusBar")
            Case "Help"
                Menu_Click("Help")
            Case "Exit"
                Me.Close()
            Case "Catalog"
                ' The Catalog button's check state is flipped here by hand, copied into
                ' boolCatalogView and saved in My.Settings, so the choice is kept for the next
                ' run.
                btCatalogView.Checked = Not btCatalogView.Checked
                boolCatalogView = btCatalogView.Checked
                My.Settings.CatalogView = boolCatalogView
                My.Settings.Save()
        End Select
    End Sub

    ''' <summary>
    ''' Reuses the context-menu handlers, passing this toolbar's sender and arguments, which those
    ''' handlers do not read. This handler has no error trap, unlike MnuToolBar_ItemClicked.
    ''' </summary>
    Private Sub PanelTypeTooBar_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles PanelTypeTooBar.ItemClicked
        Select Case e.ClickedItem.Tag.ToString()
            Case "Open"
                mnuCOpen_Click(sender, e)
            Case "Save"
                mnuSave_Click(sender, e)
            Case "Preview"
                mnuCPreview_Click(sender, e)
            Case "Select"
                mnuSelectAll_Click(sender, e)
            Case "Delete"
                mnuDelete_Click(sender, e)
            Case "Refresh"
                mnuRefresh_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Edits the existing panel (NewPanel False). Cancel is the shared flag that ShowPanelOptions
    ''' reads after its dialog closes; it is reset here so a cancelled dialog does not affect later
    ''' checks.
    ''' </summary>
    Private Sub mnuPanelOptions_Click(sender As Object, e As EventArgs) Handles mnuPanelOptions.Click
        ShowPanelOptions(False)
        If Cancel Then Cancel = False
    End Sub

    ''' <summary>
    ''' Same steps as mnuPanelOptions_Click.
    ''' </summary>
    Private Sub mnuCPanel_Click(sender As Object, e As EventArgs) Handles mnuCPanel.Click
        ShowPanelOptions(False)
        If Cancel Then Cancel = False
    End Sub

    ''' <summary>
    ''' Seeds the color picker with LoadColor and the palette in slots 1 to 10, then applies the
    ''' chosen color. EditTile takes priority over EditFrame, and when both are False only the
    ''' status-bar swatch changes.
    ''' </summary>
    Private Sub EditTileColor(ByVal LoadColor As Color, ByVal EditTile As Boolean, ByVal EditFrame As Boolean)
        Dim i As Short
        Dim C As String = ""
        Dim l As String = ""

        ' TopMost is cleared so the picker can show above this form; the last line restores it
        ' from boolAlwaysOnTop.
        Me.TopMost = False

        ' Builds a space-separated string of OLE color integers, for example "a b c" for three
        ' colors. An empty C marks the first entry.
        For i = 1 To 10
            If C = "" Then
                C = ColorTranslator.ToOle(ColorColor(i))
            Else
                C = C & " " & ColorTranslator.ToOle(ColorColor(i))
            End If
        Next

        ' Labels are joined the same way and upper-cased, in the same order as the colors, so
        ' position n in both strings describes the same slot.
        For i = 1 To 10
            If i = 1 Then
                l = UCase(ColorText(i))
            Else
                l = l & " " & UCase(ColorText(i))
            End If
        Next

        cColor.LoadColorPicker(LoadColor, C, l)

        ' Nothing is changed, not even the palette, unless the picker reports OK.
        If cColor.OkToChangeColor Then
            If EditTile Then
                ' Every placed tile in 0 to 14 whose color equals the replaced color is recolored,
                ' and ACADColor is kept in step through FindACAD_Color. The current tile is then
                ' set whether or not it matched.
                For i = 0 To 14
                    If cTile(i).Placed Then
                        If cTile(i).ButtonColor = cColor.PreviouseColor Then
                            cTile(i).ButtonColor = cColor.ColorToChangeTo
                            cTile(i).ACADColor = cColor.FindACAD_Color(cColor.ColorToChangeTo)
                        End If
                    End If
                Next
                cTile(IntcurrentTile).ButtonColor = cColor.ColorToChangeTo
                cTile(IntcurrentTile).ACADColor = cColor.FindACAD_Color(cColor.ColorToChangeTo)
            Else
                If EditFrame Then
                    ' Only the side of selectedPanelIndex that matches PopUpLocation changes.
                    ' PanelColor is overwritten for either side.
                    If PopUpLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Outside Then 'Side-1
                        cPanel(selectedPanelIndex).PanelColor = cColor.ColorToChangeTo
                        cPanel(selectedPanelIndex).OutsidePanel_Color = cColor.ColorToChangeTo
                        Outsidepanel(selectedPanelIndex).BackColor = cColor.ColorToChangeTo
                    ElseIf PopUpLocation = DragButtonLib.v8.PBDragButton.PanelLocations.Inside Then 'Side-2
                        cPanel(selectedPanelIndex).PanelColor = cColor.ColorToChangeTo
                        cPanel(selectedPanelIndex).InsidePanel_Color = cColor.ColorToChangeTo
                        Insidepanel(selectedPanelIndex).BackColor = cColor.ColorToChangeTo
                    End If

                Else
                    picStatusBarColor.BackColor = cColor.ColorToChangeTo
                End If
            End If

            ' Copies the picker's palette back, so palette edits made in the dialog carry into the
            ' next call.
            For i = 1 To 10
                ColorColor(i) = cColor.ColorPal_Color(i)
                ColorText(i) = cColor.ColorPal_Label(i)
            Next
        End If

        If boolAlwaysOnTop Then Me.TopMost = True Else Me.TopMost = False
    End Sub

    ''' <summary>
    ''' Sets the flag first, then starts from the current tile's color and edits tiles.
    ''' </summary>
    Private Sub mnuEditColor_Click(sender As Object, e As EventArgs) Handles mnuEditColor.Click
        boolEditingTileColor = True
        EditTileColor(cTile(IntcurrentTile).ButtonColor, True, False)
    End Sub

    ''' <summary>
    ''' Both flags False means only the status-bar swatch is edited. The swatch color is saved as
    ''' FabricColor even when the picker was cancelled, in which case the unchanged color is stored.
    ''' </summary>
    Private Sub picStatusBarColor_Click(sender As Object, e As EventArgs) Handles picStatusBarColor.Click
        boolEditingTileColor = False
        EditTileColor(picStatusBarColor.BackColor, False, False)
        My.Settings.FabricColor = picStatusBarColor.BackColor
        My.Settings.Save()
    End Sub
    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        SaveFiles()
    End Sub

    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click
        Menu_Click("Open")
    End Sub

    ''' <summary>
    ''' Delete passes the list, the project, symbol and SIF folders and the .pty extension to cmm.
    ''' Enter opens a type only when SelectedListIndex is not negative.
    ''' </summary>
    Private Sub lstTypesList_KeyDown(sender As Object, e As KeyEventArgs) Handles lstTypesList.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                cmm.DeletPanelTypeSelected(lstTypesList, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir, ".pty")
            Case Keys.Enter
                If SelectedListIndex >= 0 Then OpenPanelTypeSelected()
        End Select
    End Sub

    Private Sub lstTypesList_DoubleClick(sender As Object, e As EventArgs) Handles lstTypesList.DoubleClick
        OpenPanelTypeSelected()
    End Sub
    ''' <summary>
    ''' Loads the list's selected .pty file into the designer. Choosing the type that is already
    ''' loaded does nothing.
    ''' </summary>
    Private Sub OpenPanelTypeSelected()

        Dim P As Integer = lstTypesList.SelectedIndex

        If P >= 0 Then
            Dim Ty As String = lstTypesList.Items.Item(P)
            Dim FullTypeName As String = strTheProjectPath & "\" & Ty

            If Ty = strPanelTypeName & ".pty" Then
                Exit Sub
            End If

            ' After a successful load, switching to SelectionMode.One makes setting SelectedIndex
            ' drop any other selections; MultiExtended is then restored. DoEvents lets the list
            ' repaint before PicturePanelType draws.
            If Load_PTY(FullTypeName) Then
                lstTypesList.SelectionMode = SelectionMode.One
                lstTypesList.SelectedIndex = P
                lstTypesList.SelectionMode = SelectionMode.MultiExtended
                Application.DoEvents()
                PicturePanelType()
                ' Removes the last four characters, so "Desk.pty" shows as "Desk". A failed load
                ' clears the combo instead.
                cboTypes.Text = Ty.Substring(0, (Ty.Length - 4))

            Else
                cboTypes.Text = ""
            End If

        Else
            MsgBox("Please select a panel type to open.", vbApplicationModal)
        End If
    End Sub
    ''' <summary>
    ''' Returns how many items are selected, not an index. It also resizes SelectedTypes to the item
    ''' count and stores each selected name at its own position, leaving other slots Nothing.
    ''' Example: items A, B, C with B and C selected returns 2 and gives {Nothing, "B", "C"}. An
    ''' empty list gives Cnt = -1, an empty array and 0.
    ''' </summary>
    Private Function MultiselectedIndex() As Integer
        Dim j, Cnt As Integer
        Dim Xf As Integer

        Cnt = lstTypesList.Items.Count - 1

        ReDim SelectedTypes(Cnt)

        For j = 0 To Cnt
            If lstTypesList.GetSelected(j) Then
                Xf = Xf + 1
                SelectedTypes(j) = lstTypesList.Items(j)
            End If
        Next

        Return Xf
    End Function

    Private Sub mnuCOpen_Click(sender As Object, e As EventArgs)

        ' Checks SelectedListIndex, then opens the list's current SelectedIndex.
        If SelectedListIndex < 0 Then
            MsgBox("Please select one type to open.", vbApplicationModal)
            Exit Sub
        End If
        OpenPanelTypeSelected()
    End Sub

    Private Sub mnuRefresh_Click(sender As Object, e As EventArgs)
        lstTypesList.Refresh()
    End Sub

    Private Sub mnuSelectAll_Click(sender As Object, e As EventArgs)
        Dim j As Integer

        ' Selects every row; under MultiExtended all rows stay highlighted.
        For j = 0 To lstTypesList.Items.Count - 1
            lstTypesList.SetSelected(j, True)
        Next
    End Sub

    ''' <summary>
    ''' Before deleting, checks whether the loaded type is among the selection, so the frame can be
    ''' cleared if the delete succeeds.
    ''' </summary>
    Private Sub mnuDelete_Click(sender As Object, e As EventArgs)
        Dim j As Integer
        Dim Ty As String = Nothing

        ' SelectedListIndex receives the selection count here, which later guards compare against
        ' 0.
        SelectedListIndex = MultiselectedIndex()

        If SelectedListIndex > 0 Then
            For j = 0 To lstTypesList.Items.Count - 1
                ' Ty is set only when the loaded type is selected. Otherwise it stays Nothing, the
                ' later comparison fails and the frame is kept.
                If SelectedTypes(j) = strPanelTypeName & ".pty" Then
                    Ty = SelectedTypes(j)
                End If
            Next
        End If

        If cmm.DeletPanelTypeSelected(lstTypesList, strTheProjectPath, strThe3DSym_Dir, strTheSIFFiles_Dir, ".pty") Then
            If Ty = strPanelTypeName & ".pty" Then
                ClearFrame()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the last list index and the sparse SelectedTypes array to SetPrintVariables. With
    ''' nothing selected, a message is shown instead.
    ''' </summary>
    Private Sub mnuCPreview_Click(sender As Object, e As EventArgs)
        SelectedListIndex = MultiselectedIndex()

        If SelectedListIndex > 0 Then
            SetPrintVariables(lstTypesList.Items.Count - 1, SelectedTypes)
        Else
            MsgBox("Please select panel type to print.", vbApplicationModal)
        End If
    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        DoPrintPreview()
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        DoPrint()
    End Sub

    Private Sub mnuInsertTile_Click(sender As Object, e As EventArgs) Handles mnuInsertTile.Click

    End Sub
    ''' <summary>
    ''' Writes to the first status-strip item. With no image passed it uses Button_Default, so an
    ''' earlier icon does not remain.
    ''' </summary>
    Private Sub Status_Text_Icon(ByVal txt As String, Optional ByVal imgName As System.Drawing.Image = Nothing)
        With Me.StatusBar.Items.Item(0)
            .Text = txt
            If imgName Is Nothing Then
                .Image = My.Resources.Button_Default
            Else
                .Image = imgName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Hides all eight panel slots, their outside and inside views and part-number panels, and
    ''' resets each slot to height PH_0 and type PT_None. The top cap and type panels are hidden
    ''' too.
    ''' </summary>
    Private Sub SetPanelUp()
        Dim ii As Integer

        For ii = 0 To 7
            With cPanel(ii)
                .Visible = False
                Outsidepanel(ii).Visible = False
                Insidepanel(ii).Visible = False
                .pHeight = cHWPanel.PanelHeights.PH_0
                .Type = cHWPanel.PanelTypes.PT_None
                pnlPartnumber(ii).Visible = False
            End With
        Next

        pnlTopCap.Visible = False
        pnlType.Visible = False
    End Sub

    ''' <summary>
    ''' Both parts default to True. Frame options are per panel for slots 0 to 7, while top-trim
    ''' state is kept only on cPanel(0). Each cleared option shows the Incomplete image.
    ''' </summary>
    Private Sub ClearFrameOptions(Optional ByVal toptrim As Boolean = True, Optional ByVal frame As Boolean = True)
        'if full_frame clear window options and set to zero and reflects on window
        Dim ii As Integer

        If frame Then
            For ii = 0 To 7
                With cPanel(ii)
                    .FrameON_Counter = 0
                    .FrameOptions = ""
                    .FrameOptionDescriptions = ""
                    .Complete = False
                    lblFrameOPT(ii).Image = My.Resources.Incomplete
                End With
            Next
        End If

        If toptrim Then
            With cPanel(0)
                .TopTrimON_Counter = 0
                .TopTrim_Gtable_Counter = 0
                .TopTrimON_Level = Nothing
                .TopTrimOptions = ""
                .TopTrimOptiondescriptions = ""
                .TopTrimOptionComplete = False
                picTopTrimOption.Image = My.Resources.Incomplete
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns the designer to an empty frame: tiles, options, the seven tile levels, images,
    ''' stack-ons, name and description. It does not hide the panel slots; the load code calls
    ''' SetPanelUp afterwards for that.
    ''' </summary>
    Private Sub ClearFrame()

        ClearAlltiles()
        ClearFrameOptions()

        Tile_Level1 = 0
        Tile_Level2 = 0
        Tile_Level3 = 0
        Tile_Level4 = 0
        Tile_Level5 = 0
        Tile_Level6 = 0
        Tile_Level7 = 0

        Outsidepanel(0).BackgroundImage = Nothing
        ' Copies the outside image after it has been cleared, so both become Nothing.
        Insidepanel(0).BackgroundImage = Outsidepanel(0).BackgroundImage
        OutsideBaseRail.BorderStyle = BorderStyle.FixedSingle
        InsideBaseRail.BorderStyle = OutsideBaseRail.BorderStyle
        OutsideBaseRail.BackgroundImage = Nothing
        InsideBaseRail.BackgroundImage = Nothing
        InsideBaseRail.Visible = True
        OutsideBaseRail.Visible = True
        lblDoorSwingIndicator.Visible = False

        RemoveAllStackOns()
        ClearExFrameImage()
        cboTypes.Text = ""
        txtPanelTypeDescription.Text = ""
    End Sub

    ''' <summary>
    ''' Puts the six monolithic base pictures back to their stock resource images.
    ''' </summary>
    Private Sub ClearExFrameImage()
        picMonolithicBase32.Image = My.Resources.HW_Frame32
        picMonolithicBase42.Image = My.Resources.HW_Frame42
        picMonolithicBase48.Image = My.Resources.HW_Frame48
        picMonolithicBase53.Image = My.Resources.HW_Frame53
        picMonolithicBase64.Image = My.Resources.HW_Frame64
        picMonolithicBase80.Image = My.Resources.HW_Frame80
    End Sub

    Private Sub frmBuilder_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Applies the always-on-top setting on every activation, because EditTileColor turns
        ' TopMost off while its picker is open.
        Me.TopMost = boolAlwaysOnTop
    End Sub

    Private Sub frmBuilder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CloseBuilder()
    End Sub

    ''' <summary>
    ''' Marks the builder closed and saves the current type name under "Current Selected Type"; the
    ''' load code reads this to reopen the type. The INI write comes before cmm is set to Nothing
    ''' because it goes through cmm.
    ''' </summary>
    Private Sub CloseBuilder()
        PanelBuilderClosed = True
        printPreview = False

        cPrint = Nothing
        cmm.INI_Write(iniFileName, "Current Selected Type", strPanelTypeName, strPathINI)
        cmm = Nothing
        cCopy = Nothing
        cCursors = Nothing
        ' printPreview was just set False, so PrintPreviewClosed becomes True.
        cPBHW.PrintPreviewClosed = Not printPreview
        Timer.Enabled = False
    End Sub
    ''' <summary>
    ''' Setting e.Cancel keeps the form open, so FormClosed, and with it CloseBuilder, runs only
    ''' when the close goes ahead.
    ''' </summary>
    Private Sub frmBuilder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If PromptForSaving() Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True to cancel the close. An unchanged type returns False without asking.
    ''' </summary>
    Private Function PromptForSaving() As Boolean

        If typeChanged Then
            ' An empty name is shown as "Untitled" only in the prompt and is reset straight after,
            ' so later code still sees an unnamed type and routes a save to SaveAs.
            If strPanelTypeName = "" Then strPanelTypeName = "Untitled"
            Dim rst As MsgBoxResult = MsgBox("Do you want to save changes to " & Chr(34) & strPanelTypeName & Chr(34) &
            " ?", vbOKCancel Or vbCritical Or vbQuestion Or vbAbortRetryIgnore)
            If strPanelTypeName = "Untitled" Then
                strPanelTypeName = ""
            End If

            ' Cancel keeps the form open. No clears typeChanged so the changes are dropped and the
            ' close goes ahead.
            If rst = MsgBoxResult.Cancel Then
                Return True
            ElseIf rst = MsgBoxResult.No Then
                typeChanged = False
                Return False
            Else
                ' Yes saves, and closing goes on only if the save succeeded.
                If strPanelTypeName = "" Then Return Not SaveAs() Else Return Not SaveFiles()
            End If
        Else
            PromptForSaving = False
        End If
    End Function

    ''' <summary>
    ''' Returns the default False when panel 0's outside view is hidden or the dialog is cancelled.
    ''' Otherwise the result is the result of SaveFiles.
    ''' </summary>
    Private Function SaveAs() As Boolean
        If Outsidepanel(0).Visible = False Then

            Exit Function
        End If

        Dim FD As System.Windows.Forms.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Dim Orgname As String = strPanelTypeName
        Dim i As Integer

        With FD
            .Title = "Save As"
            .Filter = "pty files (*.pty)|*.pty|" & "All files (*.*)|*.*"
            .DefaultExt = "pty"
            .InitialDirectory = strTheProjectPath
            ' The dialog opens in the project folder with the current name offered.
            .FileName = strPanelTypeName & ".pty"

            If .ShowDialog() = DialogResult.OK Then
                ' InStrRev gives the 1-based position of the last separator ("/" under Mono), which as a
                ' 0-based start skips it. For "C:\p\Desk.pty", i = 5, giving "Desk.pty" and then "Desk".
                i = InStrRev(.FileName.Replace("/", "\"), "\")
                strPanelTypeName = .FileName.Substring(i)
                ' Drops the last four characters, the ".pty" extension.
                strPanelTypeName = strPanelTypeName.Substring(0, strPanelTypeName.Length - 4)
                cboTypes.Text = strPanelTypeName
                ' Saving under the same name sets ReplaceExistingFile on cmm before SaveFiles
                ' runs.
                If strPanelTypeName = Orgname Then cmm.ReplaceExistingFile = True
                If SaveFiles() Then
                    SaveAs = True
                Else
                    SaveAs = False
                End If
            End If
        End With

    End Function

    Private Sub frmPanelBuilder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono raises Load again when the form shows after the print preview; the design stays.
        If _HWPAd IsNot Nothing Then Exit Sub
        Try
            PanelBuilderClosed = False
            ' Reads the type that was open when the builder last closed; an empty default means
            ' none.
            CurrentSelectedType = cmm.INI_Read(iniFileName, "Current Selected Type", strPathINI, "")
            strPanelTypeName = CurrentSelectedType

            ' Stores the form height with and without the status bar's height.
            Me.HeightStatusbar = Me.Height
            Me.HeightNoStatusbar = Me.Height - Me.StatusBar.Height

            ' Sums the Left values of the nested containers to get the type panel's offset on the
            ' form; the inside and outside lefts add 1 to that.
            panelLeft = pnlDesign.Left + pnlGroup.Left + pnlType.Left

            insidepanelleft = InsidePanel_0.Left + panelLeft + 1
            outsidepanelleft = OutsidePanel_0.Left + panelLeft + 1

            Me.Ok_Stackon = True
            Dim i As Integer

            ' The eight cHWPanel objects are created before the setup calls and before ClearFrame
            ' or Load_PTY, both of which use cPanel.
            For i = 0 To 7
                cPanel(i) = New cHWPanel
                cPanel(i).Index = i
            Next i

            Call SetControlArray()
            Call GetPanelSettings()
            Call SetupLevel()

            With lstTypesList
                .BeginUpdate() 'stop updating
                .Items.Clear() 'clear existing items
                .Refresh()     'will make sure listbox shows empty
                ' Dir with a pattern returns the first match and Dir() with no argument returns
                ' the next one. A VB string compared to Nothing equals "", so the loop ends when
                ' Dir returns an empty string.
                Dim Type As String = Dir(strTheProjectPath & "\" & "*.pty")

                While Type <> Nothing
                    .Items.Add(Type)
                    Type = Dir()
                    Application.DoEvents()
                End While

                .EndUpdate()
            End With

            ' Seeds the palette from cColor's ten colors with labels FB1 to FB10, the slots
            ' EditTileColor later joins.
            With cColor
                ColorColor(1) = .Color_1
                ColorColor(2) = .Color_2
                ColorColor(3) = .Color_3
                ColorColor(4) = .Color_4
                ColorColor(5) = .Color_5
                ColorColor(6) = .Color_6
                ColorColor(7) = .Color_7
                ColorColor(8) = .Color_8
                ColorColor(9) = .Color_9
                ColorColor(10) = .Color_10

                ColorText(1) = "FB1"
                ColorText(2) = "FB2"
                ColorText(3) = "FB3"
                ColorText(4) = "FB4"
                ColorText(5) = "FB5"
                ColorText(6) = "FB6"
                ColorText(7) = "FB7"
                ColorText(8) = "FB8"
                ColorText(9) = "FB9"
                ColorText(10) = "FB10"

            End With
            cCursors.LoadCustomCursors()
            ' PMRegistered decides whether print, preview, save, the type combo and help are
            ' enabled.
            If Not PMRegistered Then
                DisableProjectPanel()
            Else
                EnableProjectPanel()
            End If

            ' Checking TabG_14 raises TabG_CheckedChanged, which brings its page to the front.
            TabG_14.Checked = True

            ' Reopens the last session's type and then clears CurrentSelectedType. With none, it
            ' shows an empty frame with all panels hidden.
            If Not CurrentSelectedType = "" Then
                Load_PTY(strTheProjectPath & "\" & CurrentSelectedType & ".pty")
                CurrentSelectedType = ""
            Else
                ClearFrame()
                SetPanelUp()
            End If

            ' The timer starts only when the load got this far. An exception shows a message box
            ' and leaves the timer off.
            Timer.Enabled = True
        Catch ex As Exception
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
    ''' All sixteen tab radio buttons share this handler, and each Tag holds its page index. Both
    ''' the button being checked and the one being unchecked raise it, so each sets its own flat or
    ''' standard style. The Wait flag skips the handler.
    ''' </summary>
    Private Sub TabG_CheckedChanged(sender As Object, e As EventArgs) Handles TabG_14.CheckedChanged, TabG_15.CheckedChanged, TabG_13.CheckedChanged, TabG_11.CheckedChanged, TabG_2.CheckedChanged, TabG_1.CheckedChanged, TabG_9.CheckedChanged, TabG_6.CheckedChanged, TabG_7.CheckedChanged, TabG_5.CheckedChanged, TabG_4.CheckedChanged, TabG_0.CheckedChanged, TabG_10.CheckedChanged, TabG_8.CheckedChanged, TabG_3.CheckedChanged, TabG_12.CheckedChanged
        If Wait Then Exit Sub

        Dim P As Integer = mComm.ConvertStrToInt(CType(sender, RadioButton).Tag)

        With Pages(P)
            If .Checked Then
                .FlatStyle = FlatStyle.Flat
            Else
                .FlatStyle = FlatStyle.Standard
            End If
        End With

        Tab_Page(P).BringToFront()
    End Sub


    Private Sub TabG_MouseLeave(sender As Object, e As EventArgs) Handles TabG_14.MouseLeave, TabG_15.MouseLeave, TabG_13.MouseLeave, TabG_11.MouseLeave, TabG_2.MouseLeave, TabG_1.MouseLeave, TabG_9.MouseLeave, TabG_6.MouseLeave, TabG_7.MouseLeave, TabG_5.MouseLeave, TabG_4.MouseLeave, TabG_0.MouseLeave, TabG_10.MouseLeave, TabG_8.MouseLeave, TabG_3.MouseLeave, TabG_12.MouseLeave
        ' The cursor goes back to the default when the pointer leaves a tab; the MouseMove handler
        ' sets a hand while it is over one.
        CType(sender, Control).Cursor = Cursors.Default
    End Sub

    Private Sub TabG_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TabG_14.MouseMove, TabG_15.MouseMove, TabG_13.MouseMove, TabG_11.MouseMove, TabG_2.MouseMove, TabG_1.MouseMove, TabG_9.MouseMove, TabG_6.MouseMove, TabG_7.MouseMove, TabG_5.MouseMove, TabG_4.MouseMove, TabG_0.MouseMove, TabG_10.MouseMove, TabG_8.MouseMove, TabG_3.MouseMove, TabG_12.MouseMove
        CType(sender, Control).Cursor = Cursors.Hand
    End Sub


#End Region

#Region "Methods"
    ''' <summary>
    ''' Shows the options dialog modally. Only when the shared Cancel flag is still False afterwards
    ''' are panel 0's part number and option labels updated.
    ''' </summary>
    Private Sub ShowPanelOptions(Optional ByVal NewPanel As Boolean = True)

        Dim dlgOptions_Panel As New frmOptions_Panel
        dlgOptions_Panel.ShowDialog()

        If Cancel = False Then
            cPanel(0).PartNumber = FindPartNumber_Panel()
            If NewPanel = False Then
                ' When an existing panel is edited, panel 0's catalog view is redrawn.
                CatalogView_Panel(0, boolCatalogView, True, "36", False)

                ' On a PT_Super panel, all part numbers are reassigned when a placed 32-inch tile
                ' faces a tile of the other finish, wood against painted, on the opposite side.
                ' FindPad_OppositeSide_Idx returns 100 when there is no opposite tile.
                If cPanel(0).Type = cHWPanel.PanelTypes.PT_Super Then
                    For i As Integer = 0 To 14
                        With cTile(i)
                            If .Placed Then
                                If .TileHeight = HWPAD.TileHeights.height_32in Then
                                    Dim i1 As Integer = FindPad_OppositeSide_Idx(i)
                                    If i1 <> 100 Then
                                        If .Type = HWPAD.TileTypes.Wood Then
                                            If cTile(i1).Type = HWPAD.TileTypes.Painted Then AssignAllPartNumbers()
                                        ElseIf .Type = HWPAD.TileTypes.Painted Then
                                            If cTile(i1).Type = HWPAD.TileTypes.Wood Then AssignAllPartNumbers()
                                        End If
                                    End If
                                End If
                            End If
                        End With
                    Next
                End If
            End If

            SetOptionLable()
        End If
    End Sub

    ''' <summary>
    ''' Builds a tooltip from a fixed prefix plus the text for panel 0's base power type. A power
    ''' type with no case leaves only the prefix.
    ''' </summary>
    Private Function BaseRacewayPowerTips() As String

        BaseRacewayPowerTips = "Base Raceway Options -"

        Select Case cPanel(0).Base_PowerType
            Case cHWPanel.PowerTypes.PW_None
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strNoPower
            Case cHWPanel.PowerTypes.PW_NonePoweredNYPA
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strNoPowerNYPA
            Case cHWPanel.PowerTypes.PW_3Circuit
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit3
            Case cHWPanel.PowerTypes.PW_OpenBase
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strOpenBase
            Case cHWPanel.PowerTypes.PW_3CirCuitNRC
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit3NRC
            Case cHWPanel.PowerTypes.PW_3CircuitNYC
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit3NYC
            Case cHWPanel.PowerTypes.PW_3CircuitNYPA
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit3NYAP
            Case cHWPanel.PowerTypes.PW_4Circuit22
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_2plus2
            Case cHWPanel.PowerTypes.PW_4Circuit22NYC
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_2plus2NYC
            Case cHWPanel.PowerTypes.PW_4Circuit22NYPA
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_2plus2NYAP
            Case cHWPanel.PowerTypes.PW_4Circuit22NRC
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_2plus2NRC
            Case cHWPanel.PowerTypes.PW_4Circuit31
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_3plus1
            Case cHWPanel.PowerTypes.PW_4Circuit31NYC
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_3plus1NYC
            Case cHWPanel.PowerTypes.PW_4Circuit31NYPA
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_3plus1NYAP
            Case cHWPanel.PowerTypes.PW_4Circuit31NRC
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strCircuit4_3plus1NRC
            Case cHWPanel.PowerTypes.PW_Hardwire
                BaseRacewayPowerTips = BaseRacewayPowerTips & mPanelInfo.strHardwire
        End Select


    End Function
#End Region


    Private Sub pnlNRCPartnumber_VisibleChanged(sender As Object, e As EventArgs) Handles pnlNRCPartnumber.VisibleChanged
        On Error Resume Next
    End Sub

End Class
