Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Ex_Acoustic2)
        Me.TabPage2.Controls.Add(Me.Ex_Acoustic0)
        Me.TabPage2.Controls.Add(Me.Ex_Acoustic3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(282, 293)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Fabric Acoustic Pads"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 270)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(128, 14)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "32"" Acoustic Super Base"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(38, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(68, 14)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "16"" Acoustic"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(38, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(68, 14)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "10"" Acoustic"
        '
        'Ex_Acoustic2
        '
        Me.Ex_Acoustic2.Image = CType(resources.GetObject("Ex_Acoustic2.Image"), System.Drawing.Image)
        Me.Ex_Acoustic2.Location = New System.Drawing.Point(15, 65)
        Me.Ex_Acoustic2.Name = "Ex_Acoustic2"
        Me.Ex_Acoustic2.Size = New System.Drawing.Size(115, 32)
        Me.Ex_Acoustic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Acoustic2.TabIndex = 34
        Me.Ex_Acoustic2.TabStop = False
        Me.Ex_Acoustic2.Tag = "2"
        '
        'Ex_Acoustic0
        '
        Me.Ex_Acoustic0.Image = CType(resources.GetObject("Ex_Acoustic0.Image"), System.Drawing.Image)
        Me.Ex_Acoustic0.Location = New System.Drawing.Point(15, 205)
        Me.Ex_Acoustic0.Name = "Ex_Acoustic0"
        Me.Ex_Acoustic0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_Acoustic0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Acoustic0.TabIndex = 33
        Me.Ex_Acoustic0.TabStop = False
        Me.Ex_Acoustic0.Tag = "0"
        '
        'Ex_Acoustic3
        '
        Me.Ex_Acoustic3.Image = CType(resources.GetObject("Ex_Acoustic3.Image"), System.Drawing.Image)
        Me.Ex_Acoustic3.Location = New System.Drawing.Point(15, 15)
        Me.Ex_Acoustic3.Name = "Ex_Acoustic3"
        Me.Ex_Acoustic3.Size = New System.Drawing.Size(115, 20)
        Me.Ex_Acoustic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_Acoustic3.TabIndex = 32
        Me.Ex_Acoustic3.TabStop = False
        Me.Ex_Acoustic3.Tag = "3"
        '
        'Tab_Page5
        '
        Me.Tab_Page5.Controls.Add(Me.TabPage19)
        Me.Tab_Page5.Controls.Add(Me.TabPage22)
        Me.Tab_Page5.Controls.Add(Me.TabPage23)
        Me.Tab_Page5.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page5.Name = "Tab_Page5"
        Me.Tab_Page5.Padding = New System.Drawing.Point(14, 3)
        Me.Tab_Page5.SelectedIndex = 0
        Me.Tab_Page5.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page5.TabIndex = 68
        '
        'TabPage19
        '
        Me.TabPage19.BackColor = System.Drawing.Color.White
        Me.TabPage19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage19.Controls.Add(Me.lblStackOn_Indicator0)
        Me.TabPage19.Controls.Add(Me.lblStackOn_Indicator1)
        Me.TabPage19.Controls.Add(Me.lblStackOn_Indicator2)
        Me.TabPage19.Controls.Add(Me.Label61)
        Me.TabPage19.Controls.Add(Me.Label60)
        Me.TabPage19.Controls.Add(Me.Expl_Stackon2)
        Me.TabPage19.Controls.Add(Me.Expl_Stackon0)
        Me.TabPage19.Controls.Add(Me.Expl_Stackon1)
        Me.TabPage19.Controls.Add(Me.Label57)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(282, 293)
        Me.TabPage19.TabIndex = 0
        Me.TabPage19.Text = "Stack-On Frame"
        '
        'lblStackOn_Indicator0
        '
        Me.lblStackOn_Indicator0.AutoSize = True
        Me.lblStackOn_Indicator0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator0.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator0.Location = New System.Drawing.Point(134, 183)
        Me.lblStackOn_Indicator0.Name = "lblStackOn_Indicator0"
        Me.lblStackOn_Indicator0.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator0.TabIndex = 49
        Me.lblStackOn_Indicator0.Tag = "0"
        Me.lblStackOn_Indicator0.Text = "0"
        '
        'lblStackOn_Indicator1
        '
        Me.lblStackOn_Indicator1.AutoSize = True
        Me.lblStackOn_Indicator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator1.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator1.Location = New System.Drawing.Point(134, 108)
        Me.lblStackOn_Indicator1.Name = "lblStackOn_Indicator1"
        Me.lblStackOn_Indicator1.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator1.TabIndex = 48
        Me.lblStackOn_Indicator1.Tag = "1"
        Me.lblStackOn_Indicator1.Text = "0"
        '
        'lblStackOn_Indicator2
        '
        Me.lblStackOn_Indicator2.AutoSize = True
        Me.lblStackOn_Indicator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator2.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator2.Location = New System.Drawing.Point(134, 35)
        Me.lblStackOn_Indicator2.Name = "lblStackOn_Indicator2"
        Me.lblStackOn_Indicator2.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator2.TabIndex = 47
        Me.lblStackOn_Indicator2.Tag = "2"
        Me.lblStackOn_Indicator2.Text = "0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(92, 80)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(96, 14)
        Me.Label61.TabIndex = 37
        Me.Label61.Text = "24"" Floor to Ceiling"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(105, 146)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(71, 14)
        Me.Label60.TabIndex = 36
        Me.Label60.Text = "16"" Stack-On"
        '
        'Expl_Stackon2
        '
        Me.Expl_Stackon2.Image = CType(resources.GetObject("Expl_Stackon2.Image"), System.Drawing.Image)
        Me.Expl_Stackon2.Location = New System.Drawing.Point(116, 53)
        Me.Expl_Stackon2.Name = "Expl_Stackon2"
        Me.Expl_Stackon2.Size = New System.Drawing.Size(48, 24)
        Me.Expl_Stackon2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon2.TabIndex = 35
        Me.Expl_Stackon2.TabStop = False
        Me.Expl_Stackon2.Tag = "2"
        '
        'Expl_Stackon0
        '
        Me.Expl_Stackon0.Image = CType(resources.GetObject("Expl_Stackon0.Image"), System.Drawing.Image)
        Me.Expl_Stackon0.Location = New System.Drawing.Point(116, 201)
        Me.Expl_Stackon0.Name = "Expl_Stackon0"
        Me.Expl_Stackon0.Size = New System.Drawing.Size(48, 10)
        Me.Expl_Stackon0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon0.TabIndex = 34
        Me.Expl_Stackon0.TabStop = False
        Me.Expl_Stackon0.Tag = "0"
        '
        'Expl_Stackon1
        '
        Me.Expl_Stackon1.Image = CType(resources.GetObject("Expl_Stackon1.Image"), System.Drawing.Image)
        Me.Expl_Stackon1.Location = New System.Drawing.Point(116, 126)
        Me.Expl_Stackon1.Name = "Expl_Stackon1"
        Me.Expl_Stackon1.Size = New System.Drawing.Size(48, 16)
        Me.Expl_Stackon1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon1.TabIndex = 33
        Me.Expl_Stackon1.TabStop = False
        Me.Expl_Stackon1.Tag = "1"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(105, 213)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(71, 14)
        Me.Label57.TabIndex = 32
        Me.Label57.Text = "10"" Stack-On"
        '
        'TabPage22
        '
        Me.TabPage22.BackColor = System.Drawing.Color.White
        Me.TabPage22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage22.Controls.Add(Me.lblStackOn_Indicator4)
        Me.TabPage22.Controls.Add(Me.lblStackOn_Indicator3)
        Me.TabPage22.Controls.Add(Me.Label63)
        Me.TabPage22.Controls.Add(Me.Label62)
        Me.TabPage22.Controls.Add(Me.Expl_Stackon3)
        Me.TabPage22.Controls.Add(Me.Expl_Stackon4)
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(282, 293)
        Me.TabPage22.TabIndex = 1
        Me.TabPage22.Text = "Attached Topper"
        '
        'lblStackOn_Indicator4
        '
        Me.lblStackOn_Indicator4.AutoSize = True
        Me.lblStackOn_Indicator4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator4.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator4.Location = New System.Drawing.Point(133, 108)
        Me.lblStackOn_Indicator4.Name = "lblStackOn_Indicator4"
        Me.lblStackOn_Indicator4.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator4.TabIndex = 48
        Me.lblStackOn_Indicator4.Tag = "4"
        Me.lblStackOn_Indicator4.Text = "0"
        '
        'lblStackOn_Indicator3
        '
        Me.lblStackOn_Indicator3.AutoSize = True
        Me.lblStackOn_Indicator3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator3.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator3.Location = New System.Drawing.Point(133, 35)
        Me.lblStackOn_Indicator3.Name = "lblStackOn_Indicator3"
        Me.lblStackOn_Indicator3.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator3.TabIndex = 47
        Me.lblStackOn_Indicator3.Tag = "3"
        Me.lblStackOn_Indicator3.Text = "0"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(97, 72)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(86, 14)
        Me.Label63.TabIndex = 41
        Me.Label63.Text = "16"" Fabric Scrim"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(97, 144)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(83, 14)
        Me.Label62.TabIndex = 39
        Me.Label62.Text = "16"" Translucent"
        '
        'Expl_Stackon3
        '
        Me.Expl_Stackon3.Image = CType(resources.GetObject("Expl_Stackon3.Image"), System.Drawing.Image)
        Me.Expl_Stackon3.Location = New System.Drawing.Point(115, 53)
        Me.Expl_Stackon3.Name = "Expl_Stackon3"
        Me.Expl_Stackon3.Size = New System.Drawing.Size(49, 16)
        Me.Expl_Stackon3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon3.TabIndex = 40
        Me.Expl_Stackon3.TabStop = False
        Me.Expl_Stackon3.Tag = "3"
        '
        'Expl_Stackon4
        '
        Me.Expl_Stackon4.Image = CType(resources.GetObject("Expl_Stackon4.Image"), System.Drawing.Image)
        Me.Expl_Stackon4.Location = New System.Drawing.Point(115, 125)
        Me.Expl_Stackon4.Name = "Expl_Stackon4"
        Me.Expl_Stackon4.Size = New System.Drawing.Size(49, 16)
        Me.Expl_Stackon4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon4.TabIndex = 38
        Me.Expl_Stackon4.TabStop = False
        Me.Expl_Stackon4.Tag = "4"
        '
        'TabPage23
        '
        Me.TabPage23.BackColor = System.Drawing.Color.White
        Me.TabPage23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage23.Controls.Add(Me.lblStackOn_Indicator6)
        Me.TabPage23.Controls.Add(Me.lblStackOn_Indicator5)
        Me.TabPage23.Controls.Add(Me.Label68)
        Me.TabPage23.Controls.Add(Me.Label72)
        Me.TabPage23.Controls.Add(Me.Expl_Stackon5)
        Me.TabPage23.Controls.Add(Me.Expl_Stackon6)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(282, 293)
        Me.TabPage23.TabIndex = 2
        Me.TabPage23.Text = "Canoppy"
        '
        'lblStackOn_Indicator6
        '
        Me.lblStackOn_Indicator6.AutoSize = True
        Me.lblStackOn_Indicator6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator6.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator6.Location = New System.Drawing.Point(133, 108)
        Me.lblStackOn_Indicator6.Name = "lblStackOn_Indicator6"
        Me.lblStackOn_Indicator6.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator6.TabIndex = 47
        Me.lblStackOn_Indicator6.Tag = "6"
        Me.lblStackOn_Indicator6.Text = "0"
        '
        'lblStackOn_Indicator5
        '
        Me.lblStackOn_Indicator5.AutoSize = True
        Me.lblStackOn_Indicator5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStackOn_Indicator5.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblStackOn_Indicator5.Location = New System.Drawing.Point(133, 35)
        Me.lblStackOn_Indicator5.Name = "lblStackOn_Indicator5"
        Me.lblStackOn_Indicator5.Size = New System.Drawing.Size(13, 13)
        Me.lblStackOn_Indicator5.TabIndex = 46
        Me.lblStackOn_Indicator5.Tag = "5"
        Me.lblStackOn_Indicator5.Text = "0"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(114, 72)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(54, 14)
        Me.Label68.TabIndex = 45
        Me.Label68.Text = "16"" Inside"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(110, 144)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(63, 14)
        Me.Label72.TabIndex = 43
        Me.Label72.Text = "16"" Outside"
        '
        'Expl_Stackon5
        '
        Me.Expl_Stackon5.Image = CType(resources.GetObject("Expl_Stackon5.Image"), System.Drawing.Image)
        Me.Expl_Stackon5.Location = New System.Drawing.Point(114, 53)
        Me.Expl_Stackon5.Name = "Expl_Stackon5"
        Me.Expl_Stackon5.Size = New System.Drawing.Size(53, 16)
        Me.Expl_Stackon5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon5.TabIndex = 44
        Me.Expl_Stackon5.TabStop = False
        Me.Expl_Stackon5.Tag = "5"
        '
        'Expl_Stackon6
        '
        Me.Expl_Stackon6.Image = CType(resources.GetObject("Expl_Stackon6.Image"), System.Drawing.Image)
        Me.Expl_Stackon6.Location = New System.Drawing.Point(114, 125)
        Me.Expl_Stackon6.Name = "Expl_Stackon6"
        Me.Expl_Stackon6.Size = New System.Drawing.Size(53, 16)
        Me.Expl_Stackon6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Expl_Stackon6.TabIndex = 42
        Me.Expl_Stackon6.TabStop = False
        Me.Expl_Stackon6.Tag = "6"
        '
        'Tab_Page14
        '
        Me.Tab_Page14.Controls.Add(Me.TabPage21)
        Me.Tab_Page14.Controls.Add(Me.TabPage20)
        Me.Tab_Page14.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page14.Name = "Tab_Page14"
        Me.Tab_Page14.Padding = New System.Drawing.Point(22, 3)
        Me.Tab_Page14.SelectedIndex = 0
        Me.Tab_Page14.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page14.TabIndex = 69
        Me.Tab_Page14.Tag = "14"
        '
        'TabPage21
        '
        Me.TabPage21.BackColor = System.Drawing.Color.White
        Me.TabPage21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage21.Controls.Add(Me.Label86)
        Me.TabPage21.Controls.Add(Me.picSuperBase32)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(282, 293)
        Me.TabPage21.TabIndex = 1
        Me.TabPage21.Text = "Super Base Frame"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(120, 149)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label86.Size = New System.Drawing.Size(40, 29)
        Me.Label86.TabIndex = 41
        Me.Label86.Tag = "32"
        Me.Label86.Text = "  32""   Super"
        '
        'picSuperBase32
        '
        Me.picSuperBase32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSuperBase32.Image = CType(resources.GetObject("picSuperBase32.Image"), System.Drawing.Image)
        Me.picSuperBase32.Location = New System.Drawing.Point(116, 112)
        Me.picSuperBase32.Name = "picSuperBase32"
        Me.picSuperBase32.Size = New System.Drawing.Size(48, 32)
        Me.picSuperBase32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSuperBase32.TabIndex = 40
        Me.picSuperBase32.TabStop = False
        '
        'TabPage20
        '
        Me.TabPage20.BackColor = System.Drawing.Color.White
        Me.TabPage20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage20.Controls.Add(Me.Label83)
        Me.TabPage20.Controls.Add(Me.Label84)
        Me.TabPage20.Controls.Add(Me.Label85)
        Me.TabPage20.Controls.Add(Me.Label82)
        Me.TabPage20.Controls.Add(Me.Label56)
        Me.TabPage20.Controls.Add(Me.Label81)
        Me.TabPage20.Controls.Add(Me.picMonolithicBase80)
        Me.TabPage20.Controls.Add(Me.picMonolithicBase53)
        Me.TabPage20.Controls.Add(Me.picMonolithicBase64)
        Me.TabPage20.Controls.Add(Me.picMonolithicBase48)
        Me.TabPage20.Controls.Add(Me.picMonolithicBase42)
        Me.TabPage20.Controls.Add(Me.picMonolithicBase32)
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(282, 293)
        Me.TabPage20.TabIndex = 0
        Me.TabPage20.Text = "Monolithic Base Frame"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label83.Location = New System.Drawing.Point(164, 237)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(55, 29)
        Me.Label83.TabIndex = 44
        Me.Label83.Text = "     80""   Monolithic"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label84.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label84.Location = New System.Drawing.Point(97, 237)
        Me.Label84.Name = "Label84"
        Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label84.Size = New System.Drawing.Size(55, 29)
        Me.Label84.TabIndex = 43
        Me.Label84.Text = "     64""   Monolithic"
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label85.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(30, 237)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label85.Size = New System.Drawing.Size(55, 29)
        Me.Label85.TabIndex = 42
        Me.Label85.Tag = "53"
        Me.Label85.Text = "     53""   Monolithic"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label82.Location = New System.Drawing.Point(164, 100)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(55, 29)
        Me.Label82.TabIndex = 41
        Me.Label82.Text = "     48""   Monolithic"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(97, 100)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(55, 29)
        Me.Label56.TabIndex = 40
        Me.Label56.Text = "     42""   Monolithic"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label81.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(30, 100)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label81.Size = New System.Drawing.Size(55, 29)
        Me.Label81.TabIndex = 39
        Me.Label81.Text = "     32""   Monolithic"
        '
        'picMonolithicBase80
        '
        Me.picMonolithicBase80.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMonolithicBase80.Image = CType(resources.GetObject("picMonolithicBase80.Image"), System.Drawing.Image)
        Me.picMonolithicBase80.Location = New System.Drawing.Point(167, 157)
        Me.picMonolithicBase80.Name = "picMonolithicBase80"
        Me.picMonolithicBase80.Size = New System.Drawing.Size(48, 80)
        Me.picMonolithicBase80.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonolithicBase80.TabIndex = 38
        Me.picMonolithicBase80.TabStop = False
        Me.picMonolithicBase80.Tag = "80"
        '
        'picMonolithicBase53
        '
        Me.picMonolithicBase53.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMonolithicBase53.Image = CType(resources.GetObject("picMonolithicBase53.Image"), System.Drawing.Image)
        Me.picMonolithicBase53.Location = New System.Drawing.Point(33, 184)
        Me.picMonolithicBase53.Name = "picMonolithicBase53"
        Me.picMonolithicBase53.Size = New System.Drawing.Size(48, 53)
        Me.picMonolithicBase53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonolithicBase53.TabIndex = 37
        Me.picMonolithicBase53.TabStop = False
        Me.picMonolithicBase53.Tag = "53"
        '
        'picMonolithicBase64
        '
        Me.picMonolithicBase64.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMonolithicBase64.Image = CType(resources.GetObject("picMonolithicBase64.Image"), System.Drawing.Image)
        Me.picMonolithicBase64.Location = New System.Drawing.Point(100, 173)
        Me.picMonolithicBase64.Name = "picMonolithicBase64"
        Me.picMonolithicBase64.Size = New System.Drawing.Size(48, 64)
        Me.picMonolithicBase64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonolithicBase64.TabIndex = 36
        Me.picMonolithicBase64.TabStop = False
        Me.picMonolithicBase64.Tag = "64"
        '
        'picMonolithicBase48
        '
        Me.picMonolithicBase48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMonolithicBase48.Image = CType(resources.GetObject("picMonolithicBase48.Image"), System.Drawing.Image)
        Me.picMonolithicBase48.Location = New System.Drawing.Point(167, 49)
        Me.picMonolithicBase48.Name = "picMonolithicBase48"
        Me.picMonolithicBase48.Size = New System.Drawing.Size(48, 48)
        Me.picMonolithicBase48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonolithicBase48.TabIndex = 35
        Me.picMonolithicBase48.TabStop = False
        Me.picMonolithicBase48.Tag = "48"
        '
        'picMonolithicBase42
        '
        Me.picMonolithicBase42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMonolithicBase42.Image = CType(resources.GetObject("picMonolithicBase42.Image"), System.Drawing.Image)
        Me.picMonolithicBase42.Location = New System.Drawing.Point(100, 55)
        Me.picMonolithicBase42.Name = "picMonolithicBase42"
        Me.picMonolithicBase42.Size = New System.Drawing.Size(48, 42)
        Me.picMonolithicBase42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonolithicBase42.TabIndex = 34
        Me.picMonolithicBase42.TabStop = False
        Me.picMonolithicBase42.Tag = "42"
        '
        'picMonolithicBase32
        '
        Me.picMonolithicBase32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMonolithicBase32.Image = CType(resources.GetObject("picMonolithicBase32.Image"), System.Drawing.Image)
        Me.picMonolithicBase32.Location = New System.Drawing.Point(33, 65)
        Me.picMonolithicBase32.Name = "picMonolithicBase32"
        Me.picMonolithicBase32.Size = New System.Drawing.Size(48, 32)
        Me.picMonolithicBase32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonolithicBase32.TabIndex = 33
        Me.picMonolithicBase32.TabStop = False
        Me.picMonolithicBase32.Tag = "32"
        '
        'Tab_Page8
        '
        Me.Tab_Page8.Controls.Add(Me.TabPage18)
        Me.Tab_Page8.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page8.Name = "Tab_Page8"
        Me.Tab_Page8.Padding = New System.Drawing.Point(96, 3)
        Me.Tab_Page8.SelectedIndex = 0
        Me.Tab_Page8.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page8.TabIndex = 67
        Me.Tab_Page8.Tag = "8"
        '
        'TabPage18
        '
        Me.TabPage18.BackColor = System.Drawing.Color.White
        Me.TabPage18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage18.Controls.Add(Me.Label55)
        Me.TabPage18.Controls.Add(Me.Ex_OffModularWood0)
        Me.TabPage18.Controls.Add(Me.Label54)
        Me.TabPage18.Controls.Add(Me.Ex_OffModularTrans0)
        Me.TabPage18.Controls.Add(Me.Label49)
        Me.TabPage18.Controls.Add(Me.Label50)
        Me.TabPage18.Controls.Add(Me.Label51)
        Me.TabPage18.Controls.Add(Me.Label53)
        Me.TabPage18.Controls.Add(Me.Ex_OffModularPerfo0)
        Me.TabPage18.Controls.Add(Me.Ex_OffModularFab0)
        Me.TabPage18.Controls.Add(Me.Ex_OffModularPnt0)
        Me.TabPage18.Controls.Add(Me.Ex_OffModularAco0)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(282, 293)
        Me.TabPage18.TabIndex = 0
        Me.TabPage18.Text = "Off - Modular Pads"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(178, 270)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(54, 14)
        Me.Label55.TabIndex = 37
        Me.Label55.Text = "32"" Wood"
        '
        'Ex_OffModularWood0
        '
        Me.Ex_OffModularWood0.Image = CType(resources.GetObject("Ex_OffModularWood0.Image"), System.Drawing.Image)
        Me.Ex_OffModularWood0.Location = New System.Drawing.Point(148, 205)
        Me.Ex_OffModularWood0.Name = "Ex_OffModularWood0"
        Me.Ex_OffModularWood0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_OffModularWood0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Ex_OffModularWood0.TabIndex = 36
        Me.Ex_OffModularWood0.TabStop = False
        Me.Ex_OffModularWood0.Tag = "0"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(164, 176)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(83, 14)
        Me.Label54.TabIndex = 35
        Me.Label54.Text = "32"" Translucent"
        '
        'Ex_OffModularTrans0
        '
        Me.Ex_OffModularTrans0.Image = CType(resources.GetObject("Ex_OffModularTrans0.Image"), System.Drawing.Image)
        Me.Ex_OffModularTrans0.Location = New System.Drawing.Point(148, 110)
        Me.Ex_OffModularTrans0.Name = "Ex_OffModularTrans0"
        Me.Ex_OffModularTrans0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_OffModularTrans0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_OffModularTrans0.TabIndex = 34
        Me.Ex_OffModularTrans0.TabStop = False
        Me.Ex_OffModularTrans0.Tag = "0"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(42, 270)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(61, 14)
        Me.Label49.TabIndex = 33
        Me.Label49.Text = "32"" Painted"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(177, 83)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(56, 14)
        Me.Label50.TabIndex = 32
        Me.Label50.Text = "32"" Fabric"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(34, 176)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(77, 14)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "32"" Perforeted"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(36, 83)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(71, 14)
        Me.Label53.TabIndex = 30
        Me.Label53.Text = "32""  Acoustic"
        '
        'Ex_OffModularPerfo0
        '
        Me.Ex_OffModularPerfo0.Image = CType(resources.GetObject("Ex_OffModularPerfo0.Image"), System.Drawing.Image)
        Me.Ex_OffModularPerfo0.Location = New System.Drawing.Point(15, 110)
        Me.Ex_OffModularPerfo0.Name = "Ex_OffModularPerfo0"
        Me.Ex_OffModularPerfo0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_OffModularPerfo0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_OffModularPerfo0.TabIndex = 3
        Me.Ex_OffModularPerfo0.TabStop = False
        Me.Ex_OffModularPerfo0.Tag = "0"
        '
        'Ex_OffModularFab0
        '
        Me.Ex_OffModularFab0.Image = CType(resources.GetObject("Ex_OffModularFab0.Image"), System.Drawing.Image)
        Me.Ex_OffModularFab0.Location = New System.Drawing.Point(148, 15)
        Me.Ex_OffModularFab0.Name = "Ex_OffModularFab0"
        Me.Ex_OffModularFab0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_OffModularFab0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_OffModularFab0.TabIndex = 2
        Me.Ex_OffModularFab0.TabStop = False
        Me.Ex_OffModularFab0.Tag = "0"
        '
        'Ex_OffModularPnt0
        '
        Me.Ex_OffModularPnt0.Image = CType(resources.GetObject("Ex_OffModularPnt0.Image"), System.Drawing.Image)
        Me.Ex_OffModularPnt0.Location = New System.Drawing.Point(15, 205)
        Me.Ex_OffModularPnt0.Name = "Ex_OffModularPnt0"
        Me.Ex_OffModularPnt0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_OffModularPnt0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_OffModularPnt0.TabIndex = 1
        Me.Ex_OffModularPnt0.TabStop = False
        Me.Ex_OffModularPnt0.Tag = "0"
        '
        'Ex_OffModularAco0
        '
        Me.Ex_OffModularAco0.Image = CType(resources.GetObject("Ex_OffModularAco0.Image"), System.Drawing.Image)
        Me.Ex_OffModularAco0.Location = New System.Drawing.Point(15, 15)
        Me.Ex_OffModularAco0.Name = "Ex_OffModularAco0"
        Me.Ex_OffModularAco0.Size = New System.Drawing.Size(115, 64)
        Me.Ex_OffModularAco0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Ex_OffModularAco0.TabIndex = 0
        Me.Ex_OffModularAco0.TabStop = False
        Me.Ex_OffModularAco0.Tag = "0"
        '
        'Tab_Page12
        '
        Me.Tab_Page12.Controls.Add(Me.TabPage14)
        Me.Tab_Page12.Location = New System.Drawing.Point(366, 57)
        Me.Tab_Page12.Name = "Tab_Page12"
        Me.Tab_Page12.Padding = New System.Drawing.Point(100, 3)
        Me.Tab_Page12.SelectedIndex = 0
        Me.Tab_Page12.Size = New System.Drawing.Size(290, 319)
        Me.Tab_Page12.TabIndex = 64
        Me.Tab_Page12.Tag = "12"
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.White
        Me.TabPage14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage14.Controls.Add(Me.Label40)
        Me.TabPage14.Controls.Add(Me.Label41)
        Me.TabPage14.Controls.Add(Me.Label43)
        Me.TabPage14.Controls.Add(Me.Ex_Markerboard2)
        Me.TabPage14.Controls.Add(Me.Ex_Markerboard0)
        Me.TabPage14.Controls.Add(Me.Ex_Markerboard3)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(282, 293)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "Markboard Pads"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(34, 270)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(77, 14)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "32"" Markboard"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(34, 100)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(77, 14)
        Me.Label41.TabIndex = 32
        Me.Label41.Text = "16"" Markboard"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
