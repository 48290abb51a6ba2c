<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PBProject
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        btnOpenProject = New Button()
        lblProjectName = New Label()
        Label1 = New Label()
        Label2 = New Label()
        cmdCloseProject = New Button()
        cmdNewProject = New Button()
        lstTypesBuilt = New ListBox()
        lstTypeWidths = New ListBox()
        pnlPicContainer = New Panel()
        picPanelType = New PictureBox()
        Label5 = New Label()
        Label4 = New Label()
        Label3 = New Label()
        ToolTip = New System.Windows.Forms.ToolTip(components)
        FolderBrowser = New FolderBrowserDialog()
        Label6 = New Label()
        pnlPicContainer.SuspendLayout()
        CType(picPanelType, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' btnOpenProject
        ' 
        btnOpenProject.Font = New Font("Microsoft Sans Serif", 7.8F)
        btnOpenProject.Location = New Point(131, 60)
        btnOpenProject.Margin = New Padding(4)
        btnOpenProject.Name = "btnOpenProject"
        btnOpenProject.Size = New Size(120, 31)
        btnOpenProject.TabIndex = 44
        btnOpenProject.Text = "Open Project"
        ToolTip.SetToolTip(btnOpenProject, "Open an Existing Project")
        btnOpenProject.UseVisualStyleBackColor = True
        ' 
        ' lblProjectName
        ' 
        lblProjectName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblProjectName.AutoSize = True
        lblProjectName.Font = New Font("Microsoft Sans Serif", 7.8F)
        lblProjectName.ForeColor = Color.Blue
        lblProjectName.Location = New Point(4, 23)
        lblProjectName.Margin = New Padding(4, 0, 4, 0)
        lblProjectName.Name = "lblProjectName"
        lblProjectName.Size = New Size(129, 16)
        lblProjectName.TabIndex = 42
        lblProjectName.Text = "ProjectPanel Builder"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 7.8F)
        Label1.Location = New Point(4, 4)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(92, 16)
        Label1.TabIndex = 41
        Label1.Text = "Project Name:"
        ' 
        ' Label2
        ' 
        Label2.BackColor = SystemColors.ButtonShadow
        Label2.Location = New Point(-3, 50)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(667, 2)
        Label2.TabIndex = 43
        ' 
        ' cmdCloseProject
        ' 
        cmdCloseProject.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        cmdCloseProject.Font = New Font("Microsoft Sans Serif", 7.8F)
        cmdCloseProject.Location = New Point(333, 60)
        cmdCloseProject.Margin = New Padding(4)
        cmdCloseProject.Name = "cmdCloseProject"
        cmdCloseProject.Size = New Size(87, 31)
        cmdCloseProject.TabIndex = 45
        cmdCloseProject.Text = "&Close"
        ToolTip.SetToolTip(cmdCloseProject, "Close Panel Builder")
        cmdCloseProject.UseVisualStyleBackColor = True
        ' 
        ' cmdNewProject
        ' 
        cmdNewProject.Font = New Font("Microsoft Sans Serif", 7.8F)
        cmdNewProject.Location = New Point(3, 60)
        cmdNewProject.Margin = New Padding(4)
        cmdNewProject.Name = "cmdNewProject"
        cmdNewProject.Size = New Size(120, 31)
        cmdNewProject.TabIndex = 46
        cmdNewProject.Text = "New Project"
        ToolTip.SetToolTip(cmdNewProject, "Create a New Project")
        cmdNewProject.UseVisualStyleBackColor = True
        ' 
        ' lstTypesBuilt
        ' 
        lstTypesBuilt.BorderStyle = BorderStyle.FixedSingle
        lstTypesBuilt.Cursor = Cursors.Hand
        lstTypesBuilt.Font = New Font("Microsoft Sans Serif", 7.8F)
        lstTypesBuilt.FormattingEnabled = True
        lstTypesBuilt.ItemHeight = 16
        lstTypesBuilt.Location = New Point(3, 118)
        lstTypesBuilt.Margin = New Padding(4)
        lstTypesBuilt.Name = "lstTypesBuilt"
        lstTypesBuilt.SelectionMode = SelectionMode.MultiExtended
        lstTypesBuilt.Size = New Size(193, 178)
        lstTypesBuilt.TabIndex = 53
        lstTypesBuilt.TabStop = False
        ' 
        ' lstTypeWidths
        ' 
        lstTypeWidths.BorderStyle = BorderStyle.FixedSingle
        lstTypeWidths.Cursor = Cursors.Hand
        lstTypeWidths.Font = New Font("Microsoft Sans Serif", 7.8F)
        lstTypeWidths.FormattingEnabled = True
        lstTypeWidths.ItemHeight = 16
        lstTypeWidths.Location = New Point(201, 118)
        lstTypeWidths.Margin = New Padding(4)
        lstTypeWidths.Name = "lstTypeWidths"
        lstTypeWidths.Size = New Size(118, 178)
        lstTypeWidths.TabIndex = 54
        lstTypeWidths.TabStop = False
        ' 
        ' pnlPicContainer
        ' 
        pnlPicContainer.AutoScroll = True
        pnlPicContainer.BackColor = Color.White
        pnlPicContainer.BorderStyle = BorderStyle.FixedSingle
        pnlPicContainer.Controls.Add(picPanelType)
        pnlPicContainer.Location = New Point(3, 332)
        pnlPicContainer.Margin = New Padding(4)
        pnlPicContainer.Name = "pnlPicContainer"
        pnlPicContainer.Size = New Size(417, 292)
        pnlPicContainer.TabIndex = 55
        ' 
        ' picPanelType
        ' 
        picPanelType.BackColor = Color.White
        picPanelType.Location = New Point(4, 6)
        picPanelType.Margin = New Padding(4)
        picPanelType.Name = "picPanelType"
        picPanelType.Size = New Size(406, 279)
        picPanelType.SizeMode = PictureBoxSizeMode.CenterImage
        picPanelType.TabIndex = 14
        picPanelType.TabStop = False
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 7.8F)
        Label5.Location = New Point(3, 315)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(96, 16)
        Label5.TabIndex = 58
        Label5.Text = "Panel Preview:"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 7.8F)
        Label4.Location = New Point(199, 98)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(111, 16)
        Label4.TabIndex = 57
        Label4.Text = "Available Widths:"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 7.8F)
        Label3.Location = New Point(3, 98)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(109, 16)
        Label3.TabIndex = 56
        Label3.Text = "Available Types:"
        ' 
        ' Label6
        ' 
        Label6.BackColor = SystemColors.ButtonShadow
        Label6.Location = New Point(0, 310)
        Label6.Margin = New Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New Size(429, 1)
        Label6.TabIndex = 59
        ' 
        ' PBProject
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(Label6)
        Controls.Add(lstTypesBuilt)
        Controls.Add(lstTypeWidths)
        Controls.Add(pnlPicContainer)
        Controls.Add(Label5)
        Controls.Add(Label4)
        Controls.Add(Label3)
        Controls.Add(btnOpenProject)
        Controls.Add(lblProjectName)
        Controls.Add(Label1)
        Controls.Add(Label2)
        Controls.Add(cmdCloseProject)
        Controls.Add(cmdNewProject)
        Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Margin = New Padding(4)
        Name = "PBProject"
        Size = New Size(429, 625)
        pnlPicContainer.ResumeLayout(False)
        CType(picPanelType, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents btnOpenProject As System.Windows.Forms.Button
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdNewProject As System.Windows.Forms.Button
    Friend WithEvents pnlPicContainer As System.Windows.Forms.Panel
    Friend WithEvents picPanelType As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lstTypesBuilt As System.Windows.Forms.ListBox
    Public WithEvents lstTypeWidths As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Public WithEvents cmdCloseProject As System.Windows.Forms.Button
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
