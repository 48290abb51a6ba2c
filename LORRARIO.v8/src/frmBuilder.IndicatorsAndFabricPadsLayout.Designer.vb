Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        Me.InsidePanel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsidePanel_1.Size = New System.Drawing.Size(116, 30)
        Me.InsidePanel_1.TabIndex = 172
        Me.InsidePanel_1.Tag = "1"
        Me.InsidePanel_1.Visible = False
        Me.InsidePanel_2.BackColor = System.Drawing.Color.White
        Me.InsidePanel_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.InsidePanel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InsidePanel_2.ContextMenuStrip = Me.mnuPopupPanel
        Me.InsidePanel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.InsidePanel_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsidePanel_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InsidePanel_2.Location = New System.Drawing.Point(130, 43)
        Me.InsidePanel_2.Name = "InsidePanel_2"
        Me.InsidePanel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsidePanel_2.Size = New System.Drawing.Size(116, 30)
        Me.InsidePanel_2.TabIndex = 171
        Me.InsidePanel_2.Tag = "2"
        Me.InsidePanel_2.Visible = False
        Me.InsideBaseRail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InsideBaseRail.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InsideBaseRail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.InsideBaseRail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InsideBaseRail.Controls.Add(Me.lblPowerIndicator_Inside)
        Me.InsideBaseRail.Cursor = System.Windows.Forms.Cursors.Default
        Me.InsideBaseRail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsideBaseRail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InsideBaseRail.Location = New System.Drawing.Point(130, 291)
        Me.InsideBaseRail.Name = "InsideBaseRail"
        Me.InsideBaseRail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsideBaseRail.Size = New System.Drawing.Size(116, 12)
        Me.InsideBaseRail.TabIndex = 148
        '
        'lblPowerIndicator_Inside
        '
        Me.lblPowerIndicator_Inside.AutoSize = True
        Me.lblPowerIndicator_Inside.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerIndicator_Inside.ForeColor = System.Drawing.Color.Lime
        Me.lblPowerIndicator_Inside.Location = New System.Drawing.Point(100, -1)
        Me.lblPowerIndicator_Inside.Name = "lblPowerIndicator_Inside"
        Me.lblPowerIndicator_Inside.Size = New System.Drawing.Size(15, 13)
        Me.lblPowerIndicator_Inside.TabIndex = 9
        Me.lblPowerIndicator_Inside.Text = "N"
        '
        'pnlTopCap
        '
        Me.pnlTopCap.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlTopCap.Controls.Add(Me.picTopTrimOption)
        Me.pnlTopCap.Controls.Add(Me.Label52)
        Me.pnlTopCap.Controls.Add(Me.lblTopcapIndicator)
        Me.pnlTopCap.Location = New System.Drawing.Point(36, 0)
        Me.pnlTopCap.Name = "pnlTopCap"
        Me.pnlTopCap.Size = New System.Drawing.Size(184, 15)
        Me.pnlTopCap.TabIndex = 166
        Me.pnlTopCap.Visible = False
        '
        'picTopTrimOption
        '
        Me.picTopTrimOption.ContextMenuStrip = Me.mnuPopupPanel
        Me.picTopTrimOption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picTopTrimOption.Image = CType(resources.GetObject("picTopTrimOption.Image"), System.Drawing.Image)
        Me.picTopTrimOption.Location = New System.Drawing.Point(171, 0)
        Me.picTopTrimOption.Name = "picTopTrimOption"
        Me.picTopTrimOption.Size = New System.Drawing.Size(12, 12)
        Me.picTopTrimOption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTopTrimOption.TabIndex = 163
        Me.picTopTrimOption.TabStop = False
        Me.picTopTrimOption.Visible = False
        '
        'pnlSideLabel
        '
        Me.pnlSideLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSideLabel.BackColor = System.Drawing.Color.Transparent
        Me.pnlSideLabel.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlSideLabel.Controls.Add(Me.lblDoorSwingIndicator)
        Me.pnlSideLabel.Controls.Add(Me.pnlNRCPartnumber)
        Me.pnlSideLabel.Controls.Add(Me.lblOutside)
        Me.pnlSideLabel.Controls.Add(Me.lblInside)
        Me.pnlSideLabel.Location = New System.Drawing.Point(0, 303)
        Me.pnlSideLabel.Name = "pnlSideLabel"
        Me.pnlSideLabel.Size = New System.Drawing.Size(246, 19)
        Me.pnlSideLabel.TabIndex = 157
        '
        'lblDoorSwingIndicator
        '
        Me.lblDoorSwingIndicator.AutoSize = True
        Me.lblDoorSwingIndicator.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblDoorSwingIndicator.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoorSwingIndicator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoorSwingIndicator.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblDoorSwingIndicator.Location = New System.Drawing.Point(115, 3)
        Me.lblDoorSwingIndicator.Name = "lblDoorSwingIndicator"
        Me.lblDoorSwingIndicator.Size = New System.Drawing.Size(16, 13)
        Me.lblDoorSwingIndicator.TabIndex = 162
        Me.lblDoorSwingIndicator.Text = "R"
        Me.lblDoorSwingIndicator.Visible = False
        '
        'pnlNRCPartnumber
        '
        Me.pnlNRCPartnumber.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlNRCPartnumber.Controls.Add(Me.lblNRCPartnumber)
        Me.pnlNRCPartnumber.Controls.Add(Me.picNRCOption)
        Me.pnlNRCPartnumber.Location = New System.Drawing.Point(77, 3)
        Me.pnlNRCPartnumber.Name = "pnlNRCPartnumber"
        Me.pnlNRCPartnumber.Size = New System.Drawing.Size(100, 13)
        Me.pnlNRCPartnumber.TabIndex = 171
        Me.pnlNRCPartnumber.Tag = "0"
        Me.pnlNRCPartnumber.Visible = False
        '
        'picNRCOption
        '
        Me.picNRCOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picNRCOption.ContextMenuStrip = Me.mnuPopupPanel
        Me.picNRCOption.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNRCOption.Image = CType(resources.GetObject("picNRCOption.Image"), System.Drawing.Image)
        Me.picNRCOption.Location = New System.Drawing.Point(90, 0)
        Me.picNRCOption.Name = "picNRCOption"
        Me.picNRCOption.Size = New System.Drawing.Size(10, 10)
        Me.picNRCOption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNRCOption.TabIndex = 169
        Me.picNRCOption.TabStop = False
        Me.picNRCOption.Tag = "0"
        '
        'lblOutside
        '
        Me.lblOutside.AutoSize = True
        Me.lblOutside.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutside.ForeColor = System.Drawing.Color.Blue
        Me.lblOutside.Location = New System.Drawing.Point(5, 3)
        Me.lblOutside.Name = "lblOutside"
        Me.lblOutside.Size = New System.Drawing.Size(44, 14)
        Me.lblOutside.TabIndex = 7
        Me.lblOutside.Text = "Outside"
        '
        'lblInside
        '
        Me.lblInside.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInside.AutoSize = True
        Me.lblInside.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInside.ForeColor = System.Drawing.Color.Blue
        Me.lblInside.Location = New System.Drawing.Point(210, 3)
        Me.lblInside.Name = "lblInside"
        Me.lblInside.Size = New System.Drawing.Size(35, 14)
        Me.lblInside.TabIndex = 8
        Me.lblInside.Text = "Inside"
        '
        'OutsideBaseRail
        '
        Me.OutsideBaseRail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OutsideBaseRail.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OutsideBaseRail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OutsideBaseRail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutsideBaseRail.Controls.Add(Me.lblPowerIndicator_Outside)
        Me.OutsideBaseRail.Cursor = System.Windows.Forms.Cursors.Default
        Me.OutsideBaseRail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutsideBaseRail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OutsideBaseRail.Location = New System.Drawing.Point(0, 291)
        Me.OutsideBaseRail.Name = "OutsideBaseRail"
        Me.OutsideBaseRail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutsideBaseRail.Size = New System.Drawing.Size(116, 12)
        Me.OutsideBaseRail.TabIndex = 149
        '
        'lblPowerIndicator_Outside
        '
        Me.lblPowerIndicator_Outside.AutoSize = True
        Me.lblPowerIndicator_Outside.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerIndicator_Outside.ForeColor = System.Drawing.Color.Lime
        Me.lblPowerIndicator_Outside.Location = New System.Drawing.Point(3, -1)
        Me.lblPowerIndicator_Outside.Name = "lblPowerIndicator_Outside"
        Me.lblPowerIndicator_Outside.Size = New System.Drawing.Size(15, 13)
        Me.lblPowerIndicator_Outside.TabIndex = 10
        Me.lblPowerIndicator_Outside.Text = "N"
        '
        'picHeightBox
        '
        Me.picHeightBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picHeightBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.picHeightBox.ContextMenuStrip = Me.mnuPopupPanel
        Me.picHeightBox.Controls.Add(Me.lblNumberOfStack)
        Me.picHeightBox.Controls.Add(Me.lblStackHeight)
        Me.picHeightBox.Controls.Add(Me.lblBaseHeight)
        Me.picHeightBox.Controls.Add(Me.LabelStackHeight)
        Me.picHeightBox.Controls.Add(Me.LabelBaseHeight)
        Me.picHeightBox.Controls.Add(Me.lblTotalHeight)
        Me.picHeightBox.Controls.Add(Me.LabelTotalHeight)
        Me.picHeightBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.picHeightBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picHeightBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picHeightBox.Location = New System.Drawing.Point(0, -1)
        Me.picHeightBox.Name = "picHeightBox"
        Me.picHeightBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picHeightBox.Size = New System.Drawing.Size(350, 24)
        Me.picHeightBox.TabIndex = 158
        '
        'lblStackHeight
        '
        Me.lblStackHeight.AutoSize = True
        Me.lblStackHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.lblStackHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStackHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackHeight.ForeColor = System.Drawing.Color.Blue
        Me.lblStackHeight.Location = New System.Drawing.Point(300, 6)
        Me.lblStackHeight.Name = "lblStackHeight"
        Me.lblStackHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStackHeight.Size = New System.Drawing.Size(19, 14)
        Me.lblStackHeight.TabIndex = 26
        Me.lblStackHeight.Text = "00"
        '
        'lblBaseHeight
        '
        Me.lblBaseHeight.AutoSize = True
        Me.lblBaseHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.lblBaseHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaseHeight.ForeColor = System.Drawing.Color.Blue
        Me.lblBaseHeight.Location = New System.Drawing.Point(180, 6)
        Me.lblBaseHeight.Name = "lblBaseHeight"
        Me.lblBaseHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseHeight.Size = New System.Drawing.Size(19, 14)
        Me.lblBaseHeight.TabIndex = 24
        Me.lblBaseHeight.Text = "00"
        '
        'LabelStackHeight
        '
        Me.LabelStackHeight.AutoSize = True
        Me.LabelStackHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.LabelStackHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStackHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStackHeight.ForeColor = System.Drawing.Color.Black
        Me.LabelStackHeight.Location = New System.Drawing.Point(210, 6)
        Me.LabelStackHeight.Name = "LabelStackHeight"
        Me.LabelStackHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStackHeight.Size = New System.Drawing.Size(88, 14)
        Me.LabelStackHeight.TabIndex = 28
        Me.LabelStackHeight.Text = "Stack-On Height:"
        '
        'LabelBaseHeight
        '
        Me.LabelBaseHeight.AutoSize = True
        Me.LabelBaseHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.LabelBaseHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelBaseHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBaseHeight.ForeColor = System.Drawing.Color.Black
        Me.LabelBaseHeight.Location = New System.Drawing.Point(112, 6)
        Me.LabelBaseHeight.Name = "LabelBaseHeight"
        Me.LabelBaseHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelBaseHeight.Size = New System.Drawing.Size(68, 14)
        Me.LabelBaseHeight.TabIndex = 25
        Me.LabelBaseHeight.Text = "Base Height:"
        '
        'lblTotalHeight
        '
        Me.lblTotalHeight.AutoSize = True
        Me.lblTotalHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.lblTotalHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalHeight.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalHeight.Location = New System.Drawing.Point(73, 6)
        Me.lblTotalHeight.Name = "lblTotalHeight"
        Me.lblTotalHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalHeight.Size = New System.Drawing.Size(19, 14)
        Me.lblTotalHeight.TabIndex = 27
        Me.lblTotalHeight.Text = "00"
        '
        'LabelTotalHeight
        '
        Me.LabelTotalHeight.AutoSize = True
        Me.LabelTotalHeight.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.LabelTotalHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTotalHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTotalHeight.Location = New System.Drawing.Point(6, 6)
        Me.LabelTotalHeight.Name = "LabelTotalHeight"
        Me.LabelTotalHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTotalHeight.Size = New System.Drawing.Size(65, 14)
        Me.LabelTotalHeight.TabIndex = 29
        Me.LabelTotalHeight.Text = "Total Height:"
        '
        'pnlPartnumber0
        '
        Me.pnlPartnumber0.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber0.Controls.Add(Me.lblFrame0PN)
        Me.pnlPartnumber0.Controls.Add(Me.lblFrame0OPT)
        Me.pnlPartnumber0.Location = New System.Drawing.Point(258, 269)
        Me.pnlPartnumber0.Name = "pnlPartnumber0"
        Me.pnlPartnumber0.Size = New System.Drawing.Size(90, 15)
        Me.pnlPartnumber0.TabIndex = 170
        Me.pnlPartnumber0.Tag = "0"
        Me.pnlPartnumber0.Visible = False
        '
        'lblFrame0OPT
        '
        Me.lblFrame0OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrame0OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame0OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame0OPT.Image = CType(resources.GetObject("lblFrame0OPT.Image"), System.Drawing.Image)
        Me.lblFrame0OPT.Location = New System.Drawing.Point(80, 2)
        Me.lblFrame0OPT.Name = "lblFrame0OPT"
        Me.lblFrame0OPT.Size = New System.Drawing.Size(10, 10)
        Me.lblFrame0OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame0OPT.TabIndex = 169
        Me.lblFrame0OPT.TabStop = False
        Me.lblFrame0OPT.Tag = "0"
        '
        'pnlPartnumber2
        '
        Me.pnlPartnumber2.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber2.Controls.Add(Me.lblFrame2OPT)
        Me.pnlPartnumber2.Controls.Add(Me.lblFrame2PN)
        Me.pnlPartnumber2.Location = New System.Drawing.Point(258, 210)
        Me.pnlPartnumber2.Name = "pnlPartnumber2"
        Me.pnlPartnumber2.Size = New System.Drawing.Size(90, 15)
        Me.pnlPartnumber2.TabIndex = 172
        Me.pnlPartnumber2.Tag = "2"
        Me.pnlPartnumber2.Visible = False
        '
        'lblFrame2OPT
        '
        Me.lblFrame2OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrame2OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame2OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame2OPT.Image = CType(resources.GetObject("lblFrame2OPT.Image"), System.Drawing.Image)
        Me.lblFrame2OPT.Location = New System.Drawing.Point(80, 2)
        Me.lblFrame2OPT.Name = "lblFrame2OPT"
        Me.lblFrame2OPT.Size = New System.Drawing.Size(10, 10)
        Me.lblFrame2OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame2OPT.TabIndex = 163
        Me.lblFrame2OPT.TabStop = False
        Me.lblFrame2OPT.Tag = "2"
        '
        'lblFrame2PN
        '
        Me.lblFrame2PN.AutoSize = True
        Me.lblFrame2PN.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame2PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrame2PN.ForeColor = System.Drawing.Color.Black
        Me.lblFrame2PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame2PN.Name = "lblFrame2PN"
        Me.lblFrame2PN.Size = New System.Drawing.Size(32, 14)
        Me.lblFrame2PN.TabIndex = 161
        Me.lblFrame2PN.Tag = "2"
        Me.lblFrame2PN.Text = "None"
        '
        'pnlPartnumber1
        '
        Me.pnlPartnumber1.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber1.Controls.Add(Me.lblFrame1OPT)
        Me.pnlPartnumber1.Controls.Add(Me.lblFrame1PN)
        Me.pnlPartnumber1.Location = New System.Drawing.Point(258, 241)
        Me.pnlPartnumber1.Name = "pnlPartnumber1"
        Me.pnlPartnumber1.Size = New System.Drawing.Size(90, 15)
        Me.pnlPartnumber1.TabIndex = 171
        Me.pnlPartnumber1.Tag = "1"
        Me.pnlPartnumber1.Visible = False
        '
        'lblFrame1OPT
        '
        Me.lblFrame1OPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrame1OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame1OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame1OPT.Image = CType(resources.GetObject("lblFrame1OPT.Image"), System.Drawing.Image)
        Me.lblFrame1OPT.Location = New System.Drawing.Point(80, 2)
        Me.lblFrame1OPT.Name = "lblFrame1OPT"
        Me.lblFrame1OPT.Size = New System.Drawing.Size(10, 10)
        Me.lblFrame1OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame1OPT.TabIndex = 166
        Me.lblFrame1OPT.TabStop = False
        Me.lblFrame1OPT.Tag = "1"
        '
        'lblFrame1PN
        '
        Me.lblFrame1PN.AutoSize = True
        Me.lblFrame1PN.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame1PN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrame1PN.ForeColor = System.Drawing.Color.Black
        Me.lblFrame1PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame1PN.Name = "lblFrame1PN"
        Me.lblFrame1PN.Size = New System.Drawing.Size(32, 14)
        Me.lblFrame1PN.TabIndex = 164
        Me.lblFrame1PN.Tag = "1"
        Me.lblFrame1PN.Text = "None"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(362, 376)
        Me.Label1.TabIndex = 0
        '
        'Tab_Page9
        '
        Me.Tab_Page9.Controls.Add(Me.TabPage3)
        Me.Tab_Page9.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page9.Name = "Tab_Page9"
        Me.Tab_Page9.Padding = New System.Drawing.Point(75, 3)
        Me.Tab_Page9.SelectedIndex = 0
        Me.Tab_Page9.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page9.TabIndex = 57
        Me.Tab_Page9.Tag = "9"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Ex_Monolithic7)
        Me.TabPage3.Controls.Add(Me.Ex_Monolithic5)
        Me.TabPage3.Controls.Add(Me.Ex_Monolithic4)
        Me.TabPage3.Controls.Add(Me.Ex_Monolithic6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(282, 293)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Monolithic Removable Pads"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(34, 270)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(76, 14)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "58""  Monolithic"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(167, 270)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(76, 14)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "42""  Monolithic"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(34, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(76, 14)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "48""  Monolithic"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(169, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "64"" Monolithic"
        '
        'Ex_Monolithic7
        '
        Me.Ex_Monolithic7.Image = CType(resources.GetObject("Ex_Monolithic7.Image"), System.Drawing.Image)
        Me.Ex_Monolithic7.Location = New System.Drawing.Point(15, 153)
        Me.Ex_Monolithic7.Name = "Ex_Monolithic7"
        Me.Ex_Monolithic7.Size = New System.Drawing.Size(115, 116)
        Me.Ex_Monolithic7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Monolithic7.TabIndex = 2
        Me.Ex_Monolithic7.TabStop = False
        Me.Ex_Monolithic7.Tag = "7"
        '
        'Ex_Monolithic5
        '
        Me.Ex_Monolithic5.Image = CType(resources.GetObject("Ex_Monolithic5.Image"), System.Drawing.Image)
        Me.Ex_Monolithic5.Location = New System.Drawing.Point(15, 15)
        Me.Ex_Monolithic5.Name = "Ex_Monolithic5"
        Me.Ex_Monolithic5.Size = New System.Drawing.Size(115, 96)
        Me.Ex_Monolithic5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Monolithic5.TabIndex = 3
        Me.Ex_Monolithic5.TabStop = False
        Me.Ex_Monolithic5.Tag = "5"
        '
        'Ex_Monolithic4
        '
        Me.Ex_Monolithic4.Image = CType(resources.GetObject("Ex_Monolithic4.Image"), System.Drawing.Image)
        Me.Ex_Monolithic4.Location = New System.Drawing.Point(148, 185)
        Me.Ex_Monolithic4.Name = "Ex_Monolithic4"
        Me.Ex_Monolithic4.Size = New System.Drawing.Size(115, 84)
        Me.Ex_Monolithic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Monolithic4.TabIndex = 0
        Me.Ex_Monolithic4.TabStop = False
        Me.Ex_Monolithic4.Tag = "4"
        '
        'Ex_Monolithic6
        '
        Me.Ex_Monolithic6.Image = CType(resources.GetObject("Ex_Monolithic6.Image"), System.Drawing.Image)
        Me.Ex_Monolithic6.Location = New System.Drawing.Point(148, 15)
        Me.Ex_Monolithic6.Name = "Ex_Monolithic6"
        Me.Ex_Monolithic6.Size = New System.Drawing.Size(115, 128)
        Me.Ex_Monolithic6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Monolithic6.TabIndex = 1
        Me.Ex_Monolithic6.TabStop = False
        Me.Ex_Monolithic6.Tag = "6"
        '
        'Tab_Page10
        '
        Me.Tab_Page10.Controls.Add(Me.TabPage16)
        Me.Tab_Page10.Controls.Add(Me.TabPage17)
        Me.Tab_Page10.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page10.Name = "Tab_Page10"
        Me.Tab_Page10.Padding = New System.Drawing.Point(38, 3)
        Me.Tab_Page10.SelectedIndex = 0
        Me.Tab_Page10.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page10.TabIndex = 66
        Me.Tab_Page10.Tag = "10"
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.Color.White
        Me.TabPage16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage16.Controls.Add(Me.Label47)
        Me.TabPage16.Controls.Add(Me.Label48)
        Me.TabPage16.Controls.Add(Me.Ex_Slat2)
        Me.TabPage16.Controls.Add(Me.Ex_Slat3)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(282, 293)
        Me.TabPage16.TabIndex = 0
        Me.TabPage16.Text = "Slat Pads"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(50, 100)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(44, 14)
        Me.Label47.TabIndex = 32
        Me.Label47.Text = "16"" Slat"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(50, 38)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(44, 14)
        Me.Label48.TabIndex = 30
        Me.Label48.Text = "10"" Slat"
        '
        'Ex_Slat2
        '
        Me.Ex_Slat2.Image = CType(resources.GetObject("Ex_Slat2.Image"), System.Drawing.Image)
        Me.Ex_Slat2.Location = New System.Drawing.Point(15, 65)
        Me.Ex_Slat2.Name = "Ex_Slat2"
        Me.Ex_Slat2.Size = New System.Drawing.Size(115, 32)
        Me.Ex_Slat2.TabIndex = 2
        Me.Ex_Slat2.TabStop = False
        Me.Ex_Slat2.Tag = "2"
        '
        'Ex_Slat3
        '
        Me.Ex_Slat3.Image = CType(resources.GetObject("Ex_Slat3.Image"), System.Drawing.Image)
        Me.Ex_Slat3.Location = New System.Drawing.Point(15, 15)
        Me.Ex_Slat3.Name = "Ex_Slat3"
        Me.Ex_Slat3.Size = New System.Drawing.Size(115, 20)
        Me.Ex_Slat3.TabIndex = 0
        Me.Ex_Slat3.TabStop = False
        Me.Ex_Slat3.Tag = "3"
        '
        'TabPage17
        '
        Me.TabPage17.BackColor = System.Drawing.Color.White
        Me.TabPage17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage17.Controls.Add(Me.Label45)
        Me.TabPage17.Controls.Add(Me.Ex_FabHard2)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(282, 293)
        Me.TabPage17.TabIndex = 1
        Me.TabPage17.Text = "Fabric Hard Pads"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(31, 100)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(82, 14)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "16"" Fabric Hard"
        '
        'Ex_FabHard2
        '
        Me.Ex_FabHard2.Image = CType(resources.GetObject("Ex_FabHard2.Image"), System.Drawing.Image)
        Me.Ex_FabHard2.Location = New System.Drawing.Point(15, 65)
        Me.Ex_FabHard2.Name = "Ex_FabHard2"
        Me.Ex_FabHard2.Size = New System.Drawing.Size(115, 32)
        Me.Ex_FabHard2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_FabHard2.TabIndex = 35
        Me.Ex_FabHard2.TabStop = False
        Me.Ex_FabHard2.Tag = "2"
        '
        'Tab_Page4
        '
        Me.Tab_Page4.Controls.Add(Me.TabPage4)
        Me.Tab_Page4.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page4.Name = "Tab_Page4"
        Me.Tab_Page4.Padding = New System.Drawing.Point(98, 3)
        Me.Tab_Page4.SelectedIndex = 0
        Me.Tab_Page4.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page4.TabIndex = 58
        Me.Tab_Page4.Tag = "4"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Ex_PortedSlat2)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Ex_PortedFab2)
        Me.TabPage4.Controls.Add(Me.Ex_PortedFab3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(282, 293)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Technology Pads"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(35, 163)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(73, 14)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "16"" Tech. Slat"
        '
        'Ex_PortedSlat2
        '
        Me.Ex_PortedSlat2.Image = CType(resources.GetObject("Ex_PortedSlat2.Image"), System.Drawing.Image)
        Me.Ex_PortedSlat2.Location = New System.Drawing.Point(15, 127)
        Me.Ex_PortedSlat2.Name = "Ex_PortedSlat2"
        Me.Ex_PortedSlat2.Size = New System.Drawing.Size(115, 32)
        Me.Ex_PortedSlat2.TabIndex = 33
        Me.Ex_PortedSlat2.TabStop = False
        Me.Ex_PortedSlat2.Tag = "2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(35, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(73, 14)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "16"" Tech. Fab"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(35, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(73, 14)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "10"" Tech. Fab"
        '
        'Ex_PortedFab2
        '
        Me.Ex_PortedFab2.Image = CType(resources.GetObject("Ex_PortedFab2.Image"), System.Drawing.Image)
        Me.Ex_PortedFab2.Location = New System.Drawing.Point(15, 65)
        Me.Ex_PortedFab2.Name = "Ex_PortedFab2"
        Me.Ex_PortedFab2.Size = New System.Drawing.Size(115, 32)
        Me.Ex_PortedFab2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_PortedFab2.TabIndex = 2
        Me.Ex_PortedFab2.TabStop = False
        Me.Ex_PortedFab2.Tag = "2"
        '
        'Ex_PortedFab3
        '
        Me.Ex_PortedFab3.Image = CType(resources.GetObject("Ex_PortedFab3.Image"), System.Drawing.Image)
        Me.Ex_PortedFab3.Location = New System.Drawing.Point(15, 15)
        Me.Ex_PortedFab3.Name = "Ex_PortedFab3"
        Me.Ex_PortedFab3.Size = New System.Drawing.Size(115, 20)
        Me.Ex_PortedFab3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_PortedFab3.TabIndex = 0
        Me.Ex_PortedFab3.TabStop = False
        Me.Ex_PortedFab3.Tag = "3"
        '
        'Tab_Page1
        '
        Me.Tab_Page1.Controls.Add(Me.TabPage1)
        Me.Tab_Page1.Controls.Add(Me.TabPage2)
        Me.Tab_Page1.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page1.Name = "Tab_Page1"
        Me.Tab_Page1.Padding = New System.Drawing.Point(31, 3)
        Me.Tab_Page1.SelectedIndex = 0
        Me.Tab_Page1.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page1.TabIndex = 56
        Me.Tab_Page1.Tag = "1"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Ex_Fabric1)
        Me.TabPage1.Controls.Add(Me.Ex_Fabric2)
        Me.TabPage1.Controls.Add(Me.Ex_Fabric0)
        Me.TabPage1.Controls.Add(Me.Ex_Fabric3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(282, 293)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Fabric Pads"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(17, 270)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(116, 14)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "32"" Fabric Super Base"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(47, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(56, 14)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "16"" Fabric"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(47, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(56, 14)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "24"" Fabric"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(47, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(56, 14)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "10"" Fabric"
        '
        'Ex_Fabric1
        '
        Me.Ex_Fabric1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ex_Fabric1.Image = CType(resources.GetObject("Ex_Fabric1.Image"), System.Drawing.Image)
        Me.Ex_Fabric1.Location = New System.Drawing.Point(15, 127)
        Me.Ex_Fabric1.Name = "Ex_Fabric1"
        Me.Ex_Fabric1.Size = New System.Drawing.Size(115, 48)
        Me.Ex_Fabric1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Fabric1.TabIndex = 3
        Me.Ex_Fabric1.TabStop = False
        Me.Ex_Fabric1.Tag = "1"
        '
        'Ex_Fabric2
        '
        Me.Ex_Fabric2.Image = CType(resources.GetObject("Ex_Fabric2.Image"), System.Drawing.Image)
        Me.Ex_Fabric2.Location = New System.Drawing.Point(15, 65)
        Me.Ex_Fabric2.Name = "Ex_Fabric2"
        Me.Ex_Fabric2.Size = New System.Drawing.Size(115, 32)
        Me.Ex_Fabric2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Fabric2.TabIndex = 2
        Me.Ex_Fabric2.TabStop = False
        Me.Ex_Fabric2.Tag = "2"
        '
        'Ex_Fabric0
        '
        Me.Ex_Fabric0.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Ex_Fabric0.Image = CType(resources.GetObject("Ex_Fabric0.Image"), System.Drawing.Image)
        Me.Ex_Fabric0.Location = New System.Drawing.Point(15, 205)
        Me.Ex_Fabric0.Name = "Ex_Fabric0"
        Me.Ex_Fabric0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_Fabric0.TabIndex = 1
        Me.Ex_Fabric0.TabStop = False
        Me.Ex_Fabric0.Tag = "0"
        '
        'Ex_Fabric3
        '
        Me.Ex_Fabric3.Image = CType(resources.GetObject("Ex_Fabric3.Image"), System.Drawing.Image)
        Me.Ex_Fabric3.Location = New System.Drawing.Point(15, 15)
        Me.Ex_Fabric3.Name = "Ex_Fabric3"
        Me.Ex_Fabric3.Size = New System.Drawing.Size(115, 20)
        Me.Ex_Fabric3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Fabric3.TabIndex = 0
        Me.Ex_Fabric3.TabStop = False
        Me.Ex_Fabric3.Tag = "3"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
