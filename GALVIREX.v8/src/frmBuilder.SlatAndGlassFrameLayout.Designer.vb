Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        ToolTip.SetToolTip(Me.pnlPartnumber1, "Stacking Frame Part Number")
        Me.pnlPartnumber1.Visible = False
        Me.lblFrame1OPT.ContextMenuStrip = Me.mnuPopupPanel
        Me.lblFrame1OPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFrame1OPT.Image = CType(resources.GetObject("lblFrame1OPT.Image"), System.Drawing.Image)
        Me.lblFrame1OPT.Location = New System.Drawing.Point(117, 0)
        Me.lblFrame1OPT.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblFrame1OPT.Name = "lblFrame1OPT"
        Me.lblFrame1OPT.Size = New System.Drawing.Size(12, 12)
        Me.lblFrame1OPT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.lblFrame1OPT.TabIndex = 166
        Me.lblFrame1OPT.TabStop = False
        Me.lblFrame1OPT.Tag = "1"
        Me.lblFrame1OPT.Visible = False
        Me.lblFrame1PN.AutoSize = True
        Me.lblFrame1PN.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrame1PN.ForeColor = System.Drawing.Color.Black
        Me.lblFrame1PN.Location = New System.Drawing.Point(0, 0)
        Me.lblFrame1PN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrame1PN.Name = "lblFrame1PN"
        Me.lblFrame1PN.Size = New System.Drawing.Size(27, 12)
        Me.lblFrame1PN.TabIndex = 164
        Me.lblFrame1PN.Tag = "1"
        Me.lblFrame1PN.Text = "None"
        ToolTip.SetToolTip(Me.lblFrame1PN, "Stacking Frame Part Number")
        Me.TabG_12.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_12.BackColor = System.Drawing.SystemColors.Control
        Me.TabG_12.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        Me.TabG_12.FlatAppearance.BorderSize = 3
        Me.TabG_12.Image = CType(resources.GetObject("TabG_12.Image"), System.Drawing.Image)
        Me.TabG_12.Location = New System.Drawing.Point(782, 432)
        Me.TabG_12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabG_12.Name = "TabG_12"
        Me.TabG_12.Size = New System.Drawing.Size(41, 83)
        Me.TabG_12.TabIndex = 49
        Me.TabG_12.Tag = "12"
        ToolTip.SetToolTip(Me.TabG_12, "Sliding Door")
        Me.TabG_12.UseVisualStyleBackColor = False
        Me.TabG_8.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_8.BackgroundImage = CType(resources.GetObject("TabG_8.BackgroundImage"), System.Drawing.Image)
        Me.TabG_8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabG_8.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        Me.TabG_8.FlatAppearance.BorderSize = 3
        Me.TabG_8.Location = New System.Drawing.Point(747, 35)
        Me.TabG_8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabG_8.Name = "TabG_8"
        Me.TabG_8.Size = New System.Drawing.Size(76, 35)
        Me.TabG_8.TabIndex = 5
        Me.TabG_8.Tag = "8"
        ToolTip.SetToolTip(Me.TabG_8, "Special Tiles")
        Me.TabG_8.UseVisualStyleBackColor = True
        Me.TabG_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.TabG_3.BackgroundImage = CType(resources.GetObject("TabG_3.BackgroundImage"), System.Drawing.Image)
        Me.TabG_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabG_3.FlatAppearance.BorderColor = System.Drawing.Color.Purple
        Me.TabG_3.FlatAppearance.BorderSize = 3
        Me.TabG_3.Location = New System.Drawing.Point(439, 35)
        Me.TabG_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabG_3.Name = "TabG_3"
        Me.TabG_3.Size = New System.Drawing.Size(76, 35)
        Me.TabG_3.TabIndex = 4
        Me.TabG_3.Tag = "3"
        ToolTip.SetToolTip(Me.TabG_3, "Markerboard Tiles")
        Me.TabG_3.UseVisualStyleBackColor = True
        Me.Tab_Page2.Controls.Add(Me.TabPage5)
        Me.Tab_Page2.Controls.Add(Me.TabPage21)
        Me.Tab_Page2.Location = New System.Drawing.Point(439, 70)
        Me.Tab_Page2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Tab_Page2.Name = "Tab_Page2"
        Me.Tab_Page2.Padding = New System.Drawing.Point(36, 3)
        Me.Tab_Page2.SelectedIndex = 0
        Me.Tab_Page2.Size = New System.Drawing.Size(341, 450)
        Me.Tab_Page2.TabIndex = 34
        Me.Tab_Page2.TabStop = False
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.Ex_Slat_1)
        Me.TabPage5.Controls.Add(Me.Ex_Slat_0)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage5.Size = New System.Drawing.Size(333, 422)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Slat Tiles"
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(62, 127)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(36, 15)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "16"" H"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(62, 42)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 15)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "8"" H"
        Me.Ex_Slat_1.Image = CType(resources.GetObject("Ex_Slat_1.Image"), System.Drawing.Image)
        Me.Ex_Slat_1.Location = New System.Drawing.Point(18, 68)
        Me.Ex_Slat_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Slat_1.Name = "Ex_Slat_1"
        Me.Ex_Slat_1.Size = New System.Drawing.Size(115, 48)
        Me.Ex_Slat_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Slat_1.TabIndex = 7
        Me.Ex_Slat_1.TabStop = False
        Me.Ex_Slat_1.Tag = "1"
        Me.Ex_Slat_0.Image = CType(resources.GetObject("Ex_Slat_0.Image"), System.Drawing.Image)
        Me.Ex_Slat_0.Location = New System.Drawing.Point(18, 12)
        Me.Ex_Slat_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Slat_0.Name = "Ex_Slat_0"
        Me.Ex_Slat_0.Size = New System.Drawing.Size(115, 24)
        Me.Ex_Slat_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Slat_0.TabIndex = 6
        Me.Ex_Slat_0.TabStop = False
        Me.Ex_Slat_0.Tag = "0"
        Me.TabPage21.BackColor = System.Drawing.Color.White
        Me.TabPage21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage21.Controls.Add(Me.Label106)
        Me.TabPage21.Controls.Add(Me.Ex_Slat_Tech1)
        Me.TabPage21.Controls.Add(Me.Label105)
        Me.TabPage21.Controls.Add(Me.Ex_Slat_Tech2)
        Me.TabPage21.Controls.Add(Me.Label85)
        Me.TabPage21.Controls.Add(Me.Ex_Slat_Tech3)
        Me.TabPage21.Location = New System.Drawing.Point(4, 24)
        Me.TabPage21.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(333, 422)
        Me.TabPage21.TabIndex = 1
        Me.TabPage21.Text = "Slat Technology Tiles"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(62, 339)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(36, 15)
        Me.Label106.TabIndex = 56
        Me.Label106.Text = "16"" H"
        Me.Ex_Slat_Tech1.Image = CType(resources.GetObject("Ex_Slat_Tech1.Image"), System.Drawing.Image)
        Me.Ex_Slat_Tech1.Location = New System.Drawing.Point(18, 12)
        Me.Ex_Slat_Tech1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Slat_Tech1.Name = "Ex_Slat_Tech1"
        Me.Ex_Slat_Tech1.Size = New System.Drawing.Size(134, 55)
        Me.Ex_Slat_Tech1.TabIndex = 50
        Me.Ex_Slat_Tech1.TabStop = False
        Me.Ex_Slat_Tech1.Tag = "1"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(62, 204)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(36, 15)
        Me.Label105.TabIndex = 54
        Me.Label105.Text = "16"" H"
        Me.Ex_Slat_Tech2.Image = CType(resources.GetObject("Ex_Slat_Tech2.Image"), System.Drawing.Image)
        Me.Ex_Slat_Tech2.Location = New System.Drawing.Point(18, 147)
        Me.Ex_Slat_Tech2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Slat_Tech2.Name = "Ex_Slat_Tech2"
        Me.Ex_Slat_Tech2.Size = New System.Drawing.Size(134, 55)
        Me.Ex_Slat_Tech2.TabIndex = 53
        Me.Ex_Slat_Tech2.TabStop = False
        Me.Ex_Slat_Tech2.Tag = "1"
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(62, 69)
        Me.Label85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(36, 15)
        Me.Label85.TabIndex = 52
        Me.Label85.Text = "16"" H"
        Me.Ex_Slat_Tech3.Image = CType(resources.GetObject("Ex_Slat_Tech3.Image"), System.Drawing.Image)
        Me.Ex_Slat_Tech3.Location = New System.Drawing.Point(18, 282)
        Me.Ex_Slat_Tech3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Slat_Tech3.Name = "Ex_Slat_Tech3"
        Me.Ex_Slat_Tech3.Size = New System.Drawing.Size(134, 55)
        Me.Ex_Slat_Tech3.TabIndex = 55
        Me.Ex_Slat_Tech3.TabStop = False
        Me.Ex_Slat_Tech3.Tag = "1"
        Me.Tab_Page3.Controls.Add(Me.TabPage7)
        Me.Tab_Page3.Location = New System.Drawing.Point(439, 70)
        Me.Tab_Page3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Tab_Page3.Name = "Tab_Page3"
        Me.Tab_Page3.Padding = New System.Drawing.Point(105, 3)
        Me.Tab_Page3.SelectedIndex = 0
        Me.Tab_Page3.Size = New System.Drawing.Size(341, 450)
        Me.Tab_Page3.TabIndex = 35
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.TabPage7.Controls.Add(Me.Ex_Markboard_3)
        Me.TabPage7.Controls.Add(Me.Ex_Markboard_2)
        Me.TabPage7.Controls.Add(Me.Ex_Markboard_1)
        Me.TabPage7.Controls.Add(Me.Ex_Markboard_0)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage7.Size = New System.Drawing.Size(333, 422)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Markboard Tiles"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(62, 377)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 15)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "32"" H"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(62, 237)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 15)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "24"" H"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(62, 127)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 15)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "16"" H"
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(62, 42)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(30, 15)
        Me.Label41.TabIndex = 12
        Me.Label41.Text = "8"" H"
        Me.Ex_Markboard_3.Image = CType(resources.GetObject("Ex_Markboard_3.Image"), System.Drawing.Image)
        Me.Ex_Markboard_3.Location = New System.Drawing.Point(18, 264)
        Me.Ex_Markboard_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Markboard_3.Name = "Ex_Markboard_3"
        Me.Ex_Markboard_3.Size = New System.Drawing.Size(115, 96)
        Me.Ex_Markboard_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Markboard_3.TabIndex = 11
        Me.Ex_Markboard_3.TabStop = False
        Me.Ex_Markboard_3.Tag = "3"
        Me.Ex_Markboard_2.Image = CType(resources.GetObject("Ex_Markboard_2.Image"), System.Drawing.Image)
        Me.Ex_Markboard_2.Location = New System.Drawing.Point(18, 152)
        Me.Ex_Markboard_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Markboard_2.Name = "Ex_Markboard_2"
        Me.Ex_Markboard_2.Size = New System.Drawing.Size(115, 72)
        Me.Ex_Markboard_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Markboard_2.TabIndex = 10
        Me.Ex_Markboard_2.TabStop = False
        Me.Ex_Markboard_2.Tag = "2"
        Me.Ex_Markboard_1.Image = CType(resources.GetObject("Ex_Markboard_1.Image"), System.Drawing.Image)
        Me.Ex_Markboard_1.Location = New System.Drawing.Point(18, 68)
        Me.Ex_Markboard_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Markboard_1.Name = "Ex_Markboard_1"
        Me.Ex_Markboard_1.Size = New System.Drawing.Size(115, 48)
        Me.Ex_Markboard_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Markboard_1.TabIndex = 9
        Me.Ex_Markboard_1.TabStop = False
        Me.Ex_Markboard_1.Tag = "1"
        Me.Ex_Markboard_0.Image = CType(resources.GetObject("Ex_Markboard_0.Image"), System.Drawing.Image)
        Me.Ex_Markboard_0.Location = New System.Drawing.Point(18, 12)
        Me.Ex_Markboard_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Markboard_0.Name = "Ex_Markboard_0"
        Me.Ex_Markboard_0.Size = New System.Drawing.Size(115, 24)
        Me.Ex_Markboard_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Markboard_0.TabIndex = 8
        Me.Ex_Markboard_0.TabStop = False
        Me.Ex_Markboard_0.Tag = "0"
        Me.Tab_Page7.Controls.Add(Me.tbglasspanel)
        Me.Tab_Page7.Controls.Add(Me.tbglassNRW)
        Me.Tab_Page7.Location = New System.Drawing.Point(439, 70)
        Me.Tab_Page7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Tab_Page7.Name = "Tab_Page7"
        Me.Tab_Page7.Padding = New System.Drawing.Point(16, 3)
        Me.Tab_Page7.SelectedIndex = 0
        Me.Tab_Page7.Size = New System.Drawing.Size(341, 450)
        Me.Tab_Page7.TabIndex = 39
        Me.Tab_Page7.TabStop = False
        Me.Tab_Page7.Tag = "7"
        Me.tbglasspanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbglasspanel.Controls.Add(Me.Label64)
        Me.tbglasspanel.Controls.Add(Me.PanelOptions2)
        Me.tbglasspanel.Controls.Add(Me.Label2)
        Me.tbglasspanel.Controls.Add(Me.Label46)
        Me.tbglasspanel.Controls.Add(Me.Label47)
        Me.tbglasspanel.Controls.Add(Me.Label48)
        Me.tbglasspanel.Controls.Add(Me.Label49)
        Me.tbglasspanel.Controls.Add(Me.Ex_GlassFrame_RC3)
        Me.tbglasspanel.Controls.Add(Me.Ex_GlassFrame_RC4)
        Me.tbglasspanel.Controls.Add(Me.Ex_GlassFrame_RC2)
        Me.tbglasspanel.Controls.Add(Me.Ex_GlassFrame_RC1)
        Me.tbglasspanel.Controls.Add(Me.Ex_GlassFrame_RC0)
        Me.tbglasspanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbglasspanel.Location = New System.Drawing.Point(4, 24)
        Me.tbglasspanel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbglasspanel.Name = "tbglasspanel"
        Me.tbglasspanel.Size = New System.Drawing.Size(333, 422)
        Me.tbglasspanel.TabIndex = 1
        Me.tbglasspanel.Text = "Glass Panel  "
        Me.tbglasspanel.UseVisualStyleBackColor = True
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(62, 20)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(176, 14)
        Me.Label64.TabIndex = 64
        Me.Label64.Text = "Glass Panels with Raceway Cover"
        Me.PanelOptions2.Image = CType(resources.GetObject("PanelOptions2.Image"), System.Drawing.Image)
        Me.PanelOptions2.Location = New System.Drawing.Point(307, 0)
        Me.PanelOptions2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PanelOptions2.Name = "PanelOptions2"
        Me.PanelOptions2.Size = New System.Drawing.Size(17, 16)
        Me.PanelOptions2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PanelOptions2.TabIndex = 63
        Me.PanelOptions2.TabStop = False
        Me.PanelOptions2.Tag = "2"
        ToolTip.SetToolTip(Me.PanelOptions2, "Click to select panel option.")
        Me.PanelOptions2.Visible = False
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(214, 306)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(79, 33)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "74""  H (1880mm)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(125, 306)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(79, 33)
        Me.Label46.TabIndex = 61
        Me.Label46.Text = "66""  H (1676mm)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(125, 156)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(79, 33)
        Me.Label47.TabIndex = 60
        Me.Label47.Text = "42""  H (1067mm)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(214, 156)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(79, 33)
        Me.Label48.TabIndex = 59
        Me.Label48.Text = "50""  H (1270mm)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(36, 306)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(79, 33)
        Me.Label49.TabIndex = 58
        Me.Label49.Text = "58""  H (1473mm)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Ex_GlassFrame_RC3.Image = CType(resources.GetObject("Ex_GlassFrame_RC3.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_RC3.Location = New System.Drawing.Point(144, 219)
        Me.Ex_GlassFrame_RC3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_RC3.Name = "Ex_GlassFrame_RC3"
        Me.Ex_GlassFrame_RC3.Size = New System.Drawing.Size(36, 70)
        Me.Ex_GlassFrame_RC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_RC3.TabIndex = 57
        Me.Ex_GlassFrame_RC3.TabStop = False
        Me.Ex_GlassFrame_RC3.Tag = "3"
        Me.Ex_GlassFrame_RC4.Image = CType(resources.GetObject("Ex_GlassFrame_RC4.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_RC4.Location = New System.Drawing.Point(232, 210)
        Me.Ex_GlassFrame_RC4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_RC4.Name = "Ex_GlassFrame_RC4"
        Me.Ex_GlassFrame_RC4.Size = New System.Drawing.Size(36, 78)
        Me.Ex_GlassFrame_RC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_RC4.TabIndex = 56
        Me.Ex_GlassFrame_RC4.TabStop = False
        Me.Ex_GlassFrame_RC4.Tag = "4"
        Me.Ex_GlassFrame_RC2.Image = CType(resources.GetObject("Ex_GlassFrame_RC2.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_RC2.Location = New System.Drawing.Point(55, 230)
        Me.Ex_GlassFrame_RC2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_RC2.Name = "Ex_GlassFrame_RC2"
        Me.Ex_GlassFrame_RC2.Size = New System.Drawing.Size(36, 61)
        Me.Ex_GlassFrame_RC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_RC2.TabIndex = 55
        Me.Ex_GlassFrame_RC2.TabStop = False
        Me.Ex_GlassFrame_RC2.Tag = "2"
        Me.Ex_GlassFrame_RC1.Image = CType(resources.GetObject("Ex_GlassFrame_RC1.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_RC1.Location = New System.Drawing.Point(232, 87)
        Me.Ex_GlassFrame_RC1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_RC1.Name = "Ex_GlassFrame_RC1"
        Me.Ex_GlassFrame_RC1.Size = New System.Drawing.Size(36, 54)
        Me.Ex_GlassFrame_RC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_RC1.TabIndex = 54
        Me.Ex_GlassFrame_RC1.TabStop = False
        Me.Ex_GlassFrame_RC1.Tag = "1"
        Me.Ex_GlassFrame_RC0.Image = CType(resources.GetObject("Ex_GlassFrame_RC0.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_RC0.Location = New System.Drawing.Point(144, 98)
        Me.Ex_GlassFrame_RC0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_RC0.Name = "Ex_GlassFrame_RC0"
        Me.Ex_GlassFrame_RC0.Size = New System.Drawing.Size(36, 45)
        Me.Ex_GlassFrame_RC0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_RC0.TabIndex = 53
        Me.Ex_GlassFrame_RC0.TabStop = False
        Me.Ex_GlassFrame_RC0.Tag = "0"
        Me.tbglassNRW.BackColor = System.Drawing.Color.White
        Me.tbglassNRW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbglassNRW.Controls.Add(Me.Label65)
        Me.tbglassNRW.Controls.Add(Me.PanelOptions5)
        Me.tbglassNRW.Controls.Add(Me.Label14)
        Me.tbglassNRW.Controls.Add(Me.Label17)
        Me.tbglassNRW.Controls.Add(Me.Label18)
        Me.tbglassNRW.Controls.Add(Me.Label19)
        Me.tbglassNRW.Controls.Add(Me.Label20)
        Me.tbglassNRW.Controls.Add(Me.Ex_GlassFrame_NRC3)
        Me.tbglassNRW.Controls.Add(Me.Ex_GlassFrame_NRC4)
        Me.tbglassNRW.Controls.Add(Me.Ex_GlassFrame_NRC2)
        Me.tbglassNRW.Controls.Add(Me.Ex_GlassFrame_NRC1)
        Me.tbglassNRW.Controls.Add(Me.Ex_GlassFrame_NRC0)
        Me.tbglassNRW.Location = New System.Drawing.Point(4, 24)
        Me.tbglassNRW.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbglassNRW.Name = "tbglassNRW"
        Me.tbglassNRW.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbglassNRW.Size = New System.Drawing.Size(333, 422)
        Me.tbglassNRW.TabIndex = 0
        Me.tbglassNRW.Text = "Glass Panel w/o Raceway Cover"
        Me.tbglassNRW.UseVisualStyleBackColor = True
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(54, 20)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(191, 14)
        Me.Label65.TabIndex = 65
        Me.Label65.Text = "Glass Panels without Raceway Cover"
        Me.PanelOptions5.Image = CType(resources.GetObject("PanelOptions5.Image"), System.Drawing.Image)
        Me.PanelOptions5.Location = New System.Drawing.Point(309, 0)
        Me.PanelOptions5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PanelOptions5.Name = "PanelOptions5"
        Me.PanelOptions5.Size = New System.Drawing.Size(17, 16)
        Me.PanelOptions5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PanelOptions5.TabIndex = 57
        Me.PanelOptions5.TabStop = False
        Me.PanelOptions5.Tag = "5"
        ToolTip.SetToolTip(Me.PanelOptions5, "Click to select panel option.")
        Me.PanelOptions5.Visible = False
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(214, 306)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(79, 33)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "74""  H (1880mm)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(125, 306)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(79, 33)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "66""  H (1676mm)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(125, 156)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(79, 33)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "42""  H (1067mm)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(214, 156)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(79, 33)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "50""  H (1270mm)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(36, 306)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(79, 33)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "58""  H (1473mm)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Ex_GlassFrame_NRC3.Image = CType(resources.GetObject("Ex_GlassFrame_NRC3.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_NRC3.Location = New System.Drawing.Point(144, 219)
        Me.Ex_GlassFrame_NRC3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_NRC3.Name = "Ex_GlassFrame_NRC3"
        Me.Ex_GlassFrame_NRC3.Size = New System.Drawing.Size(36, 70)
        Me.Ex_GlassFrame_NRC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_NRC3.TabIndex = 5
        Me.Ex_GlassFrame_NRC3.TabStop = False
        Me.Ex_GlassFrame_NRC3.Tag = "3"
        Me.Ex_GlassFrame_NRC4.Image = CType(resources.GetObject("Ex_GlassFrame_NRC4.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_NRC4.Location = New System.Drawing.Point(232, 210)
        Me.Ex_GlassFrame_NRC4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_NRC4.Name = "Ex_GlassFrame_NRC4"
        Me.Ex_GlassFrame_NRC4.Size = New System.Drawing.Size(36, 78)
        Me.Ex_GlassFrame_NRC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_NRC4.TabIndex = 4
        Me.Ex_GlassFrame_NRC4.TabStop = False
        Me.Ex_GlassFrame_NRC4.Tag = "4"
        Me.Ex_GlassFrame_NRC2.Image = CType(resources.GetObject("Ex_GlassFrame_NRC2.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_NRC2.Location = New System.Drawing.Point(55, 230)
        Me.Ex_GlassFrame_NRC2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_NRC2.Name = "Ex_GlassFrame_NRC2"
        Me.Ex_GlassFrame_NRC2.Size = New System.Drawing.Size(36, 61)
        Me.Ex_GlassFrame_NRC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_NRC2.TabIndex = 3
        Me.Ex_GlassFrame_NRC2.TabStop = False
        Me.Ex_GlassFrame_NRC2.Tag = "2"
        Me.Ex_GlassFrame_NRC1.Image = CType(resources.GetObject("Ex_GlassFrame_NRC1.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_NRC1.Location = New System.Drawing.Point(232, 87)
        Me.Ex_GlassFrame_NRC1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_NRC1.Name = "Ex_GlassFrame_NRC1"
        Me.Ex_GlassFrame_NRC1.Size = New System.Drawing.Size(36, 54)
        Me.Ex_GlassFrame_NRC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_NRC1.TabIndex = 1
        Me.Ex_GlassFrame_NRC1.TabStop = False
        Me.Ex_GlassFrame_NRC1.Tag = "1"
        Me.Ex_GlassFrame_NRC0.Image = CType(resources.GetObject("Ex_GlassFrame_NRC0.Image"), System.Drawing.Image)
        Me.Ex_GlassFrame_NRC0.Location = New System.Drawing.Point(144, 97)
        Me.Ex_GlassFrame_NRC0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_GlassFrame_NRC0.Name = "Ex_GlassFrame_NRC0"
        Me.Ex_GlassFrame_NRC0.Size = New System.Drawing.Size(36, 45)
        Me.Ex_GlassFrame_NRC0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_GlassFrame_NRC0.TabIndex = 0
        Me.Ex_GlassFrame_NRC0.TabStop = False
        Me.Ex_GlassFrame_NRC0.Tag = "0"
        Me.Tab_Page6.Controls.Add(Me.TabPage13)
        Me.Tab_Page6.Controls.Add(Me.TabPage10)
        Me.Tab_Page6.Location = New System.Drawing.Point(439, 70)
        Me.Tab_Page6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Tab_Page6.Name = "Tab_Page6"
        Me.Tab_Page6.Padding = New System.Drawing.Point(5, 3)
        Me.Tab_Page6.SelectedIndex = 0
        Me.Tab_Page6.Size = New System.Drawing.Size(341, 450)
        Me.Tab_Page6.TabIndex = 38
        Me.Tab_Page6.TabStop = False
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.BackColor = System.Drawing.Color.White
        Me.TabPage13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage13.Controls.Add(Me.Label151)
        Me.TabPage13.Controls.Add(Me.Label150)
        Me.TabPage13.Controls.Add(Me.Label149)
        Me.TabPage13.Controls.Add(Me.Label147)
        Me.TabPage13.Controls.Add(Me.Label148)
        Me.TabPage13.Controls.Add(Me.Label146)
        Me.TabPage13.Controls.Add(Me.Label145)
        Me.TabPage13.Controls.Add(Me.Label12)
        Me.TabPage13.Controls.Add(Me.Label11)
        Me.TabPage13.Controls.Add(Me.Label7)
        Me.TabPage13.Controls.Add(Me.Label6)
        Me.TabPage13.Controls.Add(Me.Label5)
        Me.TabPage13.Controls.Add(Me.Label4)
        Me.TabPage13.Controls.Add(Me.Label3)
        Me.TabPage13.Controls.Add(Me.lblStackNumber_2)
        Me.TabPage13.Controls.Add(Me.lblStackNumber_1)
        Me.TabPage13.Controls.Add(Me.lblStackNumber_0)
        Me.TabPage13.Controls.Add(Me.Ex_AddFrame_2)
        Me.TabPage13.Controls.Add(Me.Ex_AddFrame_1)
        Me.TabPage13.Controls.Add(Me.Ex_AddFrame_0)
        Me.TabPage13.Location = New System.Drawing.Point(4, 24)
        Me.TabPage13.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage13.Size = New System.Drawing.Size(333, 422)
        Me.TabPage13.TabIndex = 0
        Me.TabPage13.Text = "Stack Frame/Glass Stack"
        Me.Label151.BackColor = System.Drawing.Color.Silver
        Me.Label151.Location = New System.Drawing.Point(19, 24)
        Me.Label151.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(292, 1)
        Me.Label151.TabIndex = 22
        Me.Label150.BackColor = System.Drawing.Color.Silver
        Me.Label150.Location = New System.Drawing.Point(19, 392)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(292, 1)
        Me.Label150.TabIndex = 21
        Me.Label149.BackColor = System.Drawing.Color.Silver
        Me.Label149.Location = New System.Drawing.Point(309, 24)
        Me.Label149.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(1, 369)
        Me.Label149.TabIndex = 20
        Me.Label147.BackColor = System.Drawing.Color.Silver
        Me.Label147.Location = New System.Drawing.Point(19, 24)
        Me.Label147.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(1, 369)
        Me.Label147.TabIndex = 19
        Me.Label148.BackColor = System.Drawing.Color.Silver
        Me.Label148.Location = New System.Drawing.Point(19, 314)
        Me.Label148.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(292, 1)
        Me.Label148.TabIndex = 18
        Me.Label146.BackColor = System.Drawing.Color.Silver
        Me.Label146.Location = New System.Drawing.Point(19, 235)
        Me.Label146.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(292, 1)
        Me.Label146.TabIndex = 16
        Me.Label145.BackColor = System.Drawing.Color.Silver
        Me.Label145.Location = New System.Drawing.Point(19, 157)
        Me.Label145.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(292, 1)
        Me.Label145.TabIndex = 15
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(203, 24)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1, 369)
        Me.Label12.TabIndex = 12
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(93, 24)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1, 369)
        Me.Label11.TabIndex = 11
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(19, 78)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(292, 1)
        Me.Label7.TabIndex = 10
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(217, 42)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Glass Stack"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(111, 43)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Stack Frame"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(35, 186)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "24""  H"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 107)
    End Sub
End Class
