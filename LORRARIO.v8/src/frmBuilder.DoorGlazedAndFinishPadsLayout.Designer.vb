Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label43.Location = New System.Drawing.Point(34, 38)
        Label43.Name = "Label43"
        Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label43.Size = New System.Drawing.Size(77, 14)
        Label43.TabIndex = 30
        Label43.Text = "10"" Markboard"
        Ex_Markerboard2.Image = CType(resources.GetObject("Ex_Markerboard2.Image"), System.Drawing.Image)
        Ex_Markerboard2.Location = New System.Drawing.Point(15, 65)
        Ex_Markerboard2.Name = "Ex_Markerboard2"
        Ex_Markerboard2.Size = New System.Drawing.Size(115, 32)
        Ex_Markerboard2.TabIndex = 2
        Ex_Markerboard2.TabStop = False
        Ex_Markerboard2.Tag = "2"
        Ex_Markerboard0.Image = CType(resources.GetObject("Ex_Markerboard0.Image"), System.Drawing.Image)
        Ex_Markerboard0.Location = New System.Drawing.Point(15, 205)
        Ex_Markerboard0.Name = "Ex_Markerboard0"
        Ex_Markerboard0.Size = New System.Drawing.Size(115, 64)
        Ex_Markerboard0.TabIndex = 1
        Ex_Markerboard0.TabStop = False
        Ex_Markerboard0.Tag = "0"
        Ex_Markerboard3.Image = CType(resources.GetObject("Ex_Markerboard3.Image"), System.Drawing.Image)
        Ex_Markerboard3.Location = New System.Drawing.Point(15, 15)
        Ex_Markerboard3.Name = "Ex_Markerboard3"
        Ex_Markerboard3.Size = New System.Drawing.Size(115, 20)
        Ex_Markerboard3.TabIndex = 0
        Ex_Markerboard3.TabStop = False
        Ex_Markerboard3.Tag = "3"
        Tab_Page3.Controls.Add(TabPage12)
        Tab_Page3.Location = New System.Drawing.Point(366, 57)
        Tab_Page3.Name = "Tab_Page3"
        Tab_Page3.Padding = New System.Drawing.Point(109, 3)
        Tab_Page3.SelectedIndex = 0
        Tab_Page3.Size = New System.Drawing.Size(290, 319)
        Tab_Page3.TabIndex = 62
        Tab_Page3.Tag = "3"
        TabPage12.BackColor = System.Drawing.Color.White
        TabPage12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage12.Controls.Add(Label35)
        TabPage12.Controls.Add(Label36)
        TabPage12.Controls.Add(Label38)
        TabPage12.Controls.Add(Ex_Painted2)
        TabPage12.Controls.Add(Ex_Painted0)
        TabPage12.Controls.Add(Ex_Painted3)
        TabPage12.Location = New System.Drawing.Point(4, 22)
        TabPage12.Name = "TabPage12"
        TabPage12.Padding = New System.Windows.Forms.Padding(3)
        TabPage12.Size = New System.Drawing.Size(282, 293)
        TabPage12.TabIndex = 0
        TabPage12.Text = "Painted Pads"
        Label35.AutoSize = True
        Label35.BackColor = System.Drawing.Color.Transparent
        Label35.Cursor = System.Windows.Forms.Cursors.Default
        Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label35.Location = New System.Drawing.Point(12, 270)
        Label35.Name = "Label35"
        Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label35.Size = New System.Drawing.Size(121, 14)
        Label35.TabIndex = 33
        Label35.Text = "32"" Painted Super Base"
        Label36.AutoSize = True
        Label36.BackColor = System.Drawing.Color.Transparent
        Label36.Cursor = System.Windows.Forms.Cursors.Default
        Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label36.Location = New System.Drawing.Point(42, 100)
        Label36.Name = "Label36"
        Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label36.Size = New System.Drawing.Size(61, 14)
        Label36.TabIndex = 32
        Label36.Text = "16"" Painted"
        Label38.AutoSize = True
        Label38.BackColor = System.Drawing.Color.Transparent
        Label38.Cursor = System.Windows.Forms.Cursors.Default
        Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label38.Location = New System.Drawing.Point(42, 38)
        Label38.Name = "Label38"
        Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label38.Size = New System.Drawing.Size(61, 14)
        Label38.TabIndex = 30
        Label38.Text = "10"" Painted"
        Ex_Painted2.Image = CType(resources.GetObject("Ex_Painted2.Image"), System.Drawing.Image)
        Ex_Painted2.Location = New System.Drawing.Point(15, 65)
        Ex_Painted2.Name = "Ex_Painted2"
        Ex_Painted2.Size = New System.Drawing.Size(115, 32)
        Ex_Painted2.TabIndex = 2
        Ex_Painted2.TabStop = False
        Ex_Painted2.Tag = "2"
        Ex_Painted0.Image = CType(resources.GetObject("Ex_Painted0.Image"), System.Drawing.Image)
        Ex_Painted0.Location = New System.Drawing.Point(15, 205)
        Ex_Painted0.Name = "Ex_Painted0"
        Ex_Painted0.Size = New System.Drawing.Size(115, 64)
        Ex_Painted0.TabIndex = 1
        Ex_Painted0.TabStop = False
        Ex_Painted0.Tag = "0"
        Ex_Painted3.Image = CType(resources.GetObject("Ex_Painted3.Image"), System.Drawing.Image)
        Ex_Painted3.Location = New System.Drawing.Point(15, 15)
        Ex_Painted3.Name = "Ex_Painted3"
        Ex_Painted3.Size = New System.Drawing.Size(115, 20)
        Ex_Painted3.TabIndex = 0
        Ex_Painted3.TabStop = False
        Ex_Painted3.Tag = "3"
        Tab_Page2.Controls.Add(TabPage13)
        Tab_Page2.Location = New System.Drawing.Point(366, 57)
        Tab_Page2.Name = "Tab_Page2"
        Tab_Page2.Padding = New System.Drawing.Point(103, 3)
        Tab_Page2.SelectedIndex = 0
        Tab_Page2.Size = New System.Drawing.Size(290, 319)
        Tab_Page2.TabIndex = 63
        Tab_Page2.Tag = "2"
        TabPage13.BackColor = System.Drawing.Color.White
        TabPage13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage13.Controls.Add(Label37)
        TabPage13.Controls.Add(Label39)
        TabPage13.Controls.Add(Ex_Perforated2)
        TabPage13.Controls.Add(Ex_Perforated0)
        TabPage13.Location = New System.Drawing.Point(4, 22)
        TabPage13.Name = "TabPage13"
        TabPage13.Padding = New System.Windows.Forms.Padding(3)
        TabPage13.Size = New System.Drawing.Size(282, 293)
        TabPage13.TabIndex = 0
        TabPage13.Text = "Perforated Pads"
        Label37.AutoSize = True
        Label37.BackColor = System.Drawing.Color.Transparent
        Label37.Cursor = System.Windows.Forms.Cursors.Default
        Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label37.Location = New System.Drawing.Point(4, 270)
        Label37.Name = "Label37"
        Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label37.Size = New System.Drawing.Size(137, 14)
        Label37.TabIndex = 33
        Label37.Text = "32"" Perforated Super Base"
        Label39.AutoSize = True
        Label39.BackColor = System.Drawing.Color.Transparent
        Label39.Cursor = System.Windows.Forms.Cursors.Default
        Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label39.Location = New System.Drawing.Point(34, 100)
        Label39.Name = "Label39"
        Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label39.Size = New System.Drawing.Size(77, 14)
        Label39.TabIndex = 32
        Label39.Text = "16"" Perforated"
        Ex_Perforated2.Image = CType(resources.GetObject("Ex_Perforated2.Image"), System.Drawing.Image)
        Ex_Perforated2.Location = New System.Drawing.Point(15, 65)
        Ex_Perforated2.Name = "Ex_Perforated2"
        Ex_Perforated2.Size = New System.Drawing.Size(115, 32)
        Ex_Perforated2.TabIndex = 2
        Ex_Perforated2.TabStop = False
        Ex_Perforated2.Tag = "2"
        Ex_Perforated0.Image = CType(resources.GetObject("Ex_Perforated0.Image"), System.Drawing.Image)
        Ex_Perforated0.Location = New System.Drawing.Point(15, 205)
        Ex_Perforated0.Name = "Ex_Perforated0"
        Ex_Perforated0.Size = New System.Drawing.Size(115, 64)
        Ex_Perforated0.TabIndex = 1
        Ex_Perforated0.TabStop = False
        Ex_Perforated0.Tag = "0"
        Tab_Page0.Controls.Add(TabPage5)
        Tab_Page0.Controls.Add(TabPage6)
        Tab_Page0.Location = New System.Drawing.Point(366, 57)
        Tab_Page0.Name = "Tab_Page0"
        Tab_Page0.Padding = New System.Drawing.Point(42, 3)
        Tab_Page0.SelectedIndex = 0
        Tab_Page0.Size = New System.Drawing.Size(290, 319)
        Tab_Page0.TabIndex = 59
        Tab_Page0.Tag = "0"
        TabPage5.BackColor = System.Drawing.Color.White
        TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage5.Controls.Add(Label15)
        TabPage5.Controls.Add(Ex_Open1)
        TabPage5.Controls.Add(Label17)
        TabPage5.Controls.Add(Ex_Open2)
        TabPage5.Location = New System.Drawing.Point(4, 22)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New System.Windows.Forms.Padding(3)
        TabPage5.Size = New System.Drawing.Size(282, 293)
        TabPage5.TabIndex = 0
        TabPage5.Text = "Open Pads"
        Label15.AutoSize = True
        Label15.BackColor = System.Drawing.Color.Transparent
        Label15.Cursor = System.Windows.Forms.Cursors.Default
        Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label15.Location = New System.Drawing.Point(46, 177)
        Label15.Name = "Label15"
        Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label15.Size = New System.Drawing.Size(52, 14)
        Label15.TabIndex = 34
        Label15.Text = "24"" Open"
        Ex_Open1.Image = CType(resources.GetObject("Ex_Open1.Image"), System.Drawing.Image)
        Ex_Open1.Location = New System.Drawing.Point(15, 127)
        Ex_Open1.Name = "Ex_Open1"
        Ex_Open1.Size = New System.Drawing.Size(115, 48)
        Ex_Open1.TabIndex = 33
        Ex_Open1.TabStop = False
        Ex_Open1.Tag = "1"
        Label17.AutoSize = True
        Label17.BackColor = System.Drawing.Color.Transparent
        Label17.Cursor = System.Windows.Forms.Cursors.Default
        Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label17.Location = New System.Drawing.Point(46, 100)
        Label17.Name = "Label17"
        Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label17.Size = New System.Drawing.Size(52, 14)
        Label17.TabIndex = 32
        Label17.Text = "16"" Open"
        Ex_Open2.Image = CType(resources.GetObject("Ex_Open2.Image"), System.Drawing.Image)
        Ex_Open2.Location = New System.Drawing.Point(15, 65)
        Ex_Open2.Name = "Ex_Open2"
        Ex_Open2.Size = New System.Drawing.Size(115, 32)
        Ex_Open2.TabIndex = 2
        Ex_Open2.TabStop = False
        Ex_Open2.Tag = "2"
        TabPage6.BackColor = System.Drawing.Color.White
        TabPage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage6.Controls.Add(Label73)
        TabPage6.Controls.Add(Ex_DblGlazed2)
        TabPage6.Controls.Add(Label18)
        TabPage6.Controls.Add(Ex_SngGlazed2)
        TabPage6.Location = New System.Drawing.Point(4, 22)
        TabPage6.Name = "TabPage6"
        TabPage6.Size = New System.Drawing.Size(282, 293)
        TabPage6.TabIndex = 1
        TabPage6.Text = "Glazed Pads"
        Label73.AutoSize = True
        Label73.BackColor = System.Drawing.Color.Transparent
        Label73.Cursor = System.Windows.Forms.Cursors.Default
        Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label73.Location = New System.Drawing.Point(150, 70)
        Label73.Name = "Label73"
        Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label73.Size = New System.Drawing.Size(96, 14)
        Label73.TabIndex = 36
        Label73.Text = "16"" Double Glazed"
        Ex_DblGlazed2.Image = CType(resources.GetObject("Ex_DblGlazed2.Image"), System.Drawing.Image)
        Ex_DblGlazed2.Location = New System.Drawing.Point(141, 35)
        Ex_DblGlazed2.Name = "Ex_DblGlazed2"
        Ex_DblGlazed2.Size = New System.Drawing.Size(115, 32)
        Ex_DblGlazed2.TabIndex = 35
        Ex_DblGlazed2.TabStop = False
        Ex_DblGlazed2.Tag = "2"
        Label18.AutoSize = True
        Label18.BackColor = System.Drawing.Color.Transparent
        Label18.Cursor = System.Windows.Forms.Cursors.Default
        Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label18.Location = New System.Drawing.Point(25, 70)
        Label18.Name = "Label18"
        Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label18.Size = New System.Drawing.Size(92, 14)
        Label18.TabIndex = 34
        Label18.Text = "16"" Single Glazed"
        Ex_SngGlazed2.Image = CType(resources.GetObject("Ex_SngGlazed2.Image"), System.Drawing.Image)
        Ex_SngGlazed2.Location = New System.Drawing.Point(14, 35)
        Ex_SngGlazed2.Name = "Ex_SngGlazed2"
        Ex_SngGlazed2.Size = New System.Drawing.Size(115, 32)
        Ex_SngGlazed2.TabIndex = 33
        Ex_SngGlazed2.TabStop = False
        Ex_SngGlazed2.Tag = "2"
        Tab_Page7.Controls.Add(TabPage25)
        Tab_Page7.Location = New System.Drawing.Point(366, 57)
        Tab_Page7.Name = "Tab_Page7"
        Tab_Page7.Padding = New System.Drawing.Point(114, 3)
        Tab_Page7.SelectedIndex = 0
        Tab_Page7.Size = New System.Drawing.Size(290, 319)
        Tab_Page7.TabIndex = 71
        Tab_Page7.Tag = "7"
        TabPage25.BackColor = System.Drawing.Color.White
        TabPage25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage25.Controls.Add(picDoorPanel)
        TabPage25.Controls.Add(Label59)
        TabPage25.Location = New System.Drawing.Point(4, 22)
        TabPage25.Name = "TabPage25"
        TabPage25.Padding = New System.Windows.Forms.Padding(3)
        TabPage25.Size = New System.Drawing.Size(282, 293)
        TabPage25.TabIndex = 0
        TabPage25.Text = "Door Panel"
        picDoorPanel.Cursor = System.Windows.Forms.Cursors.Hand
        picDoorPanel.Image = CType(resources.GetObject("picDoorPanel.Image"), System.Drawing.Image)
        picDoorPanel.Location = New System.Drawing.Point(117, 83)
        picDoorPanel.Name = "picDoorPanel"
        picDoorPanel.Size = New System.Drawing.Size(42, 80)
        picDoorPanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picDoorPanel.TabIndex = 33
        picDoorPanel.TabStop = False
        Label59.AutoSize = True
        Label59.BackColor = System.Drawing.Color.Transparent
        Label59.Cursor = System.Windows.Forms.Cursors.Default
        Label59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label59.Location = New System.Drawing.Point(101, 169)
        Label59.Name = "Label59"
        Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label59.Size = New System.Drawing.Size(78, 14)
        Label59.TabIndex = 32
        Label59.Text = "80"" Door Panel"
        Tab_Page11.Controls.Add(TabPage9)
        Tab_Page11.Location = New System.Drawing.Point(366, 57)
        Tab_Page11.Name = "Tab_Page11"
        Tab_Page11.Padding = New System.Drawing.Point(100, 3)
        Tab_Page11.SelectedIndex = 0
        Tab_Page11.Size = New System.Drawing.Size(290, 319)
        Tab_Page11.TabIndex = 60
        Tab_Page11.Tag = "11"
        TabPage9.BackColor = System.Drawing.Color.White
        TabPage9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage9.Controls.Add(Label26)
        TabPage9.Controls.Add(Label27)
        TabPage9.Controls.Add(Label29)
        TabPage9.Controls.Add(Ex_Translucent2)
        TabPage9.Controls.Add(Ex_Translucent0)
        TabPage9.Controls.Add(Ex_Translucent3)
        TabPage9.Location = New System.Drawing.Point(4, 22)
        TabPage9.Name = "TabPage9"
        TabPage9.Padding = New System.Windows.Forms.Padding(3)
        TabPage9.Size = New System.Drawing.Size(282, 293)
        TabPage9.TabIndex = 0
        TabPage9.Text = "Translucent Pads"
        Label26.AutoSize = True
        Label26.BackColor = System.Drawing.Color.Transparent
        Label26.Cursor = System.Windows.Forms.Cursors.Default
        Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label26.Location = New System.Drawing.Point(1, 270)
        Label26.Name = "Label26"
        Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label26.Size = New System.Drawing.Size(143, 14)
        Label26.TabIndex = 33
        Label26.Text = "32"" Translucent Super Base"
        Label27.AutoSize = True
        Label27.BackColor = System.Drawing.Color.Transparent
        Label27.Cursor = System.Windows.Forms.Cursors.Default
        Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label27.Location = New System.Drawing.Point(31, 100)
        Label27.Name = "Label27"
        Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label27.Size = New System.Drawing.Size(83, 14)
        Label27.TabIndex = 32
        Label27.Text = "16"" Translucent"
        Label29.AutoSize = True
        Label29.BackColor = System.Drawing.Color.Transparent
        Label29.Cursor = System.Windows.Forms.Cursors.Default
        Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label29.Location = New System.Drawing.Point(31, 38)
        Label29.Name = "Label29"
        Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label29.Size = New System.Drawing.Size(83, 14)
        Label29.TabIndex = 30
        Label29.Text = "10"" Translucent"
        Ex_Translucent2.Image = CType(resources.GetObject("Ex_Translucent2.Image"), System.Drawing.Image)
        Ex_Translucent2.Location = New System.Drawing.Point(15, 65)
        Ex_Translucent2.Name = "Ex_Translucent2"
        Ex_Translucent2.Size = New System.Drawing.Size(115, 32)
        Ex_Translucent2.TabIndex = 2
        Ex_Translucent2.TabStop = False
        Ex_Translucent2.Tag = "2"
        Ex_Translucent0.Image = CType(resources.GetObject("Ex_Translucent0.Image"), System.Drawing.Image)
        Ex_Translucent0.Location = New System.Drawing.Point(15, 205)
        Ex_Translucent0.Name = "Ex_Translucent0"
        Ex_Translucent0.Size = New System.Drawing.Size(115, 64)
        Ex_Translucent0.TabIndex = 1
        Ex_Translucent0.TabStop = False
        Ex_Translucent0.Tag = "0"
        Ex_Translucent3.Image = CType(resources.GetObject("Ex_Translucent3.Image"), System.Drawing.Image)
        Ex_Translucent3.Location = New System.Drawing.Point(15, 15)
        Ex_Translucent3.Name = "Ex_Translucent3"
        Ex_Translucent3.Size = New System.Drawing.Size(115, 20)
        Ex_Translucent3.TabIndex = 0
        Ex_Translucent3.TabStop = False
        Ex_Translucent3.Tag = "3"
        Tab_Page6.Controls.Add(TabPage24)
        Tab_Page6.Location = New System.Drawing.Point(366, 57)
        Tab_Page6.Name = "Tab_Page6"
        Tab_Page6.Padding = New System.Drawing.Point(108, 3)
        Tab_Page6.SelectedIndex = 0
        Tab_Page6.Size = New System.Drawing.Size(290, 319)
        Tab_Page6.TabIndex = 70
        Tab_Page6.Tag = "6"
        TabPage24.BackColor = System.Drawing.Color.White
        TabPage24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage24.Controls.Add(Label58)
        TabPage24.Controls.Add(Label75)
        TabPage24.Controls.Add(picGlazedPanel80)
        TabPage24.Controls.Add(picGlazedPanel64)
        TabPage24.Location = New System.Drawing.Point(4, 22)
        TabPage24.Name = "TabPage24"
        TabPage24.Padding = New System.Windows.Forms.Padding(3)
        TabPage24.Size = New System.Drawing.Size(282, 293)
        TabPage24.TabIndex = 0
        TabPage24.Tag = "6"
        TabPage24.Text = "Glazed Panel"
        Label58.BackColor = System.Drawing.Color.Transparent
        Label58.Cursor = System.Windows.Forms.Cursors.Default
        Label58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label58.Location = New System.Drawing.Point(137, 178)
        Label58.Name = "Label58"
        Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label58.Size = New System.Drawing.Size(50, 29)
        Label58.TabIndex = 169
        Label58.Text = "     80""      Glazed"
        Label75.BackColor = System.Drawing.Color.Transparent
        Label75.Cursor = System.Windows.Forms.Cursors.Default
        Label75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label75.Location = New System.Drawing.Point(70, 178)
        Label75.Name = "Label75"
        Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label75.Size = New System.Drawing.Size(50, 29)
        Label75.TabIndex = 167
        Label75.Text = "     64""      Glazed"
        picGlazedPanel80.Cursor = System.Windows.Forms.Cursors.Hand
        picGlazedPanel80.Image = CType(resources.GetObject("picGlazedPanel80.Image"), System.Drawing.Image)
        picGlazedPanel80.Location = New System.Drawing.Point(150, 98)
        picGlazedPanel80.Name = "picGlazedPanel80"
        picGlazedPanel80.Size = New System.Drawing.Size(24, 80)
        picGlazedPanel80.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picGlazedPanel80.TabIndex = 166
        picGlazedPanel80.TabStop = False
        picGlazedPanel80.Tag = "80"
        picGlazedPanel64.Cursor = System.Windows.Forms.Cursors.Hand
        picGlazedPanel64.Image = CType(resources.GetObject("picGlazedPanel64.Image"), System.Drawing.Image)
        picGlazedPanel64.Location = New System.Drawing.Point(83, 114)
        picGlazedPanel64.Name = "picGlazedPanel64"
        picGlazedPanel64.Size = New System.Drawing.Size(24, 64)
        picGlazedPanel64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        picGlazedPanel64.TabIndex = 165
        picGlazedPanel64.TabStop = False
        picGlazedPanel64.Tag = "64"
        Tab_Page15.Controls.Add(TabPage15)
        Tab_Page15.Location = New System.Drawing.Point(366, 57)
        Tab_Page15.Name = "Tab_Page15"
        Tab_Page15.Padding = New System.Drawing.Point(110, 3)
        Tab_Page15.SelectedIndex = 0
        Tab_Page15.Size = New System.Drawing.Size(290, 319)
        Tab_Page15.TabIndex = 65
        Tab_Page15.Tag = "15"
        TabPage15.BackColor = System.Drawing.Color.White
        TabPage15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage15.Controls.Add(Label42)
        TabPage15.Controls.Add(Label44)
        TabPage15.Controls.Add(Label46)
        TabPage15.Controls.Add(Ex_Special2)
        TabPage15.Controls.Add(Ex_Special0)
        TabPage15.Controls.Add(Ex_Special3)
        TabPage15.Location = New System.Drawing.Point(4, 22)
        TabPage15.Name = "TabPage15"
        TabPage15.Padding = New System.Windows.Forms.Padding(3)
        TabPage15.Size = New System.Drawing.Size(282, 293)
        TabPage15.TabIndex = 0
        TabPage15.Text = "Special Pads"
        Label42.AutoSize = True
        Label42.BackColor = System.Drawing.Color.Transparent
        Label42.Cursor = System.Windows.Forms.Cursors.Default
        Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label42.Location = New System.Drawing.Point(42, 270)
        Label42.Name = "Label42"
        Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label42.Size = New System.Drawing.Size(61, 14)
        Label42.TabIndex = 33
        Label42.Text = "32"" Special"
        Label44.AutoSize = True
        Label44.BackColor = System.Drawing.Color.Transparent
        Label44.Cursor = System.Windows.Forms.Cursors.Default
        Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label44.Location = New System.Drawing.Point(42, 100)
        Label44.Name = "Label44"
        Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label44.Size = New System.Drawing.Size(61, 14)
        Label44.TabIndex = 32
        Label44.Text = "16"" Special"
        Label46.AutoSize = True
        Label46.BackColor = System.Drawing.Color.Transparent
        Label46.Cursor = System.Windows.Forms.Cursors.Default
        Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label46.Location = New System.Drawing.Point(42, 38)
        Label46.Name = "Label46"
        Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label46.Size = New System.Drawing.Size(61, 14)
        Label46.TabIndex = 30
        Label46.Text = "10"" Special"
        Ex_Special2.Image = CType(resources.GetObject("Ex_Special2.Image"), System.Drawing.Image)
        Ex_Special2.Location = New System.Drawing.Point(15, 65)
        Ex_Special2.Name = "Ex_Special2"
        Ex_Special2.Size = New System.Drawing.Size(115, 32)
        Ex_Special2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_Special2.TabIndex = 2
        Ex_Special2.TabStop = False
        Ex_Special2.Tag = "2"
        Ex_Special0.Image = CType(resources.GetObject("Ex_Special0.Image"), System.Drawing.Image)
        Ex_Special0.Location = New System.Drawing.Point(15, 205)
        Ex_Special0.Name = "Ex_Special0"
        Ex_Special0.Size = New System.Drawing.Size(115, 64)
        Ex_Special0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_Special0.TabIndex = 1
        Ex_Special0.TabStop = False
        Ex_Special0.Tag = "0"
        Ex_Special3.Image = CType(resources.GetObject("Ex_Special3.Image"), System.Drawing.Image)
        Ex_Special3.Location = New System.Drawing.Point(15, 15)
        Ex_Special3.Name = "Ex_Special3"
        Ex_Special3.Size = New System.Drawing.Size(115, 20)
        Ex_Special3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_Special3.TabIndex = 0
        Ex_Special3.TabStop = False
        Ex_Special3.Tag = "3"
        Tab_Page13.Controls.Add(TabPage11)
        Tab_Page13.Controls.Add(TabPage26)
        Tab_Page13.Location = New System.Drawing.Point(366, 57)
        Tab_Page13.Name = "Tab_Page13"
        Tab_Page13.Padding = New System.Drawing.Point(38, 3)
        Tab_Page13.SelectedIndex = 0
        Tab_Page13.Size = New System.Drawing.Size(290, 319)
        Tab_Page13.TabIndex = 61
        Tab_Page13.Tag = "13"
        TabPage11.BackColor = System.Drawing.Color.White
        TabPage11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage11.Controls.Add(Label28)
        TabPage11.Controls.Add(Label30)
        TabPage11.Controls.Add(Label33)
        TabPage11.Controls.Add(Label34)
        TabPage11.Controls.Add(Ex_Wood1)
        TabPage11.Controls.Add(Ex_Wood2)
        TabPage11.Controls.Add(Ex_Wood0)
        TabPage11.Controls.Add(Ex_Wood3)
        TabPage11.Location = New System.Drawing.Point(4, 22)
        TabPage11.Name = "TabPage11"
        TabPage11.Padding = New System.Windows.Forms.Padding(3)
        TabPage11.Size = New System.Drawing.Size(282, 293)
        TabPage11.TabIndex = 0
        TabPage11.Text = "Wood Pads"
        Label28.AutoSize = True
        Label28.BackColor = System.Drawing.Color.Transparent
        Label28.Cursor = System.Windows.Forms.Cursors.Default
        Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label28.Location = New System.Drawing.Point(15, 270)
        Label28.Name = "Label28"
        Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label28.Size = New System.Drawing.Size(114, 14)
        Label28.TabIndex = 33
        Label28.Text = "32"" Wood Super Base"
        Label30.AutoSize = True
        Label30.BackColor = System.Drawing.Color.Transparent
        Label30.Cursor = System.Windows.Forms.Cursors.Default
        Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label30.Location = New System.Drawing.Point(45, 100)
        Label30.Name = "Label30"
        Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label30.Size = New System.Drawing.Size(54, 14)
        Label30.TabIndex = 32
        Label30.Text = "16"" Wood"
        Label33.AutoSize = True
        Label33.BackColor = System.Drawing.Color.Transparent
        Label33.Cursor = System.Windows.Forms.Cursors.Default
        Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label33.Location = New System.Drawing.Point(45, 175)
        Label33.Name = "Label33"
        Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label33.Size = New System.Drawing.Size(54, 14)
        Label33.TabIndex = 31
        Label33.Text = "24"" Wood"
        Label34.AutoSize = True
        Label34.BackColor = System.Drawing.Color.Transparent
        Label34.Cursor = System.Windows.Forms.Cursors.Default
        Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Label34.Location = New System.Drawing.Point(45, 38)
        Label34.Name = "Label34"
        Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label34.Size = New System.Drawing.Size(54, 14)
        Label34.TabIndex = 30
        Label34.Text = "10"" Wood"
        Ex_Wood1.Cursor = System.Windows.Forms.Cursors.Hand
        Ex_Wood1.Image = CType(resources.GetObject("Ex_Wood1.Image"), System.Drawing.Image)
        Ex_Wood1.Location = New System.Drawing.Point(15, 127)
        Ex_Wood1.Name = "Ex_Wood1"
        Ex_Wood1.Size = New System.Drawing.Size(115, 48)
        Ex_Wood1.TabIndex = 3
        Ex_Wood1.TabStop = False
        Ex_Wood1.Tag = "1"
        Ex_Wood2.Image = CType(resources.GetObject("Ex_Wood2.Image"), System.Drawing.Image)
        Ex_Wood2.Location = New System.Drawing.Point(15, 65)
        Ex_Wood2.Name = "Ex_Wood2"
        Ex_Wood2.Size = New System.Drawing.Size(115, 32)
        Ex_Wood2.TabIndex = 2
        Ex_Wood2.TabStop = False
        Ex_Wood2.Tag = "2"
        Ex_Wood0.Image = CType(resources.GetObject("Ex_Wood0.Image"), System.Drawing.Image)
        Ex_Wood0.Location = New System.Drawing.Point(15, 205)
        Ex_Wood0.Name = "Ex_Wood0"
        Ex_Wood0.Size = New System.Drawing.Size(115, 64)
        Ex_Wood0.TabIndex = 1
        Ex_Wood0.TabStop = False
        Ex_Wood0.Tag = "0"
        Ex_Wood3.Image = CType(resources.GetObject("Ex_Wood3.Image"), System.Drawing.Image)
        Ex_Wood3.Location = New System.Drawing.Point(15, 15)
        Ex_Wood3.Name = "Ex_Wood3"
        Ex_Wood3.Size = New System.Drawing.Size(115, 20)
        Ex_Wood3.TabIndex = 0
        Ex_Wood3.TabStop = False
        Ex_Wood3.Tag = "3"
        AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(874, 455)
        Controls.Add(mnuMain)
        Controls.Add(StatusBar)
        Controls.Add(MnuToolBar)

    End Sub
End Class
