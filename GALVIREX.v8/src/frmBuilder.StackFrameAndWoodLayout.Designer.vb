Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(39, 15)
        Label3.TabIndex = 6
        Label3.Text = "16""  H"
        lblStackNumber_2.AutoSize = True
        lblStackNumber_2.ForeColor = System.Drawing.Color.Fuchsia
        lblStackNumber_2.Location = New System.Drawing.Point(247, 165)
        lblStackNumber_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblStackNumber_2.Name = "lblStackNumber_2"
        lblStackNumber_2.Size = New System.Drawing.Size(13, 15)
        lblStackNumber_2.TabIndex = 5
        lblStackNumber_2.Text = "0"
        lblStackNumber_1.AutoSize = True
        lblStackNumber_1.ForeColor = System.Drawing.Color.Fuchsia
        lblStackNumber_1.Location = New System.Drawing.Point(247, 87)
        lblStackNumber_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblStackNumber_1.Name = "lblStackNumber_1"
        lblStackNumber_1.Size = New System.Drawing.Size(13, 15)
        lblStackNumber_1.TabIndex = 4
        lblStackNumber_1.Text = "0"
        lblStackNumber_0.AutoSize = True
        lblStackNumber_0.ForeColor = System.Drawing.Color.Fuchsia
        lblStackNumber_0.Location = New System.Drawing.Point(142, 87)
        lblStackNumber_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblStackNumber_0.Name = "lblStackNumber_0"
        lblStackNumber_0.Size = New System.Drawing.Size(13, 15)
        lblStackNumber_0.TabIndex = 3
        lblStackNumber_0.Text = "0"
        Ex_AddFrame_2.BackColor = System.Drawing.Color.White
        Ex_AddFrame_2.Image = CType(resources.GetObject("Ex_AddFrame_2.Image"), System.Drawing.Image)
        Ex_AddFrame_2.Location = New System.Drawing.Point(233, 186)
        Ex_AddFrame_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_AddFrame_2.Name = "Ex_AddFrame_2"
        Ex_AddFrame_2.Size = New System.Drawing.Size(42, 42)
        Ex_AddFrame_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_AddFrame_2.TabIndex = 2
        Ex_AddFrame_2.TabStop = False
        Ex_AddFrame_2.Tag = "2"
        Ex_AddFrame_1.BackColor = System.Drawing.Color.White
        Ex_AddFrame_1.Image = CType(resources.GetObject("Ex_AddFrame_1.Image"), System.Drawing.Image)
        Ex_AddFrame_1.Location = New System.Drawing.Point(233, 107)
        Ex_AddFrame_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_AddFrame_1.Name = "Ex_AddFrame_1"
        Ex_AddFrame_1.Size = New System.Drawing.Size(42, 28)
        Ex_AddFrame_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_AddFrame_1.TabIndex = 1
        Ex_AddFrame_1.TabStop = False
        Ex_AddFrame_1.Tag = "1"
        Ex_AddFrame_0.BackColor = System.Drawing.Color.White
        Ex_AddFrame_0.Image = CType(resources.GetObject("Ex_AddFrame_0.Image"), System.Drawing.Image)
        Ex_AddFrame_0.Location = New System.Drawing.Point(128, 107)
        Ex_AddFrame_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_AddFrame_0.Name = "Ex_AddFrame_0"
        Ex_AddFrame_0.Size = New System.Drawing.Size(42, 28)
        Ex_AddFrame_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_AddFrame_0.TabIndex = 0
        Ex_AddFrame_0.TabStop = False
        Ex_AddFrame_0.Tag = "0"
        '
        'TabPage10
        '
        TabPage10.BackColor = System.Drawing.Color.White
        TabPage10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage10.Controls.Add(Me.lblStackNumber_6)
        TabPage10.Controls.Add(Me.Ex_AddFrame_6)
        TabPage10.Controls.Add(Me.lblStackNumber_7)
        TabPage10.Controls.Add(Me.Ex_AddFrame_7)
        TabPage10.Controls.Add(Me.lblStackNumber_5)
        TabPage10.Controls.Add(Me.Ex_AddFrame_5)
        TabPage10.Controls.Add(Me.lblStackNumber_4)
        TabPage10.Controls.Add(Me.Ex_AddFrame_4)
        TabPage10.Controls.Add(Me.lblStackNumber_8)
        TabPage10.Controls.Add(Me.Label178)
        TabPage10.Controls.Add(Me.Label168)
        TabPage10.Controls.Add(Me.Ex_AddFrame_8)
        TabPage10.Controls.Add(Me.Label169)
        TabPage10.Controls.Add(Me.Label170)
        TabPage10.Controls.Add(Me.lblStackNumber_3)
        TabPage10.Controls.Add(Me.Label171)
        TabPage10.Controls.Add(Me.Label172)
        TabPage10.Controls.Add(Me.Ex_AddFrame_3)
        TabPage10.Controls.Add(Me.Label173)
        TabPage10.Controls.Add(Me.Label174)
        TabPage10.Controls.Add(Me.Label175)
        TabPage10.Controls.Add(Me.Label176)
        TabPage10.Controls.Add(Me.Label177)
        TabPage10.Controls.Add(Me.Label180)
        TabPage10.Controls.Add(Me.Label181)
        TabPage10.Controls.Add(Me.Label144)
        TabPage10.Controls.Add(Me.Label98)
        TabPage10.Location = New System.Drawing.Point(4, 24)
        TabPage10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage10.Name = "TabPage10"
        TabPage10.Size = New System.Drawing.Size(333, 422)
        TabPage10.TabIndex = 1
        TabPage10.Text = "Frameless Glass/Glass Topper"
        '
        'lblStackNumber_6
        '
        Me.lblStackNumber_6.AutoSize = True
        Me.lblStackNumber_6.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackNumber_6.Location = New System.Drawing.Point(247, 87)
        Me.lblStackNumber_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStackNumber_6.Name = "lblStackNumber_6"
        Me.lblStackNumber_6.Size = New System.Drawing.Size(13, 15)
        Me.lblStackNumber_6.TabIndex = 51
        Me.lblStackNumber_6.Text = "0"
        '
        'Ex_AddFrame_6
        '
        Me.Ex_AddFrame_6.BackColor = System.Drawing.Color.White
        Me.Ex_AddFrame_6.Image = CType(resources.GetObject("Ex_AddFrame_6.Image"), System.Drawing.Image)
        Me.Ex_AddFrame_6.Location = New System.Drawing.Point(233, 107)
        Me.Ex_AddFrame_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_AddFrame_6.Name = "Ex_AddFrame_6"
        Me.Ex_AddFrame_6.Size = New System.Drawing.Size(42, 18)
        Me.Ex_AddFrame_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_AddFrame_6.TabIndex = 50
        Me.Ex_AddFrame_6.TabStop = False
        Me.Ex_AddFrame_6.Tag = "6"
        '
        'lblStackNumber_7
        '
        Me.lblStackNumber_7.AutoSize = True
        Me.lblStackNumber_7.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackNumber_7.Location = New System.Drawing.Point(247, 165)
        Me.lblStackNumber_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStackNumber_7.Name = "lblStackNumber_7"
        Me.lblStackNumber_7.Size = New System.Drawing.Size(13, 15)
        Me.lblStackNumber_7.TabIndex = 49
        Me.lblStackNumber_7.Text = "0"
        '
        'Ex_AddFrame_7
        '
        Me.Ex_AddFrame_7.BackColor = System.Drawing.Color.White
        Me.Ex_AddFrame_7.Image = CType(resources.GetObject("Ex_AddFrame_7.Image"), System.Drawing.Image)
        Me.Ex_AddFrame_7.Location = New System.Drawing.Point(233, 186)
        Me.Ex_AddFrame_7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_AddFrame_7.Name = "Ex_AddFrame_7"
        Me.Ex_AddFrame_7.Size = New System.Drawing.Size(42, 23)
        Me.Ex_AddFrame_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_AddFrame_7.TabIndex = 48
        Me.Ex_AddFrame_7.TabStop = False
        Me.Ex_AddFrame_7.Tag = "7"
        '
        'lblStackNumber_5
        '
        Me.lblStackNumber_5.AutoSize = True
        Me.lblStackNumber_5.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackNumber_5.Location = New System.Drawing.Point(142, 87)
        Me.lblStackNumber_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStackNumber_5.Name = "lblStackNumber_5"
        Me.lblStackNumber_5.Size = New System.Drawing.Size(13, 15)
        Me.lblStackNumber_5.TabIndex = 47
        Me.lblStackNumber_5.Text = "0"
        '
        'Ex_AddFrame_5
        '
        Me.Ex_AddFrame_5.BackColor = System.Drawing.Color.Transparent
        Me.Ex_AddFrame_5.Image = CType(resources.GetObject("Ex_AddFrame_5.Image"), System.Drawing.Image)
        Me.Ex_AddFrame_5.Location = New System.Drawing.Point(128, 107)
        Me.Ex_AddFrame_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_AddFrame_5.Name = "Ex_AddFrame_5"
        Me.Ex_AddFrame_5.Size = New System.Drawing.Size(42, 18)
        Me.Ex_AddFrame_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_AddFrame_5.TabIndex = 46
        Me.Ex_AddFrame_5.TabStop = False
        Me.Ex_AddFrame_5.Tag = "5"
        '
        'lblStackNumber_4
        '
        Me.lblStackNumber_4.AutoSize = True
        Me.lblStackNumber_4.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackNumber_4.Location = New System.Drawing.Point(142, 165)
        Me.lblStackNumber_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStackNumber_4.Name = "lblStackNumber_4"
        Me.lblStackNumber_4.Size = New System.Drawing.Size(13, 15)
        Me.lblStackNumber_4.TabIndex = 45
        Me.lblStackNumber_4.Text = "0"
        '
        'Ex_AddFrame_4
        '
        Me.Ex_AddFrame_4.BackColor = System.Drawing.Color.White
        Me.Ex_AddFrame_4.Image = CType(resources.GetObject("Ex_AddFrame_4.Image"), System.Drawing.Image)
        Me.Ex_AddFrame_4.Location = New System.Drawing.Point(128, 186)
        Me.Ex_AddFrame_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_AddFrame_4.Name = "Ex_AddFrame_4"
        Me.Ex_AddFrame_4.Size = New System.Drawing.Size(42, 23)
        Me.Ex_AddFrame_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_AddFrame_4.TabIndex = 44
        Me.Ex_AddFrame_4.TabStop = False
        Me.Ex_AddFrame_4.Tag = "4"
        '
        'lblStackNumber_8
        '
        Me.lblStackNumber_8.AutoSize = True
        Me.lblStackNumber_8.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackNumber_8.Location = New System.Drawing.Point(247, 245)
        Me.lblStackNumber_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStackNumber_8.Name = "lblStackNumber_8"
        Me.lblStackNumber_8.Size = New System.Drawing.Size(13, 15)
        Me.lblStackNumber_8.TabIndex = 26
        Me.lblStackNumber_8.Text = "0"
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(35, 107)
        Me.Label178.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(33, 15)
        Me.Label178.TabIndex = 43
        Me.Label178.Text = "8""  H"
        '
        'Label168
        '
        Me.Label168.BackColor = System.Drawing.Color.Silver
        Me.Label168.Location = New System.Drawing.Point(19, 24)
        Me.Label168.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(292, 1)
        Me.Label168.TabIndex = 42
        '
        'Ex_AddFrame_8
        '
        Me.Ex_AddFrame_8.BackColor = System.Drawing.Color.White
        Me.Ex_AddFrame_8.Image = CType(resources.GetObject("Ex_AddFrame_8.Image"), System.Drawing.Image)
        Me.Ex_AddFrame_8.Location = New System.Drawing.Point(233, 265)
        Me.Ex_AddFrame_8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_AddFrame_8.Name = "Ex_AddFrame_8"
        Me.Ex_AddFrame_8.Size = New System.Drawing.Size(42, 28)
        Me.Ex_AddFrame_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_AddFrame_8.TabIndex = 25
        Me.Ex_AddFrame_8.TabStop = False
        Me.Ex_AddFrame_8.Tag = "8"
        '
        'Label169
        '
        Me.Label169.BackColor = System.Drawing.Color.Silver
        Me.Label169.Location = New System.Drawing.Point(19, 392)
        Me.Label169.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(292, 1)
        Me.Label169.TabIndex = 41
        '
        'Label170
        '
        Me.Label170.BackColor = System.Drawing.Color.Silver
        Me.Label170.Location = New System.Drawing.Point(309, 24)
        Me.Label170.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(1, 369)
        Me.Label170.TabIndex = 40
        '
        'lblStackNumber_3
        '
        Me.lblStackNumber_3.AutoSize = True
        Me.lblStackNumber_3.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackNumber_3.Location = New System.Drawing.Point(142, 245)
        Me.lblStackNumber_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStackNumber_3.Name = "lblStackNumber_3"
        Me.lblStackNumber_3.Size = New System.Drawing.Size(13, 15)
        Me.lblStackNumber_3.TabIndex = 24
        Me.lblStackNumber_3.Text = "0"
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.Silver
        Me.Label171.Location = New System.Drawing.Point(19, 24)
        Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(1, 369)
        Me.Label171.TabIndex = 39
        '
        'Label172
        '
        Me.Label172.BackColor = System.Drawing.Color.Silver
        Me.Label172.Location = New System.Drawing.Point(19, 314)
        Me.Label172.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(292, 1)
        Me.Label172.TabIndex = 38
        '
        'Ex_AddFrame_3
        '
        Me.Ex_AddFrame_3.BackColor = System.Drawing.Color.White
        Me.Ex_AddFrame_3.Image = CType(resources.GetObject("Ex_AddFrame_3.Image"), System.Drawing.Image)
        Me.Ex_AddFrame_3.Location = New System.Drawing.Point(128, 265)
        Me.Ex_AddFrame_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_AddFrame_3.Name = "Ex_AddFrame_3"
        Me.Ex_AddFrame_3.Size = New System.Drawing.Size(42, 28)
        Me.Ex_AddFrame_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_AddFrame_3.TabIndex = 23
        Me.Ex_AddFrame_3.TabStop = False
        Me.Ex_AddFrame_3.Tag = "3"
        '
        'Label173
        '
        Me.Label173.BackColor = System.Drawing.Color.Silver
        Me.Label173.Location = New System.Drawing.Point(19, 235)
        Me.Label173.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(292, 1)
        Me.Label173.TabIndex = 37
        '
        'Label174
        '
        Me.Label174.BackColor = System.Drawing.Color.Silver
        Me.Label174.Location = New System.Drawing.Point(19, 157)
        Me.Label174.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(292, 1)
        Me.Label174.TabIndex = 36
        '
        'Label175
        '
        Me.Label175.BackColor = System.Drawing.Color.Silver
        Me.Label175.Location = New System.Drawing.Point(203, 24)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(1, 369)
        Me.Label175.TabIndex = 35
        '
        'Label176
        '
        Me.Label176.BackColor = System.Drawing.Color.Silver
        Me.Label176.Location = New System.Drawing.Point(93, 24)
        Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(1, 369)
        Me.Label176.TabIndex = 34
        '
        'Label177
        '
        Me.Label177.BackColor = System.Drawing.Color.Silver
        Me.Label177.Location = New System.Drawing.Point(19, 78)
        Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(292, 1)
        Me.Label177.TabIndex = 33
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(35, 186)
        Me.Label180.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(39, 15)
        Me.Label180.TabIndex = 30
        Me.Label180.Text = "12""  H"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(35, 265)
        Me.Label181.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(39, 15)
        Me.Label181.TabIndex = 29
        Me.Label181.Text = "16""  H"
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(223, 33)
        Me.Label144.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(64, 37)
        Me.Label144.TabIndex = 14
        Me.Label144.Text = "Glass Topper"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(118, 35)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(63, 32)
        Me.Label98.TabIndex = 13
        Me.Label98.Text = "Frameless Glass"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab_Page10
        '
        Tab_Page10.Controls.Add(Me.TabPage24)
        Tab_Page10.Location = New System.Drawing.Point(439, 70)
        Tab_Page10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page10.Name = "Tab_Page10"
        Tab_Page10.Padding = New System.Drawing.Point(118, 3)
        Tab_Page10.SelectedIndex = 0
        Tab_Page10.Size = New System.Drawing.Size(341, 450)
        Tab_Page10.TabIndex = 47
        Tab_Page10.TabStop = False
        '
        'TabPage24
        '
        TabPage24.BackColor = System.Drawing.Color.White
        TabPage24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage24.Controls.Add(Me.Label143)
        TabPage24.Controls.Add(Me.Ex_Steel4)
        TabPage24.Controls.Add(Me.Label125)
        TabPage24.Controls.Add(Me.Label126)
        TabPage24.Controls.Add(Me.Label127)
        TabPage24.Controls.Add(Me.Label128)
        TabPage24.Controls.Add(Me.Ex_Steel3)
        TabPage24.Controls.Add(Me.Ex_Steel2)
        TabPage24.Controls.Add(Me.Ex_Steel1)
        TabPage24.Controls.Add(Me.Ex_Steel0)
        TabPage24.Location = New System.Drawing.Point(4, 24)
        TabPage24.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage24.Name = "TabPage24"
        TabPage24.Size = New System.Drawing.Size(333, 422)
        TabPage24.TabIndex = 1
        TabPage24.Text = "Steel Tiles"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(222, 155)
        Me.Label143.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(36, 15)
        Me.Label143.TabIndex = 68
        Me.Label143.Text = "40"" H"
        '
        'Ex_Steel4
        '
        Me.Ex_Steel4.Image = CType(resources.GetObject("Ex_Steel4.Image"), System.Drawing.Image)
        Me.Ex_Steel4.Location = New System.Drawing.Point(175, 12)
        Me.Ex_Steel4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Steel4.Name = "Ex_Steel4"
        Me.Ex_Steel4.Size = New System.Drawing.Size(115, 120)
        Me.Ex_Steel4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Steel4.TabIndex = 67
        Me.Ex_Steel4.TabStop = False
        Me.Ex_Steel4.Tag = "4"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(62, 377)
        Me.Label125.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(36, 15)
        Me.Label125.TabIndex = 59
        Me.Label125.Text = "32"" H"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(62, 237)
        Me.Label126.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(36, 15)
        Me.Label126.TabIndex = 58
        Me.Label126.Text = "24"" H"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(62, 127)
        Me.Label127.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(36, 15)
        Me.Label127.TabIndex = 57
        Me.Label127.Text = "16"" H"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(62, 42)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(30, 15)
        Me.Label128.TabIndex = 56
        Me.Label128.Text = "8"" H"
        '
        'Ex_Steel3
        '
        Me.Ex_Steel3.Image = CType(resources.GetObject("Ex_Steel3.Image"), System.Drawing.Image)
        Me.Ex_Steel3.Location = New System.Drawing.Point(18, 264)
        Me.Ex_Steel3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Steel3.Name = "Ex_Steel3"
        Me.Ex_Steel3.Size = New System.Drawing.Size(115, 96)
        Me.Ex_Steel3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Steel3.TabIndex = 55
        Me.Ex_Steel3.TabStop = False
        Me.Ex_Steel3.Tag = "3"
        '
        'Ex_Steel2
        '
        Me.Ex_Steel2.Image = CType(resources.GetObject("Ex_Steel2.Image"), System.Drawing.Image)
        Me.Ex_Steel2.Location = New System.Drawing.Point(18, 152)
        Me.Ex_Steel2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Steel2.Name = "Ex_Steel2"
        Me.Ex_Steel2.Size = New System.Drawing.Size(115, 72)
        Me.Ex_Steel2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Steel2.TabIndex = 54
        Me.Ex_Steel2.TabStop = False
        Me.Ex_Steel2.Tag = "2"
        '
        'Ex_Steel1
        '
        Me.Ex_Steel1.Image = CType(resources.GetObject("Ex_Steel1.Image"), System.Drawing.Image)
        Me.Ex_Steel1.Location = New System.Drawing.Point(18, 68)
        Me.Ex_Steel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Steel1.Name = "Ex_Steel1"
        Me.Ex_Steel1.Size = New System.Drawing.Size(115, 48)
        Me.Ex_Steel1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Steel1.TabIndex = 53
        Me.Ex_Steel1.TabStop = False
        Me.Ex_Steel1.Tag = "1"
        '
        'Ex_Steel0
        '
        Me.Ex_Steel0.Image = CType(resources.GetObject("Ex_Steel0.Image"), System.Drawing.Image)
        Me.Ex_Steel0.Location = New System.Drawing.Point(18, 12)
        Me.Ex_Steel0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Steel0.Name = "Ex_Steel0"
        Me.Ex_Steel0.Size = New System.Drawing.Size(115, 24)
        Me.Ex_Steel0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Steel0.TabIndex = 52
        Me.Ex_Steel0.TabStop = False
        Me.Ex_Steel0.Tag = "0"
        '
        'Tab_Page0
        '
        Tab_Page0.Controls.Add(Me.TabPage19)
        Tab_Page0.Controls.Add(Me.TabPage22)
        Tab_Page0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tab_Page0.Location = New System.Drawing.Point(439, 70)
        Tab_Page0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page0.Name = "Tab_Page0"
        Tab_Page0.Padding = New System.Drawing.Point(30, 3)
        Tab_Page0.SelectedIndex = 0
        Tab_Page0.Size = New System.Drawing.Size(341, 450)
        Tab_Page0.TabIndex = 41
        Tab_Page0.TabStop = False
        '
        'TabPage19
        '
        TabPage19.AutoScroll = True
        TabPage19.AutoScrollMargin = New System.Drawing.Size(18, 0)
        TabPage19.BackColor = System.Drawing.Color.White
        TabPage19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage19.Controls.Add(Me.Label62)
        TabPage19.Controls.Add(Me.Ex_Wood_8)
        TabPage19.Controls.Add(Me.Label60)
        TabPage19.Controls.Add(Me.Ex_Wood_7)
        TabPage19.Controls.Add(Me.Label61)
        TabPage19.Controls.Add(Me.Ex_Wood_6)
        TabPage19.Controls.Add(Me.Label58)
        TabPage19.Controls.Add(Me.Label59)
        TabPage19.Controls.Add(Me.Ex_Wood_5)
        TabPage19.Controls.Add(Me.Ex_Wood_4)
        TabPage19.Controls.Add(Me.Label99)
        TabPage19.Controls.Add(Me.Ex_Wood_3)
        TabPage19.Controls.Add(Me.Label8)
        TabPage19.Controls.Add(Me.Label9)
        TabPage19.Controls.Add(Me.Label10)
        TabPage19.Controls.Add(Me.Ex_Wood_2)
        TabPage19.Controls.Add(Me.Ex_Wood_1)
        TabPage19.Controls.Add(Me.Ex_Wood_0)
        TabPage19.Location = New System.Drawing.Point(4, 22)
        TabPage19.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage19.Name = "TabPage19"
        TabPage19.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage19.Size = New System.Drawing.Size(333, 424)
        TabPage19.TabIndex = 0
        TabPage19.Text = "Wood Tiles"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(694, 263)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(35, 13)
        Me.Label62.TabIndex = 63
        Me.Label62.Text = "72"" H"
        '
        'Ex_Wood_8
        '
        Me.Ex_Wood_8.Image = CType(resources.GetObject("Ex_Wood_8.Image"), System.Drawing.Image)
        Me.Ex_Wood_8.Location = New System.Drawing.Point(651, 12)
        Me.Ex_Wood_8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_8.Name = "Ex_Wood_8"
        Me.Ex_Wood_8.Size = New System.Drawing.Size(115, 216)
        Me.Ex_Wood_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_8.TabIndex = 62
        Me.Ex_Wood_8.TabStop = False
        Me.Ex_Wood_8.Tag = "8"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(537, 234)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(35, 13)
        Me.Label60.TabIndex = 61
        Me.Label60.Text = "64"" H"
        '
        'Ex_Wood_7
        '
        Me.Ex_Wood_7.Image = CType(resources.GetObject("Ex_Wood_7.Image"), System.Drawing.Image)
        Me.Ex_Wood_7.Location = New System.Drawing.Point(490, 12)
        Me.Ex_Wood_7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_7.Name = "Ex_Wood_7"
        Me.Ex_Wood_7.Size = New System.Drawing.Size(115, 192)
        Me.Ex_Wood_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_7.TabIndex = 60
        Me.Ex_Wood_7.TabStop = False
        Me.Ex_Wood_7.Tag = "7"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(379, 208)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(35, 13)
        Me.Label61.TabIndex = 59
        Me.Label61.Text = "56"" H"
        '
        'Ex_Wood_6
        '
        Me.Ex_Wood_6.Image = CType(resources.GetObject("Ex_Wood_6.Image"), System.Drawing.Image)
        Me.Ex_Wood_6.Location = New System.Drawing.Point(332, 12)
        Me.Ex_Wood_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_6.Name = "Ex_Wood_6"
        Me.Ex_Wood_6.Size = New System.Drawing.Size(115, 168)
        Me.Ex_Wood_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_6.TabIndex = 58
        Me.Ex_Wood_6.TabStop = False
        Me.Ex_Wood_6.Tag = "6"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(222, 377)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(35, 13)
        Me.Label58.TabIndex = 57
        Me.Label58.Text = "48"" H"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(222, 155)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(35, 13)
        Me.Label59.TabIndex = 56
        Me.Label59.Text = "40"" H"
        '
        'Ex_Wood_5
        '
        Me.Ex_Wood_5.Image = CType(resources.GetObject("Ex_Wood_5.Image"), System.Drawing.Image)
        Me.Ex_Wood_5.Location = New System.Drawing.Point(175, 210)
        Me.Ex_Wood_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_5.Name = "Ex_Wood_5"
        Me.Ex_Wood_5.Size = New System.Drawing.Size(115, 144)
        Me.Ex_Wood_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_5.TabIndex = 55
        Me.Ex_Wood_5.TabStop = False
        Me.Ex_Wood_5.Tag = "5"
        '
        'Ex_Wood_4
        '
        Me.Ex_Wood_4.Image = CType(resources.GetObject("Ex_Wood_4.Image"), System.Drawing.Image)
        Me.Ex_Wood_4.Location = New System.Drawing.Point(175, 12)
        Me.Ex_Wood_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_4.Name = "Ex_Wood_4"
        Me.Ex_Wood_4.Size = New System.Drawing.Size(115, 120)
        Me.Ex_Wood_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_4.TabIndex = 54
        Me.Ex_Wood_4.TabStop = False
        Me.Ex_Wood_4.Tag = "4"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(62, 377)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(35, 13)
        Me.Label99.TabIndex = 53
        Me.Label99.Text = "32"" H"
        '
        'Ex_Wood_3
        '
        Me.Ex_Wood_3.Image = CType(resources.GetObject("Ex_Wood_3.Image"), System.Drawing.Image)
        Me.Ex_Wood_3.Location = New System.Drawing.Point(18, 264)
        Me.Ex_Wood_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_3.Name = "Ex_Wood_3"
        Me.Ex_Wood_3.Size = New System.Drawing.Size(115, 96)
        Me.Ex_Wood_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_3.TabIndex = 52
        Me.Ex_Wood_3.TabStop = False
        Me.Ex_Wood_3.Tag = "3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(62, 237)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "24"" H"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(62, 127)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "16"" H"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(62, 42)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "8"" H"
        '
        'Ex_Wood_2
        '
        Me.Ex_Wood_2.ContextMenuStrip = Me.mnuPopupTile
        Me.Ex_Wood_2.Image = CType(resources.GetObject("Ex_Wood_2.Image"), System.Drawing.Image)
        Me.Ex_Wood_2.Location = New System.Drawing.Point(18, 152)
        Me.Ex_Wood_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_2.Name = "Ex_Wood_2"
        Me.Ex_Wood_2.Size = New System.Drawing.Size(115, 72)
        Me.Ex_Wood_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_2.TabIndex = 9
        Me.Ex_Wood_2.TabStop = False
        Me.Ex_Wood_2.Tag = "2"
        '
        'Ex_Wood_1
        '
        Me.Ex_Wood_1.ContextMenuStrip = Me.mnuPopupTile
        Me.Ex_Wood_1.Image = CType(resources.GetObject("Ex_Wood_1.Image"), System.Drawing.Image)
        Me.Ex_Wood_1.Location = New System.Drawing.Point(18, 68)
        Me.Ex_Wood_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_1.Name = "Ex_Wood_1"
        Me.Ex_Wood_1.Size = New System.Drawing.Size(115, 48)
        Me.Ex_Wood_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_1.TabIndex = 8
        Me.Ex_Wood_1.TabStop = False
        Me.Ex_Wood_1.Tag = "1"
        '
        'Ex_Wood_0
        '
        Me.Ex_Wood_0.ContextMenuStrip = Me.mnuPopupTile
        Me.Ex_Wood_0.Image = CType(resources.GetObject("Ex_Wood_0.Image"), System.Drawing.Image)
        Me.Ex_Wood_0.Location = New System.Drawing.Point(18, 12)
        Me.Ex_Wood_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Ex_Wood_0.Name = "Ex_Wood_0"
        Me.Ex_Wood_0.Size = New System.Drawing.Size(115, 24)
        Me.Ex_Wood_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_Wood_0.TabIndex = 7
        Me.Ex_Wood_0.TabStop = False
        Me.Ex_Wood_0.Tag = "0"
        '
        'TabPage22
        '
        TabPage22.BackColor = System.Drawing.Color.White
        TabPage22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage22.Controls.Add(Me.Label111)
        TabPage22.Controls.Add(Me.Wood_Tech1)
        TabPage22.Controls.Add(Me.Label112)
        TabPage22.Controls.Add(Me.Wood_Tech4)
        TabPage22.Controls.Add(Me.Label113)
        TabPage22.Controls.Add(Me.Wood_Tech2)
        TabPage22.Controls.Add(Me.Label114)
        TabPage22.Controls.Add(Me.Wood_Tech5)
        TabPage22.Controls.Add(Me.Label34)
        TabPage22.Controls.Add(Me.Wood_Tech3)
        TabPage22.Controls.Add(Me.Label35)
        TabPage22.Controls.Add(Me.Wood_Tech6)
        TabPage22.Location = New System.Drawing.Point(4, 22)
        TabPage22.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage22.Name = "TabPage22"
        TabPage22.Size = New System.Drawing.Size(333, 424)
        TabPage22.TabIndex = 1
        TabPage22.Text = "Wood Technology Tiles"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(222, 396)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(35, 13)
        Me.Label111.TabIndex = 69
        Me.Label111.Text = "32"" H"
        '
        'Wood_Tech1
        '
        Me.Wood_Tech1.Image = CType(resources.GetObject("Wood_Tech1.Image"), System.Drawing.Image)
        Me.Wood_Tech1.Location = New System.Drawing.Point(18, 12)
        Me.Wood_Tech1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Wood_Tech1.Name = "Wood_Tech1"
        Me.Wood_Tech1.Size = New System.Drawing.Size(134, 55)
        Me.Wood_Tech1.TabIndex = 50
        Me.Wood_Tech1.TabStop = False
        Me.Wood_Tech1.Tag = "1"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(62, 339)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(35, 13)
        Me.Label112.TabIndex = 68
        Me.Label112.Text = "16"" H"
        '
        'Wood_Tech4
        '
        Me.Wood_Tech4.Image = CType(resources.GetObject("Wood_Tech4.Image"), System.Drawing.Image)
        Me.Wood_Tech4.Location = New System.Drawing.Point(175, 12)
        Me.Wood_Tech4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Wood_Tech4.Name = "Wood_Tech4"
        Me.Wood_Tech4.Size = New System.Drawing.Size(134, 111)
        Me.Wood_Tech4.TabIndex = 51
        Me.Wood_Tech4.TabStop = False
        Me.Wood_Tech4.Tag = "3"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(222, 260)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(35, 13)
        Me.Label113.TabIndex = 65
        Me.Label113.Text = "32"" H"
        '
        'Wood_Tech2
        '
        Me.Wood_Tech2.Image = CType(resources.GetObject("Wood_Tech2.Image"), System.Drawing.Image)
        Me.Wood_Tech2.Location = New System.Drawing.Point(18, 147)
        Me.Wood_Tech2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Wood_Tech2.Name = "Wood_Tech2"
        Me.Wood_Tech2.Size = New System.Drawing.Size(134, 55)
        Me.Wood_Tech2.TabIndex = 62
        Me.Wood_Tech2.TabStop = False
        Me.Wood_Tech2.Tag = "1"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(62, 204)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(35, 13)
        Me.Label114.TabIndex = 64
        Me.Label114.Text = "16"" H"
        '
        'Wood_Tech5
        '
        Me.Wood_Tech5.Image = CType(resources.GetObject("Wood_Tech5.Image"), System.Drawing.Image)
        Me.Wood_Tech5.Location = New System.Drawing.Point(175, 147)
        Me.Wood_Tech5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Wood_Tech5.Name = "Wood_Tech5"
        Me.Wood_Tech5.Size = New System.Drawing.Size(134, 111)
        Me.Wood_Tech5.TabIndex = 63
        Me.Wood_Tech5.TabStop = False
        Me.Wood_Tech5.Tag = "3"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(222, 123)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(35, 13)
        Me.Label34.TabIndex = 53
        Me.Label34.Text = "32"" H"
        '
        'Wood_Tech3
        '
        Me.Wood_Tech3.Image = CType(resources.GetObject("Wood_Tech3.Image"), System.Drawing.Image)
        Me.Wood_Tech3.Location = New System.Drawing.Point(18, 282)
        Me.Wood_Tech3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Wood_Tech3.Name = "Wood_Tech3"
        Me.Wood_Tech3.Size = New System.Drawing.Size(134, 55)
        Me.Wood_Tech3.TabIndex = 66
        Me.Wood_Tech3.TabStop = False
        Me.Wood_Tech3.Tag = "1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(62, 69)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 13)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "16"" H"
        '
        'Wood_Tech6
        '
        Me.Wood_Tech6.Image = CType(resources.GetObject("Wood_Tech6.Image"), System.Drawing.Image)
        Me.Wood_Tech6.Location = New System.Drawing.Point(175, 282)
        Me.Wood_Tech6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Wood_Tech6.Name = "Wood_Tech6"
        Me.Wood_Tech6.Size = New System.Drawing.Size(134, 111)
        Me.Wood_Tech6.TabIndex = 67
        Me.Wood_Tech6.TabStop = False
        Me.Wood_Tech6.Tag = "3"
        '
        'Tab_Page12
        '
        Tab_Page12.Controls.Add(Me.TabPage2)
        Tab_Page12.Location = New System.Drawing.Point(439, 70)
        Tab_Page12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page12.Name = "Tab_Page12"
        Tab_Page12.Padding = New System.Drawing.Point(113, 3)
        Tab_Page12.SelectedIndex = 0
        Tab_Page12.Size = New System.Drawing.Size(341, 450)
        Tab_Page12.TabIndex = 50
        Tab_Page12.Tag = "12"
        '
        'TabPage2
        '
        TabPage2.BackColor = System.Drawing.Color.White
        TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage2.Controls.Add(Me.Ex_SlidingDoor2)
        TabPage2.Controls.Add(Me.Label56)
        TabPage2.Controls.Add(Me.Ex_SlidingDoor1)
        TabPage2.Controls.Add(Me.Label55)
        TabPage2.Controls.Add(Me.Ex_SlidingDoor0)
        TabPage2.Controls.Add(Me.PanelOptions6)
        TabPage2.Controls.Add(Me.Label53)
        TabPage2.Location = New System.Drawing.Point(4, 24)
        TabPage2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage2.Size = New System.Drawing.Size(333, 422)
        TabPage2.TabIndex = 0
        TabPage2.Text = "Sliding Door"
        '
        'Ex_SlidingDoor2
        '
        Me.Ex_SlidingDoor2.BackColor = System.Drawing.Color.White
        Me.Ex_SlidingDoor2.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

End Class
