Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        TabG_11.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_11.FlatAppearance.BorderSize = 3
        TabG_11.Location = New System.Drawing.Point(747, 0)
        TabG_11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_11.Name = "TabG_11"
        TabG_11.Size = New System.Drawing.Size(76, 35)
        TabG_11.TabIndex = 45
        TabG_11.Tag = "11"
        ToolTip.SetToolTip(TabG_11, "Laminate Tiles")
        TabG_11.UseVisualStyleBackColor = True
        '
        'lblRacewayPower_0
        '
        lblRacewayPower_0.AutoSize = True
        lblRacewayPower_0.BackColor = System.Drawing.Color.Transparent
        lblRacewayPower_0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblRacewayPower_0.ForeColor = System.Drawing.Color.Red
        lblRacewayPower_0.Location = New System.Drawing.Point(26, 8)
        lblRacewayPower_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblRacewayPower_0.Name = "lblRacewayPower_0"
        lblRacewayPower_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblRacewayPower_0.Size = New System.Drawing.Size(12, 11)
        lblRacewayPower_0.TabIndex = 148
        lblRacewayPower_0.Text = "N"
        ToolTip.SetToolTip(lblRacewayPower_0, "Raceway Power")
        '
        'lblCover_Inside
        '
        lblCover_Inside.AutoSize = True
        lblCover_Inside.BackColor = System.Drawing.Color.Transparent
        lblCover_Inside.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCover_Inside.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        lblCover_Inside.Location = New System.Drawing.Point(98, 8)
        lblCover_Inside.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblCover_Inside.Name = "lblCover_Inside"
        lblCover_Inside.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblCover_Inside.Size = New System.Drawing.Size(12, 11)
        lblCover_Inside.TabIndex = 146
        lblCover_Inside.Text = "N"
        ToolTip.SetToolTip(lblCover_Inside, "Raceway Cover")
        '
        'TabG_2
        '
        TabG_2.Appearance = System.Windows.Forms.Appearance.Button
        TabG_2.BackgroundImage = CType(resources.GetObject("TabG_2.BackgroundImage"), System.Drawing.Image)
        TabG_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        TabG_2.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_2.FlatAppearance.BorderSize = 3
        TabG_2.Location = New System.Drawing.Point(516, 35)
        TabG_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_2.Name = "TabG_2"
        TabG_2.Size = New System.Drawing.Size(76, 35)
        TabG_2.TabIndex = 44
        TabG_2.Tag = "2"
        ToolTip.SetToolTip(TabG_2, "Slat Tiles")
        TabG_2.UseVisualStyleBackColor = True
        '
        'TabG_9
        '
        TabG_9.Appearance = System.Windows.Forms.Appearance.Button
        TabG_9.BackgroundImage = CType(resources.GetObject("TabG_9.BackgroundImage"), System.Drawing.Image)
        TabG_9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        TabG_9.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_9.FlatAppearance.BorderSize = 3
        TabG_9.Location = New System.Drawing.Point(516, 0)
        TabG_9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_9.Name = "TabG_9"
        TabG_9.Size = New System.Drawing.Size(76, 35)
        TabG_9.TabIndex = 42
        TabG_9.Tag = "9"
        ToolTip.SetToolTip(TabG_9, "Fabric Green Core Tiles")
        TabG_9.UseVisualStyleBackColor = True
        '
        'TabG_1
        '
        TabG_1.Appearance = System.Windows.Forms.Appearance.Button
        TabG_1.BackgroundImage = CType(resources.GetObject("TabG_1.BackgroundImage"), System.Drawing.Image)
        TabG_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        TabG_1.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_1.FlatAppearance.BorderSize = 3
        TabG_1.Location = New System.Drawing.Point(439, 0)
        TabG_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_1.Name = "TabG_1"
        TabG_1.Size = New System.Drawing.Size(76, 35)
        TabG_1.TabIndex = 3
        TabG_1.Tag = "1"
        ToolTip.SetToolTip(TabG_1, "Fabric Standard Core Tiles")
        TabG_1.UseVisualStyleBackColor = True
        '
        'StatusBar
        '
        StatusBar.AllowMerge = False
        StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripStatusLabel0, ToolStripStatusLabel7, ToolStripStatusLabel8, picStatusBarColor, ToolStripStatusLabel1})
        StatusBar.Location = New System.Drawing.Point(0, 582)
        StatusBar.Name = "StatusBar"
        StatusBar.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        StatusBar.Size = New System.Drawing.Size(1029, 24)
        StatusBar.SizingGrip = False
        StatusBar.Stretch = False
        StatusBar.TabIndex = 94
        '
        'btGraphic
        '
        btGraphic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btGraphic.Image = CType(resources.GetObject("btGraphic.Image"), System.Drawing.Image)
        btGraphic.ImageTransparentColor = System.Drawing.Color.White
        btGraphic.Name = "btGraphic"
        btGraphic.Size = New System.Drawing.Size(23, 26)
        btGraphic.Tag = "Graph"
        btGraphic.ToolTipText = "Show Tile Graphic"
        '
        'ToolStripSeparator15
        '
        ToolStripSeparator15.Name = "ToolStripSeparator15"
        ToolStripSeparator15.Size = New System.Drawing.Size(6, 29)
        '
        'btSave
        '
        btSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btSave.Image = CType(resources.GetObject("btSave.Image"), System.Drawing.Image)
        btSave.ImageTransparentColor = System.Drawing.Color.White
        btSave.Name = "btSave"
        btSave.Size = New System.Drawing.Size(23, 26)
        btSave.Tag = "Save"
        btSave.ToolTipText = "Save panel type"
        '
        'ToolStripSeparator13
        '
        ToolStripSeparator13.Name = "ToolStripSeparator13"
        ToolStripSeparator13.Size = New System.Drawing.Size(6, 29)
        '
        'btPrint
        '
        btPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btPrint.Image = CType(resources.GetObject("btPrint.Image"), System.Drawing.Image)
        btPrint.ImageTransparentColor = System.Drawing.Color.White
        btPrint.Name = "btPrint"
        btPrint.Size = New System.Drawing.Size(23, 26)
        btPrint.Tag = "Print"
        btPrint.ToolTipText = "Print.."
        '
        'btPrintPreview
        '
        btPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btPrintPreview.Image = CType(resources.GetObject("btPrintPreview.Image"), System.Drawing.Image)
        btPrintPreview.ImageTransparentColor = System.Drawing.Color.White
        btPrintPreview.Name = "btPrintPreview"
        btPrintPreview.Size = New System.Drawing.Size(23, 26)
        btPrintPreview.Tag = "Preview"
        btPrintPreview.ToolTipText = "Preview Panel Type"
        '
        'lblInside
        '
        lblInside.AutoSize = True
        lblInside.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInside.ForeColor = System.Drawing.Color.Black
        lblInside.Location = New System.Drawing.Point(188, 3)
        lblInside.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblInside.Name = "lblInside"
        lblInside.Size = New System.Drawing.Size(35, 14)
        lblInside.TabIndex = 8
        lblInside.Text = "Inside"
        '
        'btOpen
        '
        btOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btOpen.Image = CType(resources.GetObject("btOpen.Image"), System.Drawing.Image)
        btOpen.ImageTransparentColor = System.Drawing.Color.White
        btOpen.Name = "btOpen"
        btOpen.Size = New System.Drawing.Size(23, 26)
        btOpen.Tag = "Open"
        btOpen.ToolTipText = "Open panel type"
        '
        'ToolStripSeparator14
        '
        ToolStripSeparator14.Name = "ToolStripSeparator14"
        ToolStripSeparator14.Size = New System.Drawing.Size(6, 29)
        '
        'btOnTop
        '
        btOnTop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btOnTop.Image = CType(resources.GetObject("btOnTop.Image"), System.Drawing.Image)
        btOnTop.ImageTransparentColor = System.Drawing.Color.White
        btOnTop.Name = "btOnTop"
        btOnTop.Size = New System.Drawing.Size(23, 26)
        btOnTop.Tag = "OnTop"
        btOnTop.ToolTipText = "Always on Top"
        '
        'btStatus
        '
        btStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btStatus.Image = CType(resources.GetObject("btStatus.Image"), System.Drawing.Image)
        btStatus.ImageTransparentColor = System.Drawing.Color.White
        btStatus.Name = "btStatus"
        btStatus.Size = New System.Drawing.Size(23, 26)
        btStatus.Tag = "Status"
        btStatus.ToolTipText = "Show Status Bar"
        '
        'btToolTip
        '
        btToolTip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btToolTip.Image = CType(resources.GetObject("btToolTip.Image"), System.Drawing.Image)
        btToolTip.ImageTransparentColor = System.Drawing.Color.White
        btToolTip.Name = "btToolTip"
        btToolTip.Size = New System.Drawing.Size(23, 26)
        btToolTip.ToolTipText = "Tool Tips"
        '
        'btCatalogView
        '
        btCatalogView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btCatalogView.Image = CType(resources.GetObject("btCatalogView.Image"), System.Drawing.Image)
        btCatalogView.ImageTransparentColor = System.Drawing.Color.White
        btCatalogView.Name = "btCatalogView"
        btCatalogView.Size = New System.Drawing.Size(23, 26)
        btCatalogView.Tag = "Catalog"
        btCatalogView.ToolTipText = "Catalog View"
        btCatalogView.Visible = False
        '
        'btPN
        '
        btPN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btPN.Image = CType(resources.GetObject("btPN.Image"), System.Drawing.Image)
        btPN.ImageTransparentColor = System.Drawing.Color.White
        btPN.Name = "btPN"
        btPN.Size = New System.Drawing.Size(23, 26)
        btPN.Tag = "PN"
        btPN.ToolTipText = "Show Part Number"
        '
        'TabG_6
        '
        TabG_6.Appearance = System.Windows.Forms.Appearance.Button
        TabG_6.BackColor = System.Drawing.SystemColors.Control
        TabG_6.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_6.FlatAppearance.BorderSize = 3
        TabG_6.Image = CType(resources.GetObject("TabG_6.Image"), System.Drawing.Image)
        TabG_6.Location = New System.Drawing.Point(782, 194)
        TabG_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_6.Name = "TabG_6"
        TabG_6.Size = New System.Drawing.Size(41, 83)
        TabG_6.TabIndex = 31
        TabG_6.Tag = "6"
        ToolTip.SetToolTip(TabG_6, "Stacking Frames")
        TabG_6.UseVisualStyleBackColor = False
        '
        'lblRacewayPower_1
        '
        lblRacewayPower_1.AutoSize = True
        lblRacewayPower_1.BackColor = System.Drawing.Color.Transparent
        lblRacewayPower_1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblRacewayPower_1.ForeColor = System.Drawing.Color.Red
        lblRacewayPower_1.Location = New System.Drawing.Point(26, 8)
        lblRacewayPower_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblRacewayPower_1.Name = "lblRacewayPower_1"
        lblRacewayPower_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblRacewayPower_1.Size = New System.Drawing.Size(12, 11)
        lblRacewayPower_1.TabIndex = 145
        lblRacewayPower_1.Text = "N"
        ToolTip.SetToolTip(lblRacewayPower_1, "Raceway Power")
        '
        'mnuClose
        '
        mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        mnuClose.ImageTransparentColor = System.Drawing.Color.White
        mnuClose.Name = "mnuClose"
        mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        mnuClose.Size = New System.Drawing.Size(175, 22)
        mnuClose.Tag = "Close"
        mnuClose.Text = "&Close"
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'mnuPrint
        '
        mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        mnuPrint.ImageTransparentColor = System.Drawing.Color.White
        mnuPrint.Name = "mnuPrint"
        mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        mnuPrint.Size = New System.Drawing.Size(175, 22)
        mnuPrint.Text = "&Print"
        '
        'mnuPrintPreview
        '
        mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        mnuPrintPreview.ImageTransparentColor = System.Drawing.Color.White
        mnuPrintPreview.Name = "mnuPrintPreview"
        mnuPrintPreview.Size = New System.Drawing.Size(175, 22)
        mnuPrintPreview.Text = "Preview Panel Type"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'mnuView
        '
        mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnuPN, mnuGraphic, mnuOnTop, mnuStatusbar, mnuShowTip, ToolStripSeparator18, mnuPath})
        mnuView.Name = "mnuView"
        mnuView.Size = New System.Drawing.Size(44, 20)
        mnuView.Text = "&View"
        '
        'mnuPN
        '
        mnuPN.Image = CType(resources.GetObject("mnuPN.Image"), System.Drawing.Image)
        mnuPN.ImageTransparentColor = System.Drawing.Color.White
        mnuPN.Name = "mnuPN"
        mnuPN.Size = New System.Drawing.Size(158, 22)
        mnuPN.Text = "Part Num&ber"
        '
        'mnuGraphic
        '
        mnuGraphic.Image = CType(resources.GetObject("mnuGraphic.Image"), System.Drawing.Image)
        mnuGraphic.ImageTransparentColor = System.Drawing.Color.White
        mnuGraphic.Name = "mnuGraphic"
        mnuGraphic.Size = New System.Drawing.Size(158, 22)
        mnuGraphic.Text = "&Tile Image"
        '
        'mnuOnTop
        '
        mnuOnTop.Image = CType(resources.GetObject("mnuOnTop.Image"), System.Drawing.Image)
        mnuOnTop.ImageTransparentColor = System.Drawing.Color.White
        mnuOnTop.Name = "mnuOnTop"
        mnuOnTop.Size = New System.Drawing.Size(158, 22)
        mnuOnTop.Text = "Always on Top"
        '
        'mnuStatusbar
        '
        mnuStatusbar.Checked = True
        mnuStatusbar.CheckState = System.Windows.Forms.CheckState.Checked
        mnuStatusbar.Image = CType(resources.GetObject("mnuStatusbar.Image"), System.Drawing.Image)
        mnuStatusbar.Name = "mnuStatusbar"
        mnuStatusbar.Size = New System.Drawing.Size(158, 22)
        mnuStatusbar.Text = "Show Status Bar"
        '
        'mnuShowTip
        '
        mnuShowTip.Image = CType(resources.GetObject("mnuShowTip.Image"), System.Drawing.Image)
        mnuShowTip.ImageTransparentColor = System.Drawing.Color.White
        mnuShowTip.Name = "mnuShowTip"
        mnuShowTip.Size = New System.Drawing.Size(158, 22)
        mnuShowTip.Tag = "Tip"
        mnuShowTip.Text = "Show Tip"
        '
        'ToolStripSeparator18
        '
        ToolStripSeparator18.Name = "ToolStripSeparator18"
        ToolStripSeparator18.Size = New System.Drawing.Size(155, 6)
        '
        'mnuPath
        '
        mnuPath.Image = CType(resources.GetObject("mnuPath.Image"), System.Drawing.Image)
        mnuPath.ImageTransparentColor = System.Drawing.Color.White
        mnuPath.Name = "mnuPath"
        mnuPath.Size = New System.Drawing.Size(158, 22)
        mnuPath.Text = "Project Path"
        '
        'mnuSave
        '
        mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        mnuSave.ImageTransparentColor = System.Drawing.Color.White
        mnuSave.Name = "mnuSave"
        mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        mnuSave.Size = New System.Drawing.Size(175, 22)
        mnuSave.Text = "&Save"
        '
        'mnuOpen
        '
        mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        mnuOpen.ImageTransparentColor = System.Drawing.Color.White
        mnuOpen.Name = "mnuOpen"
        mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        mnuOpen.Size = New System.Drawing.Size(175, 22)
        mnuOpen.Text = "&Open"
        '
        'mnuNew
        '
        mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
        mnuNew.ImageTransparentColor = System.Drawing.Color.White
        mnuNew.Name = "mnuNew"
        mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        mnuNew.Size = New System.Drawing.Size(175, 22)
        mnuNew.Text = "&New"
        '
        'TabG_7
        '
        TabG_7.Appearance = System.Windows.Forms.Appearance.Button
        TabG_7.BackColor = System.Drawing.SystemColors.Control
        TabG_7.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_7.FlatAppearance.BorderSize = 3
        TabG_7.Image = CType(resources.GetObject("TabG_7.Image"), System.Drawing.Image)
        TabG_7.Location = New System.Drawing.Point(782, 313)
        TabG_7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_7.Name = "TabG_7"
        TabG_7.Size = New System.Drawing.Size(41, 83)
        TabG_7.TabIndex = 15
        TabG_7.Tag = "7"
        ToolTip.SetToolTip(TabG_7, "Glass Panels")
        TabG_7.UseVisualStyleBackColor = False
        '
        'lblTopCap
        '
        lblTopCap.AutoSize = True
        lblTopCap.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTopCap.ForeColor = System.Drawing.Color.Fuchsia
        lblTopCap.Location = New System.Drawing.Point(79, 1)
        lblTopCap.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblTopCap.Name = "lblTopCap"
        lblTopCap.Size = New System.Drawing.Size(27, 12)
        lblTopCap.TabIndex = 161
        lblTopCap.Text = "None"
        ToolTip.SetToolTip(lblTopCap, "Top Trim Part Number")
        '
        'TabG_5
        '
        TabG_5.Appearance = System.Windows.Forms.Appearance.Button
        TabG_5.BackColor = System.Drawing.SystemColors.Control
        TabG_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        TabG_5.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_5.FlatAppearance.BorderSize = 3
        TabG_5.Image = CType(resources.GetObject("TabG_5.Image"), System.Drawing.Image)
        TabG_5.Location = New System.Drawing.Point(782, 75)
        TabG_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_5.Name = "TabG_5"
        TabG_5.Size = New System.Drawing.Size(41, 83)
        TabG_5.TabIndex = 14
        TabG_5.Tag = "5"
        ToolTip.SetToolTip(TabG_5, "Full Panel Frames")
        TabG_5.UseVisualStyleBackColor = False
        '
        'TabG_4
        '
        TabG_4.Appearance = System.Windows.Forms.Appearance.Button
        TabG_4.BackgroundImage = CType(resources.GetObject("TabG_4.BackgroundImage"), System.Drawing.Image)
        TabG_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        TabG_4.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_4.FlatAppearance.BorderSize = 3
        TabG_4.Location = New System.Drawing.Point(593, 0)
        TabG_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_4.Name = "TabG_4"
        TabG_4.Size = New System.Drawing.Size(76, 35)
        TabG_4.TabIndex = 11
        TabG_4.Tag = "4"
        ToolTip.SetToolTip(TabG_4, "Matched Natural Wood  Tile Set")
        TabG_4.UseVisualStyleBackColor = True
        '
        'lblAcousticalLevel
        '
        lblAcousticalLevel.AutoSize = True
        lblAcousticalLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        lblAcousticalLevel.Location = New System.Drawing.Point(152, 3)
        lblAcousticalLevel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblAcousticalLevel.Name = "lblAcousticalLevel"
        lblAcousticalLevel.Size = New System.Drawing.Size(14, 15)
        lblAcousticalLevel.TabIndex = 162
        lblAcousticalLevel.Text = "R"
        ToolTip.SetToolTip(lblAcousticalLevel, "Acoustical Level")
        '
        'lblBeltlinePower
        '
        lblBeltlinePower.AutoSize = True
        lblBeltlinePower.ForeColor = System.Drawing.Color.Red
        lblBeltlinePower.Location = New System.Drawing.Point(119, 3)
        lblBeltlinePower.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblBeltlinePower.Name = "lblBeltlinePower"
        lblBeltlinePower.Size = New System.Drawing.Size(16, 15)
        lblBeltlinePower.TabIndex = 160
        lblBeltlinePower.Text = "N"
        ToolTip.SetToolTip(lblBeltlinePower, "Work Height Power")
        '
        'mnuFile
        '
        mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnuNew, mnuOpen, mnuSave, ToolStripSeparator1, mnuPrintPreview, mnuPrint, ToolStripSeparator2, mnuClose})
        mnuFile.Name = "mnuFile"
        mnuFile.Size = New System.Drawing.Size(37, 20)
        mnuFile.Text = "&File"
        '
        'lblLocking
        '
        lblLocking.AutoSize = True
        lblLocking.ForeColor = System.Drawing.Color.Purple
        lblLocking.Location = New System.Drawing.Point(119, 3)
        lblLocking.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblLocking.Name = "lblLocking"
        lblLocking.Size = New System.Drawing.Size(13, 15)
        lblLocking.TabIndex = 164
        lblLocking.Text = "L"
        ToolTip.SetToolTip(lblLocking, "Sliding Door Handedness")
        '
        'mnuMain
        '
        mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {mnuFile, mnuView, mnuOptions, mnuHelp})
        mnuMain.Location = New System.Drawing.Point(0, 0)
        mnuMain.Name = "mnuMain"
        mnuMain.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        mnuMain.Size = New System.Drawing.Size(1029, 24)
        mnuMain.TabIndex = 92
        '
        'mnuOptions
        '
        mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnuSIFOptions, mnuPanelOptions, ToolStripSeparator4, mnuRemoveTop, mnuRemoveAll, mnuClearAll, ToolStripSeparator5, mnuMatch, mnuProperties})
        mnuOptions.Name = "mnuOptions"
        mnuOptions.Size = New System.Drawing.Size(61, 20)
        mnuOptions.Text = "Options"
        '
        'mnuSIFOptions
        '
        mnuSIFOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnuSIFTAG3, ToolStripSeparator17, mnuSIFTag4, ToolStripSeparator3, mnuSIFTag5SideLevel, mnuSIFTag5Color})
        mnuSIFOptions.Image = CType(resources.GetObject("mnuSIFOptions.Image"), System.Drawing.Image)
        mnuSIFOptions.Name = "mnuSIFOptions"
        mnuSIFOptions.Size = New System.Drawing.Size(222, 22)
        mnuSIFOptions.Text = "&SIF Options"
        '
        'mnuSIFTAG3
        '
        mnuSIFTAG3.Name = "mnuSIFTAG3"
        mnuSIFTAG3.ShortcutKeys = System.Windows.Forms.Keys.F2
        mnuSIFTAG3.Size = New System.Drawing.Size(233, 22)
        mnuSIFTAG3.Text = "SIF Tag3"
        '
        'ToolStripSeparator17
        '
        ToolStripSeparator17.Name = "ToolStripSeparator17"
        ToolStripSeparator17.Size = New System.Drawing.Size(230, 6)
        '
        'mnuSIFTag4
        '
        mnuSIFTag4.Name = "mnuSIFTag4"
        mnuSIFTag4.Size = New System.Drawing.Size(233, 22)
        mnuSIFTag4.Text = "SIF Tag4"
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(230, 6)
        '
        'mnuSIFTag5SideLevel
        '
        mnuSIFTag5SideLevel.Name = "mnuSIFTag5SideLevel"
        mnuSIFTag5SideLevel.Size = New System.Drawing.Size(233, 22)
        mnuSIFTag5SideLevel.Text = "SIF Tag5 = Type + Side + Level"
        '
        'mnuSIFTag5Color
        '
        mnuSIFTag5Color.Name = "mnuSIFTag5Color"
        mnuSIFTag5Color.Size = New System.Drawing.Size(233, 22)
        mnuSIFTag5Color.Text = "SIF Tag5= Color"
        '
        'mnuPanelOptions
        '
        mnuPanelOptions.Image = CType(resources.GetObject("mnuPanelOptions.Image"), System.Drawing.Image)
        mnuPanelOptions.ImageTransparentColor = System.Drawing.Color.White
        mnuPanelOptions.Name = "mnuPanelOptions"
        mnuPanelOptions.Size = New System.Drawing.Size(222, 22)
        mnuPanelOptions.Text = "&Panel Options"
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(219, 6)
        '
        'mnuRemoveTop
        '
        mnuRemoveTop.Image = CType(resources.GetObject("mnuRemoveTop.Image"), System.Drawing.Image)
        mnuRemoveTop.ImageTransparentColor = System.Drawing.Color.White
        mnuRemoveTop.Name = "mnuRemoveTop"
        mnuRemoveTop.Size = New System.Drawing.Size(222, 22)
        mnuRemoveTop.Text = "Remove Top Add-On Frame"
        '
        'mnuRemoveAll
        '
        mnuRemoveAll.Image = CType(resources.GetObject("mnuRemoveAll.Image"), System.Drawing.Image)
        mnuRemoveAll.ImageTransparentColor = System.Drawing.Color.White
        mnuRemoveAll.Name = "mnuRemoveAll"
        mnuRemoveAll.Size = New System.Drawing.Size(222, 22)
        mnuRemoveAll.Text = "Remove All Add-On Frame"
        '
        'mnuClearAll
        '
        mnuClearAll.Image = CType(resources.GetObject("mnuClearAll.Image"), System.Drawing.Image)
        mnuClearAll.ImageTransparentColor = System.Drawing.Color.White
        mnuClearAll.Name = "mnuClearAll"
        mnuClearAll.Size = New System.Drawing.Size(222, 22)
        mnuClearAll.Text = "Clear All Tiles"
        '
        'ToolStripSeparator5
        '
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New System.Drawing.Size(219, 6)
        '
        'mnuMatch
        '
        mnuMatch.Image = CType(resources.GetObject("mnuMatch.Image"), System.Drawing.Image)
        mnuMatch.ImageTransparentColor = System.Drawing.Color.White
        mnuMatch.Name = "mnuMatch"
        mnuMatch.Size = New System.Drawing.Size(222, 22)
        mnuMatch.Text = "Match Inside to Outside"
        '
        'mnuProperties
        '
        mnuProperties.Image = CType(resources.GetObject("mnuProperties.Image"), System.Drawing.Image)
        mnuProperties.ImageTransparentColor = System.Drawing.Color.White
        mnuProperties.Name = "mnuProperties"
        mnuProperties.Size = New System.Drawing.Size(222, 22)
        mnuProperties.Text = "Properties"
        '
        'mnuHelp
        '
        mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {mnuAbout})
        mnuHelp.Name = "mnuHelp"
        mnuHelp.Size = New System.Drawing.Size(44, 20)
        mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"), System.Drawing.Image)
        mnuAbout.ImageTransparentColor = System.Drawing.Color.White
        mnuAbout.Name = "mnuAbout"
        mnuAbout.Size = New System.Drawing.Size(176, 22)
        mnuAbout.Text = "&About PanelBuilder"
        '
        'TabG_0
        '
        TabG_0.Appearance = System.Windows.Forms.Appearance.Button
        TabG_0.BackgroundImage = CType(resources.GetObject("TabG_0.BackgroundImage"), System.Drawing.Image)
        TabG_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        TabG_0.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_0.FlatAppearance.BorderSize = 3
        TabG_0.Location = New System.Drawing.Point(670, 0)
        TabG_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_0.Name = "TabG_0"
        TabG_0.Size = New System.Drawing.Size(76, 35)
        TabG_0.TabIndex = 10
        TabG_0.Tag = "0"
        ToolTip.SetToolTip(TabG_0, "Wood Tiles")
        TabG_0.UseVisualStyleBackColor = True
        '
        'lblOutside
        '
        lblOutside.AutoSize = True
        lblOutside.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOutside.ForeColor = System.Drawing.Color.Black
        lblOutside.Location = New System.Drawing.Point(38, 3)
        lblOutside.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblOutside.Name = "lblOutside"
        lblOutside.Size = New System.Drawing.Size(44, 14)
        lblOutside.TabIndex = 7
        lblOutside.Text = "Outside"
        '
        'lblCover_Outside
        '
        lblCover_Outside.AutoSize = True
        lblCover_Outside.BackColor = System.Drawing.Color.Transparent
        lblCover_Outside.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCover_Outside.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        lblCover_Outside.Location = New System.Drawing.Point(98, 8)
        lblCover_Outside.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblCover_Outside.Name = "lblCover_Outside"
        lblCover_Outside.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblCover_Outside.Size = New System.Drawing.Size(12, 11)
        lblCover_Outside.TabIndex = 149
        lblCover_Outside.Text = "N"
        ToolTip.SetToolTip(lblCover_Outside, "Raceway Cover")
        '
        'TabG_10
        '
        TabG_10.Appearance = System.Windows.Forms.Appearance.Button
        TabG_10.BackgroundImage = CType(resources.GetObject("TabG_10.BackgroundImage"), System.Drawing.Image)
        TabG_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        TabG_10.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        TabG_10.FlatAppearance.BorderSize = 3
        TabG_10.Location = New System.Drawing.Point(593, 35)
        TabG_10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabG_10.Name = "TabG_10"
        TabG_10.Size = New System.Drawing.Size(76, 35)
        TabG_10.TabIndex = 10
        TabG_10.Tag = "10"
        ToolTip.SetToolTip(TabG_10, "Steel Tiles")
        TabG_10.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator16
        '
        ToolStripSeparator16.Name = "ToolStripSeparator16"
        ToolStripSeparator16.Size = New System.Drawing.Size(6, 29)
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.BackColor = System.Drawing.Color.Transparent
        Label66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.ForeColor = System.Drawing.Color.Black
        Label66.Location = New System.Drawing.Point(66, 20)
        Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label66.Name = "Label66"
        Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label66.Size = New System.Drawing.Size(169, 14)
        Label66.TabIndex = 63
        Label66.Text = "Full Panel Frames Raceway Base"
        '
        'Ex_BaseFrame_3
        '
        Ex_BaseFrame_3.Image = CType(resources.GetObject("Ex_BaseFrame_3.Image"), System.Drawing.Image)
        Ex_BaseFrame_3.Location = New System.Drawing.Point(55, 230)
        Ex_BaseFrame_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_BaseFrame_3.Name = "Ex_BaseFrame_3"
        Ex_BaseFrame_3.Size = New System.Drawing.Size(36, 61)
        Ex_BaseFrame_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_BaseFrame_3.TabIndex = 62
        Ex_BaseFrame_3.TabStop = False
        Ex_BaseFrame_3.Tag = "3"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Location = New System.Drawing.Point(694, 263)
        Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(36, 15)
        Label32.TabIndex = 27
        Label32.Text = "72"" H"
        '
        'Ex_BaseFrame_4
        '
        Ex_BaseFrame_4.Image = CType(resources.GetObject("Ex_BaseFrame_4.Image"), System.Drawing.Image)
        Ex_BaseFrame_4.Location = New System.Drawing.Point(144, 219)
        Ex_BaseFrame_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_BaseFrame_4.Name = "Ex_BaseFrame_4"
        Ex_BaseFrame_4.Size = New System.Drawing.Size(36, 70)
        Ex_BaseFrame_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_BaseFrame_4.TabIndex = 61
        Ex_BaseFrame_4.TabStop = False
        Ex_BaseFrame_4.Tag = "4"
        '
        'Ex_BaseFrame_5
        '
        Ex_BaseFrame_5.Image = CType(resources.GetObject("Ex_BaseFrame_5.Image"), System.Drawing.Image)
        Ex_BaseFrame_5.Location = New System.Drawing.Point(232, 210)
        Ex_BaseFrame_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_BaseFrame_5.Name = "Ex_BaseFrame_5"
        Ex_BaseFrame_5.Size = New System.Drawing.Size(36, 78)
        Ex_BaseFrame_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_BaseFrame_5.TabIndex = 60
        Ex_BaseFrame_5.TabStop = False
        Ex_BaseFrame_5.Tag = "5"
        '
        'Ex_BaseFrame_0
        '
        Ex_BaseFrame_0.Image = CType(resources.GetObject("Ex_BaseFrame_0.Image"), System.Drawing.Image)
        Ex_BaseFrame_0.Location = New System.Drawing.Point(55, 108)
        Ex_BaseFrame_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_BaseFrame_0.Name = "Ex_BaseFrame_0"
        Ex_BaseFrame_0.Size = New System.Drawing.Size(36, 36)
        Ex_BaseFrame_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_BaseFrame_0.TabIndex = 59
        Ex_BaseFrame_0.TabStop = False
        Ex_BaseFrame_0.Tag = "0"
        '
        'Ex_BaseFrame_1
        '
        Ex_BaseFrame_1.Image = CType(resources.GetObject("Ex_BaseFrame_1.Image"), System.Drawing.Image)
        Ex_BaseFrame_1.Location = New System.Drawing.Point(144, 98)
        Ex_BaseFrame_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_BaseFrame_1.Name = "Ex_BaseFrame_1"
        Ex_BaseFrame_1.Size = New System.Drawing.Size(36, 45)
        Ex_BaseFrame_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_BaseFrame_1.TabIndex = 58
        Ex_BaseFrame_1.TabStop = False
        Ex_BaseFrame_1.Tag = "1"
        '
        'Ex_BaseFrame_2
        '
        Ex_BaseFrame_2.Image = CType(resources.GetObject("Ex_BaseFrame_2.Image"), System.Drawing.Image)
        Ex_BaseFrame_2.Location = New System.Drawing.Point(232, 87)
        Ex_BaseFrame_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_BaseFrame_2.Name = "Ex_BaseFrame_2"
        Ex_BaseFrame_2.Size = New System.Drawing.Size(36, 54)
        Ex_BaseFrame_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_BaseFrame_2.TabIndex = 57
        Ex_BaseFrame_2.TabStop = False
        Ex_BaseFrame_2.Tag = "2"
        '
        'btHelp
        '
        btHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btHelp.Image = CType(resources.GetObject("btHelp.Image"), System.Drawing.Image)
        btHelp.ImageTransparentColor = System.Drawing.Color.White
        btHelp.Name = "btHelp"
        btHelp.Size = New System.Drawing.Size(23, 26)
        btHelp.Tag = "Help"
        btHelp.ToolTipText = "About"
        '
        'TabPage1
        '
        TabPage1.BackColor = System.Drawing.Color.White
        TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage1.Controls.Add(Label66)
        TabPage1.Controls.Add(Ex_BaseFrame_3)
        TabPage1.Controls.Add(Ex_BaseFrame_4)
        TabPage1.Controls.Add(Ex_BaseFrame_5)
        TabPage1.Controls.Add(Ex_BaseFrame_0)
        TabPage1.Controls.Add(Ex_BaseFrame_1)
        TabPage1.Controls.Add(Ex_BaseFrame_2)
        TabPage1.Controls.Add(PanelOptions1)
        TabPage1.Controls.Add(_lblComm_21)
        TabPage1.Controls.Add(_lblComm_20)
        TabPage1.Controls.Add(_lblComm_17)
        TabPage1.Controls.Add(_lblComm_18)
        TabPage1.Controls.Add(_lblComm_19)
        TabPage1.Controls.Add(_lblComm_3)
        TabPage1.Location = New System.Drawing.Point(4, 24)
        TabPage1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage1.Size = New System.Drawing.Size(333, 422)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Raceway Base Panel Frames"
        '
        'PanelOptions1
        '
        PanelOptions1.Image = CType(resources.GetObject("PanelOptions1.Image"), System.Drawing.Image)
        PanelOptions1.Location = New System.Drawing.Point(309, 0)
        PanelOptions1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        PanelOptions1.Name = "PanelOptions1"
        PanelOptions1.Size = New System.Drawing.Size(17, 16)
        PanelOptions1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PanelOptions1.TabIndex = 56
        PanelOptions1.TabStop = False
        PanelOptions1.Tag = "1"
        ToolTip.SetToolTip(PanelOptions1, "Click to select panel option.")
        PanelOptions1.Visible = False
        '
        '_lblComm_21
        '
        _lblComm_21.BackColor = System.Drawing.Color.Transparent
        _lblComm_21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblComm_21.ForeColor = System.Drawing.SystemColors.ControlText
        _lblComm_21.Location = New System.Drawing.Point(214, 306)
        _lblComm_21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        _lblComm_21.Name = "_lblComm_21"
        _lblComm_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblComm_21.Size = New System.Drawing.Size(79, 33)
        _lblComm_21.TabIndex = 47
        _lblComm_21.Text = "74""  H (1880mm)"
        _lblComm_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblComm_20
        '
        _lblComm_20.BackColor = System.Drawing.Color.Transparent
        _lblComm_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblComm_20.ForeColor = System.Drawing.SystemColors.ControlText
        _lblComm_20.Location = New System.Drawing.Point(125, 306)
        _lblComm_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        _lblComm_20.Name = "_lblComm_20"
        _lblComm_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblComm_20.Size = New System.Drawing.Size(79, 33)
        _lblComm_20.TabIndex = 46
        _lblComm_20.Text = "66""  H (1676mm)"
        _lblComm_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblComm_17
        '
        _lblComm_17.BackColor = System.Drawing.Color.Transparent
        _lblComm_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblComm_17.ForeColor = System.Drawing.SystemColors.ControlText
        _lblComm_17.Location = New System.Drawing.Point(125, 156)
        _lblComm_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        _lblComm_17.Name = "_lblComm_17"
        _lblComm_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblComm_17.Size = New System.Drawing.Size(79, 33)
        _lblComm_17.TabIndex = 45
        _lblComm_17.Text = "42""  H (1067mm)"
        _lblComm_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblComm_18
        '
        _lblComm_18.BackColor = System.Drawing.Color.Transparent
        _lblComm_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblComm_18.ForeColor = System.Drawing.SystemColors.ControlText
        _lblComm_18.Location = New System.Drawing.Point(214, 156)
        _lblComm_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        _lblComm_18.Name = "_lblComm_18"
        _lblComm_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblComm_18.Size = New System.Drawing.Size(79, 33)
        _lblComm_18.TabIndex = 44
        _lblComm_18.Text = "50""  H (1270mm)"
        _lblComm_18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_lblComm_19
        '
        _lblComm_19.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
