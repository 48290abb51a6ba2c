Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        btToolTip.Name = "btToolTip"
        btToolTip.Size = New System.Drawing.Size(23, 22)
        btToolTip.ToolTipText = "Tool Tips"
        btToolTip.Visible = False
        ToolStripSeparator16.Name = "ToolStripSeparator16"
        ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        btHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        btHelp.ImageTransparentColor = System.Drawing.Color.White
        btHelp.Name = "btHelp"
        btHelp.Size = New System.Drawing.Size(23, 22)
        btHelp.Tag = "Help"
        btHelp.ToolTipText = "About"
        btExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btExit.Image = CType(resources.GetObject("btExit.Image"), System.Drawing.Image)
        btExit.ImageTransparentColor = System.Drawing.Color.White
        btExit.Name = "btExit"
        btExit.Size = New System.Drawing.Size(23, 22)
        btExit.Tag = "Exit"
        btExit.ToolTipText = "Exit"
        pnlGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        pnlGroup.Controls.Add(FlowLayoutPanel1)
        pnlGroup.Controls.Add(TabG_14)
        pnlGroup.Controls.Add(TabG_15)
        pnlGroup.Controls.Add(TabG_13)
        pnlGroup.Controls.Add(pnlDesign)
        pnlGroup.Controls.Add(TabG_11)
        pnlGroup.Controls.Add(TabG_2)
        pnlGroup.Controls.Add(TabG_1)
        pnlGroup.Controls.Add(TabG_9)
        pnlGroup.Controls.Add(TabG_6)
        pnlGroup.Controls.Add(TabG_7)
        pnlGroup.Controls.Add(TabG_5)
        pnlGroup.Controls.Add(TabG_4)
        pnlGroup.Controls.Add(TabG_0)
        pnlGroup.Controls.Add(TabG_10)
        pnlGroup.Controls.Add(TabG_8)
        pnlGroup.Controls.Add(TabG_3)
        pnlGroup.Controls.Add(Label1)
        pnlGroup.Controls.Add(TabG_12)
        pnlGroup.Controls.Add(Tab_Page9)
        pnlGroup.Controls.Add(Tab_Page10)
        pnlGroup.Controls.Add(Tab_Page4)
        pnlGroup.Controls.Add(Tab_Page1)
        pnlGroup.Controls.Add(Tab_Page5)
        pnlGroup.Controls.Add(Tab_Page14)
        pnlGroup.Controls.Add(Tab_Page8)
        pnlGroup.Controls.Add(Tab_Page12)
        pnlGroup.Controls.Add(Tab_Page3)
        pnlGroup.Controls.Add(Tab_Page2)
        pnlGroup.Controls.Add(Tab_Page0)
        pnlGroup.Controls.Add(Tab_Page7)
        pnlGroup.Controls.Add(Tab_Page11)
        pnlGroup.Controls.Add(Tab_Page6)
        pnlGroup.Controls.Add(Tab_Page15)
        pnlGroup.Controls.Add(Tab_Page13)
        pnlGroup.Location = New System.Drawing.Point(0, 53)
        pnlGroup.Name = "pnlGroup"
        pnlGroup.Size = New System.Drawing.Size(874, 379)
        pnlGroup.TabIndex = 73
        FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel1.Controls.Add(Label19)
        FlowLayoutPanel1.Controls.Add(cboTypes)
        FlowLayoutPanel1.Controls.Add(Label175)
        FlowLayoutPanel1.Controls.Add(txtPanelTypeDescription)
        FlowLayoutPanel1.Controls.Add(PanelTypeTooBar)
        FlowLayoutPanel1.Controls.Add(C1DockingTab1)
        FlowLayoutPanel1.Location = New System.Drawing.Point(700, 0)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(172, 376)
        FlowLayoutPanel1.TabIndex = 225
        Label19.BackColor = System.Drawing.Color.Transparent
        Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.Location = New System.Drawing.Point(3, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(158, 15)
        Label19.TabIndex = 3
        Label19.Text = "Panel Type Name:"
        cboTypes.FormattingEnabled = True
        cboTypes.Location = New System.Drawing.Point(3, 18)
        cboTypes.MaxLength = 20
        cboTypes.Name = "cboTypes"
        cboTypes.Size = New System.Drawing.Size(165, 21)
        cboTypes.TabIndex = 1
        cboTypes.TabStop = False
        Label175.BackColor = System.Drawing.Color.Transparent
        Label175.Location = New System.Drawing.Point(3, 42)
        Label175.Name = "Label175"
        Label175.Size = New System.Drawing.Size(142, 16)
        Label175.TabIndex = 7
        Label175.Text = "Panel Type Description"
        Label175.UseMnemonic = False
        txtPanelTypeDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtPanelTypeDescription.Location = New System.Drawing.Point(3, 61)
        txtPanelTypeDescription.Name = "txtPanelTypeDescription"
        txtPanelTypeDescription.Size = New System.Drawing.Size(165, 20)
        txtPanelTypeDescription.TabIndex = 8
        PanelTypeTooBar.AutoSize = False
        PanelTypeTooBar.Dock = System.Windows.Forms.DockStyle.None
        PanelTypeTooBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        PanelTypeTooBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {btnOpenPanelType, btnSavePanelType, btnPreviewPanelType, ToolStripButton6, mnuDeleteType, mnuRefreshType})
        PanelTypeTooBar.Location = New System.Drawing.Point(0, 84)
        PanelTypeTooBar.Name = "PanelTypeTooBar"
        PanelTypeTooBar.Size = New System.Drawing.Size(189, 25)
        PanelTypeTooBar.TabIndex = 3
        btnOpenPanelType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnOpenPanelType.Image = CType(resources.GetObject("btnOpenPanelType.Image"), System.Drawing.Image)
        btnOpenPanelType.ImageTransparentColor = System.Drawing.Color.White
        btnOpenPanelType.Name = "btnOpenPanelType"
        btnOpenPanelType.Size = New System.Drawing.Size(23, 22)
        btnOpenPanelType.Tag = "Open"
        btnOpenPanelType.ToolTipText = "Open selected panel type"
        btnSavePanelType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnSavePanelType.Image = CType(resources.GetObject("btnSavePanelType.Image"), System.Drawing.Image)
        btnSavePanelType.ImageTransparentColor = System.Drawing.Color.White
        btnSavePanelType.Name = "btnSavePanelType"
        btnSavePanelType.Size = New System.Drawing.Size(23, 22)
        btnSavePanelType.Tag = "Save"
        btnSavePanelType.ToolTipText = "Save panel type"
        btnPreviewPanelType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnPreviewPanelType.Image = CType(resources.GetObject("btnPreviewPanelType.Image"), System.Drawing.Image)
        btnPreviewPanelType.ImageTransparentColor = System.Drawing.Color.White
        btnPreviewPanelType.Name = "btnPreviewPanelType"
        btnPreviewPanelType.Size = New System.Drawing.Size(23, 22)
        btnPreviewPanelType.Tag = "Preview"
        btnPreviewPanelType.ToolTipText = "Preview Panel Type(s)"
        ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        ToolStripButton6.ImageTransparentColor = System.Drawing.Color.White
        ToolStripButton6.Name = "ToolStripButton6"
        ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        ToolStripButton6.Tag = "Select"
        ToolStripButton6.ToolTipText = "Select all panel types"
        mnuDeleteType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        mnuDeleteType.Image = CType(resources.GetObject("mnuDeleteType.Image"), System.Drawing.Image)
        mnuDeleteType.ImageTransparentColor = System.Drawing.Color.White
        mnuDeleteType.Name = "mnuDeleteType"
        mnuDeleteType.Size = New System.Drawing.Size(23, 22)
        mnuDeleteType.Tag = "Delete"
        mnuDeleteType.ToolTipText = "Delete selected panel type(s)"
        mnuRefreshType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        mnuRefreshType.Image = CType(resources.GetObject("mnuRefreshType.Image"), System.Drawing.Image)
        mnuRefreshType.ImageTransparentColor = System.Drawing.Color.White
        mnuRefreshType.Name = "mnuRefreshType"
        mnuRefreshType.Size = New System.Drawing.Size(23, 22)
        mnuRefreshType.Tag = "Refresh"
        C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        C1DockingTab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        C1DockingTab1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        C1DockingTab1.Controls.Add(c1dtpPanelTypes1)
        C1DockingTab1.Controls.Add(c1dtpProperties1)
        C1DockingTab1.Location = New System.Drawing.Point(3, 112)
        C1DockingTab1.Name = "C1DockingTab1"
        C1DockingTab1.Size = New System.Drawing.Size(165, 259)
        C1DockingTab1.TabIndex = 226
        C1DockingTab1.TabsSpacing = 5
        c1dtpPanelTypes1.Controls.Add(lstTypesList)
        c1dtpPanelTypes1.Location = New System.Drawing.Point(1, 1)
        c1dtpPanelTypes1.Name = "c1dtpPanelTypes1"
        c1dtpPanelTypes1.Size = New System.Drawing.Size(163, 234)
        c1dtpPanelTypes1.TabBackColorSelected = System.Drawing.Color.LightSteelBlue
        c1dtpPanelTypes1.TabIndex = 0
        c1dtpPanelTypes1.Text = "Panel Types"
        lstTypesList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lstTypesList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lstTypesList.FormattingEnabled = True
        lstTypesList.Location = New System.Drawing.Point(3, 3)
        lstTypesList.Name = "lstTypesList"
        lstTypesList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        lstTypesList.Size = New System.Drawing.Size(156, 223)
        lstTypesList.TabIndex = 2
        lstTypesList.TabStop = False
        c1dtpProperties1.Controls.Add(ElementPropertyGrid)
        c1dtpProperties1.Controls.Add(ToptrimPropertyGrid)
        c1dtpProperties1.Controls.Add(PanelPropertyGrid)
        c1dtpProperties1.Controls.Add(lblProperties)
        c1dtpProperties1.Location = New System.Drawing.Point(1, 1)
        c1dtpProperties1.Name = "c1dtpProperties1"
        c1dtpProperties1.Size = New System.Drawing.Size(163, 234)
        c1dtpProperties1.TabBackColorSelected = System.Drawing.Color.LightSteelBlue
        c1dtpProperties1.TabIndex = 1
        c1dtpProperties1.Text = "Properties"
        ElementPropertyGrid.BackColor = System.Drawing.Color.LightSteelBlue
        ElementPropertyGrid.CommandsDisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        ElementPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        ElementPropertyGrid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ElementPropertyGrid.LineColor = System.Drawing.SystemColors.ButtonFace
        ElementPropertyGrid.Location = New System.Drawing.Point(0, 16)
        ElementPropertyGrid.Name = "ElementPropertyGrid"
        ElementPropertyGrid.Size = New System.Drawing.Size(163, 218)
        ElementPropertyGrid.TabIndex = 215
        ElementPropertyGrid.ToolbarVisible = False
        ElementPropertyGrid.ViewForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        ToptrimPropertyGrid.BackColor = System.Drawing.Color.LightSteelBlue
        ToptrimPropertyGrid.CommandsDisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        ToptrimPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        ToptrimPropertyGrid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ToptrimPropertyGrid.LineColor = System.Drawing.SystemColors.ButtonFace
        ToptrimPropertyGrid.Location = New System.Drawing.Point(0, 16)
        ToptrimPropertyGrid.Name = "ToptrimPropertyGrid"
        ToptrimPropertyGrid.Size = New System.Drawing.Size(163, 218)
        ToptrimPropertyGrid.TabIndex = 223
        ToptrimPropertyGrid.ToolbarVisible = False
        ToptrimPropertyGrid.ViewForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        PanelPropertyGrid.BackColor = System.Drawing.Color.LightSteelBlue
        PanelPropertyGrid.CommandsDisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        PanelPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        PanelPropertyGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PanelPropertyGrid.LineColor = System.Drawing.SystemColors.ButtonFace
        PanelPropertyGrid.Location = New System.Drawing.Point(0, 16)
        PanelPropertyGrid.Name = "PanelPropertyGrid"
        PanelPropertyGrid.Size = New System.Drawing.Size(163, 218)
        PanelPropertyGrid.TabIndex = 1
        PanelPropertyGrid.ToolbarVisible = False
        PanelPropertyGrid.ViewForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        lblProperties.BackColor = System.Drawing.Color.Silver
        lblProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblProperties.Dock = System.Windows.Forms.DockStyle.Top
        lblProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProperties.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        lblProperties.Location = New System.Drawing.Point(0, 0)
        lblProperties.Name = "lblProperties"
        lblProperties.Size = New System.Drawing.Size(163, 16)
        lblProperties.TabIndex = 4
        lblProperties.Text = "Panel Properties:"
        lblProperties.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        pnlDesign.BackColor = System.Drawing.Color.White
        pnlDesign.ContextMenuStrip = mnuPopupPanel
        pnlDesign.Controls.Add(pnlPartnumber7)
        pnlDesign.Controls.Add(pnlPartnumber4)
        pnlDesign.Controls.Add(pnlPartnumber6)
        pnlDesign.Controls.Add(pnlPartnumber5)
        pnlDesign.Controls.Add(pnlPartnumber3)
        pnlDesign.Controls.Add(pnlType)
        pnlDesign.Controls.Add(picHeightBox)
        pnlDesign.Controls.Add(pnlPartnumber0)
        pnlDesign.Controls.Add(pnlPartnumber2)
        pnlDesign.Controls.Add(pnlPartnumber1)
        pnlDesign.Location = New System.Drawing.Point(6, 8)
        pnlDesign.Name = "pnlDesign"
        pnlDesign.Size = New System.Drawing.Size(350, 360)
        pnlDesign.TabIndex = 52
        pnlPartnumber7.ContextMenuStrip = mnuPopupPanel
        pnlPartnumber7.Controls.Add(lblFrame7OPT)
        pnlPartnumber7.Controls.Add(lblFrame7PN)
        pnlPartnumber7.Location = New System.Drawing.Point(258, 49)
        pnlPartnumber7.Name = "pnlPartnumber7"
        pnlPartnumber7.Size = New System.Drawing.Size(90, 15)
        pnlPartnumber7.TabIndex = 177
        pnlPartnumber7.Tag = "7"
        pnlPartnumber7.Visible = False
        lblFrame7PN.AutoSize = True
        lblFrame7PN.ContextMenuStrip = mnuPopupPanel
        lblFrame7PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFrame7PN.ForeColor = System.Drawing.Color.Black
        lblFrame7PN.Location = New System.Drawing.Point(0, 0)
        lblFrame7PN.Name = "lblFrame7PN"
        lblFrame7PN.Size = New System.Drawing.Size(22, 14)
        lblFrame7PN.TabIndex = 161
        lblFrame7PN.Tag = "7"
        lblFrame7PN.Text = "NM"
        pnlPartnumber4.ContextMenuStrip = mnuPopupPanel
        pnlPartnumber4.Controls.Add(lblFrame4PN)
        pnlPartnumber4.Controls.Add(lblFrame4OPT)
        pnlPartnumber4.Location = New System.Drawing.Point(258, 136)
        pnlPartnumber4.Name = "pnlPartnumber4"
        pnlPartnumber4.Size = New System.Drawing.Size(90, 15)
        pnlPartnumber4.TabIndex = 174
        pnlPartnumber4.Tag = "4"
        pnlPartnumber4.Visible = False
        lblFrame4PN.AutoSize = True
        lblFrame4PN.ContextMenuStrip = mnuPopupPanel
        lblFrame4PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFrame4PN.ForeColor = System.Drawing.Color.Black
        lblFrame4PN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        lblFrame4PN.Location = New System.Drawing.Point(0, 0)
        lblFrame4PN.Name = "lblFrame4PN"
        lblFrame4PN.Size = New System.Drawing.Size(32, 14)
        lblFrame4PN.TabIndex = 167
        lblFrame4PN.Tag = "4"
        lblFrame4PN.Text = "None"
        lblFrame4OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblFrame4OPT.ContextMenuStrip = mnuPopupPanel
        lblFrame4OPT.Cursor = System.Windows.Forms.Cursors.Hand
        lblFrame4OPT.Image = CType(resources.GetObject("lblFrame4OPT.Image"), System.Drawing.Image)
        lblFrame4OPT.Location = New System.Drawing.Point(80, 2)
        lblFrame4OPT.Name = "lblFrame4OPT"
        lblFrame4OPT.Size = New System.Drawing.Size(10, 10)
        lblFrame4OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        lblFrame4OPT.TabIndex = 169
        lblFrame4OPT.TabStop = False
        lblFrame4OPT.Tag = "4"
        pnlPartnumber6.ContextMenuStrip = mnuPopupPanel
        pnlPartnumber6.Controls.Add(lblFrame6OPT)
        pnlPartnumber6.Controls.Add(lblFrame6PN)
        pnlPartnumber6.Location = New System.Drawing.Point(258, 77)
        pnlPartnumber6.Name = "pnlPartnumber6"
        pnlPartnumber6.Size = New System.Drawing.Size(90, 15)
        pnlPartnumber6.TabIndex = 176
        pnlPartnumber6.Tag = "6"
        pnlPartnumber6.Visible = False
        lblFrame6OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblFrame6OPT.ContextMenuStrip = mnuPopupPanel
        lblFrame6OPT.Cursor = System.Windows.Forms.Cursors.Hand
        lblFrame6OPT.Image = CType(resources.GetObject("lblFrame6OPT.Image"), System.Drawing.Image)
        lblFrame6OPT.Location = New System.Drawing.Point(80, 2)
        lblFrame6OPT.Name = "lblFrame6OPT"
        lblFrame6OPT.Size = New System.Drawing.Size(10, 10)
        lblFrame6OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        lblFrame6OPT.TabIndex = 163
        lblFrame6OPT.TabStop = False
        lblFrame6OPT.Tag = "6"
        lblFrame6PN.AutoSize = True
        lblFrame6PN.ContextMenuStrip = mnuPopupPanel
        lblFrame6PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFrame6PN.ForeColor = System.Drawing.Color.Black
        lblFrame6PN.Location = New System.Drawing.Point(0, 0)
        lblFrame6PN.Name = "lblFrame6PN"
        lblFrame6PN.Size = New System.Drawing.Size(32, 14)
        lblFrame6PN.TabIndex = 161
        lblFrame6PN.Tag = "6"
        lblFrame6PN.Text = "None"
        pnlPartnumber5.ContextMenuStrip = mnuPopupPanel
        pnlPartnumber5.Controls.Add(lblFrame5OPT)
        pnlPartnumber5.Controls.Add(lblFrame5PN)
        pnlPartnumber5.Location = New System.Drawing.Point(258, 108)
        pnlPartnumber5.Name = "pnlPartnumber5"
        pnlPartnumber5.Size = New System.Drawing.Size(90, 15)
        pnlPartnumber5.TabIndex = 175
        pnlPartnumber5.Tag = "5"
        pnlPartnumber5.Visible = False
        lblFrame5OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblFrame5OPT.ContextMenuStrip = mnuPopupPanel
        lblFrame5OPT.Cursor = System.Windows.Forms.Cursors.Hand
        lblFrame5OPT.Image = CType(resources.GetObject("lblFrame5OPT.Image"), System.Drawing.Image)
        lblFrame5OPT.Location = New System.Drawing.Point(80, 2)
        lblFrame5OPT.Name = "lblFrame5OPT"
        lblFrame5OPT.Size = New System.Drawing.Size(10, 10)
        lblFrame5OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        lblFrame5OPT.TabIndex = 166
        lblFrame5OPT.TabStop = False
        lblFrame5OPT.Tag = "5"
        lblFrame5PN.AutoSize = True
        lblFrame5PN.ContextMenuStrip = mnuPopupPanel
        lblFrame5PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFrame5PN.ForeColor = System.Drawing.Color.Black
        lblFrame5PN.Location = New System.Drawing.Point(0, 0)
        lblFrame5PN.Name = "lblFrame5PN"
        lblFrame5PN.Size = New System.Drawing.Size(32, 14)
        lblFrame5PN.TabIndex = 164
        lblFrame5PN.Tag = "5"
        lblFrame5PN.Text = "None"
        pnlPartnumber3.ContextMenuStrip = mnuPopupPanel
        pnlPartnumber3.Controls.Add(lblFrame3OPT)
        pnlPartnumber3.Controls.Add(lblFrame3PN)
        pnlPartnumber3.Location = New System.Drawing.Point(258, 182)
        pnlPartnumber3.Name = "pnlPartnumber3"
        pnlPartnumber3.Size = New System.Drawing.Size(90, 15)
        pnlPartnumber3.TabIndex = 173
        pnlPartnumber3.Tag = "3"
        pnlPartnumber3.Visible = False
        lblFrame3OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblFrame3OPT.ContextMenuStrip = mnuPopupPanel
        lblFrame3OPT.Cursor = System.Windows.Forms.Cursors.Hand
        lblFrame3OPT.Image = CType(resources.GetObject("lblFrame3OPT.Image"), System.Drawing.Image)
        lblFrame3OPT.Location = New System.Drawing.Point(80, 2)
        lblFrame3OPT.Name = "lblFrame3OPT"
        lblFrame3OPT.Size = New System.Drawing.Size(10, 10)
        lblFrame3OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        lblFrame3OPT.TabIndex = 163
        lblFrame3OPT.TabStop = False
        lblFrame3OPT.Tag = "3"
        lblFrame3PN.AutoSize = True
        lblFrame3PN.ContextMenuStrip = mnuPopupPanel
        lblFrame3PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFrame3PN.ForeColor = System.Drawing.Color.Black
        lblFrame3PN.Location = New System.Drawing.Point(0, 0)
        lblFrame3PN.Name = "lblFrame3PN"
        lblFrame3PN.Size = New System.Drawing.Size(50, 14)
        lblFrame3PN.TabIndex = 161
        lblFrame3PN.Tag = "3"
        lblFrame3PN.Text = "NMFF-32"
        pnlType.BackColor = System.Drawing.Color.White
        pnlType.ContextMenuStrip = mnuPopupPanel
        pnlType.Controls.Add(InsidePanel_0)
        pnlType.Controls.Add(OutsidePanel_0)
        pnlType.Controls.Add(OutsidePanel_4)
        pnlType.Controls.Add(OutsidePanel_6)
        pnlType.Controls.Add(OutsidePanel_7)
        pnlType.Controls.Add(OutsidePanel_5)
        pnlType.Controls.Add(OutsidePanel_3)
        pnlType.Controls.Add(OutsidePanel_1)
        pnlType.Controls.Add(OutsidePanel_2)
        pnlType.Controls.Add(InsidePanel_3)
        pnlType.Controls.Add(InsidePanel_4)
        pnlType.Controls.Add(InsidePanel_5)
        pnlType.Controls.Add(InsidePanel_6)
        pnlType.Controls.Add(InsidePanel_7)
        pnlType.Controls.Add(InsidePanel_1)
        pnlType.Controls.Add(InsidePanel_2)
        pnlType.Controls.Add(InsideBaseRail)
        pnlType.Controls.Add(pnlTopCap)
        pnlType.Controls.Add(pnlSideLabel)
        pnlType.Controls.Add(OutsideBaseRail)
        pnlType.Controls.Add(lblSCrossBar7)
        pnlType.Controls.Add(lblSCrossBar4)
        pnlType.Controls.Add(lblSCrossBar5)
        pnlType.Controls.Add(lblSCrossBar6)
        pnlType.Controls.Add(lblSCrossBar3)
        pnlType.Controls.Add(lblSCrossBar2)
        pnlType.Location = New System.Drawing.Point(10, 35)
        pnlType.Name = "pnlType"
        pnlType.Size = New System.Drawing.Size(247, 323)
        pnlType.TabIndex = 88
        InsidePanel_0.BackColor = System.Drawing.Color.White
        InsidePanel_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_0.ContextMenuStrip = mnuPopupPanel
        InsidePanel_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_0.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        InsidePanel_0.Location = New System.Drawing.Point(130, 227)
        InsidePanel_0.Name = "InsidePanel_0"
        InsidePanel_0.Size = New System.Drawing.Size(116, 64)
        InsidePanel_0.TabIndex = 6
        InsidePanel_0.Tag = "0"
        InsidePanel_0.Visible = False
        OutsidePanel_0.BackColor = System.Drawing.Color.White
        OutsidePanel_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_0.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_0.Location = New System.Drawing.Point(0, 227)
        OutsidePanel_0.Name = "OutsidePanel_0"
        OutsidePanel_0.Size = New System.Drawing.Size(116, 64)
        OutsidePanel_0.TabIndex = 5
        OutsidePanel_0.Tag = "0"
        OutsidePanel_0.Visible = False
        OutsidePanel_4.BackColor = System.Drawing.Color.White
        OutsidePanel_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_4.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_4.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_4.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_4.Location = New System.Drawing.Point(0, 73)
        OutsidePanel_4.Name = "OutsidePanel_4"
        OutsidePanel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_4.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_4.TabIndex = 176
        OutsidePanel_4.Tag = "4"
        OutsidePanel_4.Visible = False
        OutsidePanel_6.BackColor = System.Drawing.Color.SlateBlue
        OutsidePanel_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_6.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_6.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_6.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_6.Location = New System.Drawing.Point(0, 193)
        OutsidePanel_6.Name = "OutsidePanel_6"
        OutsidePanel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_6.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_6.TabIndex = 175
        OutsidePanel_6.Tag = "6"
        OutsidePanel_6.Visible = False
        OutsidePanel_7.BackColor = System.Drawing.Color.White
        OutsidePanel_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_7.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_7.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_7.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_7.Location = New System.Drawing.Point(0, 163)
        OutsidePanel_7.Name = "OutsidePanel_7"
        OutsidePanel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_7.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_7.TabIndex = 174
        OutsidePanel_7.Tag = "7"
        OutsidePanel_7.Visible = False
        OutsidePanel_5.BackColor = System.Drawing.Color.White
        OutsidePanel_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_5.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_5.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_5.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_5.Location = New System.Drawing.Point(0, 133)
        OutsidePanel_5.Name = "OutsidePanel_5"
        OutsidePanel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_5.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_5.TabIndex = 173
        OutsidePanel_5.Tag = "5"
        OutsidePanel_5.Visible = False
        OutsidePanel_3.BackColor = System.Drawing.Color.White
        OutsidePanel_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_3.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_3.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_3.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_3.Location = New System.Drawing.Point(0, 13)
        OutsidePanel_3.Name = "OutsidePanel_3"
        OutsidePanel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_3.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_3.TabIndex = 167
        OutsidePanel_3.Tag = "3"
        OutsidePanel_3.Visible = False
        OutsidePanel_1.BackColor = System.Drawing.Color.White
        OutsidePanel_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_1.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_1.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_1.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_1.Location = New System.Drawing.Point(0, 103)
        OutsidePanel_1.Name = "OutsidePanel_1"
        OutsidePanel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_1.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_1.TabIndex = 169
        OutsidePanel_1.Tag = "1"
        OutsidePanel_1.Visible = False
        OutsidePanel_2.BackColor = System.Drawing.Color.White
        OutsidePanel_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        OutsidePanel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        OutsidePanel_2.ContextMenuStrip = mnuPopupPanel
        OutsidePanel_2.Cursor = System.Windows.Forms.Cursors.Default
        OutsidePanel_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        OutsidePanel_2.ForeColor = System.Drawing.SystemColors.WindowText
        OutsidePanel_2.Location = New System.Drawing.Point(0, 43)
        OutsidePanel_2.Name = "OutsidePanel_2"
        OutsidePanel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        OutsidePanel_2.Size = New System.Drawing.Size(116, 30)
        OutsidePanel_2.TabIndex = 168
        OutsidePanel_2.Tag = "2"
        OutsidePanel_2.Visible = False
        InsidePanel_3.BackColor = System.Drawing.Color.White
        InsidePanel_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_3.ContextMenuStrip = mnuPopupPanel
        InsidePanel_3.Cursor = System.Windows.Forms.Cursors.Default
        InsidePanel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_3.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_3.Location = New System.Drawing.Point(130, 13)
        InsidePanel_3.Name = "InsidePanel_3"
        InsidePanel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_3.Size = New System.Drawing.Size(116, 30)
        InsidePanel_3.TabIndex = 170
        InsidePanel_3.Tag = "3"
        InsidePanel_3.Visible = False
        InsidePanel_4.BackColor = System.Drawing.Color.White
        InsidePanel_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_4.ContextMenuStrip = mnuPopupPanel
        InsidePanel_4.Cursor = System.Windows.Forms.Cursors.Default
        InsidePanel_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_4.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_4.Location = New System.Drawing.Point(130, 193)
        InsidePanel_4.Name = "InsidePanel_4"
        InsidePanel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_4.Size = New System.Drawing.Size(116, 30)
        InsidePanel_4.TabIndex = 180
        InsidePanel_4.Tag = "4"
        InsidePanel_4.Visible = False
        InsidePanel_5.BackColor = System.Drawing.Color.White
        InsidePanel_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_5.ContextMenuStrip = mnuPopupPanel
        InsidePanel_5.Cursor = System.Windows.Forms.Cursors.Default
        InsidePanel_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_5.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_5.Location = New System.Drawing.Point(130, 163)
        InsidePanel_5.Name = "InsidePanel_5"
        InsidePanel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_5.Size = New System.Drawing.Size(116, 30)
        InsidePanel_5.TabIndex = 179
        InsidePanel_5.Tag = "5"
        InsidePanel_5.Visible = False
        InsidePanel_6.BackColor = System.Drawing.Color.White
        InsidePanel_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_6.ContextMenuStrip = mnuPopupPanel
        InsidePanel_6.Cursor = System.Windows.Forms.Cursors.Default
        InsidePanel_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_6.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_6.Location = New System.Drawing.Point(130, 133)
        InsidePanel_6.Name = "InsidePanel_6"
        InsidePanel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_6.Size = New System.Drawing.Size(116, 30)
        InsidePanel_6.TabIndex = 178
        InsidePanel_6.Tag = "6"
        InsidePanel_6.Visible = False
        InsidePanel_7.BackColor = System.Drawing.Color.White
        InsidePanel_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_7.Cursor = System.Windows.Forms.Cursors.Default
        InsidePanel_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_7.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_7.Location = New System.Drawing.Point(130, 103)
        InsidePanel_7.Name = "InsidePanel_7"
        InsidePanel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        InsidePanel_7.Size = New System.Drawing.Size(116, 30)
        InsidePanel_7.TabIndex = 177
        InsidePanel_7.Tag = "7"
        InsidePanel_7.Visible = False
        InsidePanel_1.BackColor = System.Drawing.Color.White
        InsidePanel_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        InsidePanel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        InsidePanel_1.ContextMenuStrip = mnuPopupPanel
        InsidePanel_1.Cursor = System.Windows.Forms.Cursors.Default
        InsidePanel_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InsidePanel_1.ForeColor = System.Drawing.SystemColors.WindowText
        InsidePanel_1.Location = New System.Drawing.Point(130, 73)
        InsidePanel_1.Name = "InsidePanel_1"
    End Sub

End Class
