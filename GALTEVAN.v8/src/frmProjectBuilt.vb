' Hosts the project panel control (PbPrj) as a tool window for AutoCAD panel work and turns its
' selections into design, plan, build, assign and place actions. A timer drives the form between
' actions. It closes the form when the panel asks to close, and it waits for the panel builder to
' finish after a print preview. Otherwise it refreshes which buttons are usable, and it reshows
' the form once the build flag in an ini file under the user's application data turns True. Load
' must run first: it docks the panel, loads the project, resets the shared PanelBuilder flags and
' starts the timer. Every action calls GetProjectDir first to refresh the shared project path
' variables, then hides the form while AutoCAD commands run.
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices

Public Class frmProjectBuilt

    Inherits System.Windows.Forms.Form
    Private Shared _Point2d As Point2d

    <System.ComponentModel.Category("Geometry")>
    Public Overridable ReadOnly Property GeometricExtents As Extents3d
        Get
            ' ext is never assigned, so the property returns a default-valued Extents3d structure.
            Dim ext As Extents3d
            Return ext
        End Get
    End Property

    Private Shared Property Point2d As Point2d
        Get
            Return _Point2d
        End Get
        Set(value As Point2d)
            _Point2d = value
        End Set
    End Property

    ''' <summary>
    ''' The panel instance is created with the form but is only added to Controls, docked and loaded
    ''' in frmProjectBuilt_Load.
    ''' </summary>
    Private WithEvents PbPrj As New PBProject.v8.PBProject
#Region "variables for checkForBuildAndUpdateButtonBuild"
    ''' <summary>
    ''' Only these three strings are accepted as placement options read from the registry by
    ''' psPlacementOptionGet.
    ''' </summary>
    Private Const d2 As String = "2D"
    Private Const d3 As String = "3D"
    Private Const d2d3 As String = "2D3D"
    Private Const regPsPlcmntOpts As String = "psPlacementOptions"
    Dim psPlaceAFilename As String = "PSPlaceA.ini"
    Dim pmName As String = "LanleVel"
    ''' <summary>
    ''' Built once at field initialisation from the roaming application data folder; cmdBuild_Click
    ''' rebuilds the same path before writing to it.
    ''' </summary>
    Dim psPlaceAPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\" + pmName + "\" + psPlaceAFilename
    ''' <summary>
    ''' Once True, the timer stops rereading the ini file until cmdBuild_Click sets it back to
    ''' False.
    ''' </summary>
    Dim bBuild As Boolean
