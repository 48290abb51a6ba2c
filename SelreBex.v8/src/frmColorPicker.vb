''' <summary>
''' Edits a palette of ten color slots and lets the user pick each slot's color from indexed color
''' grids. Each slot has a text box back color and label, plus a code and color held in
''' cClr.ColorPal_Code and cClr.ColorPal_Color. Load snapshots every slot so Cancel can restore it,
''' while OK only sets ColorOk for the caller to read after closing. Double-clicking a slot widens
''' the form to show the grids. Moving the mouse over a grid stages ColorText/ColorColor, a click
''' copies them into lblColor/lblColorText, and Add writes lblColor into the selected slot. Palettes
''' are saved to and loaded from INI-style files. Load reads the txtColor array, so SetControlArray
''' has to fill it before the form loads.
''' </summary>
Public Class frmColorPicker
    ''' <summary>
    ''' Help helper used by btnHelp_Click; it is released in the Closed handler.
    ''' </summary>
    Private cHelpACADColor As cHelp = New cHelp
    ''' <summary>
    ''' Selected slot, 1 to 10 once Load has run. It is 0 before that, which txtColor_TextChanged
    ''' uses to skip uppercasing.
    ''' </summary>
    Private ColorIndex As Integer
    ''' <summary>
    ''' The four Previous arrays hold the Load-time snapshot that Cancel restores. Only indices 1 to
    ''' 10 are used.
    ''' </summary>
    Private PreviousColor(10) As Color
    Private PreviousText(10) As String
    Private PreviousCode(10) As String
    Private PreviousPalColor(10) As Color
    ''' <summary>
    ''' When True, SetColorDefault skips asking whether to clear the color codes.
    ''' </summary>
    Private StartingDefault As Boolean
    ''' <summary>
    ''' ColorText and ColorColor hold the grid cell under the mouse, set by the MouseMove handlers
    ''' and committed by the matching Click handlers.
    ''' </summary>
    Private ColorText As String
    Private ColorColor As Color
    ''' <summary>
    ''' Set True by OK and False by Cancel; closing any other way leaves its value unchanged.
    ''' </summary>
    Public ColorOk As Boolean
    ''' <summary>
    ''' Color of the slot being customized, captured on double-click and matched against grid
    ''' indices 8 to 255 in CustomColorForm.
    ''' </summary>
    Public PreColor As Color
    Public Sub SetControlArray()
        ' //  Called from main to get around the problem that control arrays do not exists in the vb7 or higher version
        ' //  Set control arrayed control, when the array is called from a bas or cls module.
        txtColor(1) = txtColor_1
        txtColor(2) = txtColor_2
        txtColor(3) = txtColor_3
        txtColor(4) = txtColor_4
        txtColor(5) = txtColor_5
        txtColor(6) = txtColor_6
        txtColor(7) = txtColor_7
        txtColor(8) = txtColor_8
        txtColor(9) = txtColor_9
        txtColor(10) = txtColor_10
    End Sub
    Private Sub frmColorPicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cntr As Short
        Me.TopMost = True
        Me.AcceptButton = btnOk
        Me.CancelButton = btnCancel
        Me.Icon = IconIcon
        ' Setting ColorIndex here also turns on uppercasing in txtColor_TextChanged from now on.
        ColorIndex = 1
        cClr.SetACADColors()
        ' Snapshot each slot's text, back color, code and palette color so btnCancel_Click can
        ' undo every later edit.
        For cntr = 1 To 10
            PreviousText(cntr) = txtColor(cntr).Text
            PreviousColor(cntr) = txtColor(cntr).BackColor
            PreviousCode(cntr) = cClr.ColorPal_Code(cntr)
            PreviousPalColor(cntr) = cClr.ColorPal_Color(cntr)
        Next
        ' //  Make the form be only large enough to show color palette settings
        CustomColorForm(False)
    End Sub

    ''' <summary>
    ''' Drops TopMost so the form no longer stays above other windows.
    ''' </summary>
    Private Sub frmColorPicker_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.TopMost = False
        cHelpACADColor = Nothing
    End Sub

    ''' <summary>
    ''' Edits are already applied to the boxes and cClr, so OK only records acceptance.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ColorOk = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Writes all four snapshots back per slot, undoing loads, resets, adds and label edits
        ' made since Load.
        For cntr As Integer = 1 To 10
            txtColor(cntr).Text = PreviousText(cntr)
            txtColor(cntr).BackColor = PreviousColor(cntr)
            cClr.ColorPal_Code(cntr) = PreviousCode(cntr)
            cClr.ColorPal_Color(cntr) = PreviousPalColor(cntr)
        Next
        ColorOk = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets each box back color from cClr.Color_1 to Color_10 and its label to FB1 to FB10.
    ''' cClr.ColorPal_Color is not touched here.
    ''' </summary>
    Private Sub SetColorDefault()
        txtColor_1.BackColor = cClr.Color_1
        txtColor_2.BackColor = cClr.Color_2
        txtColor_3.BackColor = cClr.Color_3
        txtColor_4.BackColor = cClr.Color_4
        txtColor_5.BackColor = cClr.Color_5
        txtColor_6.BackColor = cClr.Color_6
        txtColor_7.BackColor = cClr.Color_7
        txtColor_8.BackColor = cClr.Color_8
        txtColor_9.BackColor = cClr.Color_9
        txtColor_10.BackColor = cClr.Color_10
        txtColor(1).Text = "FB1"
        txtColor(2).Text = "FB2"
        txtColor(3).Text = "FB3"
        txtColor(4).Text = "FB4"
        txtColor(5).Text = "FB5"
        txtColor(6).Text = "FB6"
        txtColor(7).Text = "FB7"
        txtColor(8).Text = "FB8"
        txtColor(9).Text = "FB9"
        txtColor(10).Text = "FB10"
        If Not StartingDefault Then
            ' The prompt appears only when at least one of the ten codes is non-empty; answering
            ' No keeps every code.
            If cClr.ColorPal_Code(1) <> "" Or cClr.ColorPal_Code(2) <> "" Or cClr.ColorPal_Code(3) <> "" Or cClr.ColorPal_Code(4) <> "" Or cClr.ColorPal_Code(5) <> "" Or cClr.ColorPal_Code(6) <> "" Or cClr.ColorPal_Code(7) <> "" Or cClr.ColorPal_Code(8) <> "" Or cClr.ColorPal_Code(9) <> "" Or cClr.ColorPal_Code(10) <> "" Then
                Dim MsgBoxAnswer As Integer = MsgBox("Clear current color codes too ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "  Confirm Color Code Clear")
                If MsgBoxAnswer = MsgBoxResult.Yes Then
                    For Counter As Integer = 1 To 10
                        cClr.ColorPal_Code(Counter) = ""
                    Next Counter
                End If
            End If
        End If
        ' The preview shows slot 1's default color whatever ColorIndex currently is.
        lblCurrentColor.BackColor = cClr.Color_1
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim MsgBoxAnswer As Integer
        ' DefaultButton2 makes No the default, so pressing Enter on the prompt does not reset.
        MsgBoxAnswer = MsgBox("Clear current colors and labels and reset to the defaults?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "  Confirm Color Reset")
        If MsgBoxAnswer = MsgBoxResult.No Then
            Exit Sub
        End If
        SetColorDefault()
    End Sub

    Private Sub LoadColorPalette(ByVal LoadPath As String)
        Dim ProgramName As String
        Dim Counter As Integer
        ' A file counts as a palette only if its Program/Name value equals INIFileName, which
        ' SaveColorPalette writes. Any other file changes nothing.
        ProgramName = cmm.INI_Read("Program", "Name", LoadPath, "")
        If ProgramName <> INIFileName Then
            MsgBox("This file is not a valid color palette file.", MsgBoxStyle.Exclamation, "  Invalid Color Palette File")
        Else
            For Counter = 1 To 10
                ' Colors are stored as OLE color integers and converted back with FromOle. Only
                ' the text boxes take the loaded colors; cClr.ColorPal_Color keeps its earlier
                ' values.
                txtColor(Counter).BackColor = ColorTranslator.FromOle(CInt(cmm.INI_Read("Palette Colors", "Color_" & CStr(Counter), LoadPath, "")))
                txtColor(Counter).Text = cmm.INI_Read("Palette Labels", "Label_" & CStr(Counter), LoadPath, "")
                cClr.ColorPal_Code(Counter) = cmm.INI_Read("Palette Codes", "Code_" & CStr(Counter), LoadPath, "")
            Next Counter
        End If
    End Sub

    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim ImportFile As OpenFileDialog = New OpenFileDialog
        With ImportFile
            .Title = "Open color"
            .Filter = "Panel Builder Color Palette File (*.pbp)|*.pbp|All Files  (*.*)|*.*"
            .InitialDirectory = CurDir()
            .DefaultExt = ".pbp"
            If .ShowDialog = DialogResult.OK Then
                ' OpenFile confirms the chosen file can be opened, but the palette is read by path
                ' through INI_Read and the stream is only closed afterwards.
                Dim strStream As IO.Stream = .OpenFile
                If Not strStream Is Nothing Then
                    LoadColorPalette(.FileName)
                    strStream.Close()
                End If
            End If
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim SaveFile As SaveFileDialog = New SaveFileDialog
        With SaveFile
            .Title = "Save color "
            .Filter = "Panel Builder Color Palette File (*.pbp)|*.pbp|All Files  (*.*)|*.*"
            .InitialDirectory = CurDir()
            .DefaultExt = ".pbp"
            If .ShowDialog = DialogResult.OK Then
                SaveColorPalette(.FileName)
            Else
                'Do Nothing
            End If
        End With
    End Sub

    Private Sub SaveColorPalette(ByVal SavePath As String)
        ' This marker is what LoadColorPalette checks before accepting the file.
        cmm.INI_Write("Program", "Name", INIFileName, SavePath)
        Dim Counter As Integer
        For Counter = 1 To 10
            ' The back color is written as the decimal string of its OLE integer, the form
            ' LoadColorPalette parses with CInt and FromOle.
            cmm.INI_Write("Palette Colors", "Color_" & CStr(Counter), CStr(ColorTranslator.ToOle(txtColor(Counter).BackColor)), SavePath)
            cmm.INI_Write("Palette Labels", "Label_" & CStr(Counter), txtColor(Counter).Text, SavePath)
            If cClr.ColorPal_Code(Counter) = "" Then
                cmm.INI_Write("Palette Codes", "Code_" & CStr(Counter), cClr.ColorPal_Code(Counter), SavePath)
            Else
                cmm.INI_Write("Palette Codes", "Code_" & CStr(Counter), cClr.ColorPal_Code(Counter), SavePath)
            End If
        Next Counter
    End Sub

    ''' <summary>
    ''' True widens the form to 700 to expose the grids and code box; False narrows it to 340 so
    ''' only the palette shows. In both cases Add is enabled only when a grid index is shown in
    ''' lblColorText.
    ''' </summary>
    Private Sub CustomColorForm(ByVal CustomColor As Boolean)
        Dim Counter As Integer
        If CustomColor Then
            Me.Width = 700
            ' Finds the first index from 8 to 255 whose color string equals PreColor. For example,
            ' if PreColor matches ACAD_Color(30), lblColorText becomes "30". With no match the
            ' label keeps its previous value.
            For Counter = 8 To 255
                If PreColor.ToString = ACAD_Color(Counter).ToString Then
                    lblColorText.Text = CStr(Counter)
                    lblColor.BackColor = ACAD_Color(Counter)
                    Exit For
                End If
            Next Counter
            Me.Text = "Customize Color"
            txtColorCode.Text = cClr.ColorPal_Code(ColorIndex)
        Else
            Me.Width = 340
        End If
        If lblColorText.Text <> "" Then
            btnAdd.Enabled = True
        Else
            btnAdd.Enabled = False
        End If

    End Sub

    Private Sub txtColor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColor_1.DoubleClick, txtColor_10.DoubleClick, txtColor_2.DoubleClick, txtColor_3.DoubleClick, txtColor_4.DoubleClick, txtColor_5.DoubleClick, txtColor_6.DoubleClick, txtColor_7.DoubleClick, txtColor_8.DoubleClick, txtColor_9.DoubleClick
        ' The sender's Tag gives the slot number, so one handler serves all ten boxes.
        ColorIndex = CInt(DirectCast(sender, TextBox).Tag)
        ' Capture the slot's color before widening, because CustomColorForm looks up PreColor.
        PreColor = txtColor(ColorIndex).BackColor
        CustomColorForm(True)
    End Sub

    Private Sub txtColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColor_10.Click, txtColor_1.Click, txtColor_2.Click, txtColor_3.Click, txtColor_4.Click, txtColor_5.Click, txtColor_6.Click, txtColor_7.Click, txtColor_8.Click, txtColor_9.Click
        ColorIndex = CInt(DirectCast(sender, TextBox).Tag)
        lblCurrentColor.BackColor = txtColor(ColorIndex).BackColor
    End Sub

    ''' <summary>
    ''' Same as Click, so moving between slots with the keyboard also updates the selection and
    ''' preview.
    ''' </summary>
    Private Sub txtColor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColor_10.GotFocus, txtColor_1.GotFocus, txtColor_2.GotFocus, txtColor_3.GotFocus, txtColor_4.GotFocus, txtColor_5.GotFocus, txtColor_6.GotFocus, txtColor_7.GotFocus, txtColor_8.GotFocus, txtColor_9.GotFocus
        ColorIndex = CInt(DirectCast(sender, TextBox).Tag)
        lblCurrentColor.BackColor = txtColor(ColorIndex).BackColor
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Repeats btnAdd's enabled rule in case the button is triggered without a grid index.
        If lblColorText.Text <> "" Then
            ' Writes the palette entry first and then copies it to the box, so both hold the same
            ' color. Focus returns to the slot.
            cClr.ColorPal_Color(ColorIndex) = lblColor.BackColor
            txtColor(ColorIndex).BackColor = cClr.ColorPal_Color(ColorIndex)
            txtColor(ColorIndex).Focus()
            lblCurrentColor.BackColor = lblColor.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Maps a pixel X to a 1-based grid column of roughly 13-pixel cells: X 0 to 12 gives 1, and X
    ''' 40 gives 4 (39 to 51). From 169 the bounds become inclusive, so column 14 covers 169 to 182.
    ''' Negative X gives 1, and X above 312 matches no branch and returns 0.
    ''' </summary>
    Private Function FindCol(ByVal X As Integer) As Integer
        If X < 13 Then
            FindCol = 1
        ElseIf X < 26 Then
            FindCol = 2
        ElseIf X < 39 Then
            FindCol = 3
        ElseIf X < 52 Then
            FindCol = 4
        ElseIf X < 65 Then
            FindCol = 5
        ElseIf X < 78 Then
            FindCol = 6
        ElseIf X < 91 Then
            FindCol = 7
        ElseIf X < 104 Then
            FindCol = 8
        ElseIf X < 117 Then
            FindCol = 9
        ElseIf X < 130 Then
            FindCol = 10
        ElseIf X < 143 Then
            FindCol = 11
        ElseIf X < 156 Then
            FindCol = 12
        ElseIf X < 169 Then
            FindCol = 13
        ElseIf X <= 182 Then
            FindCol = 14
        ElseIf X <= 195 Then
            FindCol = 15
        ElseIf X <= 208 Then
            FindCol = 16
        ElseIf X <= 221 Then
            FindCol = 17
        ElseIf X <= 234 Then
            FindCol = 18
        ElseIf X <= 247 Then
            FindCol = 19
        ElseIf X <= 260 Then
            FindCol = 20
        ElseIf X <= 273 Then
            FindCol = 21
        ElseIf X <= 286 Then
            FindCol = 22
        ElseIf X <= 299 Then
            FindCol = 23
        ElseIf X <= 312 Then
            FindCol = 24
        End If
    End Function

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        cHelpACADColor.CallingHandle = Me.Handle
        ' The help file is expected beside the executable in the startup folder.
        cHelpACADColor.HelpFile = Application.StartupPath & "\ACADColr.hlp"
        cHelpACADColor.OpenHelp()
    End Sub

    Private Sub picFullTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullTop.Click
        ' Commits the index staged by the last MouseMove over the grid.
        lblColor.BackColor = ColorColor
        lblColorText.Text = ColorText
    End Sub

    Private Sub picFullBottom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullBottom.Click
        lblColor.BackColor = ColorColor
        lblColorText.Text = ColorText
    End Sub

    Private Sub picFullBottom_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFullBottom.MouseMove
        Dim Row As Integer
        Dim Col As Integer
        ' The bottom grid uses roughly 10-pixel rows that give odd offsets 1, 3, 5, 7 and 9 from
        ' top to bottom. Y outside 0 to 48 leaves Row and Col at 0.
        If e.Y >= 0 And e.Y <= 9 Then
            Col = FindCol(e.X)
            Row = 1
        ElseIf e.Y > 9 And e.Y <= 18 Then
            Col = FindCol(e.X)
            Row = 3
        ElseIf e.Y > 18 And e.Y <= 28 Then
            Col = FindCol(e.X)
            Row = 5
        ElseIf e.Y > 28 And e.Y <= 38 Then
            Col = FindCol(e.X)
            Row = 7
        ElseIf e.Y > 38 And e.Y <= 48 Then
            Col = FindCol(e.X)
            Row = 9
        End If
        ' Index is Col*10 + Row. For example, X 30 and Y 15 give column 3 and row 3, so index 33.
        ColorText = CStr(Col * 10 + Row)
        ColorColor = ACAD_Color(Col * 10 + Row)
    End Sub

    Private Sub picFullTop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFullTop.MouseMove
        Dim Row As Integer
        Dim Col As Integer
        ' The top grid uses even offsets 8, 6, 4, 2 and 0 from top to bottom. With the bottom
        ' grid's odd offsets, each column covers all of Col*10 to Col*10+9.
        If e.Y >= 0 And e.Y <= 9 Then
            Col = FindCol(e.X)
            Row = 8
        ElseIf e.Y > 9 And e.Y <= 18 Then
            Col = FindCol(e.X)
            Row = 6
        ElseIf e.Y > 18 And e.Y <= 28 Then
            Col = FindCol(e.X)
            Row = 4
        ElseIf e.Y > 28 And e.Y <= 38 Then
            Col = FindCol(e.X)
            Row = 2
        ElseIf e.Y > 38 And e.Y <= 48 Then
            Col = FindCol(e.X)
            Row = 0
        End If
        ' For example, X 20 and Y 5 give column 2 and row 8, so index 28.
        ColorText = CStr(Col * 10 + Row)
        ColorColor = ACAD_Color(Col * 10 + Row)
    End Sub

    Private Sub picStandardColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStandardColors.Click
        lblColor.BackColor = ColorColor
        lblColorText.Text = ColorText
    End Sub

    Private Sub picStandardColors_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStandardColors.MouseMove
        ' Cells are 18 pixels wide; the first seven are stored by name, and the last two by the
        ' numbers 8 and 9, with anything past 144 taken as 9.
        Select Case e.X
            Case Is <= 18
                ColorText = "red"
                ColorColor = ACAD_Color_Red
            Case Is <= 36
                ColorText = "yellow"
                ColorColor = ACAD_Color_Yellow
            Case Is <= 54
                ColorText = "green"
                ColorColor = ACAD_Color_Green
            Case Is <= 72
                ColorText = "cyan"
                ColorColor = ACAD_Color_Cyan
            Case Is <= 90
                ColorText = "blue"
                ColorColor = ACAD_Color_Blue
            Case Is <= 108
                ColorText = "magenta"
                ColorColor = ACAD_Color_Magenta
            Case Is <= 126
                ColorText = "white"
                ColorColor = ACAD_Color_White
            Case Is <= 144
                ColorText = "8"
                ColorColor = ACAD_Color(8)
            Case Is > 144
                ColorText = "9"
                ColorColor = ACAD_Color(9)
        End Select
    End Sub

    Private Sub picGrayShades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGrayShades.Click
        lblColor.BackColor = ColorColor
        lblColorText.Text = ColorText
    End Sub

    Private Sub picGrayShades_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGrayShades.MouseMove
        ' Six 18-pixel cells map to indices 250 to 255. X beyond 108 matches no case and keeps the
        ' previously staged values.
        Select Case e.X
            Case Is <= 18
                ColorText = "250"
                ColorColor = ACAD_Color(250)
            Case Is <= 36
                ColorText = "251"
                ColorColor = ACAD_Color(251)
            Case Is <= 54
                ColorText = "252"
                ColorColor = ACAD_Color(252)
            Case Is <= 72
                ColorText = "253"
                ColorColor = ACAD_Color(253)
            Case Is <= 90
                ColorText = "254"
                ColorColor = ACAD_Color(254)
            Case Is <= 108
                ColorText = "255"
                ColorColor = ACAD_Color(255)
        End Select
    End Sub

    Private Sub txtColorCode_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtColorCode.MouseMove
        ' The tooltip is reassigned on every mouse move over the code box.
        ToolTip.SetToolTip(txtColorCode, "Color's Equivelant Color Code")
    End Sub

    Private Sub txtColor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColor_1.TextChanged, txtColor_10.TextChanged, txtColor_2.TextChanged, txtColor_3.TextChanged, txtColor_4.TextChanged, txtColor_5.TextChanged, txtColor_6.TextChanged, txtColor_7.TextChanged, txtColor_8.TextChanged, txtColor_9.TextChanged
        If ColorIndex > 0 Then
            ' Only the slot whose text changed is uppercased. ColorIndex is 0 until Load runs, so text
            ' set before then is left as it is. Assigning Text moves the caret to the start, and
            ' END puts it back for further typing in the focused slot.
            Dim ChangedBox As TextBox = DirectCast(sender, TextBox)
            ChangedBox.Text = UCase(ChangedBox.Text)
            If ChangedBox.Focused Then
                SendKeys.Send("{END}")
            End If
        End If
    End Sub

    Private Sub lblColorText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblColorText.TextChanged
        ' Keeps Add in step with lblColorText whenever a grid click or CustomColorForm changes it,
        ' using the same rule as the end of CustomColorForm.
        If lblColorText.Text <> "" Then
            btnAdd.Enabled = True
        Else
            btnAdd.Enabled = False
        End If
    End Sub
End Class
