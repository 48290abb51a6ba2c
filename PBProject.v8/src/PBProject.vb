' Runs a panel where the user creates or opens a project folder whose name ends in ".PRJ" and
' holds 3DSYM, DRAWINGS and SIFFILES subfolders, then browses the .msb type files in 3DSYM.
' LoadProject has to run first. It stores the INI file name and path that later INI reads and
' writes pass along, restores the saved project, and derives the three subfolder paths. Creating
' or opening a project rewrites those INI keys and clears the lists. Picking a type reads its PW=
' lines into the width list and loads a matching .Jpeg from SIFFILES into bmpPanelType for
' display. CurrentSelectedType and LastWidthSelected carry the selection from one handler to the
' next.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports SelreBex.v8

<ToolboxBitmap(GetType(PBProject), "sif.bmp")> _
Public Class PBProject

#Region "Public Variables"
    Public ProjectLocation As String
    ''' <summary>
    ''' The three folder paths are always ProjectPath plus "\3DSYM", "\DRAWINGS" or "\SIFFILES". All
    ''' three are empty when no project is loaded.
    ''' </summary>
    Public the3DSym_Dir As String
    Public Drawings_Dir As String
    Public SIFFiles_Dir As String
    ''' <summary>
    ''' Set by LoadProject and passed to every INI_Read and INI_Write call in this class.
    ''' </summary>
    Public INIPath As String
    Public IniFileName As String
    ''' <summary>
    ''' Set to True only by the close button and reported through PanelClose. Nothing in this class
    ''' sets it back to False.
    ''' </summary>
    Public ClosePanelBuilder As Boolean
    ''' <summary>
    ''' Used as the starting folder for browsing and as the fallback working directory when no
    ''' project path is saved.
    ''' </summary>
    Public myDocument As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    ''' <summary>
    ''' Holds the selected .msb file name up to its first dot, or "" when nothing is selected. For
    ''' example, "PANEL1.msb" gives "PANEL1".
    ''' </summary>
    Public CurrentSelectedType As String
    ''' <summary>
    ''' Mirrors the text of the selected width. RefreshTypeWidthList uses it to reselect that width
    ''' after the list is rebuilt.
    ''' </summary>
    Public LastWidthSelected As String
#End Region

#Region "Private Variables"
    Private Design As Boolean
    ''' <summary>
    ''' A copy of the type's .Jpeg drawn into a new Bitmap, so the file itself is not kept open. It
    ''' is Nothing when the type has no image.
    ''' </summary>
    Private bmpPanelType As Bitmap
    Private bAcad As Boolean
    Private theProjectName As String
    Private theProjectPath As String
#End Region

#Region "Constructors"
#End Region

#Region "Destructors"
#End Region

#Region "Properties"

    ''' <summary>
    ''' Counts the .msb entries currently listed, not the files on disk.
    ''' </summary>
    Public ReadOnly Property PanelTypes() As Integer
        Get
            Return lstTypesBuilt.Items.Count
        End Get
    End Property

    <Browsable(False)>
    Property ACAD() As Boolean
        Get
            Return bAcad
        End Get
        Set(value As Boolean)
            bAcad = value
        End Set
    End Property

    ''' <summary>
    ''' Sets or returns the project name
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(False)>
    Property ProjectName() As String
        Get
            Return theProjectName
        End Get
        Set(ByVal value As String)
            theProjectName = value
        End Set
    End Property
    <Browsable(False)>
    Property ProjectPath() As String
        Get
            Return theProjectPath
        End Get
        Set(ByVal value As String)
            theProjectPath = value
        End Set
    End Property

#End Region

#Region "Events"

    Public Function PanelClose() As Boolean
        Return ClosePanelBuilder
    End Function

#End Region