#End Region

    ''' <summary>
    ''' Each tick handles exactly one of three cases in priority order: a close request, a pending
    ''' print preview, or a routine button refresh. The build-flag check then runs on every tick.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        Dim comm As New SelreBex.v8.cComm
        Dim strCheckbBuild As String
        ' The flag is cleared before closing so that it cannot trigger again. The timer is
        ' disabled as well, so no later tick touches the closing form.
        If PbPrj.ClosePanelBuilder Then
            PbPrj.ClosePanelBuilder = False
            Me.Visible = False
            Me.Close()
            Timer.Enabled = False
            Exit Sub
        ElseIf PanelBuilder.PrintPreview Then
            ' While a print preview is pending the form stays hidden. It reappears only after
            ' PanelBuilderClosed reports the builder closed for this ini file name, and the UI is
            ' refreshed first.
            If (New ProjectPanel.v8.PanelBuilder()).PanelBuilderClosed(iniFileName) Then
                PanelBuilder.PrintPreview = False
                UpdateUI()
                Me.Visible = True
            End If
        Else
            UpdateButtons()
        End If
#Region "update bBuild"
        ' Polls BuildPanel/Build after a build was started. When the value reads "True" the form
        ' reappears with Assign focused. The string is converted implicitly to Boolean, so a value
        ' other than a Boolean literal would raise an exception.
        If Not bBuild Then
            If System.IO.File.Exists(psPlaceAPath) Then
                strCheckbBuild = comm.INI_Read("BuildPanel", "Build", psPlaceAPath, "")
                If strCheckbBuild <> "" Then
                    bBuild = strCheckbBuild
                Else
                    bBuild = False
                End If
                If bBuild Then
                    Me.Show()
                    cmdAssign.Focus()
                End If
            End If
        End If
#End Region
    End Sub

    ''' <summary>
    ''' No project name disables every action button. Catalog codes TFF, TAL, TOX, RSS and HPT never
    ''' allow Plan or Assign. Build, Place and, for other codes, Assign need PanelTypes &gt; 0. For
    ''' example, "TAL" with zero panel types leaves only Design enabled. Each property is written
    ''' only when it changes, because this runs on every timer tick.
    ''' </summary>
    Private Sub UpdateButtons()
        If PbPrj.ProjectName <> "" Then
            If (CatalogCode = "TFF" Or CatalogCode = "TAL" Or CatalogCode = "TOX" Or CatalogCode = "RSS" Or CatalogCode = "HPT") Then

                If cmdAssign.Enabled Then cmdAssign.Enabled = False
                If cmdPlan.Enabled Then cmdPlan.Enabled = False
                If PbPrj.PanelTypes > 0 Then
                    If Not cmdPlace.Enabled Then cmdPlace.Enabled = True
                    If Not cmdBuild.Enabled Then cmdBuild.Enabled = True
                Else
                    If cmdPlace.Enabled Then cmdPlace.Enabled = False
                    If cmdBuild.Enabled Then cmdBuild.Enabled = False
                End If
            Else
                If Not cmdPlan.Enabled Then cmdPlan.Enabled = True
                If PbPrj.PanelTypes > 0 Then
                    If Not cmdBuild.Enabled Then cmdBuild.Enabled = True
                    If Not cmdAssign.Enabled Then cmdAssign.Enabled = True
                    If Not cmdPlace.Enabled Then cmdPlace.Enabled = True
                Else
                    If cmdBuild.Enabled Then cmdBuild.Enabled = False
                    If cmdAssign.Enabled Then cmdAssign.Enabled = False
                    If cmdPlace.Enabled Then cmdPlace.Enabled = False
                End If
            End If
            If Not cmdDesign.Enabled Then cmdDesign.Enabled = True
        Else
            If cmdDesign.Enabled Then cmdDesign.Enabled = False
            If cmdPlan.Enabled Then cmdPlan.Enabled = False
            If cmdBuild.Enabled Then cmdBuild.Enabled = False
            If cmdAssign.Enabled Then cmdAssign.Enabled = False
            If cmdPlace.Enabled Then cmdPlace.Enabled = False
        End If
        ' The Elevated button is shown only for TLE, TST and TDI; the first branch and the Else
        ' both hide it.
        If (CatalogCode = "TFF" Or CatalogCode = "TAL" Or CatalogCode = "TOX" Or CatalogCode = "RSS" Or CatalogCode = "HPT" Or CatalogCode = "HAW" Or CatalogCode = "HAN" Or CatalogCode = "HEI") Then
            Me.cmdElevated.Visible = False
        ElseIf (CatalogCode = "TLE" Or CatalogCode = "TST" Or CatalogCode = "TDI") Then
            Me.cmdElevated.Visible = True
        Else
            Me.cmdElevated.Visible = False
        End If
    End Sub

    Private Sub frmProjectBuilt_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        On Error Resume Next
        ' Errors are ignored, so an empty or missing 3DSym directory leaves the current directory
        ' unchanged.
        ChDir(PbPrj.the3DSym_Dir)
    End Sub

    Private Sub frmProjectBuilt_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Raises the shared close flag and clears the instance marker before the timer is stopped
        ' and disposed.
        PanelBuilder.ClosePanelBuilder = True
        InstanceIsRuning = False
        Me.Timer.Enabled = False
        Me.Timer.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmProjectBuilt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GetProcessesByName includes the current process, so an upper bound above zero means at
        ' least two processes share this name. For example, two running instances give UBound 1,
        ' and the form closes after the warning.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox("This program has failed to open properly." + vbCrLf + _
                   "Please close all AutoCAD applications And restart." + vbCrLf + _
                   "If you still have problems after restarting AutoCAD please contact support at 555-555-0100.",
                   vbInformation)
            Me.Close()
        Else

            ' The form is made 20 pixels wider and 50 taller than the panel so the panel fits when
            ' it is docked to fill.
            Dim panelHeight As Integer = PbPrj.Height + 50
            Me.Size = New Size(PbPrj.Width + 20, panelHeight)
            Me.Controls.Add(PbPrj)
            With PbPrj
                .Parent = Me
                .Visible = True
                .Dock = DockStyle.Fill
                ' Project name and path are cleared before LoadProject so the values come from the
                ' ini file, not from an earlier session.
                .ACAD = False
                .ProjectName = Nothing
                .ProjectPath = Nothing
                ' Sending the filled panel to the back keeps the form's own command buttons drawn
                ' above it.
                .SendToBack()
            End With

            ' Every command button is lined up with the panel's Close Project button.
            Dim leftAlign As Integer = PbPrj.cmdCloseProject.Left
            cmdPlan.Left = leftAlign
            cmdDesign.Left = leftAlign
            cmdPlace.Left = leftAlign
            cmdAssign.Left = leftAlign
            cmdBuild.Left = leftAlign
            cmdElevated.Left = leftAlign


            Me.Icon = iconicon
            Dim disable_Close_Button As New SelreBex.v8.cDisableCloseButton
            ' With the close box disabled, the form closes through the panel's close request
            ' handled in Timer_Tick.
            disable_Close_Button.DisableCloseButton(Me.Handle)
            Dim comm As New SelreBex.v8.cComm
            Dim builder As New ProjectPanel.v8.PanelBuilder
            With PbPrj
                Me.Text = builder.SetFormCaption(CatalogCode)
                ' RSS, HPT and TFF get a fixed height of 300; all other catalog codes use the
                ' computed panel height.
                If CatalogCode = "RSS" Or CatalogCode = "HPT" Or CatalogCode = "TFF" Then
                    Me.Height = 300
                Else
                    Me.Height = panelHeight
                End If
                ' Order matters: the project is loaded before GetProjectDir and UpdateUI read
                ' paths and the selected type from it.
                .LoadProject(strINIPath, iniFileName, iconicon)
                GetProjectDir()
                UpdateUI()

            End With
            builder = Nothing
            ' Shared flags are reset before the timer starts so that the first tick does not act
            ' on stale state from an earlier run.
            PanelBuilder.PrintPreview = False
            PanelBuilder.DesignPanel = False
            PanelBuilder.ClosePanelBuilder = False
            Timer.Enabled = True
            UpdateButtons()
        End If
    End Sub


    ''' <summary>
    ''' Restores the selected panel type saved in the project ini section and passes it to the
    ''' panel. If the saved 3DSym path is empty, the panel rewrites the project ini entries.
    ''' </summary>
    Private Sub UpdateUI()
        With PbPrj
            .UpdateTypeList()
            Dim comm As New SelreBex.v8.cComm
            strPanelTypeName = comm.INI_Read(iniFileName, "Current Selected Type", strINIPath, "")

            .UpdateUI(strPanelTypeName)

            Dim tmpFolder As String = comm.INI_Read(iniFileName, "3DSym Path", strINIPath, "")
            If tmpFolder = Nothing Or tmpFolder.Length = 0 Then
                .UpdateProject_INIFile()
            End If
        End With
    End Sub

    ''' <summary>
    ''' For each shared path, the panel's current value wins when it is not empty; otherwise the
    ''' matching key is read from the ini file. IIf evaluates both arguments, so the ini read always
    ''' happens.
    ''' </summary>
    Private Sub GetProjectDir()

        Dim comm As New SelreBex.v8.cComm()

        With PbPrj
            strTheProjectName = IIf(.ProjectName <> "", .ProjectName, comm.INI_Read(iniFileName, "Project Name", strINIPath, ""))
            strTheProjectPath = IIf(.ProjectPath <> "", .ProjectPath, comm.INI_Read(iniFileName, "Project Path", strINIPath, ""))
            strThe3DSym_Dir = IIf(.the3DSym_Dir <> "", .the3DSym_Dir, comm.INI_Read(iniFileName, "3DSym Path", strINIPath, ""))
            strTheDrawings_Dir = IIf(.Drawings_Dir <> "", .Drawings_Dir, comm.INI_Read(iniFileName, "Drawing Path", strINIPath, ""))
            strTheSIFFiles_Dir = IIf(.SIFFiles_Dir <> "", .SIFFiles_Dir, comm.INI_Read(iniFileName, "SIF Path", strINIPath, ""))
        End With

    End Sub

    Private Sub ProjectBuilt_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        On Error Resume Next
        ' Defaults the last width to the first entry. With an empty width list, Item(0) raises an
        ' error that On Error Resume Next skips, leaving LastWidthSelected unchanged.
        If PbPrj.lstTypeWidths.Items.Count >= 0 Then
            If PbPrj.LastWidthSelected = vbNullString Then PbPrj.LastWidthSelected = PbPrj.lstTypeWidths.Items.Item(0)
        End If

    End Sub

    ''' <summary>
    ''' Opens the panel designer for the selected type. The chosen type is saved to the ini before
    ''' the listbox selection is cleared, so the designer can read it.
    ''' </summary>
    Private Sub cmdDesign_Click(sender As Object, e As EventArgs) Handles cmdDesign.Click
        Try
            Cursor = Cursors.WaitCursor
            Refresh()

            GetProjectDir()
            If strTheProjectPath = "" Or strTheProjectName = "" Then
                MsgBox("There Is currently no project selected To work On." + Chr(13) + "Click ""Open Projet"" To work On an existing project, Or Click ""New Project"" To create a New project.", vbExclamation, "  No Project Selected")
            Else
                'Set Directories as the panels directory
                strThe3DSym_Dir = strTheProjectPath & "\3DSYM"
                ' All three working directories are forced to fixed subfolders of the project
                ' path, overriding any values that GetProjectDir just read.
                strTheDrawings_Dir = strTheProjectPath & "\DRAWINGS"
                strTheSIFFiles_Dir = strTheProjectPath & "\SIFFILES"

                bmpPanelType = Nothing

                'Reset the picture on screen to nothing to reset the widths
                PbPrj.UpdatePicPanelType(Nothing)

                strPanelTypeName = PbPrj.CurrentSelectedType

                Dim comm As New SelreBex.v8.cComm
                comm.INI_Write(iniFileName, "Current Selected Type", PbPrj.CurrentSelectedType, strINIPath)

                Me.Hide()
                'Reset the current selected type in the listbox
                PbPrj.CurrentSelectedType = ""

                PanelBuilder.DesignPanel = True
                Dim builder As New ProjectPanel.v8.PanelBuilder

                Dim Ver As String = PanelBuilder.FileVersionNumber()

                ' InStrRev gives a 1-based position and Substring takes a 0-based index, so
                ' passing Pos skips the dot. For example, "8.2.15" gives Pos 4 and "R15", and a
                ' version with no dot gives Pos 0 and keeps the whole string.
                Dim Pos As Integer = InStrRev(Ver, ".")
                Ver = "R" & Ver.Substring(Pos)

                builder.Design(True, iniFileName, False, Ver)

                Cursor = Cursors.Default

                ' After Design returns, MeVisible "True" reshows the form at once, unless a close
                ' was requested or design mode was cleared. Any other value sets PrintPreview so
                ' that Timer_Tick waits for the builder to close.
                If comm.INI_Read("Print", "MeVisible", strINIPath, "") = "True" Then
                    PanelBuilder.PrintPreview = False
                    If Not PanelBuilder.ClosePanelBuilder AndAlso PanelBuilder.DesignPanel Then
                        UpdateUI()
                        Me.Show()
                    End If
                Else
                    PanelBuilder.PrintPreview = True
                    Me.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox((ex.ToString + Chr(13) + ex.Message), vbInformation, "Design")
        End Try
    End Sub

    Private Sub cmdPlan_Click(sender As Object, e As EventArgs) Handles cmdPlan.Click
        Try

            GetProjectDir()


            ' The form stays hidden after opening the plan form; nothing here shows it again.
            Me.Hide()
            Dim frm As New frm2Dplan
            frm.Show()

        Catch ex As Exception
            MsgBox((ex.Message), vbInformation, "Plan panel type")
        End Try
    End Sub

    Private Sub cmdBuild_Click(sender As Object, e As EventArgs) Handles cmdBuild.Click
        Try
            GetProjectDir()
            Dim intCount As Integer = PbPrj.lstTypesBuilt.Items.Count
            ' The array has intCount + 1 slots because VB array bounds are inclusive. The second
            ' loop runs to intCount and so also visits the extra slot, which stays Nothing and is
            ' skipped.
            Dim lstNames(intCount) As String

            Dim i As Integer
            Dim strFile As String
            Dim intSelectedCount As Integer
            ' Keeps each selected, non-empty name at its list index and blanks the rest, so
            ' positions match the listbox.
            For i = 0 To intCount - 1
                If PbPrj.lstTypesBuilt.GetSelected(i) And CStr(PbPrj.lstTypesBuilt.Items(i)) <> "" Then
                    lstNames(i) = PbPrj.lstTypesBuilt.Items(i)
                    intSelectedCount += 1
                Else
                    lstNames(i) = ""
                End If
            Next i
            If intSelectedCount = 0 Then
                MsgBox("You must Select a panel type To build first", vbExclamation, "  No Panel Type Selected")
            Else
                Dim comm As New SelreBex.v8.cComm

                ' Writes a numbered list to a temp ini file, and Count is rewritten after each
                ' entry. For example, with A.stl and C.stl selected out of three items, the file
                ' gets Count=2, 1=<3DSym>\A.stl and 2=<3DSym>\C.stl.
                strFile = comm.GetUserWinTemp & "PPTEMP00.TMP"

                intSelectedCount = 0
                For i = 0 To intCount
                    If lstNames(i) <> "" Then
                        intSelectedCount += 1
                        comm.INI_Write("List", "Count", intSelectedCount, strFile)
                        comm.INI_Write("List", intSelectedCount, strThe3DSym_Dir & "\" & lstNames(i), strFile)
                    End If
                Next i

                Me.Hide()

                psPlaceAPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\" + pmName + "\" + psPlaceAFilename
                If System.IO.File.Exists(psPlaceAPath) Then
                    ' Resetting the flag to False on disk and in memory makes Timer_Tick poll
                    ' again until a True value brings the form back.
                    comm.INI_Write("BuildPanel", "Build", "False", psPlaceAPath)
                    bBuild = False
                Else
                    MsgBox(psPlaceAPath + " IS NOT EXIST.")
                End If

                Dim cadCmd As New autoCadCommand
                ' The AutoCAD build command receives only the temp file path and reads the panel
                ' list from it.
                cadCmd.sendBuildMultAssyNewCommand(strFile)
            End If
        Catch ex As Exception
            MsgBox((ex.Message + Chr(13) + ex.ToString), vbInformation, "Build panel type")
        End Try


    End Sub

    ''' <summary>
    ''' Returns the value under the current user's registry key as text. It returns "" when the key
    ''' or value is missing or empty, or when reading it throws.
    ''' </summary>
    Function readLast(regFolder As String, subKey As String) As String
        readLast = ""
        Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(regFolder)

        If Not IsNothing(regKey) Then
            Try
                Dim regValue As Object = regKey.GetValue(subKey)
                If Not IsNothing(regValue) Then
                    Dim tmpValue As String = regValue.ToString()
                    If Not String.IsNullOrEmpty(tmpValue) Then
                        readLast = tmpValue
                    End If
                End If
            Catch
            End Try
        End If
    End Function

    Function psPlacementOptionGet() As String
        Dim tmpPlacementOpt As String = readLast("Software\\LanleVel, Inc.", regPsPlcmntOpts)
        ' Only the exact strings 2D, 3D or 2D3D are accepted. Any other stored value, or none,
        ' falls back to 2D3D when isWorkSpace is true and to 2D otherwise.
        If tmpPlacementOpt <> "" And (tmpPlacementOpt = d2 Or tmpPlacementOpt = d3 Or tmpPlacementOpt = d2d3) Then
            psPlacementOptionGet = tmpPlacementOpt
        Else
            If isWorkSpace() Then
                psPlacementOptionGet = d2d3
            Else
                psPlacementOptionGet = d2
            End If
        End If
    End Function


    ''' <summary>
    ''' Places a symbol for exactly one selected type. Selecting more than one clears the selection,
    ''' and selecting none only shows a message.
    ''' </summary>
    Private Sub cmdAssign_Click(sender As Object, e As EventArgs) Handles cmdAssign.Click
        Try
            Dim i As Integer
            Dim intSelectedCount As Integer
            GetProjectDir()
            For i = 0 To PbPrj.lstTypesBuilt.Items.Count - 1
                If PbPrj.lstTypesBuilt.GetSelected(i) And _
                   CStr(PbPrj.lstTypesBuilt.Items(i)) <> "" Then
                    intSelectedCount += 1
                End If
            Next i


            If intSelectedCount > 1 Then
                MsgBox("You can Not assign more than one panel type at a time." + Chr(13) + _
                       "Make sure that you only have one panel type selected, then try again.", vbExclamation, _
                       "  Can't Assign Multiple Panel Types")
                PbPrj.lstTypesBuilt.ClearSelected()
            ElseIf intSelectedCount <= 0 Then
                MsgBox("Please select a Panel Type to assign from the 'Available Types' list.", vbInformation, _
                       "  No Panel Type Selected To Assign")

            Else
                Dim strType As String = PbPrj.lstTypesBuilt.SelectedItem

                If strType = "" Then
                    MsgBox("You must select a panel type first", vbExclamation, "  No Panel Type Selected")
                    Exit Sub
                End If

                ' Drops the last four characters, the file extension, so "WALL1.stl" becomes
                ' "WALL1". A name shorter than four characters throws, and the Catch reports it.
                strType = strType.Remove(Len(strType) - 4)

                Me.Hide()

                Dim assignSym As New AssignSymbol
                Dim pOpt As String = psPlacementOptionGet()
                ' Any option other than 2D3D or 2D, which in practice means 3D, places only the 3D
                ' symbol.
                If pOpt = d2d3 Then
                    assignSym.Place2D3DSymbol(strType)
                ElseIf pOpt = d2 Then
                    assignSym.Place2DSymbol(strType)
                Else
                    assignSym.Place3DSymbol(strType)
                End If

                ' The form reappears after placement with Design focused, ready for the next type.
                Me.Show()
                cmdDesign.Focus()

            End If
        Catch ex As Exception
            MsgBox((ex.Message + Chr(13) + ex.ToString), vbInformation, "Assign panel type")
        End Try
    End Sub

    ''' <summary>
    ''' Needs both a selected type and a width. This handler has no Try, so errors from the command
    ''' reach the caller.
    ''' </summary>
    Private Sub cmdPlace_Click(sender As Object, e As EventArgs) Handles cmdPlace.Click
        GetProjectDir()
        Dim strPanelType As String = PbPrj.lstTypesBuilt.SelectedItem
        Dim strWidth As String = PbPrj.lstTypeWidths.SelectedItem

        If strPanelType Is Nothing Or strPanelType = "" Or strWidth Is Nothing Or strWidth = "" Then
            MsgBox("Please select a type to place.", vbInformation)
            Exit Sub
        End If

        ' get the type without the STL extension
        strPanelType = strPanelType.Substring(0, strPanelType.Length - 4)

        ' For catalog codes other than TFF and HPT, the width is prefixed to the type name. For
        ' example, width "24" and "P1.stl" become "24P1".
        If CatalogCode <> "TFF" And CatalogCode <> "HPT" Then
            strPanelType = strWidth + strPanelType
        End If

        Me.Hide()
        Dim cadCom As New autoCadCommand

        cadCom.sendPpnCommand(strPanelType)
        Me.Show()
    End Sub

    ''' <summary>
    ''' The form is hidden before validation, so every early exit shows it again. Len of Nothing is
    ''' 0, so having no selection is caught by the length test.
    ''' </summary>
    Private Sub btnElevated_Click(sender As Object, e As EventArgs) Handles cmdElevated.Click
        Me.Hide()
        Dim cadCom As New autoCadCommand

        Dim tmpStr As String = PbPrj.lstTypesBuilt.SelectedItem
        If Len(tmpStr) < 4 Then
            MsgBox("Please select a type to place.", vbInformation)
            Me.Show()
            Exit Sub
        End If
        ' Swaps the four-character extension for "_ELE", so "P1.stl" becomes "P1_ELE".
        Dim strPanelType As String = tmpStr.Remove(Len(tmpStr) - 4) + "_ELE"
        cadCom.sendPpnCommand(strPanelType)

        Me.Show()
    End Sub

    ''' <summary>
    ''' Moves the form to the top-right corner of the working area of the screen that contains its
    ''' current location.
    ''' </summary>
    Private Sub setFormLocation()

        Dim currentScreen = Windows.Forms.Screen.FromPoint(Me.Location)
        Me.Location = New Point(currentScreen.WorkingArea.Right - Me.Width,
                                currentScreen.WorkingArea.Top)
    End Sub


End Class
