Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        Me.InsidePanel_3.Tag = "3"
        Me.InsidePanel_3.Visible = False
        Me.Label183.BackColor = System.Drawing.Color.Black
        Me.Label183.Location = New System.Drawing.Point(5, 28)
        Me.Label183.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(5, 1)
        Me.Label183.TabIndex = 9
        Me.Label184.BackColor = System.Drawing.Color.Black
        Me.Label184.Location = New System.Drawing.Point(5, 55)
        Me.Label184.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(5, 1)
        Me.Label184.TabIndex = 8
        Me.OutsidePanel_3.BackColor = System.Drawing.Color.White
        Me.OutsidePanel_3.BackgroundImage = CType(resources.GetObject("OutsidePanel_3.BackgroundImage"), System.Drawing.Image)
        Me.OutsidePanel_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OutsidePanel_3.Controls.Add(Me.Label179)
        Me.OutsidePanel_3.Controls.Add(Me.Label182)
        Me.OutsidePanel_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutsidePanel_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OutsidePanel_3.Location = New System.Drawing.Point(0, 20)
        Me.OutsidePanel_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.OutsidePanel_3.Name = "OutsidePanel_3"
        Me.OutsidePanel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutsidePanel_3.Size = New System.Drawing.Size(138, 83)
        Me.OutsidePanel_3.TabIndex = 167
        Me.OutsidePanel_3.Tag = "3"
        Me.OutsidePanel_3.Visible = False
        Me.Label179.BackColor = System.Drawing.Color.Black
        Me.Label179.Location = New System.Drawing.Point(5, 55)
        Me.Label179.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(5, 1)
        Me.Label179.TabIndex = 9
        Me.Label182.BackColor = System.Drawing.Color.Black
        Me.Label182.Location = New System.Drawing.Point(5, 28)
        Me.Label182.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(5, 1)
        Me.Label182.TabIndex = 8
        Me.InsidePanel_raceway.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InsidePanel_raceway.BackColor = System.Drawing.Color.White
        Me.InsidePanel_raceway.BackgroundImage = CType(resources.GetObject("InsidePanel_raceway.BackgroundImage"), System.Drawing.Image)
        Me.InsidePanel_raceway.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.InsidePanel_raceway.Controls.Add(Me.bRacewayPower4)
        Me.InsidePanel_raceway.Controls.Add(Me.bRacewayPower3)
        Me.InsidePanel_raceway.Controls.Add(Me.lblSingleGang_1)
        Me.InsidePanel_raceway.Controls.Add(Me.imgKnockouts_2)
        Me.InsidePanel_raceway.Controls.Add(Me.imgKnockouts_3)
        Me.InsidePanel_raceway.Controls.Add(Me.lblCover_Inside)
        Me.InsidePanel_raceway.Controls.Add(Me.lblRacewayPower_1)
        Me.InsidePanel_raceway.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsidePanel_raceway.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InsidePanel_raceway.Location = New System.Drawing.Point(146, 358)
        Me.InsidePanel_raceway.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.InsidePanel_raceway.Name = "InsidePanel_raceway"
        Me.InsidePanel_raceway.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsidePanel_raceway.Size = New System.Drawing.Size(138, 30)
        Me.InsidePanel_raceway.TabIndex = 148
        Me.bRacewayPower4.BackColor = System.Drawing.Color.Black
        Me.bRacewayPower4.Controls.Add(Me.Label102)
        Me.bRacewayPower4.Controls.Add(Me.Label103)
        Me.bRacewayPower4.Location = New System.Drawing.Point(111, 0)
        Me.bRacewayPower4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.bRacewayPower4.Name = "bRacewayPower4"
        Me.bRacewayPower4.Size = New System.Drawing.Size(19, 9)
        Me.bRacewayPower4.TabIndex = 155
        Me.Label102.BackColor = System.Drawing.Color.DarkGray
        Me.Label102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label102.Location = New System.Drawing.Point(12, 2)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(3, 4)
        Me.Label102.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label102, "Single Gang")
        Me.Label103.BackColor = System.Drawing.Color.DarkGray
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label103.Location = New System.Drawing.Point(2, 2)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(7, 4)
        Me.Label103.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label103, "Single Gang")
        Me.bRacewayPower3.BackColor = System.Drawing.Color.Black
        Me.bRacewayPower3.Controls.Add(Me.Label101)
        Me.bRacewayPower3.Controls.Add(Me.Label100)
        Me.bRacewayPower3.Location = New System.Drawing.Point(7, 0)
        Me.bRacewayPower3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.bRacewayPower3.Name = "bRacewayPower3"
        Me.bRacewayPower3.Size = New System.Drawing.Size(19, 9)
        Me.bRacewayPower3.TabIndex = 154
        Me.Label101.BackColor = System.Drawing.Color.DarkGray
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label101.Location = New System.Drawing.Point(12, 2)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(3, 4)
        Me.Label101.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label101, "Single Gang")
        Me.Label100.BackColor = System.Drawing.Color.DarkGray
        Me.Label100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label100.Location = New System.Drawing.Point(2, 2)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(7, 4)
        Me.Label100.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label100, "Single Gang")
        Me.lblSingleGang_1.BackColor = System.Drawing.Color.Black
        Me.lblSingleGang_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSingleGang_1.Location = New System.Drawing.Point(63, 5)
        Me.lblSingleGang_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSingleGang_1.Name = "lblSingleGang_1"
        Me.lblSingleGang_1.Size = New System.Drawing.Size(11, 18)
        Me.lblSingleGang_1.TabIndex = 151
        Me.ToolTip.SetToolTip(Me.lblSingleGang_1, "Single Gang")
        Me.lblSingleGang_1.Visible = False
        Me.imgKnockouts_2.BackColor = System.Drawing.Color.Transparent
        Me.imgKnockouts_2.Image = CType(resources.GetObject("imgKnockouts_2.Image"), System.Drawing.Image)
        Me.imgKnockouts_2.Location = New System.Drawing.Point(7, 5)
        Me.imgKnockouts_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.imgKnockouts_2.Name = "imgKnockouts_2"
        Me.imgKnockouts_2.Size = New System.Drawing.Size(19, 18)
        Me.imgKnockouts_2.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.imgKnockouts_2, "Knockouts")
        Me.imgKnockouts_3.BackColor = System.Drawing.Color.Transparent
        Me.imgKnockouts_3.Image = CType(resources.GetObject("imgKnockouts_3.Image"), System.Drawing.Image)
        Me.imgKnockouts_3.Location = New System.Drawing.Point(111, 5)
        Me.imgKnockouts_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.imgKnockouts_3.Name = "imgKnockouts_3"
        Me.imgKnockouts_3.Size = New System.Drawing.Size(19, 18)
        Me.imgKnockouts_3.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.imgKnockouts_3, "Knockouts")
        Me.InsidePanel_1.BackColor = System.Drawing.Color.White
        Me.InsidePanel_1.BackgroundImage = CType(resources.GetObject("InsidePanel_1.BackgroundImage"), System.Drawing.Image)
        Me.InsidePanel_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.InsidePanel_1.Controls.Add(Me.InsideStackOn_0)
        Me.InsidePanel_1.Controls.Add(Me.InsideStackOn_1)
        Me.InsidePanel_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsidePanel_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InsidePanel_1.Location = New System.Drawing.Point(146, 60)
        Me.InsidePanel_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.InsidePanel_1.Name = "InsidePanel_1"
        Me.InsidePanel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InsidePanel_1.Size = New System.Drawing.Size(138, 83)
        Me.InsidePanel_1.TabIndex = 156
        Me.InsidePanel_1.Tag = "1"
        Me.InsidePanel_1.Visible = False
        Me.InsidePanel_0.BackColor = System.Drawing.Color.White
        Me.InsidePanel_0.BackgroundImage = CType(resources.GetObject("InsidePanel_0.BackgroundImage"), System.Drawing.Image)
        Me.InsidePanel_0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.InsidePanel_0.ContextMenuStrip = Me.mnuPopupPanel
        Me.InsidePanel_0.Controls.Add(Me.lblWorkSurfacePower4)
        Me.InsidePanel_0.Controls.Add(Me.lblStandardHeightPower4)
        Me.InsidePanel_0.Controls.Add(Me.lblWorkSurfacePower3)
        Me.InsidePanel_0.Controls.Add(Me.lblStandardHeightPower3)
        Me.InsidePanel_0.Controls.Add(Me.lblBeltlinePower4)
        Me.InsidePanel_0.Controls.Add(Me.lblBeltlinePower3)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_1)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_2)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_3)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_4)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_5)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_6)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_7)
        Me.InsidePanel_0.Controls.Add(Me.MarkInside_8)
        Me.InsidePanel_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InsidePanel_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InsidePanel_0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InsidePanel_0.Location = New System.Drawing.Point(146, 108)
        Me.InsidePanel_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.InsidePanel_0.Name = "InsidePanel_0"
        Me.InsidePanel_0.Size = New System.Drawing.Size(138, 249)
        Me.InsidePanel_0.TabIndex = 6
        Me.InsidePanel_0.Tag = "0"
        Me.InsidePanel_0.Visible = False
        Me.lblWorkSurfacePower4.BackColor = System.Drawing.Color.Black
        Me.lblWorkSurfacePower4.Controls.Add(Me.Label166)
        Me.lblWorkSurfacePower4.Controls.Add(Me.Label167)
        Me.lblWorkSurfacePower4.Location = New System.Drawing.Point(107, 164)
        Me.lblWorkSurfacePower4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblWorkSurfacePower4.Name = "lblWorkSurfacePower4"
        Me.lblWorkSurfacePower4.Size = New System.Drawing.Size(19, 9)
        Me.lblWorkSurfacePower4.TabIndex = 163
        Me.ToolTip.SetToolTip(Me.lblWorkSurfacePower4, "Below Worksurface Power")
        Me.Label166.BackColor = System.Drawing.Color.DarkGray
        Me.Label166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label166.Location = New System.Drawing.Point(2, 2)
        Me.Label166.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(7, 4)
        Me.Label166.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label166, "Below Worksurface Power")
        Me.Label167.BackColor = System.Drawing.Color.DarkGray
        Me.Label167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label167.Location = New System.Drawing.Point(12, 2)
        Me.Label167.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(3, 4)
        Me.Label167.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label167, "Below Worksurface Power")
        Me.lblStandardHeightPower4.BackColor = System.Drawing.Color.Black
        Me.lblStandardHeightPower4.Controls.Add(Me.Label164)
        Me.lblStandardHeightPower4.Controls.Add(Me.Label165)
        Me.lblStandardHeightPower4.Location = New System.Drawing.Point(108, 145)
        Me.lblStandardHeightPower4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblStandardHeightPower4.Name = "lblStandardHeightPower4"
        Me.lblStandardHeightPower4.Size = New System.Drawing.Size(19, 9)
        Me.lblStandardHeightPower4.TabIndex = 162
        Me.ToolTip.SetToolTip(Me.lblStandardHeightPower4, " Standing Height Power")
        Me.Label164.BackColor = System.Drawing.Color.DarkGray
        Me.Label164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label164.Location = New System.Drawing.Point(2, 2)
        Me.Label164.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(7, 4)
        Me.Label164.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label164, " Standing Height Power")
        Me.Label165.BackColor = System.Drawing.Color.DarkGray
        Me.Label165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label165.Location = New System.Drawing.Point(12, 2)
        Me.Label165.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(3, 4)
        Me.Label165.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label165, " Standing Height Power")
        Me.lblWorkSurfacePower3.BackColor = System.Drawing.Color.Black
        Me.lblWorkSurfacePower3.Controls.Add(Me.Label162)
        Me.lblWorkSurfacePower3.Controls.Add(Me.Label163)
        Me.lblWorkSurfacePower3.Location = New System.Drawing.Point(9, 162)
        Me.lblWorkSurfacePower3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblWorkSurfacePower3.Name = "lblWorkSurfacePower3"
        Me.lblWorkSurfacePower3.Size = New System.Drawing.Size(19, 9)
        Me.lblWorkSurfacePower3.TabIndex = 161
        Me.ToolTip.SetToolTip(Me.lblWorkSurfacePower3, "Below Worksurface Power")
        Me.Label162.BackColor = System.Drawing.Color.DarkGray
        Me.Label162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label162.Location = New System.Drawing.Point(2, 2)
        Me.Label162.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(7, 4)
        Me.Label162.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label162, "Below Worksurface Power")
        Me.Label163.BackColor = System.Drawing.Color.DarkGray
        Me.Label163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label163.Location = New System.Drawing.Point(12, 2)
        Me.Label163.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(3, 4)
        Me.Label163.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label163, "Below Worksurface Power")
        Me.lblStandardHeightPower3.BackColor = System.Drawing.Color.Black
        Me.lblStandardHeightPower3.Controls.Add(Me.Label160)
        Me.lblStandardHeightPower3.Controls.Add(Me.Label161)
        Me.lblStandardHeightPower3.Location = New System.Drawing.Point(8, 145)
        Me.lblStandardHeightPower3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblStandardHeightPower3.Name = "lblStandardHeightPower3"
        Me.lblStandardHeightPower3.Size = New System.Drawing.Size(19, 9)
        Me.lblStandardHeightPower3.TabIndex = 160
        Me.ToolTip.SetToolTip(Me.lblStandardHeightPower3, " Standing Height Power")
        Me.Label160.BackColor = System.Drawing.Color.DarkGray
        Me.Label160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label160.Location = New System.Drawing.Point(2, 2)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(7, 4)
        Me.Label160.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label160, " Standing Height Power")
        Me.Label161.BackColor = System.Drawing.Color.DarkGray
        Me.Label161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label161.Location = New System.Drawing.Point(12, 2)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(3, 4)
        Me.Label161.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label161, " Standing Height Power")
        Me.lblBeltlinePower4.BackColor = System.Drawing.Color.Black
        Me.lblBeltlinePower4.Controls.Add(Me.Label139)
        Me.lblBeltlinePower4.Controls.Add(Me.Label140)
        Me.lblBeltlinePower4.Location = New System.Drawing.Point(111, 129)
        Me.lblBeltlinePower4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblBeltlinePower4.Name = "lblBeltlinePower4"
        Me.lblBeltlinePower4.Size = New System.Drawing.Size(19, 9)
        Me.lblBeltlinePower4.TabIndex = 159
        Me.ToolTip.SetToolTip(Me.lblBeltlinePower4, " Beltline Power")
        Me.Label139.BackColor = System.Drawing.Color.DarkGray
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.Location = New System.Drawing.Point(12, 2)
        Me.Label139.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(4, 4)
        Me.Label139.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label139, " Beltline Power")
        Me.Label140.BackColor = System.Drawing.Color.DarkGray
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label140.Location = New System.Drawing.Point(2, 2)
        Me.Label140.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(7, 4)
        Me.Label140.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label140, " Beltline Power")
        Me.lblBeltlinePower3.BackColor = System.Drawing.Color.Black
        Me.lblBeltlinePower3.Controls.Add(Me.Label141)
        Me.lblBeltlinePower3.Controls.Add(Me.Label142)
        Me.lblBeltlinePower3.Location = New System.Drawing.Point(7, 129)
        Me.lblBeltlinePower3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblBeltlinePower3.Name = "lblBeltlinePower3"
        Me.lblBeltlinePower3.Size = New System.Drawing.Size(19, 9)
        Me.lblBeltlinePower3.TabIndex = 158
        Me.ToolTip.SetToolTip(Me.lblBeltlinePower3, " Beltline Power")
        Me.Label141.BackColor = System.Drawing.Color.DarkGray
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.Location = New System.Drawing.Point(12, 2)
        Me.Label141.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(3, 4)
        Me.Label141.TabIndex = 153
        Me.ToolTip.SetToolTip(Me.Label141, " Beltline Power")
        Me.Label142.BackColor = System.Drawing.Color.DarkGray
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label142.Location = New System.Drawing.Point(2, 2)
        Me.Label142.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(7, 4)
        Me.Label142.TabIndex = 152
        Me.ToolTip.SetToolTip(Me.Label142, " Beltline Power")
        Me.MarkInside_3.BackColor = System.Drawing.Color.Black
        Me.MarkInside_3.Location = New System.Drawing.Point(5, 166)
        Me.MarkInside_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MarkInside_3.Name = "MarkInside_3"
        Me.MarkInside_3.Size = New System.Drawing.Size(5, 1)
        Me.MarkInside_3.TabIndex = 16
        Me.MarkInside_4.BackColor = System.Drawing.Color.Black
        Me.MarkInside_4.Location = New System.Drawing.Point(5, 138)
        Me.MarkInside_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MarkInside_4.Name = "MarkInside_4"
        Me.MarkInside_4.Size = New System.Drawing.Size(5, 1)
        Me.MarkInside_4.TabIndex = 15
        Me.MarkInside_5.BackColor = System.Drawing.Color.Black
        Me.MarkInside_5.Location = New System.Drawing.Point(5, 111)
        Me.MarkInside_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MarkInside_5.Name = "MarkInside_5"
        Me.MarkInside_5.Size = New System.Drawing.Size(5, 1)
        Me.MarkInside_5.TabIndex = 14
        Me.MarkInside_6.BackColor = System.Drawing.Color.Black
        Me.MarkInside_6.Location = New System.Drawing.Point(5, 83)
        Me.MarkInside_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MarkInside_6.Name = "MarkInside_6"
        Me.MarkInside_6.Size = New System.Drawing.Size(5, 1)
        Me.MarkInside_6.TabIndex = 13
        Me.MarkInside_7.BackColor = System.Drawing.Color.Black
        Me.MarkInside_7.Location = New System.Drawing.Point(5, 55)
        Me.MarkInside_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MarkInside_7.Name = "MarkInside_7"
        Me.MarkInside_7.Size = New System.Drawing.Size(5, 1)
        Me.MarkInside_7.TabIndex = 12
        Me.MarkInside_8.BackColor = System.Drawing.Color.Black
        Me.MarkInside_8.Location = New System.Drawing.Point(5, 28)
        Me.MarkInside_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MarkInside_8.Name = "MarkInside_8"
        Me.MarkInside_8.Size = New System.Drawing.Size(5, 1)
        Me.MarkInside_8.TabIndex = 11
        Me.OutsidePanel_1.BackColor = System.Drawing.Color.White
        Me.OutsidePanel_1.BackgroundImage = CType(resources.GetObject("OutsidePanel_1.BackgroundImage"), System.Drawing.Image)
        Me.OutsidePanel_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OutsidePanel_1.Controls.Add(Me.OutsideStackOn_0)
        Me.OutsidePanel_1.Controls.Add(Me.OutsideStackOn_1)
        Me.OutsidePanel_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutsidePanel_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OutsidePanel_1.Location = New System.Drawing.Point(0, 58)
        Me.OutsidePanel_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.OutsidePanel_1.Name = "OutsidePanel_1"
        Me.OutsidePanel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OutsidePanel_1.Size = New System.Drawing.Size(138, 83)
        Me.OutsidePanel_1.TabIndex = 152
        Me.OutsidePanel_1.Tag = "1"
        Me.OutsidePanel_1.Visible = False
        Me.OutsideStackOn_0.BackColor = System.Drawing.Color.Black
        Me.OutsideStackOn_0.Location = New System.Drawing.Point(5, 55)
        Me.OutsideStackOn_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.OutsideStackOn_0.Name = "OutsideStackOn_0"
        Me.OutsideStackOn_0.Size = New System.Drawing.Size(5, 1)
        Me.OutsideStackOn_0.TabIndex = 8
        Me.OutsideStackOn_1.BackColor = System.Drawing.Color.Black
        Me.OutsideStackOn_1.Location = New System.Drawing.Point(5, 28)
        Me.OutsideStackOn_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.OutsideStackOn_1.Name = "OutsideStackOn_1"
        Me.OutsideStackOn_1.Size = New System.Drawing.Size(5, 1)
        Me.OutsideStackOn_1.TabIndex = 7
        Me.PanelTypeTooBar.AutoSize = False
        Me.PanelTypeTooBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelTypeTooBar.Dock = System.Windows.Forms.DockStyle.None
        Me.PanelTypeTooBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PanelTypeTooBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpenPanelType, Me.btnSavePanelType, Me.btnPreviewPanelType, Me.ToolStripButton1, Me.mnuDeleteType, Me.mnuRefreshType})
        Me.PanelTypeTooBar.Location = New System.Drawing.Point(0, 90)
        Me.PanelTypeTooBar.Name = "PanelTypeTooBar"
        Me.PanelTypeTooBar.Size = New System.Drawing.Size(194, 25)
        Me.PanelTypeTooBar.TabIndex = 66
        Me.C1DockingTab.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.C1DockingTab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1DockingTab.Controls.Add(Me.c1dtpPanelTypes)
        Me.C1DockingTab.Controls.Add(Me.c1dtpProperties)
        Me.C1DockingTab.Indent = 2
        Me.C1DockingTab.Location = New System.Drawing.Point(1055, 106)
        Me.C1DockingTab.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.C1DockingTab.Name = "C1DockingTab"
        Me.C1DockingTab.Padding = New System.Drawing.Point(3, 0)
        Me.C1DockingTab.SelectedTabBold = True
        Me.C1DockingTab.Size = New System.Drawing.Size(184, 384)
        Me.C1DockingTab.TabIndex = 0
        Me.C1DockingTab.TabSizeMode = CType(2, C1.Win.Command.TabSizeModeEnum)
        Me.pnlProperty.BackColor = System.Drawing.Color.Transparent
        Me.pnlProperty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlProperty.Controls.Add(Me.Label79)
        Me.pnlProperty.Controls.Add(Me.cboTypes)
        Me.pnlProperty.Controls.Add(Me.Label96)
        Me.pnlProperty.Controls.Add(Me.txtPanelTypeDescription)
        Me.pnlProperty.Controls.Add(Me.PanelTypeTooBar)
        Me.pnlProperty.Controls.Add(Me.C1DockingTab1)
        Me.pnlProperty.Location = New System.Drawing.Point(827, 3)
        Me.pnlProperty.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlProperty.Name = "pnlProperty"
        Me.pnlProperty.Size = New System.Drawing.Size(198, 515)
        Me.pnlProperty.TabIndex = 223
        Me.C1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.C1DockingTab1.BackColor = System.Drawing.SystemColors.Control
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Location = New System.Drawing.Point(4, 118)
        Me.C1DockingTab1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.Size = New System.Drawing.Size(190, 389)
        Me.C1DockingTab1.TabIndex = 67
        Me.C1DockingTabPage1.BackColor = System.Drawing.Color.White
        Me.C1DockingTabPage1.Controls.Add(Me.lstTypesList)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 1)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(188, 361)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "Panel Types"
        Me.C1DockingTabPage2.Controls.Add(Me.ToptrimPropertyGrid)
        Me.C1DockingTabPage2.Controls.Add(Me.PanelPropertyGrid)
        Me.C1DockingTabPage2.Controls.Add(Me.ElementPropertyGrid)
        Me.C1DockingTabPage2.Controls.Add(Me.lblProperties)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 1)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(188, 361)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "Properties"
        Me.pnlGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlGroup.Controls.Add(Me.pnlProperty)
        Me.pnlGroup.Controls.Add(Me.pnlDesign)
        Me.pnlGroup.Controls.Add(Me.TabG_12)
        Me.pnlGroup.Controls.Add(Me.TabG_13)
        Me.pnlGroup.Controls.Add(Me.C1DockingTab)
        Me.pnlGroup.Controls.Add(Me.TabG_11)
        Me.pnlGroup.Controls.Add(Me.TabG_2)
        Me.pnlGroup.Controls.Add(Me.TabG_1)
        Me.pnlGroup.Controls.Add(Me.TabG_9)
        Me.pnlGroup.Controls.Add(Me.TabG_6)
        Me.pnlGroup.Controls.Add(Me.TabG_7)
        Me.pnlGroup.Controls.Add(Me.TabG_4)
        Me.pnlGroup.Controls.Add(Me.TabG_0)
        Me.pnlGroup.Controls.Add(Me.TabG_10)
        Me.pnlGroup.Controls.Add(Me.TabG_8)
        Me.pnlGroup.Controls.Add(Me.TabG_3)
        Me.pnlGroup.Controls.Add(Me.Label1)
        Me.pnlGroup.Controls.Add(Me.Tab_Page2)
        Me.pnlGroup.Controls.Add(Me.Tab_Page3)
        Me.pnlGroup.Controls.Add(Me.Tab_Page4)
        Me.pnlGroup.Controls.Add(Me.Tab_Page9)
        Me.pnlGroup.Controls.Add(Me.Tab_Page8)
        Me.pnlGroup.Controls.Add(Me.Tab_Page5)
        Me.pnlGroup.Controls.Add(Me.Tab_Page7)
        Me.pnlGroup.Controls.Add(Me.Tab_Page6)
        Me.pnlGroup.Controls.Add(Me.Tab_Page13)
        Me.pnlGroup.Controls.Add(Me.Tab_Page10)
        Me.pnlGroup.Controls.Add(Me.Tab_Page11)
        Me.pnlGroup.Controls.Add(Me.Tab_Page0)
        Me.pnlGroup.Controls.Add(Me.TabG_5)
        Me.pnlGroup.Controls.Add(Me.Tab_Page12)
        Me.pnlGroup.Controls.Add(Me.Tab_Page1)
        Me.pnlGroup.Location = New System.Drawing.Point(1, 58)
        Me.pnlGroup.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlGroup.Name = "pnlGroup"
        Me.pnlGroup.Size = New System.Drawing.Size(1050, 560)
        Me.pnlGroup.TabIndex = 95
        Me.pnlDesign.BackColor = System.Drawing.Color.White
        Me.pnlDesign.Controls.Add(Me.pnlPartnumber3)
        Me.pnlDesign.Controls.Add(Me.lblPanelTypeName)
        Me.pnlDesign.Controls.Add(Me.pnlType)
        Me.pnlDesign.Controls.Add(Me.picHeightBox)
        Me.pnlDesign.Controls.Add(Me.pnlPartnumber0)
        Me.pnlDesign.Controls.Add(Me.pnlPartnumber2)
        Me.pnlDesign.Controls.Add(Me.pnlPartnumber1)
        Me.pnlDesign.Location = New System.Drawing.Point(8, 8)
        Me.pnlDesign.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlDesign.Name = "pnlDesign"
        Me.pnlDesign.Size = New System.Drawing.Size(424, 503)
        Me.pnlDesign.TabIndex = 52
        Me.pnlPartnumber3.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber3.Controls.Add(Me.lblFrame3OPT)
        Me.pnlPartnumber3.Controls.Add(Me.lblFrame3PN)
        Me.pnlPartnumber3.Location = New System.Drawing.Point(294, 115)
        Me.pnlPartnumber3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPartnumber3.Name = "pnlPartnumber3"
        Me.pnlPartnumber3.Size = New System.Drawing.Size(128, 15)
        Me.pnlPartnumber3.TabIndex = 174
        Me.pnlPartnumber3.Tag = "3"
        Me.ToolTip.SetToolTip(Me.pnlPartnumber3, "Stacking Frame Part Number")
        Me.pnlPartnumber3.Visible = False
        Me.lblFrame3OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame3OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame3OPT.Image = CType(resources.GetObject("lblFrame3OPT.Image"), System.Drawing.Image)
        Me.lblFrame3OPT.Location = New System.Drawing.Point(117, 0)
        Me.lblFrame3OPT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblFrame3OPT.Name = "lblFrame3OPT"
        Me.lblFrame3OPT.Size = New System.Drawing.Size(12, 12)
        Me.lblFrame3OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame3OPT.TabIndex = 163
        Me.lblFrame3OPT.TabStop = False
        Me.lblFrame3OPT.Tag = "3"
        Me.lblFrame3OPT.Visible = False
        Me.lblFrame3PN.AutoSize = True
        Me.lblFrame3PN.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrame3PN.ForeColor = System.Drawing.Color.Black
        Me.lblFrame3PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame3PN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrame3PN.Name = "lblFrame3PN"
        Me.lblFrame3PN.Size = New System.Drawing.Size(27, 12)
        Me.lblFrame3PN.TabIndex = 161
        Me.lblFrame3PN.Tag = "3"
        Me.lblFrame3PN.Text = "None"
        Me.ToolTip.SetToolTip(Me.lblFrame3PN, "Stacking Frame Part Number")
        Me.lblPanelTypeName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanelTypeName.ForeColor = System.Drawing.Color.Black
        Me.lblPanelTypeName.Location = New System.Drawing.Point(0, 46)
        Me.lblPanelTypeName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPanelTypeName.Name = "lblPanelTypeName"
        Me.lblPanelTypeName.Size = New System.Drawing.Size(422, 16)
        Me.lblPanelTypeName.TabIndex = 173
        Me.lblPanelTypeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.lblPanelTypeName, "Panel Type Name")
        Me.pnlPartnumber0.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber0.Controls.Add(Me.lblFrame0PN)
        Me.pnlPartnumber0.Controls.Add(Me.lblFrame0OPT)
        Me.pnlPartnumber0.Location = New System.Drawing.Point(294, 376)
        Me.pnlPartnumber0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPartnumber0.Name = "pnlPartnumber0"
        Me.pnlPartnumber0.Size = New System.Drawing.Size(128, 15)
        Me.pnlPartnumber0.TabIndex = 170
        Me.pnlPartnumber0.Tag = "0"
        Me.ToolTip.SetToolTip(Me.pnlPartnumber0, "Base Frame Part Number")
        Me.pnlPartnumber0.Visible = False
        Me.lblFrame0PN.AutoSize = True
        Me.lblFrame0PN.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrame0PN.ForeColor = System.Drawing.Color.Black
        Me.lblFrame0PN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFrame0PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame0PN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrame0PN.Name = "lblFrame0PN"
        Me.lblFrame0PN.Size = New System.Drawing.Size(27, 12)
        Me.lblFrame0PN.TabIndex = 167
        Me.lblFrame0PN.Tag = "0"
        Me.lblFrame0PN.Text = "None"
        Me.ToolTip.SetToolTip(Me.lblFrame0PN, "Base Frame Part Number")
        Me.lblFrame0OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame0OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame0OPT.Image = CType(resources.GetObject("lblFrame0OPT.Image"), System.Drawing.Image)
        Me.lblFrame0OPT.Location = New System.Drawing.Point(117, 0)
        Me.lblFrame0OPT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblFrame0OPT.Name = "lblFrame0OPT"
        Me.lblFrame0OPT.Size = New System.Drawing.Size(12, 12)
        Me.lblFrame0OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame0OPT.TabIndex = 169
        Me.lblFrame0OPT.TabStop = False
        Me.lblFrame0OPT.Tag = "0"
        Me.lblFrame0OPT.Visible = False
        Me.pnlPartnumber2.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber2.Controls.Add(Me.lblFrame2OPT)
        Me.pnlPartnumber2.Controls.Add(Me.lblFrame2PN)
        Me.pnlPartnumber2.Location = New System.Drawing.Point(294, 233)
        Me.pnlPartnumber2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPartnumber2.Name = "pnlPartnumber2"
        Me.pnlPartnumber2.Size = New System.Drawing.Size(128, 15)
        Me.pnlPartnumber2.TabIndex = 172
        Me.pnlPartnumber2.Tag = "2"
        Me.ToolTip.SetToolTip(Me.pnlPartnumber2, "Stacking Frame Part Number")
        Me.pnlPartnumber2.Visible = False
        Me.lblFrame2OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame2OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame2OPT.Image = CType(resources.GetObject("lblFrame2OPT.Image"), System.Drawing.Image)
        Me.lblFrame2OPT.Location = New System.Drawing.Point(117, 0)
        Me.lblFrame2OPT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblFrame2OPT.Name = "lblFrame2OPT"
        Me.lblFrame2OPT.Size = New System.Drawing.Size(12, 12)
        Me.lblFrame2OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame2OPT.TabIndex = 163
        Me.lblFrame2OPT.TabStop = False
        Me.lblFrame2OPT.Tag = "2"
        Me.lblFrame2OPT.Visible = False
        Me.lblFrame2PN.AutoSize = True
        Me.lblFrame2PN.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrame2PN.ForeColor = System.Drawing.Color.Black
        Me.lblFrame2PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame2PN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrame2PN.Name = "lblFrame2PN"
        Me.lblFrame2PN.Size = New System.Drawing.Size(27, 12)
        Me.lblFrame2PN.TabIndex = 161
        Me.lblFrame2PN.Tag = "2"
        Me.lblFrame2PN.Text = "None"
        Me.ToolTip.SetToolTip(Me.lblFrame2PN, "Stacking Frame Part Number")
        Me.pnlPartnumber1.ContextMenuStrip = Me.mnuPopupPanel
        Me.pnlPartnumber1.Controls.Add(Me.lblFrame1OPT)
        Me.pnlPartnumber1.Controls.Add(Me.lblFrame1PN)
        Me.pnlPartnumber1.Location = New System.Drawing.Point(294, 278)
        Me.pnlPartnumber1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnlPartnumber1.Name = "pnlPartnumber1"
        Me.pnlPartnumber1.Size = New System.Drawing.Size(128, 15)
        Me.pnlPartnumber1.TabIndex = 171
        Me.pnlPartnumber1.Tag = "1"
    End Sub
#End Region
End Class
