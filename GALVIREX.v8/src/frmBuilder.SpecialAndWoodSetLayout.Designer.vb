Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        _lblComm_19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblComm_19.ForeColor = System.Drawing.SystemColors.ControlText
        _lblComm_19.Location = New System.Drawing.Point(36, 306)
        _lblComm_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        _lblComm_19.Name = "_lblComm_19"
        _lblComm_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblComm_19.Size = New System.Drawing.Size(79, 33)
        _lblComm_19.TabIndex = 43
        _lblComm_19.Text = "58""  H (1473mm)"
        _lblComm_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        _lblComm_3.BackColor = System.Drawing.Color.Transparent
        _lblComm_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblComm_3.ForeColor = System.Drawing.SystemColors.ControlText
        _lblComm_3.Location = New System.Drawing.Point(36, 156)
        _lblComm_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        _lblComm_3.Name = "_lblComm_3"
        _lblComm_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblComm_3.Size = New System.Drawing.Size(79, 33)
        _lblComm_3.TabIndex = 42
        _lblComm_3.Text = "34""  H (864mm)"
        _lblComm_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label67.AutoSize = True
        Label67.BackColor = System.Drawing.Color.Transparent
        Label67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label67.ForeColor = System.Drawing.Color.Black
        Label67.Location = New System.Drawing.Point(77, 20)
        Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label67.Name = "Label67"
        Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label67.Size = New System.Drawing.Size(151, 14)
        Label67.TabIndex = 76
        Label67.Text = "Full Panel Frames Open Base "
        TabPage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage6.Controls.Add(Label67)
        TabPage6.Controls.Add(Ex_OpenBaseFrame_3)
        TabPage6.Controls.Add(Ex_OpenBaseFrame_4)
        TabPage6.Controls.Add(Ex_OpenBaseFrame_5)
        TabPage6.Controls.Add(Ex_OpenBaseFrame_0)
        TabPage6.Controls.Add(Ex_OpenBaseFrame_1)
        TabPage6.Controls.Add(Ex_OpenBaseFrame_2)
        TabPage6.Controls.Add(Label68)
        TabPage6.Controls.Add(Label69)
        TabPage6.Controls.Add(Label70)
        TabPage6.Controls.Add(Label71)
        TabPage6.Controls.Add(Label72)
        TabPage6.Controls.Add(Label73)
        TabPage6.Location = New System.Drawing.Point(4, 24)
        TabPage6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage6.Name = "TabPage6"
        TabPage6.Size = New System.Drawing.Size(333, 422)
        TabPage6.TabIndex = 1
        TabPage6.Text = "Open Base Panel Frames"
        TabPage6.UseVisualStyleBackColor = True
        Ex_OpenBaseFrame_3.Image = CType(resources.GetObject("Ex_OpenBaseFrame_3.Image"), System.Drawing.Image)
        Ex_OpenBaseFrame_3.Location = New System.Drawing.Point(55, 230)
        Ex_OpenBaseFrame_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_OpenBaseFrame_3.Name = "Ex_OpenBaseFrame_3"
        Ex_OpenBaseFrame_3.Size = New System.Drawing.Size(36, 61)
        Ex_OpenBaseFrame_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_OpenBaseFrame_3.TabIndex = 75
        Ex_OpenBaseFrame_3.TabStop = False
        Ex_OpenBaseFrame_3.Tag = "3"
        Ex_OpenBaseFrame_4.Image = CType(resources.GetObject("Ex_OpenBaseFrame_4.Image"), System.Drawing.Image)
        Ex_OpenBaseFrame_4.Location = New System.Drawing.Point(144, 219)
        Ex_OpenBaseFrame_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_OpenBaseFrame_4.Name = "Ex_OpenBaseFrame_4"
        Ex_OpenBaseFrame_4.Size = New System.Drawing.Size(36, 70)
        Ex_OpenBaseFrame_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_OpenBaseFrame_4.TabIndex = 74
        Ex_OpenBaseFrame_4.TabStop = False
        Ex_OpenBaseFrame_4.Tag = "4"
        Ex_OpenBaseFrame_5.Image = CType(resources.GetObject("Ex_OpenBaseFrame_5.Image"), System.Drawing.Image)
        Ex_OpenBaseFrame_5.Location = New System.Drawing.Point(232, 210)
        Ex_OpenBaseFrame_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_OpenBaseFrame_5.Name = "Ex_OpenBaseFrame_5"
        Ex_OpenBaseFrame_5.Size = New System.Drawing.Size(36, 78)
        Ex_OpenBaseFrame_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_OpenBaseFrame_5.TabIndex = 73
        Ex_OpenBaseFrame_5.TabStop = False
        Ex_OpenBaseFrame_5.Tag = "5"
        Ex_OpenBaseFrame_0.Image = CType(resources.GetObject("Ex_OpenBaseFrame_0.Image"), System.Drawing.Image)
        Ex_OpenBaseFrame_0.Location = New System.Drawing.Point(55, 108)
        Ex_OpenBaseFrame_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_OpenBaseFrame_0.Name = "Ex_OpenBaseFrame_0"
        Ex_OpenBaseFrame_0.Size = New System.Drawing.Size(36, 36)
        Ex_OpenBaseFrame_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_OpenBaseFrame_0.TabIndex = 72
        Ex_OpenBaseFrame_0.TabStop = False
        Ex_OpenBaseFrame_0.Tag = "0"
        Ex_OpenBaseFrame_1.Image = CType(resources.GetObject("Ex_OpenBaseFrame_1.Image"), System.Drawing.Image)
        Ex_OpenBaseFrame_1.Location = New System.Drawing.Point(144, 98)
        Ex_OpenBaseFrame_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_OpenBaseFrame_1.Name = "Ex_OpenBaseFrame_1"
        Ex_OpenBaseFrame_1.Size = New System.Drawing.Size(36, 45)
        Ex_OpenBaseFrame_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_OpenBaseFrame_1.TabIndex = 71
        Ex_OpenBaseFrame_1.TabStop = False
        Ex_OpenBaseFrame_1.Tag = "1"
        Ex_OpenBaseFrame_2.Image = CType(resources.GetObject("Ex_OpenBaseFrame_2.Image"), System.Drawing.Image)
        Ex_OpenBaseFrame_2.Location = New System.Drawing.Point(232, 87)
        Ex_OpenBaseFrame_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_OpenBaseFrame_2.Name = "Ex_OpenBaseFrame_2"
        Ex_OpenBaseFrame_2.Size = New System.Drawing.Size(36, 54)
        Ex_OpenBaseFrame_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_OpenBaseFrame_2.TabIndex = 70
        Ex_OpenBaseFrame_2.TabStop = False
        Ex_OpenBaseFrame_2.Tag = "2"
        Label68.BackColor = System.Drawing.Color.Transparent
        Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Label68.Location = New System.Drawing.Point(214, 306)
        Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label68.Name = "Label68"
        Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label68.Size = New System.Drawing.Size(79, 33)
        Label68.TabIndex = 69
        Label68.Text = "74""  H (1880mm)"
        Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label69.BackColor = System.Drawing.Color.Transparent
        Label69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Label69.Location = New System.Drawing.Point(125, 306)
        Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label69.Name = "Label69"
        Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label69.Size = New System.Drawing.Size(79, 33)
        Label69.TabIndex = 68
        Label69.Text = "66""  H (1676mm)"
        Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label70.BackColor = System.Drawing.Color.Transparent
        Label70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Label70.Location = New System.Drawing.Point(125, 156)
        Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label70.Name = "Label70"
        Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label70.Size = New System.Drawing.Size(79, 33)
        Label70.TabIndex = 67
        Label70.Text = "42""  H (1067mm)"
        Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label71.BackColor = System.Drawing.Color.Transparent
        Label71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Label71.Location = New System.Drawing.Point(214, 156)
        Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label71.Name = "Label71"
        Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label71.Size = New System.Drawing.Size(79, 33)
        Label71.TabIndex = 66
        Label71.Text = "50""  H (1270mm)"
        Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label72.BackColor = System.Drawing.Color.Transparent
        Label72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Label72.Location = New System.Drawing.Point(36, 306)
        Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label72.Name = "Label72"
        Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label72.Size = New System.Drawing.Size(79, 33)
        Label72.TabIndex = 65
        Label72.Text = "58""  H (1473mm)"
        Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label73.BackColor = System.Drawing.Color.Transparent
        Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Label73.Location = New System.Drawing.Point(36, 156)
        Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label73.Name = "Label73"
        Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label73.Size = New System.Drawing.Size(79, 33)
        Label73.TabIndex = 64
        Label73.Text = "34""  H (864mm)"
        Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        TabPage17.AutoScroll = True
        TabPage17.AutoScrollMargin = New System.Drawing.Size(15, 0)
        TabPage17.BackColor = System.Drawing.Color.White
        TabPage17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage17.Controls.Add(Label32)
        TabPage17.Controls.Add(Ex_Special_8)
        TabPage17.Controls.Add(Label39)
        TabPage17.Controls.Add(Ex_Special_7)
        TabPage17.Controls.Add(Label40)
        TabPage17.Controls.Add(Label43)
        TabPage17.Controls.Add(Label50)
        TabPage17.Controls.Add(Ex_Special_6)
        TabPage17.Controls.Add(Ex_Special_5)
        TabPage17.Controls.Add(Ex_Special_4)
        TabPage17.Controls.Add(Label15)
        TabPage17.Controls.Add(Label16)
        TabPage17.Controls.Add(Label23)
        TabPage17.Controls.Add(Label24)
        TabPage17.Controls.Add(Ex_Special_3)
        TabPage17.Controls.Add(Ex_Special_2)
        TabPage17.Controls.Add(Ex_Special_1)
        TabPage17.Controls.Add(Ex_Special_0)
        TabPage17.Location = New System.Drawing.Point(4, 24)
        TabPage17.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage17.Name = "TabPage17"
        TabPage17.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage17.Size = New System.Drawing.Size(333, 422)
        TabPage17.TabIndex = 0
        TabPage17.Text = "Special Tiles"
        Ex_Special_8.Image = CType(resources.GetObject("Ex_Special_8.Image"), System.Drawing.Image)
        Ex_Special_8.Location = New System.Drawing.Point(651, 12)
        Ex_Special_8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_8.Name = "Ex_Special_8"
        Ex_Special_8.Size = New System.Drawing.Size(115, 216)
        Ex_Special_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_8.TabIndex = 26
        Ex_Special_8.TabStop = False
        Ex_Special_8.Tag = "8"
        Label39.AutoSize = True
        Label39.Location = New System.Drawing.Point(537, 234)
        Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(36, 15)
        Label39.TabIndex = 25
        Label39.Text = "64"" H"
        Ex_Special_7.Image = CType(resources.GetObject("Ex_Special_7.Image"), System.Drawing.Image)
        Ex_Special_7.Location = New System.Drawing.Point(490, 12)
        Ex_Special_7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_7.Name = "Ex_Special_7"
        Ex_Special_7.Size = New System.Drawing.Size(115, 192)
        Ex_Special_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_7.TabIndex = 24
        Ex_Special_7.TabStop = False
        Ex_Special_7.Tag = "7"
        Label40.AutoSize = True
        Label40.Location = New System.Drawing.Point(379, 208)
        Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(36, 15)
        Label40.TabIndex = 23
        Label40.Text = "56"" H"
        Label43.AutoSize = True
        Label43.Location = New System.Drawing.Point(222, 377)
        Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(36, 15)
        Label43.TabIndex = 22
        Label43.Text = "48"" H"
        Label50.AutoSize = True
        Label50.Location = New System.Drawing.Point(222, 155)
        Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(36, 15)
        Label50.TabIndex = 21
        Label50.Text = "40"" H"
        Ex_Special_6.Image = CType(resources.GetObject("Ex_Special_6.Image"), System.Drawing.Image)
        Ex_Special_6.Location = New System.Drawing.Point(332, 12)
        Ex_Special_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_6.Name = "Ex_Special_6"
        Ex_Special_6.Size = New System.Drawing.Size(115, 168)
        Ex_Special_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_6.TabIndex = 20
        Ex_Special_6.TabStop = False
        Ex_Special_6.Tag = "6"
        Ex_Special_5.Image = CType(resources.GetObject("Ex_Special_5.Image"), System.Drawing.Image)
        Ex_Special_5.Location = New System.Drawing.Point(175, 210)
        Ex_Special_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_5.Name = "Ex_Special_5"
        Ex_Special_5.Size = New System.Drawing.Size(115, 144)
        Ex_Special_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_5.TabIndex = 19
        Ex_Special_5.TabStop = False
        Ex_Special_5.Tag = "5"
        Ex_Special_4.Image = CType(resources.GetObject("Ex_Special_4.Image"), System.Drawing.Image)
        Ex_Special_4.Location = New System.Drawing.Point(175, 12)
        Ex_Special_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_4.Name = "Ex_Special_4"
        Ex_Special_4.Size = New System.Drawing.Size(134, 138)
        Ex_Special_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_Special_4.TabIndex = 18
        Ex_Special_4.TabStop = False
        Ex_Special_4.Tag = "4"
        Label15.AutoSize = True
        Label15.Location = New System.Drawing.Point(62, 377)
        Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(36, 15)
        Label15.TabIndex = 15
        Label15.Text = "32"" H"
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(62, 237)
        Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(36, 15)
        Label16.TabIndex = 14
        Label16.Text = "24"" H"
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(62, 127)
        Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(36, 15)
        Label23.TabIndex = 13
        Label23.Text = "16"" H"
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(62, 42)
        Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(30, 15)
        Label24.TabIndex = 12
        Label24.Text = "8"" H"
        Ex_Special_3.Image = CType(resources.GetObject("Ex_Special_3.Image"), System.Drawing.Image)
        Ex_Special_3.Location = New System.Drawing.Point(18, 264)
        Ex_Special_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_3.Name = "Ex_Special_3"
        Ex_Special_3.Size = New System.Drawing.Size(134, 111)
        Ex_Special_3.TabIndex = 11
        Ex_Special_3.TabStop = False
        Ex_Special_3.Tag = "3"
        Ex_Special_2.Image = CType(resources.GetObject("Ex_Special_2.Image"), System.Drawing.Image)
        Ex_Special_2.Location = New System.Drawing.Point(18, 152)
        Ex_Special_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_2.Name = "Ex_Special_2"
        Ex_Special_2.Size = New System.Drawing.Size(115, 72)
        Ex_Special_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_2.TabIndex = 10
        Ex_Special_2.TabStop = False
        Ex_Special_2.Tag = "2"
        Ex_Special_1.Image = CType(resources.GetObject("Ex_Special_1.Image"), System.Drawing.Image)
        Ex_Special_1.Location = New System.Drawing.Point(18, 68)
        Ex_Special_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_1.Name = "Ex_Special_1"
        Ex_Special_1.Size = New System.Drawing.Size(115, 48)
        Ex_Special_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_1.TabIndex = 9
        Ex_Special_1.TabStop = False
        Ex_Special_1.Tag = "1"
        Ex_Special_0.Image = CType(resources.GetObject("Ex_Special_0.Image"), System.Drawing.Image)
        Ex_Special_0.Location = New System.Drawing.Point(18, 12)
        Ex_Special_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Special_0.Name = "Ex_Special_0"
        Ex_Special_0.Size = New System.Drawing.Size(115, 24)
        Ex_Special_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Special_0.TabIndex = 8
        Ex_Special_0.TabStop = False
        Ex_Special_0.Tag = "0"
        Tab_Page4.Controls.Add(TabPage9)
        Tab_Page4.Location = New System.Drawing.Point(439, 70)
        Tab_Page4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page4.Name = "Tab_Page4"
        Tab_Page4.Padding = New System.Drawing.Point(67, 3)
        Tab_Page4.SelectedIndex = 0
        Tab_Page4.Size = New System.Drawing.Size(341, 450)
        Tab_Page4.TabIndex = 36
        Tab_Page4.TabStop = False
        Tab_Page4.Tag = "4"
        TabPage9.AutoScroll = True
        TabPage9.AutoScrollMargin = New System.Drawing.Size(17, 0)
        TabPage9.BackColor = System.Drawing.Color.White
        TabPage9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage9.Controls.Add(Label95)
        TabPage9.Controls.Add(Ex_WoodSet_7)
        TabPage9.Controls.Add(Label51)
        TabPage9.Controls.Add(Ex_WoodSet_6)
        TabPage9.Controls.Add(Label54)
        TabPage9.Controls.Add(Ex_WoodSet_5)
        TabPage9.Controls.Add(Label45)
        TabPage9.Controls.Add(Ex_WoodSet_4)
        TabPage9.Controls.Add(Label22)
        TabPage9.Controls.Add(Ex_WoodSet_3)
        TabPage9.Controls.Add(Label13)
        TabPage9.Controls.Add(Ex_WoodSet_2)
        TabPage9.Location = New System.Drawing.Point(4, 24)
        TabPage9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage9.Name = "TabPage9"
        TabPage9.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage9.Size = New System.Drawing.Size(333, 422)
        TabPage9.TabIndex = 0
        TabPage9.Text = "Matched Natural Wood Tile Set"
        Label95.AutoSize = True
        Label95.Location = New System.Drawing.Point(694, 235)
        Label95.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(36, 15)
        Label95.TabIndex = 21
        Label95.Text = "64"" H"
        Ex_WoodSet_7.Image = CType(resources.GetObject("Ex_WoodSet_7.Image"), System.Drawing.Image)
        Ex_WoodSet_7.Location = New System.Drawing.Point(648, 12)
        Ex_WoodSet_7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_WoodSet_7.Name = "Ex_WoodSet_7"
        Ex_WoodSet_7.Size = New System.Drawing.Size(115, 192)
        Ex_WoodSet_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_WoodSet_7.TabIndex = 20
        Ex_WoodSet_7.TabStop = False
        Ex_WoodSet_7.Tag = "7"
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(537, 208)
        Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(36, 15)
        Label51.TabIndex = 19
        Label51.Text = "56"" H"
        Ex_WoodSet_6.Image = CType(resources.GetObject("Ex_WoodSet_6.Image"), System.Drawing.Image)
        Ex_WoodSet_6.Location = New System.Drawing.Point(490, 12)
        Ex_WoodSet_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_WoodSet_6.Name = "Ex_WoodSet_6"
        Ex_WoodSet_6.Size = New System.Drawing.Size(115, 168)
        Ex_WoodSet_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_WoodSet_6.TabIndex = 18
        Ex_WoodSet_6.TabStop = False
        Ex_WoodSet_6.Tag = "6"
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(379, 181)
        Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(36, 15)
        Label54.TabIndex = 17
        Label54.Text = "48"" H"
        Ex_WoodSet_5.Image = CType(resources.GetObject("Ex_WoodSet_5.Image"), System.Drawing.Image)
        Ex_WoodSet_5.Location = New System.Drawing.Point(332, 12)
        Ex_WoodSet_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_WoodSet_5.Name = "Ex_WoodSet_5"
        Ex_WoodSet_5.Size = New System.Drawing.Size(115, 144)
        Ex_WoodSet_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_WoodSet_5.TabIndex = 16
        Ex_WoodSet_5.TabStop = False
        Ex_WoodSet_5.Tag = "5"
        Label45.AutoSize = True
        Label45.Location = New System.Drawing.Point(222, 152)
        Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(36, 15)
        Label45.TabIndex = 13
        Label45.Text = "40"" H"
        Ex_WoodSet_4.Image = CType(resources.GetObject("Ex_WoodSet_4.Image"), System.Drawing.Image)
        Ex_WoodSet_4.Location = New System.Drawing.Point(175, 12)
        Ex_WoodSet_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_WoodSet_4.Name = "Ex_WoodSet_4"
        Ex_WoodSet_4.Size = New System.Drawing.Size(115, 120)
        Ex_WoodSet_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_WoodSet_4.TabIndex = 12
        Ex_WoodSet_4.TabStop = False
        Ex_WoodSet_4.Tag = "4"
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(62, 295)
        Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(36, 15)
        Label22.TabIndex = 11
        Label22.Text = "32"" H"
        Ex_WoodSet_3.Image = CType(resources.GetObject("Ex_WoodSet_3.Image"), System.Drawing.Image)
        Ex_WoodSet_3.Location = New System.Drawing.Point(18, 185)
        Ex_WoodSet_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_WoodSet_3.Name = "Ex_WoodSet_3"
        Ex_WoodSet_3.Size = New System.Drawing.Size(115, 96)
        Ex_WoodSet_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_WoodSet_3.TabIndex = 10
        Ex_WoodSet_3.TabStop = False
        Ex_WoodSet_3.Tag = "3"
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(62, 98)
        Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(36, 15)
        Label13.TabIndex = 9
        Label13.Text = "24"" H"
        Ex_WoodSet_2.Image = CType(resources.GetObject("Ex_WoodSet_2.Image"), System.Drawing.Image)
        Ex_WoodSet_2.Location = New System.Drawing.Point(18, 12)
        Ex_WoodSet_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_WoodSet_2.Name = "Ex_WoodSet_2"
        Ex_WoodSet_2.Size = New System.Drawing.Size(115, 72)
        Ex_WoodSet_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_WoodSet_2.TabIndex = 8
        Ex_WoodSet_2.TabStop = False
        Ex_WoodSet_2.Tag = "2"
        Tab_Page8.Controls.Add(TabPage17)
        Tab_Page8.Location = New System.Drawing.Point(439, 70)
        Tab_Page8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page8.Name = "Tab_Page8"
        Tab_Page8.Padding = New System.Drawing.Point(112, 3)
        Tab_Page8.SelectedIndex = 0
        Tab_Page8.Size = New System.Drawing.Size(341, 450)
        Tab_Page8.TabIndex = 40
        Tab_Page8.TabStop = False
        Tab_Page5.Controls.Add(TabPage1)
        Tab_Page5.Controls.Add(TabPage6)
        Tab_Page5.Location = New System.Drawing.Point(439, 70)
        Tab_Page5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page5.Name = "Tab_Page5"
        Tab_Page5.Padding = New System.Drawing.Point(7, 3)
        Tab_Page5.SelectedIndex = 0
        Tab_Page5.Size = New System.Drawing.Size(341, 450)
        Tab_Page5.TabIndex = 32
        Tab_Page9.Controls.Add(TabPage12)
        Tab_Page9.Controls.Add(TabPage11)
        Tab_Page9.Location = New System.Drawing.Point(439, 70)
        Tab_Page9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page9.Name = "Tab_Page9"
        Tab_Page9.Padding = New System.Drawing.Point(14, 3)
        Tab_Page9.SelectedIndex = 0
        Tab_Page9.Size = New System.Drawing.Size(341, 450)
        Tab_Page9.TabIndex = 43
        Tab_Page9.TabStop = False
        TabPage12.AutoScroll = True
        TabPage12.BackColor = System.Drawing.Color.White
        TabPage12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage12.Controls.Add(Label104)
        TabPage12.Controls.Add(Ex_Fab_Green7)
        TabPage12.Controls.Add(Label84)
        TabPage12.Controls.Add(Ex_Fab_Green0)
        TabPage12.Controls.Add(Label86)
        TabPage12.Controls.Add(Ex_Fab_Green1)
        TabPage12.Controls.Add(Label87)
        TabPage12.Controls.Add(Ex_Fab_Green2)
        TabPage12.Controls.Add(Label90)
        TabPage12.Controls.Add(Ex_Fab_Green3)
        TabPage12.Controls.Add(Label91)
        TabPage12.Controls.Add(Ex_Fab_Green4)
        TabPage12.Controls.Add(Label92)
        TabPage12.Controls.Add(Ex_Fab_Green5)
        TabPage12.Controls.Add(Label93)
        TabPage12.Controls.Add(Ex_Fab_Green6)
        TabPage12.Controls.Add(Label94)
        TabPage12.Controls.Add(Ex_Fab_Green8)
        TabPage12.Location = New System.Drawing.Point(4, 24)
        TabPage12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage12.Name = "TabPage12"
        TabPage12.Size = New System.Drawing.Size(333, 422)
        TabPage12.TabIndex = 1
        TabPage12.Text = "Fabric Green Tiles"
        Label104.AutoSize = True
        Label104.Location = New System.Drawing.Point(694, 263)
        Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(36, 15)
        Label104.TabIndex = 61
        Label104.Text = "72"" H"
        Ex_Fab_Green7.Image = CType(resources.GetObject("Ex_Fab_Green7.Image"), System.Drawing.Image)
        Ex_Fab_Green7.Location = New System.Drawing.Point(490, 12)
        Ex_Fab_Green7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green7.Name = "Ex_Fab_Green7"
        Ex_Fab_Green7.Size = New System.Drawing.Size(115, 192)
        Ex_Fab_Green7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green7.TabIndex = 58
        Ex_Fab_Green7.TabStop = False
        Ex_Fab_Green7.Tag = "7"
        Label84.AutoSize = True
        Label84.Location = New System.Drawing.Point(537, 234)
        Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(36, 15)
        Label84.TabIndex = 59
        Label84.Text = "64"" H"
        Ex_Fab_Green0.Image = CType(resources.GetObject("Ex_Fab_Green0.Image"), System.Drawing.Image)
        Ex_Fab_Green0.Location = New System.Drawing.Point(18, 12)
        Ex_Fab_Green0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green0.Name = "Ex_Fab_Green0"
        Ex_Fab_Green0.Size = New System.Drawing.Size(115, 24)
        Ex_Fab_Green0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green0.TabIndex = 44
        Ex_Fab_Green0.TabStop = False
        Ex_Fab_Green0.Tag = "0"
        Label86.AutoSize = True
        Label86.Location = New System.Drawing.Point(379, 208)
        Label86.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(36, 15)
        Label86.TabIndex = 57
        Label86.Text = "56"" H"
        Ex_Fab_Green1.Image = CType(resources.GetObject("Ex_Fab_Green1.Image"), System.Drawing.Image)
        Ex_Fab_Green1.Location = New System.Drawing.Point(18, 68)
        Ex_Fab_Green1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green1.Name = "Ex_Fab_Green1"
        Ex_Fab_Green1.Size = New System.Drawing.Size(115, 48)
        Ex_Fab_Green1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green1.TabIndex = 45
        Ex_Fab_Green1.TabStop = False
        Ex_Fab_Green1.Tag = "1"
        Label87.AutoSize = True
        Label87.Location = New System.Drawing.Point(222, 377)
        Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(36, 15)
        Label87.TabIndex = 56
        Label87.Text = "48"" H"
        Ex_Fab_Green2.Image = CType(resources.GetObject("Ex_Fab_Green2.Image"), System.Drawing.Image)
        Ex_Fab_Green2.Location = New System.Drawing.Point(18, 152)
        Ex_Fab_Green2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green2.Name = "Ex_Fab_Green2"
        Ex_Fab_Green2.Size = New System.Drawing.Size(134, 83)
        Ex_Fab_Green2.TabIndex = 46
        Ex_Fab_Green2.TabStop = False
        Ex_Fab_Green2.Tag = "2"
        Label90.AutoSize = True
        Label90.Location = New System.Drawing.Point(222, 155)
        Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(36, 15)
        Label90.TabIndex = 55
        Label90.Text = "40"" H"
        Ex_Fab_Green3.Image = CType(resources.GetObject("Ex_Fab_Green3.Image"), System.Drawing.Image)
        Ex_Fab_Green3.Location = New System.Drawing.Point(18, 264)
        Ex_Fab_Green3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green3.Name = "Ex_Fab_Green3"
        Ex_Fab_Green3.Size = New System.Drawing.Size(115, 96)
        Ex_Fab_Green3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green3.TabIndex = 47
        Ex_Fab_Green3.TabStop = False
        Ex_Fab_Green3.Tag = "3"
        Label91.AutoSize = True
        Label91.Location = New System.Drawing.Point(62, 377)
        Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(36, 15)
        Label91.TabIndex = 51
        Label91.Text = "32"" H"
        Ex_Fab_Green4.BackColor = System.Drawing.Color.White
        Ex_Fab_Green4.Image = CType(resources.GetObject("Ex_Fab_Green4.Image"), System.Drawing.Image)
        Ex_Fab_Green4.Location = New System.Drawing.Point(175, 12)
        Ex_Fab_Green4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green4.Name = "Ex_Fab_Green4"
        Ex_Fab_Green4.Size = New System.Drawing.Size(115, 120)
        Ex_Fab_Green4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green4.TabIndex = 52
        Ex_Fab_Green4.TabStop = False
        Ex_Fab_Green4.Tag = "4"
        Label92.AutoSize = True
        Label92.Location = New System.Drawing.Point(62, 237)
        Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(36, 15)
        Label92.TabIndex = 50
        Label92.Text = "24"" H"
        Ex_Fab_Green5.Image = CType(resources.GetObject("Ex_Fab_Green5.Image"), System.Drawing.Image)
        Ex_Fab_Green5.Location = New System.Drawing.Point(175, 210)
        Ex_Fab_Green5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green5.Name = "Ex_Fab_Green5"
        Ex_Fab_Green5.Size = New System.Drawing.Size(115, 144)
        Ex_Fab_Green5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green5.TabIndex = 53
        Ex_Fab_Green5.TabStop = False
        Ex_Fab_Green5.Tag = "5"
        Label93.AutoSize = True
        Label93.Location = New System.Drawing.Point(62, 127)
        Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(36, 15)
        Label93.TabIndex = 49
        Label93.Text = "16"" H"
        Ex_Fab_Green6.Image = CType(resources.GetObject("Ex_Fab_Green6.Image"), System.Drawing.Image)
        Ex_Fab_Green6.Location = New System.Drawing.Point(332, 12)
        Ex_Fab_Green6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green6.Name = "Ex_Fab_Green6"
        Ex_Fab_Green6.Size = New System.Drawing.Size(115, 168)
        Ex_Fab_Green6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green6.TabIndex = 54
        Ex_Fab_Green6.TabStop = False
        Ex_Fab_Green6.Tag = "6"
        Label94.AutoSize = True
        Label94.Location = New System.Drawing.Point(62, 43)
        Label94.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(30, 15)
        Label94.TabIndex = 48
        Label94.Text = "8"" H"
        Ex_Fab_Green8.Image = CType(resources.GetObject("Ex_Fab_Green8.Image"), System.Drawing.Image)
        Ex_Fab_Green8.Location = New System.Drawing.Point(651, 12)
        Ex_Fab_Green8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fab_Green8.Name = "Ex_Fab_Green8"
        Ex_Fab_Green8.Size = New System.Drawing.Size(115, 216)
        Ex_Fab_Green8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fab_Green8.TabIndex = 60
        Ex_Fab_Green8.TabStop = False
        Ex_Fab_Green8.Tag = "8"
        TabPage11.AutoScrollMargin = New System.Drawing.Size(15, 0)
        TabPage11.BackColor = System.Drawing.Color.White
        TabPage11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage11.Controls.Add(Label115)
        TabPage11.Controls.Add(Label116)
        TabPage11.Controls.Add(Label117)
        TabPage11.Controls.Add(Label118)
        TabPage11.Controls.Add(Label80)
        TabPage11.Controls.Add(Label81)
        TabPage11.Controls.Add(Label57)
        TabPage11.Controls.Add(Ex_Fab_Green_Tech6)
        TabPage11.Controls.Add(Ex_Fab_Green_Tech3)
        TabPage11.Controls.Add(Ex_Fab_Green_Tech5)
        TabPage11.Controls.Add(Ex_Fab_Green_Tech2)
        TabPage11.Controls.Add(Ex_Fab_Green_Tech4)
        TabPage11.Controls.Add(Ex_Fab_Green_Tech1)
        TabPage11.Controls.Add(PictureBox1)
        TabPage11.Location = New System.Drawing.Point(4, 24)
        TabPage11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage11.Name = "TabPage11"
        TabPage11.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage11.Size = New System.Drawing.Size(333, 422)
        TabPage11.TabIndex = 0
        TabPage11.Text = "Fabric Green Technology Tiles"
        Label115.AutoSize = True
        Label115.Location = New System.Drawing.Point(222, 396)
        Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(36, 15)
        Label115.TabIndex = 69
        Label115.Text = "32"" H"
        Label116.AutoSize = True
        Label116.Location = New System.Drawing.Point(62, 339)
        Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(36, 15)
        Label116.TabIndex = 68
        Label116.Text = "16"" H"
        Label117.AutoSize = True
        Label117.Location = New System.Drawing.Point(222, 260)
        Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(36, 15)
        Label117.TabIndex = 65
        Label117.Text = "32"" H"
        Label118.AutoSize = True
        Label118.Location = New System.Drawing.Point(62, 204)

    End Sub

End Class
