Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the component builder
    'It can be modified using the component builder.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        ToolTip.SetToolTip(lblNumberOfStack, "Number of Add-On ")
        lblBaseHeight.AutoSize = True
        lblBaseHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        lblBaseHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblBaseHeight.ForeColor = System.Drawing.Color.Fuchsia
        lblBaseHeight.Location = New System.Drawing.Point(227, 7)
        lblBaseHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblBaseHeight.Name = "lblBaseHeight"
        lblBaseHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblBaseHeight.Size = New System.Drawing.Size(19, 14)
        lblBaseHeight.TabIndex = 24
        lblBaseHeight.Text = "00"
        LabelStackHeight.AutoSize = True
        LabelStackHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        LabelStackHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelStackHeight.ForeColor = System.Drawing.Color.Black
        LabelStackHeight.Location = New System.Drawing.Point(279, 7)
        LabelStackHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelStackHeight.Name = "LabelStackHeight"
        LabelStackHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        LabelStackHeight.Size = New System.Drawing.Size(70, 14)
        LabelStackHeight.TabIndex = 28
        LabelStackHeight.Text = "Stack Height:"
        LabelBaseHeight.AutoSize = True
        LabelBaseHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        LabelBaseHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelBaseHeight.ForeColor = System.Drawing.Color.Black
        LabelBaseHeight.Location = New System.Drawing.Point(141, 7)
        LabelBaseHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelBaseHeight.Name = "LabelBaseHeight"
        LabelBaseHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        LabelBaseHeight.Size = New System.Drawing.Size(68, 14)
        LabelBaseHeight.TabIndex = 25
        LabelBaseHeight.Text = "Base Height:"
        lblTotalHeight.AutoSize = True
        lblTotalHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        lblTotalHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTotalHeight.ForeColor = System.Drawing.Color.Fuchsia
        lblTotalHeight.Location = New System.Drawing.Point(91, 7)
        lblTotalHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblTotalHeight.Name = "lblTotalHeight"
        lblTotalHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblTotalHeight.Size = New System.Drawing.Size(19, 14)
        lblTotalHeight.TabIndex = 27
        lblTotalHeight.Text = "00"
        LabelTotalHeight.AutoSize = True
        LabelTotalHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        LabelTotalHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelTotalHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        LabelTotalHeight.Location = New System.Drawing.Point(7, 7)
        LabelTotalHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelTotalHeight.Name = "LabelTotalHeight"
        LabelTotalHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        LabelTotalHeight.Size = New System.Drawing.Size(65, 14)
        LabelTotalHeight.TabIndex = 29
        LabelTotalHeight.Text = "Total Height:"
        lstTypesList.BackColor = System.Drawing.Color.White
        lstTypesList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lstTypesList.Dock = System.Windows.Forms.DockStyle.Fill
        lstTypesList.FormattingEnabled = True
        lstTypesList.ItemHeight = 15
        lstTypesList.Location = New System.Drawing.Point(0, 0)
        lstTypesList.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lstTypesList.Name = "lstTypesList"
        lstTypesList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        lstTypesList.Size = New System.Drawing.Size(188, 361)
        lstTypesList.TabIndex = 2
        lstTypesList.TabStop = False
        pnlSideLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        pnlSideLabel.BackColor = System.Drawing.Color.Transparent
        pnlSideLabel.Controls.Add(lblOutside)
        pnlSideLabel.Controls.Add(lblInside)
        pnlSideLabel.Controls.Add(lblAcousticalLevel)
        pnlSideLabel.Controls.Add(lblBeltlinePower)
        pnlSideLabel.Controls.Add(lblSlidingDoorHandedness)
        pnlSideLabel.Controls.Add(lblLocking)
        pnlSideLabel.Location = New System.Drawing.Point(0, 388)
        pnlSideLabel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        pnlSideLabel.Name = "pnlSideLabel"
        pnlSideLabel.Size = New System.Drawing.Size(284, 22)
        pnlSideLabel.TabIndex = 157
        lblSlidingDoorHandedness.AutoSize = True
        lblSlidingDoorHandedness.ForeColor = System.Drawing.Color.Purple
        lblSlidingDoorHandedness.Location = New System.Drawing.Point(119, 3)
        lblSlidingDoorHandedness.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblSlidingDoorHandedness.Name = "lblSlidingDoorHandedness"
        lblSlidingDoorHandedness.Size = New System.Drawing.Size(14, 15)
        lblSlidingDoorHandedness.TabIndex = 163
        lblSlidingDoorHandedness.Text = "R"
        ToolTip.SetToolTip(lblSlidingDoorHandedness, "Sliding Door Handedness")
        Label79.BackColor = System.Drawing.Color.Transparent
        Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label79.Location = New System.Drawing.Point(4, 0)
        Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(190, 17)
        Label79.TabIndex = 3
        Label79.Text = "Panel Type Name:"
        InsidePanel_2.BackColor = System.Drawing.Color.White
        InsidePanel_2.BackgroundImage = CType(resources.GetObject("InsidePanel_2.BackgroundImage"), System.Drawing.Image)
        InsidePanel_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_2.Controls.Add(InsideStackOn_3)
        InsidePanel_2.Controls.Add(InsideStackOn_2)
        InsidePanel_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_2.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_2.Location = New System.Drawing.Point(146, 46)
        InsidePanel_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        InsidePanel_2.Name = "InsidePanel_2"
        InsidePanel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_2.Size = New System.Drawing.Size(138, 83)
        InsidePanel_2.TabIndex = 155
        InsidePanel_2.Tag = "2"
        InsidePanel_2.Visible = False
        cboTypes.FormattingEnabled = True
        cboTypes.Location = New System.Drawing.Point(4, 20)
        cboTypes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        cboTypes.MaxLength = 20
        cboTypes.Name = "cboTypes"
        cboTypes.Size = New System.Drawing.Size(190, 23)
        cboTypes.TabIndex = 1
        cboTypes.TabStop = False
        mnuDeleteType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        mnuDeleteType.Image = CType(resources.GetObject("mnuDeleteType.Image"), System.Drawing.Image)
        mnuDeleteType.ImageTransparentColor = System.Drawing.Color.White
        mnuDeleteType.Name = "mnuDeleteType"
        mnuDeleteType.Size = New System.Drawing.Size(23, 22)
        mnuDeleteType.Tag = "Delete"
        mnuDeleteType.ToolTipText = "Delete selected panel type(s)"
        ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        ToolStripButton1.ImageTransparentColor = System.Drawing.Color.White
        ToolStripButton1.Name = "ToolStripButton1"
        ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        ToolStripButton1.Tag = "Select"
        ToolStripButton1.ToolTipText = "Select all panel types"
        Label96.BackColor = System.Drawing.Color.Transparent
        Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label96.ForeColor = System.Drawing.Color.Black
        Label96.Location = New System.Drawing.Point(4, 46)
        Label96.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(190, 18)
        Label96.TabIndex = 7
        Label96.Text = "Panel Type Description:"
        txtPanelTypeDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtPanelTypeDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtPanelTypeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPanelTypeDescription.Location = New System.Drawing.Point(4, 67)
        txtPanelTypeDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        txtPanelTypeDescription.Name = "txtPanelTypeDescription"
        txtPanelTypeDescription.Size = New System.Drawing.Size(190, 20)
        txtPanelTypeDescription.TabIndex = 65
        btnSavePanelType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnSavePanelType.Image = CType(resources.GetObject("btnSavePanelType.Image"), System.Drawing.Image)
        btnSavePanelType.ImageTransparentColor = System.Drawing.Color.White
        btnSavePanelType.Name = "btnSavePanelType"
        btnSavePanelType.Size = New System.Drawing.Size(23, 22)
        btnSavePanelType.Tag = "Save"
        btnSavePanelType.ToolTipText = "Save panel type"
        lblProperties.BackColor = System.Drawing.Color.Silver
        lblProperties.Dock = System.Windows.Forms.DockStyle.Top
        lblProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProperties.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        lblProperties.Location = New System.Drawing.Point(0, 0)
        lblProperties.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblProperties.Name = "lblProperties"
        lblProperties.Size = New System.Drawing.Size(188, 18)
        lblProperties.TabIndex = 4
        lblProperties.Text = "Panel Properties:"
        lblProperties.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        mnuRefreshType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        mnuRefreshType.Image = CType(resources.GetObject("mnuRefreshType.Image"), System.Drawing.Image)
        mnuRefreshType.ImageTransparentColor = System.Drawing.Color.White
        mnuRefreshType.Name = "mnuRefreshType"
        mnuRefreshType.Size = New System.Drawing.Size(23, 22)
        mnuRefreshType.Tag = "Refresh"
        ElementPropertyGrid.BackColor = System.Drawing.Color.LightSteelBlue
        ElementPropertyGrid.CommandsDisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        ElementPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        ElementPropertyGrid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ElementPropertyGrid.LineColor = System.Drawing.SystemColors.ButtonFace
        ElementPropertyGrid.Location = New System.Drawing.Point(0, 18)
        ElementPropertyGrid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        ElementPropertyGrid.Name = "ElementPropertyGrid"
        ElementPropertyGrid.Size = New System.Drawing.Size(188, 343)
        ElementPropertyGrid.TabIndex = 215
        ElementPropertyGrid.ToolbarVisible = False
        ElementPropertyGrid.ViewForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        PanelPropertyGrid.BackColor = System.Drawing.Color.LightSteelBlue
        PanelPropertyGrid.CommandsDisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        PanelPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        PanelPropertyGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PanelPropertyGrid.LineColor = System.Drawing.SystemColors.ButtonFace
        PanelPropertyGrid.Location = New System.Drawing.Point(0, 18)
        PanelPropertyGrid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        PanelPropertyGrid.Name = "PanelPropertyGrid"
        PanelPropertyGrid.Size = New System.Drawing.Size(188, 343)
        PanelPropertyGrid.TabIndex = 1
        PanelPropertyGrid.ToolbarVisible = False
        PanelPropertyGrid.ViewForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        c1dtpPanelTypes.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        c1dtpPanelTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        c1dtpPanelTypes.Location = New System.Drawing.Point(0, 0)
        c1dtpPanelTypes.Name = "c1dtpPanelTypes"
        c1dtpPanelTypes.Size = New System.Drawing.Size(184, 363)
        c1dtpPanelTypes.TabBackColor = System.Drawing.Color.Silver
        c1dtpPanelTypes.TabBackColorSelected = System.Drawing.Color.Lime
        c1dtpPanelTypes.TabForeColor = System.Drawing.Color.Black
        c1dtpPanelTypes.TabForeColorSelected = System.Drawing.SystemColors.ControlText
        c1dtpPanelTypes.TabIndex = 0
        c1dtpPanelTypes.Text = "Panel Types"
        OutsidePanel_0.BackColor = System.Drawing.Color.White
        OutsidePanel_0.BackgroundImage = CType(resources.GetObject("OutsidePanel_0.BackgroundImage"), System.Drawing.Image)
        OutsidePanel_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_0.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_0.Controls.Add(lblWorkSurfacePower2)
        OutsidePanel_0.Controls.Add(lblStandardHeightPower2)
        OutsidePanel_0.Controls.Add(lblWorkSurfacePower1)
        OutsidePanel_0.Controls.Add(lblStandardHeightPower1)
        OutsidePanel_0.Controls.Add(lblBeltlinePower2)
        OutsidePanel_0.Controls.Add(lblBeltlinePower1)
        OutsidePanel_0.Controls.Add(MarkOutside_3)
        OutsidePanel_0.Controls.Add(MarkOutside_7)
        OutsidePanel_0.Controls.Add(MarkOutside_2)
        OutsidePanel_0.Controls.Add(MarkOutside_1)
        OutsidePanel_0.Controls.Add(MarkOutside_8)
        OutsidePanel_0.Controls.Add(MarkOutside_4)
        OutsidePanel_0.Controls.Add(MarkOutside_5)
        OutsidePanel_0.Controls.Add(MarkOutside_6)
        OutsidePanel_0.Location = New System.Drawing.Point(0, 108)
        OutsidePanel_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        OutsidePanel_0.Name = "OutsidePanel_0"
        OutsidePanel_0.Size = New System.Drawing.Size(138, 249)
        OutsidePanel_0.TabIndex = 5
        OutsidePanel_0.Tag = "0"
        OutsidePanel_0.Visible = False
        lblWorkSurfacePower2.BackColor = System.Drawing.Color.Black
        lblWorkSurfacePower2.Controls.Add(Label158)
        lblWorkSurfacePower2.Controls.Add(Label159)
        lblWorkSurfacePower2.Location = New System.Drawing.Point(102, 163)
        lblWorkSurfacePower2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lblWorkSurfacePower2.Name = "lblWorkSurfacePower2"
        lblWorkSurfacePower2.Size = New System.Drawing.Size(19, 9)
        lblWorkSurfacePower2.TabIndex = 161
        ToolTip.SetToolTip(lblWorkSurfacePower2, "Below Worksurface Power")
        Label158.BackColor = System.Drawing.Color.DarkGray
        Label158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label158.Location = New System.Drawing.Point(2, 2)
        Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label158.Name = "Label158"
        Label158.Size = New System.Drawing.Size(7, 4)
        Label158.TabIndex = 152
        ToolTip.SetToolTip(Label158, "Below Worksurface Power")
        Label159.BackColor = System.Drawing.Color.DarkGray
        Label159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label159.Location = New System.Drawing.Point(12, 2)
        Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label159.Name = "Label159"
        Label159.Size = New System.Drawing.Size(3, 4)
        Label159.TabIndex = 153
        ToolTip.SetToolTip(Label159, "Below Worksurface Power")
        lblStandardHeightPower2.BackColor = System.Drawing.Color.Black
        lblStandardHeightPower2.Controls.Add(Label156)
        lblStandardHeightPower2.Controls.Add(Label157)
        lblStandardHeightPower2.Location = New System.Drawing.Point(107, 145)
        lblStandardHeightPower2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lblStandardHeightPower2.Name = "lblStandardHeightPower2"
        lblStandardHeightPower2.Size = New System.Drawing.Size(19, 9)
        lblStandardHeightPower2.TabIndex = 160
        ToolTip.SetToolTip(lblStandardHeightPower2, " Standing Height Power")
        Label156.BackColor = System.Drawing.Color.DarkGray
        Label156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label156.Location = New System.Drawing.Point(2, 2)
        Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label156.Name = "Label156"
        Label156.Size = New System.Drawing.Size(7, 4)
        Label156.TabIndex = 152
        ToolTip.SetToolTip(Label156, " Standing Height Power")
        Label157.BackColor = System.Drawing.Color.DarkGray
        Label157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label157.Location = New System.Drawing.Point(12, 2)
        Label157.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label157.Name = "Label157"
        Label157.Size = New System.Drawing.Size(3, 4)
        Label157.TabIndex = 153
        ToolTip.SetToolTip(Label157, " Standing Height Power")
        lblWorkSurfacePower1.BackColor = System.Drawing.Color.Black
        lblWorkSurfacePower1.Controls.Add(Label154)
        lblWorkSurfacePower1.Controls.Add(Label155)
        lblWorkSurfacePower1.Location = New System.Drawing.Point(13, 164)
        lblWorkSurfacePower1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lblWorkSurfacePower1.Name = "lblWorkSurfacePower1"
        lblWorkSurfacePower1.Size = New System.Drawing.Size(19, 9)
        lblWorkSurfacePower1.TabIndex = 159
        ToolTip.SetToolTip(lblWorkSurfacePower1, "Below Worksurface Power")
        Label154.BackColor = System.Drawing.Color.DarkGray
        Label154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label154.Location = New System.Drawing.Point(12, 2)
        Label154.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label154.Name = "Label154"
        Label154.Size = New System.Drawing.Size(3, 4)
        Label154.TabIndex = 153
        ToolTip.SetToolTip(Label154, "Below Worksurface Power")
        Label155.BackColor = System.Drawing.Color.DarkGray
        Label155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label155.Location = New System.Drawing.Point(2, 2)
        Label155.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label155.Name = "Label155"
        Label155.Size = New System.Drawing.Size(7, 4)
        Label155.TabIndex = 152
        ToolTip.SetToolTip(Label155, "Below Worksurface Power")
        lblStandardHeightPower1.BackColor = System.Drawing.Color.Black
        lblStandardHeightPower1.Controls.Add(Label152)
        lblStandardHeightPower1.Controls.Add(Label153)
        lblStandardHeightPower1.Location = New System.Drawing.Point(10, 145)
        lblStandardHeightPower1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lblStandardHeightPower1.Name = "lblStandardHeightPower1"
        lblStandardHeightPower1.Size = New System.Drawing.Size(19, 9)
        lblStandardHeightPower1.TabIndex = 158
        ToolTip.SetToolTip(lblStandardHeightPower1, " Standing Height Power")
        Label152.BackColor = System.Drawing.Color.DarkGray
        Label152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label152.Location = New System.Drawing.Point(12, 2)
        Label152.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label152.Name = "Label152"
        Label152.Size = New System.Drawing.Size(3, 4)
        Label152.TabIndex = 153
        ToolTip.SetToolTip(Label152, " Standing Height Power")
        Label153.BackColor = System.Drawing.Color.DarkGray
        Label153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label153.Location = New System.Drawing.Point(2, 2)
        Label153.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label153.Name = "Label153"
        Label153.Size = New System.Drawing.Size(7, 4)
        Label153.TabIndex = 152
        ToolTip.SetToolTip(Label153, " Standing Height Power")
        lblBeltlinePower2.BackColor = System.Drawing.Color.Black
        lblBeltlinePower2.Controls.Add(Label138)
        lblBeltlinePower2.Controls.Add(Label137)
        lblBeltlinePower2.Location = New System.Drawing.Point(111, 129)
        lblBeltlinePower2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lblBeltlinePower2.Name = "lblBeltlinePower2"
        lblBeltlinePower2.Size = New System.Drawing.Size(19, 9)
        lblBeltlinePower2.TabIndex = 157
        ToolTip.SetToolTip(lblBeltlinePower2, " Beltline Power")
        Label138.BackColor = System.Drawing.Color.DarkGray
        Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label138.Location = New System.Drawing.Point(2, 2)
        Label138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label138.Name = "Label138"
        Label138.Size = New System.Drawing.Size(7, 4)
        Label138.TabIndex = 152
        ToolTip.SetToolTip(Label138, " Beltline Power")
        Label137.BackColor = System.Drawing.Color.DarkGray
        Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label137.Location = New System.Drawing.Point(12, 2)
        Label137.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label137.Name = "Label137"
        Label137.Size = New System.Drawing.Size(3, 4)
        Label137.TabIndex = 153
        ToolTip.SetToolTip(Label137, " Beltline Power")
        lblBeltlinePower1.BackColor = System.Drawing.Color.Black
        lblBeltlinePower1.Controls.Add(Label135)
        lblBeltlinePower1.Controls.Add(Label136)
        lblBeltlinePower1.Location = New System.Drawing.Point(7, 129)
        lblBeltlinePower1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        lblBeltlinePower1.Name = "lblBeltlinePower1"
        lblBeltlinePower1.Size = New System.Drawing.Size(19, 9)
        lblBeltlinePower1.TabIndex = 156
        ToolTip.SetToolTip(lblBeltlinePower1, " Beltline Power")
        Label135.BackColor = System.Drawing.Color.DarkGray
        Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label135.Location = New System.Drawing.Point(12, 2)
        Label135.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label135.Name = "Label135"
        Label135.Size = New System.Drawing.Size(3, 4)
        Label135.TabIndex = 153
        ToolTip.SetToolTip(Label135, " Beltline Power")
        Label136.BackColor = System.Drawing.Color.DarkGray
        Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label136.Location = New System.Drawing.Point(2, 2)
        Label136.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label136.Name = "Label136"
        Label136.Size = New System.Drawing.Size(7, 4)
        Label136.TabIndex = 152
        ToolTip.SetToolTip(Label136, " Beltline Power")
        MarkOutside_3.BackColor = System.Drawing.Color.Black
        MarkOutside_3.Location = New System.Drawing.Point(5, 166)
        MarkOutside_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_3.Name = "MarkOutside_3"
        MarkOutside_3.Size = New System.Drawing.Size(5, 1)
        MarkOutside_3.TabIndex = 10
        MarkOutside_7.BackColor = System.Drawing.Color.Black
        MarkOutside_7.Location = New System.Drawing.Point(5, 55)
        MarkOutside_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_7.Name = "MarkOutside_7"
        MarkOutside_7.Size = New System.Drawing.Size(5, 1)
        MarkOutside_7.TabIndex = 9
        MarkOutside_2.BackColor = System.Drawing.Color.Black
        MarkOutside_2.Location = New System.Drawing.Point(5, 194)
        MarkOutside_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_2.Name = "MarkOutside_2"
        MarkOutside_2.Size = New System.Drawing.Size(5, 1)
        MarkOutside_2.TabIndex = 8
        MarkOutside_1.BackColor = System.Drawing.Color.Black
        MarkOutside_1.Location = New System.Drawing.Point(5, 222)
        MarkOutside_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_1.Name = "MarkOutside_1"
        MarkOutside_1.Size = New System.Drawing.Size(5, 1)
        MarkOutside_1.TabIndex = 7
        MarkOutside_8.BackColor = System.Drawing.Color.Black
        MarkOutside_8.Location = New System.Drawing.Point(5, 28)
        MarkOutside_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_8.Name = "MarkOutside_8"
        MarkOutside_8.Size = New System.Drawing.Size(5, 1)
        MarkOutside_8.TabIndex = 6
        MarkOutside_4.BackColor = System.Drawing.Color.Black
        MarkOutside_4.Location = New System.Drawing.Point(5, 138)
        MarkOutside_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_4.Name = "MarkOutside_4"
        MarkOutside_4.Size = New System.Drawing.Size(5, 1)
        MarkOutside_4.TabIndex = 5
        MarkOutside_5.BackColor = System.Drawing.Color.Black
        MarkOutside_5.Location = New System.Drawing.Point(5, 111)
        MarkOutside_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        MarkOutside_5.Name = "MarkOutside_5"
        MarkOutside_5.Size = New System.Drawing.Size(5, 1)
        MarkOutside_5.TabIndex = 4
        btnPreviewPanelType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnPreviewPanelType.Image = CType(resources.GetObject("btnPreviewPanelType.Image"), System.Drawing.Image)
        btnPreviewPanelType.ImageTransparentColor = System.Drawing.Color.White
        btnPreviewPanelType.Name = "btnPreviewPanelType"
        btnPreviewPanelType.Size = New System.Drawing.Size(23, 22)
        btnPreviewPanelType.Tag = "Preview"
        btnPreviewPanelType.ToolTipText = "Preview Panel Type(s)"
        c1dtpProperties.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        c1dtpProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        c1dtpProperties.Location = New System.Drawing.Point(0, 0)
        c1dtpProperties.Name = "c1dtpProperties"
        c1dtpProperties.Size = New System.Drawing.Size(184, 363)
        c1dtpProperties.TabBackColor = System.Drawing.Color.Silver
        c1dtpProperties.TabBackColorSelected = System.Drawing.Color.Lime
        c1dtpProperties.TabForeColor = System.Drawing.Color.Black
        c1dtpProperties.TabIndex = 1
        c1dtpProperties.Text = "Properties"
        ToptrimPropertyGrid.BackColor = System.Drawing.Color.LightSteelBlue
        ToptrimPropertyGrid.CommandsDisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        ToptrimPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        ToptrimPropertyGrid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToptrimPropertyGrid.LineColor = System.Drawing.SystemColors.ButtonFace
        ToptrimPropertyGrid.Location = New System.Drawing.Point(0, 18)
        ToptrimPropertyGrid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        ToptrimPropertyGrid.Name = "ToptrimPropertyGrid"
        ToptrimPropertyGrid.Size = New System.Drawing.Size(188, 343)
        ToptrimPropertyGrid.TabIndex = 223
        ToptrimPropertyGrid.ToolbarVisible = False
        ToptrimPropertyGrid.ViewForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        OutsidePanel_2.BackColor = System.Drawing.Color.White
        OutsidePanel_2.BackgroundImage = CType(resources.GetObject("OutsidePanel_2.BackgroundImage"), System.Drawing.Image)
        OutsidePanel_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_2.Controls.Add(OutsideStackOn_2)
        OutsidePanel_2.Controls.Add(OutsideStackOn_3)
        OutsidePanel_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_2.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_2.Location = New System.Drawing.Point(0, 46)
        OutsidePanel_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        OutsidePanel_2.Name = "OutsidePanel_2"
        OutsidePanel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_2.Size = New System.Drawing.Size(138, 83)
        OutsidePanel_2.TabIndex = 151
        OutsidePanel_2.Tag = "2"
        OutsidePanel_2.Visible = False
        OutsidePanel_raceway.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        OutsidePanel_raceway.BackColor = System.Drawing.Color.White
        OutsidePanel_raceway.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_raceway.Controls.Add(bRacewayPower2)
        OutsidePanel_raceway.Controls.Add(bRacewayPower1)
        OutsidePanel_raceway.Controls.Add(lblSingleGang_0)
        OutsidePanel_raceway.Controls.Add(imgKnockouts_1)
        OutsidePanel_raceway.Controls.Add(lblCover_Outside)
        OutsidePanel_raceway.Controls.Add(lblRacewayPower_0)
        OutsidePanel_raceway.Controls.Add(imgKnockouts_0)
        OutsidePanel_raceway.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_raceway.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_raceway.Location = New System.Drawing.Point(0, 358)
        OutsidePanel_raceway.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        OutsidePanel_raceway.Name = "OutsidePanel_raceway"
        OutsidePanel_raceway.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_raceway.Size = New System.Drawing.Size(138, 30)
        OutsidePanel_raceway.TabIndex = 149
        bRacewayPower2.BackColor = System.Drawing.Color.Black
        bRacewayPower2.Controls.Add(Label133)
        bRacewayPower2.Controls.Add(Label134)
        bRacewayPower2.Location = New System.Drawing.Point(111, 0)
        bRacewayPower2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        bRacewayPower2.Name = "bRacewayPower2"
        bRacewayPower2.Size = New System.Drawing.Size(19, 9)
        bRacewayPower2.TabIndex = 156
        Label133.BackColor = System.Drawing.Color.DarkGray
        Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label133.Location = New System.Drawing.Point(12, 2)
        Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label133.Name = "Label133"
        Label133.Size = New System.Drawing.Size(3, 4)
        Label133.TabIndex = 153
        ToolTip.SetToolTip(Label133, "Single Gang")
        Label134.BackColor = System.Drawing.Color.DarkGray
        Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label134.Location = New System.Drawing.Point(2, 2)
        Label134.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label134.Name = "Label134"
        Label134.Size = New System.Drawing.Size(7, 4)
        Label134.TabIndex = 152
        ToolTip.SetToolTip(Label134, "Single Gang")
        bRacewayPower1.BackColor = System.Drawing.Color.Black
        bRacewayPower1.Controls.Add(Label131)
        bRacewayPower1.Controls.Add(Label132)
        bRacewayPower1.Location = New System.Drawing.Point(7, 0)
        bRacewayPower1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        bRacewayPower1.Name = "bRacewayPower1"
        bRacewayPower1.Size = New System.Drawing.Size(19, 9)
        bRacewayPower1.TabIndex = 155
        Label131.BackColor = System.Drawing.Color.DarkGray
        Label131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label131.Location = New System.Drawing.Point(12, 2)
        Label131.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label131.Name = "Label131"
        Label131.Size = New System.Drawing.Size(3, 4)
        Label131.TabIndex = 153
        ToolTip.SetToolTip(Label131, "Single Gang")
        Label132.BackColor = System.Drawing.Color.DarkGray
        Label132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label132.Location = New System.Drawing.Point(2, 2)
        Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label132.Name = "Label132"
        Label132.Size = New System.Drawing.Size(7, 4)
        Label132.TabIndex = 152
        ToolTip.SetToolTip(Label132, "Single Gang")
        lblSingleGang_0.BackColor = System.Drawing.Color.Black
        lblSingleGang_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblSingleGang_0.ForeColor = System.Drawing.SystemColors.InfoText
        lblSingleGang_0.Location = New System.Drawing.Point(63, 5)
        lblSingleGang_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblSingleGang_0.Name = "lblSingleGang_0"
        lblSingleGang_0.Size = New System.Drawing.Size(11, 18)
        lblSingleGang_0.TabIndex = 150
        ToolTip.SetToolTip(lblSingleGang_0, "Single Gang")
        lblSingleGang_0.Visible = False
        imgKnockouts_1.BackColor = System.Drawing.Color.Transparent
        imgKnockouts_1.Image = CType(resources.GetObject("imgKnockouts_1.Image"), System.Drawing.Image)
        imgKnockouts_1.Location = New System.Drawing.Point(111, 5)
        imgKnockouts_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        imgKnockouts_1.Name = "imgKnockouts_1"
        imgKnockouts_1.Size = New System.Drawing.Size(19, 18)
        imgKnockouts_1.TabIndex = 3
        ToolTip.SetToolTip(imgKnockouts_1, "Knockouts")
        imgKnockouts_0.BackColor = System.Drawing.Color.Transparent
        imgKnockouts_0.Image = CType(resources.GetObject("imgKnockouts_0.Image"), System.Drawing.Image)
        imgKnockouts_0.Location = New System.Drawing.Point(7, 5)
        imgKnockouts_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        imgKnockouts_0.Name = "imgKnockouts_0"
        imgKnockouts_0.Size = New System.Drawing.Size(19, 18)
        imgKnockouts_0.TabIndex = 2
        ToolTip.SetToolTip(imgKnockouts_0, "Knockouts")
        btnOpenPanelType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnOpenPanelType.Image = CType(resources.GetObject("btnOpenPanelType.Image"), System.Drawing.Image)
        btnOpenPanelType.ImageTransparentColor = System.Drawing.Color.White
        btnOpenPanelType.Name = "btnOpenPanelType"
        btnOpenPanelType.Size = New System.Drawing.Size(23, 22)
        btnOpenPanelType.Tag = "Open"
        btnOpenPanelType.ToolTipText = "Open selected panel type"
        pnlType.BackColor = System.Drawing.Color.White
        pnlType.Controls.Add(InsidePanel_3)
        pnlType.Controls.Add(OutsidePanel_3)
        pnlType.Controls.Add(pnlTopCap)
        pnlType.Controls.Add(pnlSideLabel)
        pnlType.Controls.Add(OutsidePanel_2)
        pnlType.Controls.Add(OutsidePanel_raceway)
        pnlType.Controls.Add(InsidePanel_2)
        pnlType.Controls.Add(InsidePanel_raceway)
        pnlType.Controls.Add(InsidePanel_1)
        pnlType.Controls.Add(InsidePanel_0)
        pnlType.Controls.Add(OutsidePanel_1)
        pnlType.Controls.Add(OutsidePanel_0)
        pnlType.Location = New System.Drawing.Point(10, 81)
        pnlType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        pnlType.Name = "pnlType"
        pnlType.Size = New System.Drawing.Size(284, 410)
        pnlType.TabIndex = 88
        InsidePanel_3.BackColor = System.Drawing.Color.White
        InsidePanel_3.BackgroundImage = CType(resources.GetObject("InsidePanel_3.BackgroundImage"), System.Drawing.Image)
        InsidePanel_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_3.Controls.Add(Label183)
        InsidePanel_3.Controls.Add(Label184)
        InsidePanel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_3.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_3.Location = New System.Drawing.Point(146, 20)
        InsidePanel_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        InsidePanel_3.Name = "InsidePanel_3"
        InsidePanel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_3.Size = New System.Drawing.Size(138, 83)
        InsidePanel_3.TabIndex = 168
    End Sub

End Class
