' Prepares panel-type data for a print preview, opens frmPrintPreview, and later runs the
' print-selection dialog. A LoadPrintPreview overload first sets shared variables such as
' TypeIndex and ColorLabelIndex, because every Get* helper and the option loop size their arrays
' from them. It then parses colour labels, legends, type names, bitmaps and notes into shared
' arrays, copies and sorts each type's option rows with Swap, and shows the form without passing
' it any of this data. DoPrint works from strTheProjectPath, which GetProjectTypeNames derives
' from the type file paths.
Imports System.IO
Imports System.Drawing.Drawing2D
Public Class cPanelTypePreview
    Public Tile_Top_In(,,) As Integer
    Public Tile_Top_Out(,,) As Integer
    Public Color_Text_In(,,) As String
    Public Color_Text_Out(,,) As String
    Public Pages As Short
    Public bmpMultiType() As Bitmap
    Public FileName As String
    Private Sub GetColorText(ByVal colorText As String, ByVal colorTextLabelTop As String)
        Dim i As Integer
        Dim s2Temp(1) As String
        Dim LowerBound As Integer
        Dim UpperBound As Integer
        Dim colorTextLabelTempY(1) As String
        Dim ctIndex As Integer
        Dim idx As Integer

        Dim colorTextLabelX() As String
        Dim colorTextLabelY() As String
        Dim tmpColorTextLabel() As String
        Dim tmpColorTextLabelTop() As String

        ReDim tmpColorTextLabel(TypeIndex - 1)
        ReDim tmpColorTextLabelTop(TypeIndex - 1)

        ' ReDim discards labels from any earlier call, and the last dimension allows
        ' ColorLabelIndex + 1 labels per half, so ColorLabelIndex must be set before this runs.
        ReDim OutsideColorTextLabel(TypeIndex - 1, 1, ColorLabelIndex)
        ReDim OutsideColorTextTop(TypeIndex - 1, 1, ColorLabelIndex)
        ReDim InsideColorTextLabel(TypeIndex - 1, 1, ColorLabelIndex)
        ReDim InsideColorTextTop(TypeIndex - 1, 1, ColorLabelIndex)

        ' Without a ";" only slot 0 is filled (i is still 0 here), so that form suits a single
        ' type; each type part and each top part must contain a "|" because halves 0 and 1 are
        ' both read below.
        If InStr(colorText, ";") > 0 Then
            colorTextLabelX = Split(colorText, ";")
            colorTextLabelY = Split(colorTextLabelTop, ";")

            For i = 0 To (TypeIndex - 1)
                tmpColorTextLabel(i) = colorTextLabelX(i)
                tmpColorTextLabelTop(i) = colorTextLabelY(i)
            Next i
        Else
            tmpColorTextLabel(i) = colorText
            tmpColorTextLabelTop(i) = colorTextLabelTop
        End If

        For ctIndex = 0 To (TypeIndex - 1)
            Dim s2 As String = tmpColorTextLabel(ctIndex)
            Dim s2Top As String = tmpColorTextLabelTop(ctIndex)

            Dim colorTextLabelTemp() As String = Split(s2, "|")
            Dim colorTextLabelTempTop() As String = Split(s2Top, "|")
            For idx = 0 To 1
                s2Temp(idx) = colorTextLabelTemp(idx)
                colorTextLabelTempY(idx) = colorTextLabelTempTop(idx)

                colorTextLabelX = Split(s2Temp(idx), ",")
                ' Positions are read at the label's indices, so each half of colorTextLabelTop
                ' needs at least as many comma fields as the matching label half.
                colorTextLabelY = Split(colorTextLabelTempY(idx), ",")

                LowerBound = colorTextLabelX.GetLowerBound(0)
                UpperBound = colorTextLabelX.GetUpperBound(0)
                ' Half 0 goes to the Outside arrays and half 1 to the Inside arrays; the middle
                ' index equals idx, so Outside entries sit only at middle index 0 and Inside
                ' entries only at 1.
                If idx = 0 Then
                    For i = LowerBound To UpperBound
                        OutsideColorTextLabel(ctIndex, idx, i) = colorTextLabelX(i)
                        OutsideColorTextTop(ctIndex, idx, i) = colorTextLabelY(i)
                    Next i
                Else
                    For i = LowerBound To UpperBound
                        InsideColorTextLabel(ctIndex, idx, i) = colorTextLabelX(i)
                        InsideColorTextTop(ctIndex, idx, i) = colorTextLabelY(i)
                    Next i
                End If
            Next idx

        Next ctIndex
    End Sub
    ''' <summary>
    ''' Copies three notes per type (columns 0 to 2) into Notes; sNote needs at least TypeIndex rows
    ''' and three columns.
    ''' </summary>
    Private Sub GetNotes(ByVal sNote(,) As String)
        Dim i As Integer
        Dim j As Integer
        ReDim Notes(TypeIndex - 1, 2)
        For i = 0 To (TypeIndex - 1)
            For j = 0 To 2
                Notes(i, j) = sNote(i, j)
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Keeps one comma field per cell: column j keeps field j of its own string. For
    ''' fabColorLabel(0,0) = "Red,Blue" and (0,1) = "Green,Gray", the legend becomes "Red" and
    ''' "Gray", so every column-1 string needs at least one comma.
    ''' </summary>
    Private Sub GetColorLegend(ByVal fabColorLabel(,) As String)
        Dim i As Integer
        Dim j As Integer
        ReDim Fabric_Color_Legend(TypeIndex - 1, 1)
        Dim tmpFabricColorLabel(TypeIndex - 1, 1) As String
        For i = 0 To (TypeIndex - 1)
            For j = 0 To 1
                tmpFabricColorLabel(i, j) = fabColorLabel(i, j)
            Next j
        Next i
        For i = 0 To (TypeIndex - 1)
            For j = 0 To 1
                Dim legend() As String = Split(tmpFabricColorLabel(i, j), ",")
                Fabric_Color_Legend(i, j) = legend(j)
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Both arrays receive the same Bitmap references, not copies, so drawing on a bitmap through
    ''' one shows through the other, while replacing an element in one leaves the other untouched.
    ''' </summary>
    Private Sub GetTypesBitmap(ByVal bmpTypes() As Bitmap)
        Dim i As Integer
        For i = 0 To (TypeIndex - 1)
            PanelTypeDocument(i) = bmpTypes(i)
            PanelTypeDocument_tmp(i) = bmpTypes(i)
        Next i
    End Sub

    ''' <summary>
    ''' Returns False without touching shared state when another process with this program's name is
    ''' running. Otherwise it fills the shared preview state, shows the preview form non-modally and
    ''' returns True at once while the form stays open.
    ''' </summary>
    Public Function LoadPrintPreview(bmpTypes() As Bitmap, colorTop As String, colorText As String, prjName() As String, fabColorLegend(,) As String, ByVal frmHeight As Integer, ByVal bmpSurface As Bitmap, ByVal note(,) As String, color_Label_Index As Integer, SelectedPanelIndex As Integer, ByVal typeDescription() As String, ByVal OptionView() As SelreBex.v8.cPanelBuilder.PanelOptionPreviewType, ByVal ic As Icon, ByVal iniFile As String, ByRef isProjectSpc As Boolean, Optional ByVal frmWidth As Integer = 530, Optional showColorLbl As Boolean = True) As Boolean
        Dim itemCounted As Integer
        ' GetProcessesByName includes the current process, so an upper bound above 0 means at
        ' least two running copies.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)) > 0 Then
            MsgBox("This program has already been run.", MsgBoxStyle.Information, "ProjectPanel")
            Return False
        Else
            showColorLegend = True
            ' ColorLabelIndex and TypeIndex must be assigned before the Get* helpers below, which
            ' size their arrays from them.
            ColorLabelIndex = color_Label_Index
            TypeIndex = SelectedPanelIndex
            ShowColorLabel = showColorLbl
            iconicon = ic
            strINIPath = iniFile
            ReDim PanelTypeDocument(TypeIndex - 1)
            ReDim PanelTypeDocument_tmp(TypeIndex - 1)
            ReDim OptionGridRows(TypeIndex - 1)
            ReDim OptionGridColWidth(TypeIndex - 1, 5)
            FormPreviewHeight = frmHeight
            FormPreviewWidth = frmWidth
            surfaceImage = bmpSurface
            GetColorText(colorText, colorTop)
            GetColorLegend(fabColorLegend)
            GetProjectTypeNames(prjName)
            GetTypesBitmap(bmpTypes)
            GetNotes(note)
            'Check if there is only one line. Only one Index
            Dim i As Integer
            Dim j As Integer
            ' For each type, option rows 0 to ItemCount (ItemCount + 1 rows) are copied into
            ' PanelOptionsView, so every OptionView(i) array needs that many entries; itemCounted
            ' keeps the largest ItemCount to size the grid arrays after the loop.
            For i = 0 To (TypeIndex - 1)
                ' ReDim Preserve grows the array one type at a time and keeps earlier types; on
                ' the first pass it also drops types left over from a longer earlier call.
                ReDim Preserve PanelOptionsView(i)
                With PanelOptionsView(i)
                    .ItemCount = OptionView(i).ItemCount
                    If itemCounted < .ItemCount Then
                        itemCounted = .ItemCount
                    End If
                    For ix As Integer = 0 To .ItemCount
                        ReDim Preserve PanelOptionsView(i).OC(ix)
                        ReDim Preserve PanelOptionsView(i).Side(ix)
                        ReDim Preserve PanelOptionsView(i).OD(ix)
                        ReDim Preserve PanelOptionsView(i).PN(ix)
                        ReDim Preserve PanelOptionsView(i).UL(ix)
                        ReDim Preserve PanelOptionsView(i).IndexLevel(ix)
                        .OC(ix) = OptionView(i).OC(ix)
                        .OD(ix) = OptionView(i).OD(ix)
                        .PN(ix) = OptionView(i).PN(ix)
                        .UL(ix) = OptionView(i).UL(ix)
                        .Side(ix) = OptionView(i).Side(ix)
                        .IndexLevel(ix) = OptionView(i).IndexLevel(ix)
                    Next

                    ' Swap reorders the rows just copied for this type, keeping each row's six
                    ' fields together.
                    Swap(i)
                End With
            Next

            ' The third dimension uses the largest ItemCount, so every type's rows fit in one
            ' rectangular grid.
            ReDim OptionGridData(TypeIndex - 1, 5, itemCounted)
            ReDim OptionGridRowHeight(TypeIndex - 1, itemCounted)
            ReDim PanelTypeDescription(TypeIndex - 1)
            For j = 0 To (TypeIndex - 1)
                PanelTypeDescription(j) = typeDescription(j)
            Next
            'setting multi type to be printed

            Dim frmPrintPreview As New frmPrintPreview
            ' In project mode the edit menu and the ACAD item are disabled. isProjectSpc is passed
            ' ByRef but is only read; the form's Load reads it from RunInsideProjectSpec.
            RunInsideProjectSpec = isProjectSpc
            frmPrintPreview.mnuEdit.Enabled = If(isProjectSpc, False, True)
            frmPrintPreview.ACAD.Enabled = If(isProjectSpc, False, True)
            frmPrintPreview.Height = frmHeight
            frmPrintPreview.Width = frmWidth
            frmPrintPreview.Show()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Opens the preview form with whatever shared state already exists; no data is loaded first.
    ''' </summary>
    Public Sub testload()
        Dim frmPrintPreview As New frmPrintPreview
        frmPrintPreview.Show()
    End Sub
    ''' <summary>
    ''' Same flow as the overload above, but without colour text, surface image or project mode.
    ''' ColorLabelIndex, ShowColorLabel, surfaceImage and RunInsideProjectSpec are not assigned
    ''' here, so they keep the values from any earlier call, and showColorLegend comes from
    ''' ColorLegend, which is False by default.
    ''' </summary>
    Public Function LoadPrintPreview(ByVal bmpTypes() As Bitmap, ByVal prjName() As String, ByVal frmHeight As Integer, ByVal note(,) As String, ByVal pnlIndex As Integer, ByVal typeDescription() As String, ByVal OptionView() As SelreBex.v8.cPanelBuilder.PanelOptionPreviewType, ByVal ic As Icon, ByVal iniFile As String, Optional ByVal frmWidth As Integer = 530, Optional ByVal ColorLegend As Boolean = False) As Boolean
        Dim itemCounted As Integer
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)) > 0 Then
            MsgBox("This program has already been run.", MsgBoxStyle.Information, "ProjectPanel")
            Return False
        Else
            TypeIndex = pnlIndex
            showColorLegend = ColorLegend
            iconicon = ic
            strINIPath = iniFile
            ReDim PanelTypeDocument(TypeIndex - 1)
            ReDim PanelTypeDocument_tmp(TypeIndex - 1)
            ReDim OptionGridRows(TypeIndex - 1)
            ReDim OptionGridColWidth(TypeIndex - 1, 5)
            FormPreviewHeight = frmHeight
            FormPreviewWidth = frmWidth
            GetProjectTypeNames(prjName)
            GetTypesBitmap(bmpTypes)
            GetNotes(note)
            'Check if there is only one line. Only one Index
            Dim i As Integer
            Dim j As Integer
            For i = 0 To (TypeIndex - 1)
                ReDim Preserve PanelOptionsView(i)
                With PanelOptionsView(i)
                    .ItemCount = OptionView(i).ItemCount
                    If itemCounted < .ItemCount Then
                        itemCounted = .ItemCount
                    End If
                    For ix As Integer = 0 To .ItemCount
                        ReDim Preserve PanelOptionsView(i).OC(ix)
                        ReDim Preserve PanelOptionsView(i).Side(ix)
                        ReDim Preserve PanelOptionsView(i).OD(ix)
                        ReDim Preserve PanelOptionsView(i).PN(ix)
                        ReDim Preserve PanelOptionsView(i).UL(ix)
                        ReDim Preserve PanelOptionsView(i).IndexLevel(ix)
                        .OC(ix) = OptionView(i).OC(ix)
                        .OD(ix) = OptionView(i).OD(ix)
                        .PN(ix) = OptionView(i).PN(ix)
                        .UL(ix) = OptionView(i).UL(ix)
                        .Side(ix) = OptionView(i).Side(ix)
                        .IndexLevel(ix) = OptionView(i).IndexLevel(ix)
                    Next

                    Swap(i)
                End With
            Next

            ReDim OptionGridData(TypeIndex - 1, 5, itemCounted)
            ReDim OptionGridRowHeight(TypeIndex - 1, itemCounted)
            ReDim PanelTypeDescription(TypeIndex - 1)
            For j = 0 To (TypeIndex - 1)
                PanelTypeDescription(j) = typeDescription(j)
            Next
            'setting multi type to be printed

            Dim frmPrintPreview As New frmPrintPreview
            frmPrintPreview.Height = frmHeight
            frmPrintPreview.Width = frmWidth
            frmPrintPreview.Show()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Orders type m's option rows with two bubble sorts that swap all six parallel arrays
    ''' together, so each row stays intact. The first puts higher IndexLevel first. The second moves
    ''' shorter Side strings forward and, because it swaps only on a strict difference, keeps the
    ''' level order among rows with equal Side length. Example (Side, level): ("xx",2), ("x",1),
    ''' ("x",3) becomes ("x",3), ("xx",2), ("x",1) after the first sort and ("x",3), ("x",1),
    ''' ("xx",2) after the second.
    ''' </summary>
    Private Sub Swap(ByVal m As Integer)
        Dim s As String
        Dim s_side As String
        Dim s2 As String
        Dim s3 As String
        Dim s4 As String
        Dim lvlIndexTemp As Integer
        ' ItemCount + 1 passes over ItemCount adjacent pairs are enough to fully sort the
        ' ItemCount + 1 rows.
        For j As Integer = 0 To PanelOptionsView(m).ItemCount
            For i As Integer = 0 To PanelOptionsView(m).ItemCount - 1
                If PanelOptionsView(m).IndexLevel(i) < PanelOptionsView(m).IndexLevel(i + 1) Then
                    s = PanelOptionsView(m).OC(i)
                    PanelOptionsView(m).OC(i) = PanelOptionsView(m).OC(i + 1)
                    PanelOptionsView(m).OC(i + 1) = s

                    s2 = PanelOptionsView(m).OD(i)
                    PanelOptionsView(m).OD(i) = PanelOptionsView(m).OD(i + 1)
                    PanelOptionsView(m).OD(i + 1) = s2

                    s3 = PanelOptionsView(m).PN(i)
                    PanelOptionsView(m).PN(i) = PanelOptionsView(m).PN(i + 1)
                    PanelOptionsView(m).PN(i + 1) = s3

                    s4 = PanelOptionsView(m).UL(i)
                    PanelOptionsView(m).UL(i) = PanelOptionsView(m).UL(i + 1)
                    PanelOptionsView(m).UL(i + 1) = s4

                    s_side = PanelOptionsView(m).Side(i)
                    PanelOptionsView(m).Side(i) = PanelOptionsView(m).Side(i + 1)
                    PanelOptionsView(m).Side(i + 1) = s_side

                    lvlIndexTemp = PanelOptionsView(m).IndexLevel(i)
                    PanelOptionsView(m).IndexLevel(i) = PanelOptionsView(m).IndexLevel(i + 1)
                    PanelOptionsView(m).IndexLevel(i + 1) = lvlIndexTemp
                End If
            Next
        Next

        'swapping left and right
        For j As Integer = 0 To PanelOptionsView(m).ItemCount
            For i As Integer = 0 To PanelOptionsView(m).ItemCount - 1
                ' Side must not be Nothing for any row, because its Length is read.
                If PanelOptionsView(m).Side(i).Length > PanelOptionsView(m).Side(i + 1).Length Then
                    s = PanelOptionsView(m).OC(i)
                    PanelOptionsView(m).OC(i) = PanelOptionsView(m).OC(i + 1)
                    PanelOptionsView(m).OC(i + 1) = s

                    s2 = PanelOptionsView(m).OD(i)
                    PanelOptionsView(m).OD(i) = PanelOptionsView(m).OD(i + 1)
                    PanelOptionsView(m).OD(i + 1) = s2

                    s3 = PanelOptionsView(m).PN(i)
                    PanelOptionsView(m).PN(i) = PanelOptionsView(m).PN(i + 1)
                    PanelOptionsView(m).PN(i + 1) = s3

                    s4 = PanelOptionsView(m).UL(i)
                    PanelOptionsView(m).UL(i) = PanelOptionsView(m).UL(i + 1)
                    PanelOptionsView(m).UL(i + 1) = s4

                    s_side = PanelOptionsView(m).Side(i)
                    PanelOptionsView(m).Side(i) = PanelOptionsView(m).Side(i + 1)
                    PanelOptionsView(m).Side(i + 1) = s_side

                    lvlIndexTemp = PanelOptionsView(m).IndexLevel(i)
                    PanelOptionsView(m).IndexLevel(i) = PanelOptionsView(m).IndexLevel(i + 1)
                    PanelOptionsView(m).IndexLevel(i + 1) = lvlIndexTemp
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Derives each type name from its file path by dropping the folder and the last four
    ''' characters, and sets the shared project path and name from the folder. For
    ''' "Jobs\Alpha\T1.pnl", slashIndex is 11, the name is "T1", strTheProjectPath is "Jobs\Alpha"
    ''' and strTheProjectName is "Alpha".
    ''' </summary>
    Private Sub GetProjectTypeNames(ByVal prj_Name() As String)
        Dim index As Integer
        Dim slashIndex As Integer
        Dim s_FileName As String = ""
        Dim s_prj_name() As String
        ReDim s_prj_name(TypeIndex - 1)
        ReDim PanelTypeName(TypeIndex - 1)
        For index = 0 To (TypeIndex - 1)
            s_prj_name(index) = prj_Name(index)
        Next
        For index = 0 To (TypeIndex - 1)
            slashIndex = InStrRev(s_prj_name(index), "\")
            ' A path without "\" leaves its PanelTypeName entry Nothing and the project path
            ' unchanged; the path and name are overwritten for each type, so the last type with a
            ' folder sets them.
            If slashIndex > 0 Then
                ' InStrRev is 1-based, so using slashIndex as a 0-based start begins just after
                ' the slash; the file part needs at least four characters for the next line.
                s_FileName = New String(s_prj_name(index).ToCharArray(slashIndex, Len(s_prj_name(index)) - slashIndex))
                PanelTypeName(index) = New String(s_FileName.ToCharArray(0, Len(s_FileName) - 4))
                ' The first slashIndex - 1 characters are everything before the slash.
                strTheProjectPath = s_prj_name(index).Substring(0, slashIndex - 1)
                Dim idx = InStrRev(strTheProjectPath, "\")
                strTheProjectName = strTheProjectPath.Substring(idx)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Shows frmPrintSelection modally only when the project folder holds at least one file, then
    ''' returns bPrint. With no files it beeps and returns bPrint unchanged from before. An empty or
    ''' missing strTheProjectPath makes Directory.GetFiles throw instead of beeping.
    ''' </summary>
    Public Function DoPrint() As Boolean
        Dim strs() As String
        strs = Directory.GetFiles(strTheProjectPath)
        If strs.Length > 0 Then
            Dim frm As New frmPrintSelection
            frm.ShowDialog()
            frm.Dispose()
        Else
            Beep()
        End If
        Return bPrint
    End Function
    Public Function DoPrint(ByVal prjPath As String, ByVal ic As Icon) As Integer
        ' The path is set first because the parameterless DoPrint reads strTheProjectPath.
        strTheProjectPath = prjPath
        iconicon = ic
        Dim bvalue As Boolean = DoPrint()
        ' OK returns the number of checked types (at least 1); a cancel returns -1, which the
        ' builders' "< 0" / ">= 0" tests take as nothing to print.
        If bvalue Then
            Return SelectedListIndexToPrint
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Returns the shared SelectedListIndex as is; no method of this class assigns it.
    ''' </summary>
    Public ReadOnly Property SelectedListIndexToPrint() As Integer
        Get
            Return SelectedListIndex
        End Get
    End Property
    Public ReadOnly Property SelectedTypesToPrint() As String()
        Get
            Return SelectedTypes
        End Get
    End Property
    Public ReadOnly Property TotalPanelTypeToPrint() As Integer
        Get
            Return TotalPanelType
        End Get
    End Property
    ''' <summary>
    ''' CurrentPage must lie in 0 to TypeIndex - 1; the result is Nothing for a type whose path had
    ''' no "\".
    ''' </summary>
    Public Function CurrentPreviewedType() As String
        Return PanelTypeName(CurrentPage)
    End Function
End Class