#Region "Methods"

    ''' <summary>
    ''' Matches the catalog code exactly against the listed codes. For example, "TST" gives
    ''' "ProjectPanel for Transit", and any other code gives plain "ProjectPanel" with no "for".
    ''' </summary>
    Public Function SetFormCaption(ByVal CatalogCode As String) As String
        Dim rt As String = "ProjectPanel for "
        Select Case CatalogCode
            Case "TOS"
                Return rt & "T/O/S"
            Case "TLE"
                Return rt & "TLE - Leverage"
            Case "TQL"
                Return rt & "TQL - Express Leverage"
            Case "TST"
                Return rt & "Transit"
            Case "RIE"
                Return rt & "IE"
            Case "TDI"
                Return rt & "Deistrict"
            Case Else
                Return "ProjectPanel"
        End Select
    End Function

    ''' <summary>
    ''' Must be called before the other methods, because IniFileName and INIPath stay unset until it
    ''' runs.
    ''' </summary>
    Public Sub LoadProject(ByVal strIniPath As String, ByVal strIniFileName As String, ByVal Iconn As Icon)

        Dim e As cComm = New cComm
        icon_icon = Iconn

        IniFileName = strIniFileName
        INIPath = strIniPath

        ' Both values come back as "" when the INI has no saved project.
        ProjectPath = e.INI_Read(IniFileName, "Project Path", INIPath, "")
        ProjectName = e.INI_Read(IniFileName, "Project Name", INIPath, "")

        ' ChDir acts as an existence test for the saved folder. If it fails, the catch clears all
        ' five values and writes the empties back, so the next load starts with no project.
        Try
            If ProjectPath = "" Then
                ChDir(myDocument)
            Else
                ChDir(ProjectPath)
            End If
        Catch ex As Exception
            ProjectName = ""
            ProjectPath = ""
            the3DSym_Dir = ""
            Drawings_Dir = ""
            SIFFiles_Dir = ""
            e.INI_Write(IniFileName, "Project Path", ProjectPath, INIPath)
            e.INI_Write(IniFileName, "Project Name", ProjectName, INIPath)
            e.INI_Write(IniFileName, "3DSym Path", the3DSym_Dir, INIPath)
            e.INI_Write(IniFileName, "Drawing Path", Drawings_Dir, INIPath)
            e.INI_Write(IniFileName, "SIF Path", SIFFiles_Dir, INIPath)

        End Try
        ' A string compared with > "" is true for any non-empty path, so the subfolder paths are
        ' derived only when a project path survived the check above.
        If ProjectPath > "" Then
            the3DSym_Dir = ProjectPath & "\3DSYM"
            Drawings_Dir = ProjectPath & "\DRAWINGS"
            SIFFiles_Dir = ProjectPath & "\SIFFILES"
        Else
            the3DSym_Dir = ""
            Drawings_Dir = ""
            SIFFiles_Dir = ""
        End If

    End Sub

    ''' <summary>
    ''' Dir returns bare file names matching the pattern, and Dir() with no argument continues the
    ''' same search. The loop ends when it returns "", which VB treats as equal to Nothing. DoEvents
    ''' keeps the UI painting during long listings.
    ''' </summary>
    Public Sub UpdateTypeList()
        Dim strFf As String

        lstTypeWidths.Items.Clear()
        lstTypeWidths.Refresh()

        With lstTypesBuilt
            .Items.Clear()
            .Refresh()
            strFf = Dir(the3DSym_Dir & "\*.msb")
            Do Until strFf = Nothing
                .Items.Add(strFf)
                strFf = Dir()
                System.Windows.Forms.Application.DoEvents()
            Loop
        End With

    End Sub

    ''' <summary>
    ''' Selects the first width whose text equals LastWidthSelected. With no match, the selection is
    ''' left as it was.
    ''' </summary>
    Private Sub RefreshTypeWidthList()
        With lstTypeWidths
            If .Items.Count > 0 Then
                Dim i As Integer
                For i = 0 To .Items.Count - 1
                    If CStr(.Items(i)) = LastWidthSelected Then
                        .SetSelected(i, True)
                        Exit For
                    End If
                Next
            End If
        End With

    End Sub
    Public Sub RestorPanelTypeList(ByVal strPanelTypeName As String)
        Dim cc As cComm
        cc = New cComm

        cc.HightlightPanelTypeList(lstTypesBuilt, ".msb", strPanelTypeName)
        ' Runs after the type list is highlighted, so the saved width is reselected in the width
        ' list as it now stands.
        RefreshTypeWidthList()
    End Sub

    Public Sub UpdateUI(ByVal strPanelTypeName As String)
        Dim cc As cComm
        cc = New cComm

        ' Selecting a type or a width overwrites LastWidthSelected, so it is kept here.
        Dim prevWidth As String = LastWidthSelected
        cc.HightlightPanelTypeList(lstTypesBuilt, ".msb", strPanelTypeName)

        If strPanelTypeName > "" Then
            UpdatePanelWidthList(strPanelTypeName & ".msb")
            ' Selecting index 0 fires lstTypeWidths_SelectedIndexChanged, which overwrites
            ' LastWidthSelected with the first width.
            If lstTypeWidths.Items.Count > 0 Then lstTypeWidths.SetSelected(0, True)
            ' Shows whatever bmpPanelType and CurrentSelectedType already hold. No image is loaded
            ' here.
            DisplayPanelTypeBitmap()
        End If
        ' The earlier width is put back only if the new list still has it. For example, with a
        ' previous width of "24" and widths "18" and "24", the "18" selected above is replaced by
        ' "24" when RefreshTypeWidthList runs.
        If prevWidth > "" AndAlso lstTypeWidths.Items.Contains(prevWidth) Then LastWidthSelected = prevWidth

        RefreshTypeWidthList()
        Me.lblProjectName.Text = ProjectName
    End Sub

    ''' <summary>
    ''' Returns "" when the dialog is cancelled, and callers treat "" as a cancel.
    ''' </summary>
    Private Function BrowseForProjectFolder(ByVal Desc As String, ByVal SelectPath As String) As String
        Dim bi As FolderBrowserDialog = Me.FolderBrowser
        With bi
            .Description = Desc
            .SelectedPath = SelectPath
            If FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return .SelectedPath
            End If
        End With
        Return ""
    End Function
    ''' <summary>
    ''' ProjectPath is created before its subfolders, so an existing project folder fails at the
    ''' first MkDir and reaches the exists branch. Any other error returns False with the name and
    ''' path left as they were.
    ''' </summary>
    Private Function CreateTheProjectFolders() As Boolean
        Dim e As cComm
        e = New cComm

        'Create SubFolders
        Try
            MkDir(ProjectPath)
            MkDir(ProjectPath & "\3DSYM")
            MkDir(ProjectPath & "\DRAWINGS")
            MkDir(ProjectPath & "\SIFFILES")
        ' Mono's MkDir raises error 57 for a folder that exists, where .NET raises 75.
        Catch When Err.Number = 75 Or Err.Number = 57
            MsgBox("The Project  """ & ProjectName & """  already exist." & vbCr & vbCr & _
                   "Please pick a location to place your new project that does not already contain a project, or select a different project name.", vbExclamation, _
                   "  Invalid Project Location")
            ProjectName = ""
            ProjectPath = ""
            lblProjectName.Text = ProjectName
            Return False
        Catch
            MsgBox(Err.Source & " caused an error while trying to create your project." & vbCr & vbCr & "Error Number  =  " & Err.Number & vbCr & "Error Description  =  " & Err.Description & vbCr & vbCr & "Would you like to try to continue create the project?", vbInformation)
            Return False
        End Try

        ' Only the path and name keys are written here. The subfolder keys are left to
        ' UpdateProject_INIFile.
        the3DSym_Dir = ProjectPath & "\3DSYM"
        Drawings_Dir = ProjectPath & "\DRAWINGS"
        SIFFiles_Dir = ProjectPath & "\SIFFILES"

        'write out project path and project name to INI file for this application
        e.INI_Write(IniFileName, "Project Path", ProjectPath, INIPath)
        e.INI_Write(IniFileName, "Project Name", ProjectName, INIPath)
        Return True
    End Function
    ''' <summary>
    ''' Writes all five project keys, so the INI matches the current fields, including empty values.
    ''' </summary>
    Public Sub UpdateProject_INIFile()
        Dim cc As cComm
        cc = New cComm

        cc.INI_Write(IniFileName, "Project Path", ProjectPath, INIPath)
        cc.INI_Write(IniFileName, "Project Name", ProjectName, INIPath)
        cc.INI_Write(IniFileName, "3DSym Path", the3DSym_Dir, INIPath)
        cc.INI_Write(IniFileName, "Drawing Path", Drawings_Dir, INIPath)
        cc.INI_Write(IniFileName, "SIF Path", SIFFiles_Dir, INIPath)

        cc = Nothing
    End Sub

    ''' <summary>
    ''' The two selection strings are reset after the lists are cleared, so they end up empty
    ''' whatever the list handlers set during clearing.
    ''' </summary>
    Private Sub ClearAll()

        With lstTypesBuilt
            .Items.Clear()
            .Refresh()
        End With
        With lstTypeWidths
            .Items.Clear()
            .Refresh()
        End With
        UpdatePicPanelType(Nothing)
        CurrentSelectedType = ""
        LastWidthSelected = ""

    End Sub

    ''' <summary>
    ''' Checks whether the selected folder is a valid project folder -- its name must end with ".PRJ" and it must contain the project subfolders
    ''' </summary>
    ''' <param name="FolderPathToCheck">The path to check for the necessary folders</param>
    ''' <returns>Boolean, as to whether it has the valid folder structure.</returns>
    Private Function CheckTheProjectFolders(ByRef FolderPathToCheck As String) As Boolean
        ' Basic validation: ensure it is not null or whitespace
        If String.IsNullOrWhiteSpace(FolderPathToCheck) Then
            Return False
        End If

        ' Normalize the path (trim trailing directory separators)
        Dim normalizedPath As String = FolderPathToCheck.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)

        ' Check if the project folder itself has the required extension
        If Not normalizedPath.EndsWith(".PRJ", StringComparison.OrdinalIgnoreCase) Then
            Return False
        End If

        ' Define the required subfolders relative to normalizedPath
        ' Note: Empty string for the base project path
        Dim subfolders As String() = {
            "",
            "3DSYM",
            "DRAWINGS",
            "SIFFILES"
        }

        ' Check existence of each required subfolder
        For Each subfolder In subfolders
            Dim pathToCheck As String

            ' The empty entry tests the project folder itself. All four folders must exist, and
            ' the first missing one ends the check with False.
            If subfolder.Length = 0 Then
                pathToCheck = normalizedPath
            Else
                pathToCheck = Path.Combine(normalizedPath, subfolder)
            End If

            If Not Directory.Exists(pathToCheck) Then
                Return False
            End If
        Next
        ' Because the parameter is ByRef, the caller's path is replaced by the trimmed form. For
        ' example, "C:\Jobs\A.PRJ\" becomes "C:\Jobs\A.PRJ", so the caller can split on the last
        ' separator.
        FolderPathToCheck = normalizedPath

        Return True
    End Function

    Public Sub UpdatePicPanelType(ByVal pic As Bitmap)
        If pic Is Nothing Then
            picPanelType.Image = Nothing
        Else
            picPanelType.Image = pic
        End If
        ' Refresh forces an immediate repaint, so a cleared image disappears at once.
        picPanelType.Refresh()
    End Sub

    ''' <summary>
    ''' Does nothing when no type is selected or no bitmap was loaded, and the current picture
    ''' stays.
    ''' </summary>
    Private Sub DisplayPanelTypeBitmap()
        If CurrentSelectedType = Nothing Or bmpPanelType Is Nothing Then Exit Sub

        Dim pb As PictureBox = picPanelType
        pnlPicContainer.AutoScroll = False
        pb.Image = Nothing
        ' The box is reset to 310 by 255 before sizing. For example, a 400 by 200 image is wider
        ' than 310, so it gets AutoSize and a scrolling container. A 200 by 100 image is centered
        ' instead.
        pb.Size = New Size(310, 255)
        pb.Location = New Point(4, 5)
        If bmpPanelType.Height > pb.Height Or bmpPanelType.Width > pb.Width Then
            pnlPicContainer.AutoScroll = True
            pb.SizeMode = PictureBoxSizeMode.AutoSize
        Else
            pb.SizeMode = PictureBoxSizeMode.CenterImage
        End If

        UpdatePicPanelType(bmpPanelType)

    End Sub

    Private Sub cmdProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewProject.Click
        Dim MsgRt As MsgBoxResult

        ' This local shadows the ProjectName property. The code below writes Me.ProjectName where
        ' it means the property.
        Dim ProjectName As String = ""
        Dim InputBox As New frmInputBox

        Try
            Dim newPath = BrowseForProjectFolder("Please select a folder to put new project in :" & vbCr & _
                                                 "(Folder should NOT end with "".PRJ"" )", myDocument)

            'Check if they pressed "Cancel"
            If newPath = "" Then Exit Sub

            'Check if they have chosen a path name instead of file name
            If UCase(newPath).EndsWith(".PRJ") Then
                ' A folder that itself ends in ".PRJ" is refused as a location, as the browse
                ' prompt asks.
                If UCase(newPath.Substring(Math.Abs(Len(newPath) - 4), 4)) = ".PRJ" Then
                    MsgBox("Invalid folder was selected to locate the new project in." & vbCr & vbCr, vbExclamation, _
                       "  Invalid Folder Selected")
                    Exit Sub
                End If
            Else
                ' The name is taken from m_ProjectName after the dialog closes. Cancelling and
                ' then answering No empties it, so the loop asks again until a name is given.
                While ProjectName = ""
                    Dim Result As DialogResult = InputBox.ShowDialog("Enter Project Name", _
                            "Please enter the name of your new project:" & vbCr & _
                            vbCr & "(  i.e.  -  'My Project'  )" & vbCr & _
                            "* NOTE - Project name length limit = 75 characters", _
                            "MyProject", "My Project", False)

                    'If user presses Cancel
                    If Result = DialogResult.Cancel Then
                        MsgRt = MsgBox("Are you sure you do not want to create new project?", _
                               MsgBoxStyle.YesNo Or vbDefaultButton2, _
                               "Cancel Input New Project")

                        If MsgRt = MsgBoxResult.Yes Then
                            m_ProjectName = ""
                            Exit Sub
                        Else
                            m_ProjectName = ""
                        End If
                    End If
                    ProjectName = m_ProjectName
                End While

                'Verify current information
                MsgRt = MsgBox("The selected Project Location  =  " & newPath & vbCr & _
                               "The selected Project Name      =  " & ProjectName & vbCr & vbCr & _
                               "Create this project ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, _
                               "  Verify Information")

                'Redo field input if NO was selected to Verify Information
                If MsgRt = MsgBoxResult.No Then Exit Sub

                ' The length test keeps Substring from getting a negative start. For example,
                ' "Job" gives "Job.prj", "Plant" gives "Plant.prj", and "A.PRJ" is left unchanged.
                Dim int1 As Integer = Len(ProjectName)

                If int1 < 4 Then
                    ProjectName = ProjectName & ".prj"
                Else
                    If UCase(ProjectName.Substring(Len(ProjectName) - 4, 4)) <> ".PRJ" Then
                        ProjectName = ProjectName & ".prj"
                    End If
                End If

                Me.ProjectName = ProjectName

                ' Joins with a single backslash whether or not the browsed path ends in one. For
                ' example, "C:\" and "Job.prj" give "C:\Job.prj".
                If newPath.Substring(Len(newPath) - 1, 1) = "\" Then
                    ProjectPath = newPath & Me.ProjectName
                Else
                    ProjectPath = newPath & "\" & Me.ProjectName
                End If

                'Create the project folders
                If CreateTheProjectFolders() = False Then Exit Sub
                lblProjectName.Text = Me.ProjectName

                ' Adds the three subfolder keys that CreateTheProjectFolders does not write.
                UpdateProject_INIFile()

                ' A new project has no types yet, so both lists and the picture are emptied.
                ClearAll()
            End If

        Catch ex As Exception
            ' Any other exception during the dialogs or path handling is reported here rather than
            ' passed to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Create a new project")
        End Try
    End Sub

    Private Sub Open_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenProject.Click
        Dim sNewPath As String
        Dim msgrt As MsgBoxResult
        Dim newProject, newPath As String
        Dim nPos As Integer

        'this beginning of the folder search will default to selecting the current project
        If ProjectPath > "" Then
            sNewPath = BrowseForProjectFolder("Please locate project folder to open :" & vbCr & _
                                                 "( Project folder name should end with "".PRJ"" )", ProjectPath)
        Else
            sNewPath = BrowseForProjectFolder("Please locate project folder to open :" & vbCr & _
                                                 "( Project folder name should end with "".PRJ"" )", myDocument)
        End If

        'Check if they pressed "Cancel"
        If sNewPath = "" Then Exit Sub

        'Only looks at the last project folder by design
        If CheckTheProjectFolders(sNewPath) Then
            ' Taking the later of the two separators also handles paths that use "/".
            nPos = Math.Max(InStrRev(sNewPath, "\"), InStrRev(sNewPath, "/"))
            newProject = Mid(sNewPath, nPos + 1)
            ' InStrRev is 1-based and Substring 0-based, so length nPos - 1 stops just before the
            ' last folder separator. For "C:\Jobs\A.PRJ", nPos is 8, newProject is "A.PRJ" and newPath is
            ' "C:\Jobs".
            newPath = sNewPath.Substring(0, nPos - 1)

            msgrt = MsgBox("The selected Project Location  =  " & newPath & vbCr & _
                           "The selected Project Name      =  " & newProject & vbCr & vbCr & _
                           "Open this project ?" _
                           , MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "  Verify Information")

            'Redo field input if NO was selected to Verify Information
            If msgrt = MsgBoxResult.Yes Then
                ' The project path is rebuilt from its parent and name with a backslash, then the
                ' subfolder paths are derived from it.
                Me.ProjectName = newProject
                Me.ProjectPath = newPath & "\" & ProjectName
                the3DSym_Dir = ProjectPath & "\3DSYM"
                Drawings_Dir = ProjectPath & "\DRAWINGS"
                SIFFiles_Dir = ProjectPath & "\SIFFILES"
                UpdateProject_INIFile()
                lblProjectName.Text = ProjectName
            Else
                'We do not want to update any information on the user control
            End If

            ' This runs after either answer, so on No the list is rebuilt from whichever project
            ' was already loaded.
            ClearAll()
            With lstTypesBuilt
                .Items.Clear()
                .Refresh()
                Dim fileName As String
                fileName = Dir(the3DSym_Dir & "\*.msb")
                Do Until fileName = Nothing
                    .Items.Add(fileName)
                    fileName = Dir()
                    System.Windows.Forms.Application.DoEvents()
                Loop
            End With

        Else
            MsgBox("Invalid project folder was selected.  Can not open the project.", vbExclamation, _
                       "  Invalid Folder Selected")
        End If

    End Sub

    Private Sub cmdCloseProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCloseProject.Click
        Design = False
        ClosePanelBuilder = True
        ' Dropping the bitmap makes a later DisplayPanelTypeBitmap do nothing until a type is
        ' picked again.
        bmpPanelType = Nothing
        UpdatePicPanelType(Nothing)
    End Sub

    Private Sub lstTypeWidths_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypeWidths.SelectedIndexChanged
        If lstTypeWidths.SelectedItem IsNot Nothing Then
            ' Keeps LastWidthSelected in step with the width list. It becomes "" when the
            ' selection is cleared.
            LastWidthSelected = CStr(lstTypeWidths.SelectedItem)
        Else
            LastWidthSelected = ""
        End If
    End Sub

    Private Sub lstTypesBuilt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypesBuilt.SelectedIndexChanged
        Dim fileName As String = ""

        If lstTypesBuilt.SelectedIndex >= 0 And lstTypesBuilt.Items.Count > 0 Then
            CurrentSelectedType = lstTypesBuilt.SelectedItem.ToString
            ' Cuts at the first dot, so "P1.v2.msb" gives "P1", and the image looked up is
            ' "P1.Jpeg". Entries from the *.msb listing always contain a dot.
            CurrentSelectedType = CurrentSelectedType.Substring(0, CurrentSelectedType.IndexOf("."))
            fileName = CStr(lstTypesBuilt.SelectedItem)

            UpdatePanelWidthList(fileName)

            ' Selecting the first width fires the width handler, which sets LastWidthSelected to
            ' it.
            If lstTypeWidths.Items.Count > 0 Then lstTypeWidths.SetSelected(0, True)

            'Update picture based on type selected
            fileName = fileName.Substring(0, fileName.IndexOf("."))
            CurrentSelectedType = fileName
            Dim TypeName As String = SIFFiles_Dir & "\" & fileName & ".Jpeg"

            'Load original image off file - note that this will lock the file until it is disposed
            Dim img As Image
            If System.IO.File.Exists(TypeName) Then
                ' The path is built with backslashes. They are swapped for the platform separator
                ' before the file is opened.
                img = Image.FromFile(TypeName.Replace("\", Path.DirectorySeparatorChar))
            Else
                img = Nothing
            End If

            If img Is Nothing Then
                bmpPanelType = Nothing
            Else
                ' Drawing the loaded image into a new bitmap of the same size lets img be
                ' disposed, which releases the file. Nearest-neighbour drawing at 1:1 copies the
                ' pixels without smoothing.
                bmpPanelType = New Bitmap(img.Width, img.Height)

                Dim canvas As Graphics = Graphics.FromImage(bmpPanelType)
                canvas.SmoothingMode = SmoothingMode.None
                canvas.InterpolationMode = InterpolationMode.NearestNeighbor
                canvas.PixelOffsetMode = PixelOffsetMode.HighSpeed
                canvas.DrawImage(img, 0, 0, img.Width, img.Height)

                canvas.Dispose()

                'we have got the image, we can release all other resources
                img.Dispose()
            End If

            DisplayPanelTypeBitmap()
        Else
            CurrentSelectedType = ""
        End If
    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowser.HelpRequest

    End Sub

    ''' <summary>
    ''' A click below the last item, where IndexFromPoint gives -1, clears the type selection, the
    ''' widths and the picture while a type is selected.
    ''' </summary>
    Private Sub lstTypesBuilt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstTypesBuilt.MouseDown
        Dim i, items, index As Integer
        items = lstTypesBuilt.Items.Count
        index = lstTypesBuilt.IndexFromPoint(e.X, e.Y)

        If lstTypesBuilt.SelectedItem IsNot Nothing Then
            CurrentSelectedType = lstTypesBuilt.SelectedItem.ToString
            CurrentSelectedType = CurrentSelectedType.Substring(0, CurrentSelectedType.IndexOf("."))
        Else
            CurrentSelectedType = ""
        End If
        Dim NumSelection As Integer
        If index = -1 And lstTypesBuilt.SelectedIndex >= 0 Then
            lstTypesBuilt.ClearSelected()
            lstTypeWidths.Items.Clear()
            UpdatePicPanelType(Nothing)
            bmpPanelType = Nothing
            Exit Sub
        End If

        For i = 0 To items - 1
            If lstTypesBuilt.GetSelected(i) Then
                Dim cc As cComm
                cc = New cComm
                NumSelection += 1
                ' Calls are made in index order, so with several items selected, the highest
                ' selected index is the last one passed to INI_Write.
                cc.INI_Write("FileList", "List", CStr(i), INIPath)
                cc = Nothing
            End If
        Next

        If NumSelection = 1 Then

            'this where we are going to post multiple widths
        End If
    End Sub

    ''' <summary>
    ''' A missing .msb file leaves the width list unchanged rather than empty.
    ''' </summary>
    Private Sub UpdatePanelWidthList(ByVal FileString As String)
        Dim manyfiles As String

        manyfiles = the3DSym_Dir & "\" & FileString

        If Not System.IO.File.Exists(manyfiles) Then Exit Sub

        ' File number 1 is fixed, so it is closed first in case another caller left it open.
        FileClose(1)
        Try
            Dim w As String
            Dim W2 As String
            With lstTypeWidths
                .Items.Clear()
                .BeginUpdate()
                FileOpen(1, manyfiles, OpenMode.Input)
                While Not EOF(1)
                    w = LineInput(1)
                    If w > "" Then
                        ' Only lines starting with "PW=" in exactly that case count. The rest is
                        ' trimmed, so "PW= 24 " adds "24", and empty values and repeats are
                        ' skipped.
                        If w.StartsWith("PW=", StringComparison.Ordinal) Then
                            W2 = Trim(w.Substring(3))
                            If W2 <> "" Then
                                If Not OnList(W2) Then
                                    .Items.Add(W2)
                                End If
                            End If
                        End If
                    End If
                End While
                .EndUpdate()
            End With
            Application.DoEvents()
            FileClose(1)
        Catch xx As Exception
            FileClose(1)
            ' EndUpdate balances the BeginUpdate above, so the list repaints again after a read
            ' error.
            lstTypeWidths.EndUpdate()
            MsgBox(xx.Message & vbCr & xx.ToString, MsgBoxStyle.Critical, "ProjectPanel - Error")
        End Try
    End Sub

    ''' <summary>
    ''' A linear, exact text comparison against every width already listed.
    ''' </summary>
    Private Function OnList(ByRef sEntry As String) As Boolean
        Dim i As Integer
        For i = 0 To lstTypeWidths.Items.Count - 1
            If CStr(lstTypeWidths.Items(i)) = sEntry Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Clicking the control's background clears the type selection, which lets the selection
    ''' handler reset CurrentSelectedType.
    ''' </summary>
    Private Sub PBProject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        lstTypesBuilt.ClearSelected()

    End Sub

#End Region

End Class
