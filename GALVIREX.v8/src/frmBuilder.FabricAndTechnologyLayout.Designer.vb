Partial Class frmBuilder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuilder))
        Ex_SlidingDoor2.Image = CType(resources.GetObject("Ex_SlidingDoor2.Image"), System.Drawing.Image)
        Ex_SlidingDoor2.Location = New System.Drawing.Point(230, 134)
        Ex_SlidingDoor2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_SlidingDoor2.Name = "Ex_SlidingDoor2"
        Ex_SlidingDoor2.Size = New System.Drawing.Size(42, 99)
        Ex_SlidingDoor2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_SlidingDoor2.TabIndex = 65
        Ex_SlidingDoor2.TabStop = False
        Ex_SlidingDoor2.Tag = "2"
        Label56.BackColor = System.Drawing.Color.Transparent
        Label56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Label56.Location = New System.Drawing.Point(216, 242)
        Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label56.Name = "Label56"
        Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label56.Size = New System.Drawing.Size(70, 39)
        Label56.TabIndex = 64
        Label56.Text = "82""  H (2083mm)"
        Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Ex_SlidingDoor1.BackColor = System.Drawing.Color.White
        Ex_SlidingDoor1.Cursor = System.Windows.Forms.Cursors.Hand
        Ex_SlidingDoor1.Image = CType(resources.GetObject("Ex_SlidingDoor1.Image"), System.Drawing.Image)
        Ex_SlidingDoor1.Location = New System.Drawing.Point(141, 143)
        Ex_SlidingDoor1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_SlidingDoor1.Name = "Ex_SlidingDoor1"
        Ex_SlidingDoor1.Size = New System.Drawing.Size(42, 90)
        Ex_SlidingDoor1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Ex_SlidingDoor1.TabIndex = 63
        Ex_SlidingDoor1.TabStop = False
        Ex_SlidingDoor1.Tag = "1"
        Label55.BackColor = System.Drawing.Color.Transparent
        Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Label55.Location = New System.Drawing.Point(127, 242)
        Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label55.Name = "Label55"
        Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label55.Size = New System.Drawing.Size(70, 39)
        Label55.TabIndex = 62
        Label55.Text = "74""  H (1880mm)"
        Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Ex_SlidingDoor0.BackColor = System.Drawing.Color.White
        Ex_SlidingDoor0.Cursor = System.Windows.Forms.Cursors.Hand
        Ex_SlidingDoor0.Image = CType(resources.GetObject("Ex_SlidingDoor0.Image"), System.Drawing.Image)
        Ex_SlidingDoor0.Location = New System.Drawing.Point(52, 152)
        Ex_SlidingDoor0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_SlidingDoor0.Name = "Ex_SlidingDoor0"
        Ex_SlidingDoor0.Size = New System.Drawing.Size(36, 70)
        Ex_SlidingDoor0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_SlidingDoor0.TabIndex = 61
        Ex_SlidingDoor0.TabStop = False
        Ex_SlidingDoor0.Tag = "0"
        PanelOptions6.Image = CType(resources.GetObject("PanelOptions6.Image"), System.Drawing.Image)
        PanelOptions6.Location = New System.Drawing.Point(309, 0)
        PanelOptions6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        PanelOptions6.Name = "PanelOptions6"
        PanelOptions6.Size = New System.Drawing.Size(17, 16)
        PanelOptions6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PanelOptions6.TabIndex = 56
        PanelOptions6.TabStop = False
        PanelOptions6.Tag = "6"
        ToolTip.SetToolTip(PanelOptions6, "Click to select panel option.")
        PanelOptions6.Visible = False
        Label53.BackColor = System.Drawing.Color.Transparent
        Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Label53.Location = New System.Drawing.Point(38, 242)
        Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label53.Name = "Label53"
        Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label53.Size = New System.Drawing.Size(70, 39)
        Label53.TabIndex = 46
        Label53.Text = "66""  H (1676mm)"
        Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Tab_Page1.Controls.Add(TabPage3)
        Tab_Page1.Controls.Add(TabPage26)
        Tab_Page1.Location = New System.Drawing.Point(439, 70)
        Tab_Page1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Tab_Page1.Name = "Tab_Page1"
        Tab_Page1.Padding = New System.Drawing.Point(30, 3)
        Tab_Page1.SelectedIndex = 0
        Tab_Page1.Size = New System.Drawing.Size(341, 450)
        Tab_Page1.TabIndex = 33
        Tab_Page1.TabStop = False
        TabPage3.AutoScroll = True
        TabPage3.AutoScrollMargin = New System.Drawing.Size(18, 0)
        TabPage3.BackColor = System.Drawing.Color.White
        TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage3.Controls.Add(Label21)
        TabPage3.Controls.Add(Ex_Fabric_8)
        TabPage3.Controls.Add(Label25)
        TabPage3.Controls.Add(Ex_Fabric_7)
        TabPage3.Controls.Add(Label26)
        TabPage3.Controls.Add(Label27)
        TabPage3.Controls.Add(Label28)
        TabPage3.Controls.Add(Ex_Fabric_6)
        TabPage3.Controls.Add(Ex_Fabric_5)
        TabPage3.Controls.Add(Ex_Fabric_4)
        TabPage3.Controls.Add(Label29)
        TabPage3.Controls.Add(Label30)
        TabPage3.Controls.Add(Label31)
        TabPage3.Controls.Add(Label33)
        TabPage3.Controls.Add(Ex_Fabric_3)
        TabPage3.Controls.Add(Ex_Fabric_2)
        TabPage3.Controls.Add(Ex_Fabric_1)
        TabPage3.Controls.Add(Ex_Fabric_0)
        TabPage3.Location = New System.Drawing.Point(4, 24)
        TabPage3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage3.Size = New System.Drawing.Size(333, 422)
        TabPage3.TabIndex = 0
        TabPage3.Text = "Fabric Tiles"
        Ex_Fabric_8.Image = CType(resources.GetObject("Ex_Fabric_8.Image"), System.Drawing.Image)
        Ex_Fabric_8.Location = New System.Drawing.Point(651, 12)
        Ex_Fabric_8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_8.Name = "Ex_Fabric_8"
        Ex_Fabric_8.Size = New System.Drawing.Size(115, 216)
        Ex_Fabric_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_8.TabIndex = 44
        Ex_Fabric_8.TabStop = False
        Ex_Fabric_8.Tag = "8"
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(537, 234)
        Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(36, 15)
        Label25.TabIndex = 43
        Label25.Text = "64"" H"
        Ex_Fabric_7.Image = CType(resources.GetObject("Ex_Fabric_7.Image"), System.Drawing.Image)
        Ex_Fabric_7.Location = New System.Drawing.Point(490, 12)
        Ex_Fabric_7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_7.Name = "Ex_Fabric_7"
        Ex_Fabric_7.Size = New System.Drawing.Size(115, 192)
        Ex_Fabric_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_7.TabIndex = 42
        Ex_Fabric_7.TabStop = False
        Ex_Fabric_7.Tag = "7"
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(379, 208)
        Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(36, 15)
        Label26.TabIndex = 41
        Label26.Text = "56"" H"
        Label27.AutoSize = True
        Label27.Location = New System.Drawing.Point(222, 377)
        Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(36, 15)
        Label27.TabIndex = 40
        Label27.Text = "48"" H"
        Label28.AutoSize = True
        Label28.Location = New System.Drawing.Point(222, 155)
        Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(36, 15)
        Label28.TabIndex = 39
        Label28.Text = "40"" H"
        Ex_Fabric_6.Image = CType(resources.GetObject("Ex_Fabric_6.Image"), System.Drawing.Image)
        Ex_Fabric_6.Location = New System.Drawing.Point(332, 12)
        Ex_Fabric_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_6.Name = "Ex_Fabric_6"
        Ex_Fabric_6.Size = New System.Drawing.Size(115, 168)
        Ex_Fabric_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_6.TabIndex = 38
        Ex_Fabric_6.TabStop = False
        Ex_Fabric_6.Tag = "6"
        Ex_Fabric_5.Image = CType(resources.GetObject("Ex_Fabric_5.Image"), System.Drawing.Image)
        Ex_Fabric_5.Location = New System.Drawing.Point(175, 210)
        Ex_Fabric_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_5.Name = "Ex_Fabric_5"
        Ex_Fabric_5.Size = New System.Drawing.Size(115, 144)
        Ex_Fabric_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_5.TabIndex = 37
        Ex_Fabric_5.TabStop = False
        Ex_Fabric_5.Tag = "5"
        Ex_Fabric_4.Image = CType(resources.GetObject("Ex_Fabric_4.Image"), System.Drawing.Image)
        Ex_Fabric_4.Location = New System.Drawing.Point(175, 12)
        Ex_Fabric_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_4.Name = "Ex_Fabric_4"
        Ex_Fabric_4.Size = New System.Drawing.Size(115, 120)
        Ex_Fabric_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_4.TabIndex = 36
        Ex_Fabric_4.TabStop = False
        Ex_Fabric_4.Tag = "4"
        Label29.AutoSize = True
        Label29.Location = New System.Drawing.Point(62, 377)
        Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(36, 15)
        Label29.TabIndex = 35
        Label29.Text = "32"" H"
        Label30.AutoSize = True
        Label30.Location = New System.Drawing.Point(62, 237)
        Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(36, 15)
        Label30.TabIndex = 34
        Label30.Text = "24"" H"
        Label31.AutoSize = True
        Label31.Location = New System.Drawing.Point(62, 127)
        Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(36, 15)
        Label31.TabIndex = 33
        Label31.Text = "16"" H"
        Label33.AutoSize = True
        Label33.Location = New System.Drawing.Point(62, 42)
        Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(30, 15)
        Label33.TabIndex = 32
        Label33.Text = "8"" H"
        Ex_Fabric_3.Image = CType(resources.GetObject("Ex_Fabric_3.Image"), System.Drawing.Image)
        Ex_Fabric_3.Location = New System.Drawing.Point(18, 264)
        Ex_Fabric_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_3.Name = "Ex_Fabric_3"
        Ex_Fabric_3.Size = New System.Drawing.Size(115, 96)
        Ex_Fabric_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_3.TabIndex = 31
        Ex_Fabric_3.TabStop = False
        Ex_Fabric_3.Tag = "3"
        Ex_Fabric_2.Image = CType(resources.GetObject("Ex_Fabric_2.Image"), System.Drawing.Image)
        Ex_Fabric_2.Location = New System.Drawing.Point(18, 152)
        Ex_Fabric_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_2.Name = "Ex_Fabric_2"
        Ex_Fabric_2.Size = New System.Drawing.Size(134, 83)
        Ex_Fabric_2.TabIndex = 30
        Ex_Fabric_2.TabStop = False
        Ex_Fabric_2.Tag = "2"
        Ex_Fabric_1.Image = CType(resources.GetObject("Ex_Fabric_1.Image"), System.Drawing.Image)
        Ex_Fabric_1.Location = New System.Drawing.Point(18, 68)
        Ex_Fabric_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_1.Name = "Ex_Fabric_1"
        Ex_Fabric_1.Size = New System.Drawing.Size(115, 48)
        Ex_Fabric_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_1.TabIndex = 29
        Ex_Fabric_1.TabStop = False
        Ex_Fabric_1.Tag = "1"
        Ex_Fabric_0.Image = CType(resources.GetObject("Ex_Fabric_0.Image"), System.Drawing.Image)
        Ex_Fabric_0.Location = New System.Drawing.Point(18, 12)
        Ex_Fabric_0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Fabric_0.Name = "Ex_Fabric_0"
        Ex_Fabric_0.Size = New System.Drawing.Size(115, 24)
        Ex_Fabric_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Ex_Fabric_0.TabIndex = 28
        Ex_Fabric_0.TabStop = False
        Ex_Fabric_0.Tag = "0"
        TabPage26.BackColor = System.Drawing.Color.White
        TabPage26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TabPage26.Controls.Add(Label119)
        TabPage26.Controls.Add(Ex_Technology_1)
        TabPage26.Controls.Add(Label120)
        TabPage26.Controls.Add(Ex_Technology_4)
        TabPage26.Controls.Add(Ex_Technology_6)
        TabPage26.Controls.Add(Label89)
        TabPage26.Controls.Add(Ex_Technology_3)
        TabPage26.Controls.Add(Label88)
        TabPage26.Controls.Add(Label121)
        TabPage26.Controls.Add(Ex_Technology_2)
        TabPage26.Controls.Add(Label122)
        TabPage26.Controls.Add(Ex_Technology_5)
        TabPage26.Location = New System.Drawing.Point(4, 24)
        TabPage26.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        TabPage26.Name = "TabPage26"
        TabPage26.Size = New System.Drawing.Size(333, 422)
        TabPage26.TabIndex = 2
        TabPage26.Text = "Fabric Technology Tiles"
        Label119.AutoSize = True
        Label119.Location = New System.Drawing.Point(222, 396)
        Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label119.Name = "Label119"
        Label119.Size = New System.Drawing.Size(36, 15)
        Label119.TabIndex = 69
        Label119.Text = "32"" H"
        Ex_Technology_1.Image = CType(resources.GetObject("Ex_Technology_1.Image"), System.Drawing.Image)
        Ex_Technology_1.Location = New System.Drawing.Point(18, 12)
        Ex_Technology_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Technology_1.Name = "Ex_Technology_1"
        Ex_Technology_1.Size = New System.Drawing.Size(134, 55)
        Ex_Technology_1.TabIndex = 3
        Ex_Technology_1.TabStop = False
        Ex_Technology_1.Tag = "1"
        Label120.AutoSize = True
        Label120.Location = New System.Drawing.Point(62, 339)
        Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label120.Name = "Label120"
        Label120.Size = New System.Drawing.Size(36, 15)
        Label120.TabIndex = 68
        Label120.Text = "16"" H"
        Ex_Technology_4.Image = CType(resources.GetObject("Ex_Technology_4.Image"), System.Drawing.Image)
        Ex_Technology_4.Location = New System.Drawing.Point(175, 12)
        Ex_Technology_4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Technology_4.Name = "Ex_Technology_4"
        Ex_Technology_4.Size = New System.Drawing.Size(134, 111)
        Ex_Technology_4.TabIndex = 4
        Ex_Technology_4.TabStop = False
        Ex_Technology_4.Tag = "3"
        Ex_Technology_6.Image = CType(resources.GetObject("Ex_Technology_6.Image"), System.Drawing.Image)
        Ex_Technology_6.Location = New System.Drawing.Point(175, 282)
        Ex_Technology_6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Technology_6.Name = "Ex_Technology_6"
        Ex_Technology_6.Size = New System.Drawing.Size(134, 111)
        Ex_Technology_6.TabIndex = 67
        Ex_Technology_6.TabStop = False
        Ex_Technology_6.Tag = "3"
        Label89.AutoSize = True
        Label89.Location = New System.Drawing.Point(62, 69)
        Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(36, 15)
        Label89.TabIndex = 7
        Label89.Text = "16"" H"
        Ex_Technology_3.Image = CType(resources.GetObject("Ex_Technology_3.Image"), System.Drawing.Image)
        Ex_Technology_3.Location = New System.Drawing.Point(18, 282)
        Ex_Technology_3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Technology_3.Name = "Ex_Technology_3"
        Ex_Technology_3.Size = New System.Drawing.Size(134, 55)
        Ex_Technology_3.TabIndex = 66
        Ex_Technology_3.TabStop = False
        Ex_Technology_3.Tag = "1"
        Label88.AutoSize = True
        Label88.Location = New System.Drawing.Point(222, 123)
        Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(36, 15)
        Label88.TabIndex = 8
        Label88.Text = "32"" H"
        Label121.AutoSize = True
        Label121.Location = New System.Drawing.Point(222, 260)
        Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label121.Name = "Label121"
        Label121.Size = New System.Drawing.Size(36, 15)
        Label121.TabIndex = 65
        Label121.Text = "32"" H"
        Ex_Technology_2.Image = CType(resources.GetObject("Ex_Technology_2.Image"), System.Drawing.Image)
        Ex_Technology_2.Location = New System.Drawing.Point(18, 147)
        Ex_Technology_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Technology_2.Name = "Ex_Technology_2"
        Ex_Technology_2.Size = New System.Drawing.Size(134, 55)
        Ex_Technology_2.TabIndex = 62
        Ex_Technology_2.TabStop = False
        Ex_Technology_2.Tag = "1"
        Label122.AutoSize = True
        Label122.Location = New System.Drawing.Point(62, 204)
        Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label122.Name = "Label122"
        Label122.Size = New System.Drawing.Size(36, 15)
        Label122.TabIndex = 64
        Label122.Text = "16"" H"
        Ex_Technology_5.Image = CType(resources.GetObject("Ex_Technology_5.Image"), System.Drawing.Image)
        Ex_Technology_5.Location = New System.Drawing.Point(175, 147)
        Ex_Technology_5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Ex_Technology_5.Name = "Ex_Technology_5"
        Ex_Technology_5.Size = New System.Drawing.Size(134, 111)
        Ex_Technology_5.TabIndex = 63
        Ex_Technology_5.TabStop = False
        Ex_Technology_5.Tag = "3"
        ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        MnuToolBar.AutoSize = False
        MnuToolBar.Dock = System.Windows.Forms.DockStyle.None
        MnuToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {btNew, btOpen, btSave, ToolStripSeparator13, btPrint, btPrintPreview, ToolStripSeparator14, btPN, btCatalogView, btGraphic, ToolStripSeparator15, btOnTop, btStatus, btToolTip, ToolStripSeparator16, btHelp, btExit})
        MnuToolBar.Location = New System.Drawing.Point(0, 29)
        MnuToolBar.Name = "MnuToolBar"
        MnuToolBar.Size = New System.Drawing.Size(1168, 29)
        MnuToolBar.TabIndex = 93
        btNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btNew.Image = CType(resources.GetObject("btNew.Image"), System.Drawing.Image)
        btNew.ImageTransparentColor = System.Drawing.Color.White
        btNew.Name = "btNew"
        btNew.Size = New System.Drawing.Size(23, 26)
        btNew.Tag = "New"
        btNew.ToolTipText = "New panel type"
        AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(1029, 606)
        Controls.Add(StatusBar)
        Controls.Add(mnuMain)
        Controls.Add(pnlGroup)
        Controls.Add(MnuToolBar)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        KeyPreview = True
        Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        MaximizeBox = False
        MaximumSize = New System.Drawing.Size(1045, 645)
        MinimizeBox = False
        MinimumSize = New System.Drawing.Size(1045, 645)
        Name = "frmBuilder"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "frmBuilder_HC"
        TopMost = True
        StatusBar.ResumeLayout(False)
        StatusBar.PerformLayout()
        mnuMain.ResumeLayout(False)
        mnuMain.PerformLayout()
        CType(Ex_BaseFrame_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_BaseFrame_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_BaseFrame_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_BaseFrame_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_BaseFrame_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_BaseFrame_2, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        CType(PanelOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage6.ResumeLayout(False)
        TabPage6.PerformLayout()
        CType(Ex_OpenBaseFrame_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_OpenBaseFrame_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_OpenBaseFrame_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_OpenBaseFrame_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_OpenBaseFrame_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_OpenBaseFrame_2, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage17.ResumeLayout(False)
        TabPage17.PerformLayout()
        CType(Ex_Special_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Special_0, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page4.ResumeLayout(False)
        TabPage9.ResumeLayout(False)
        TabPage9.PerformLayout()
        CType(Ex_WoodSet_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_WoodSet_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_WoodSet_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_WoodSet_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_WoodSet_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_WoodSet_2, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page8.ResumeLayout(False)
        Tab_Page5.ResumeLayout(False)
        Tab_Page9.ResumeLayout(False)
        TabPage12.ResumeLayout(False)
        TabPage12.PerformLayout()
        CType(Ex_Fab_Green7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green8, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage11.ResumeLayout(False)
        TabPage11.PerformLayout()
        CType(Ex_Fab_Green_Tech6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green_Tech3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green_Tech5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green_Tech2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green_Tech4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fab_Green_Tech1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        mnuPopupPanel.ResumeLayout(False)
        CType(Ex_Laminate1, System.ComponentModel.ISupportInitialize).EndInit()
        mnuPopupTile.ResumeLayout(False)
        TabPage23.ResumeLayout(False)
        TabPage23.PerformLayout()
        CType(Ex_Laminate_Tech4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate_Tech1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate_Tech2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate_Tech5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate_Tech3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate_Tech6, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page13.ResumeLayout(False)
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        CType(Ex_Glass1, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage8.ResumeLayout(False)
        TabPage8.PerformLayout()
        CType(EX_Open1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate3, System.ComponentModel.ISupportInitialize).EndInit()
        pnlTopCap.ResumeLayout(False)
        pnlTopCap.PerformLayout()
        CType(picTopTrimOption, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page11.ResumeLayout(False)
        TabPage25.ResumeLayout(False)
        TabPage25.PerformLayout()
        CType(Ex_Laminate8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Laminate0, System.ComponentModel.ISupportInitialize).EndInit()
        picHeightBox.ResumeLayout(False)
        picHeightBox.PerformLayout()
        pnlSideLabel.ResumeLayout(False)
        pnlSideLabel.PerformLayout()
        InsidePanel_2.ResumeLayout(False)
        OutsidePanel_0.ResumeLayout(False)
        lblWorkSurfacePower2.ResumeLayout(False)
        lblStandardHeightPower2.ResumeLayout(False)
        lblWorkSurfacePower1.ResumeLayout(False)
        lblStandardHeightPower1.ResumeLayout(False)
        lblBeltlinePower2.ResumeLayout(False)
        lblBeltlinePower1.ResumeLayout(False)
        OutsidePanel_2.ResumeLayout(False)
        OutsidePanel_raceway.ResumeLayout(False)
        OutsidePanel_raceway.PerformLayout()
        bRacewayPower2.ResumeLayout(False)
        bRacewayPower1.ResumeLayout(False)
        pnlType.ResumeLayout(False)
        InsidePanel_3.ResumeLayout(False)
        OutsidePanel_3.ResumeLayout(False)
        InsidePanel_raceway.ResumeLayout(False)
        InsidePanel_raceway.PerformLayout()
        bRacewayPower4.ResumeLayout(False)
        bRacewayPower3.ResumeLayout(False)
        InsidePanel_1.ResumeLayout(False)
        InsidePanel_0.ResumeLayout(False)
        lblWorkSurfacePower4.ResumeLayout(False)
        lblStandardHeightPower4.ResumeLayout(False)
        lblWorkSurfacePower3.ResumeLayout(False)
        lblStandardHeightPower3.ResumeLayout(False)
        lblBeltlinePower4.ResumeLayout(False)
        lblBeltlinePower3.ResumeLayout(False)
        OutsidePanel_1.ResumeLayout(False)
        PanelTypeTooBar.ResumeLayout(False)
        PanelTypeTooBar.PerformLayout()
        CType(C1DockingTab, System.ComponentModel.ISupportInitialize).EndInit()
        C1DockingTab.ResumeLayout(False)
        pnlProperty.ResumeLayout(False)
        pnlProperty.PerformLayout()
        CType(C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        C1DockingTab1.ResumeLayout(False)
        C1DockingTabPage1.ResumeLayout(False)
        C1DockingTabPage2.ResumeLayout(False)
        pnlGroup.ResumeLayout(False)
        pnlDesign.ResumeLayout(False)
        pnlPartnumber3.ResumeLayout(False)
        pnlPartnumber3.PerformLayout()
        CType(lblFrame3OPT, System.ComponentModel.ISupportInitialize).EndInit()
        pnlPartnumber0.ResumeLayout(False)
        pnlPartnumber0.PerformLayout()
        CType(lblFrame0OPT, System.ComponentModel.ISupportInitialize).EndInit()
        pnlPartnumber2.ResumeLayout(False)
        pnlPartnumber2.PerformLayout()
        CType(lblFrame2OPT, System.ComponentModel.ISupportInitialize).EndInit()
        pnlPartnumber1.ResumeLayout(False)
        pnlPartnumber1.PerformLayout()
        CType(lblFrame1OPT, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page2.ResumeLayout(False)
        TabPage5.ResumeLayout(False)
        TabPage5.PerformLayout()
        CType(Ex_Slat_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Slat_0, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage21.ResumeLayout(False)
        TabPage21.PerformLayout()
        CType(Ex_Slat_Tech1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Slat_Tech2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Slat_Tech3, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page3.ResumeLayout(False)
        TabPage7.ResumeLayout(False)
        TabPage7.PerformLayout()
        CType(Ex_Markboard_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Markboard_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Markboard_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Markboard_0, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page7.ResumeLayout(False)
        tbglasspanel.ResumeLayout(False)
        tbglasspanel.PerformLayout()
        CType(PanelOptions2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_RC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_RC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_RC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_RC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_RC0, System.ComponentModel.ISupportInitialize).EndInit()
        tbglassNRW.ResumeLayout(False)
        tbglassNRW.PerformLayout()
        CType(PanelOptions5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_NRC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_NRC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_NRC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_NRC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_GlassFrame_NRC0, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page6.ResumeLayout(False)
        TabPage13.ResumeLayout(False)
        TabPage13.PerformLayout()
        CType(Ex_AddFrame_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_0, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage10.ResumeLayout(False)
        TabPage10.PerformLayout()
        CType(Ex_AddFrame_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_AddFrame_3, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page10.ResumeLayout(False)
        TabPage24.ResumeLayout(False)
        TabPage24.PerformLayout()
        CType(Ex_Steel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Steel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Steel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Steel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Steel0, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page0.ResumeLayout(False)
        TabPage19.ResumeLayout(False)
        TabPage19.PerformLayout()
        CType(Ex_Wood_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Wood_0, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage22.ResumeLayout(False)
        TabPage22.PerformLayout()
        CType(Wood_Tech1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Wood_Tech4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Wood_Tech2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Wood_Tech5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Wood_Tech3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Wood_Tech6, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page12.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        CType(Ex_SlidingDoor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_SlidingDoor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_SlidingDoor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PanelOptions6, System.ComponentModel.ISupportInitialize).EndInit()
        Tab_Page1.ResumeLayout(False)
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        CType(Ex_Fabric_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Fabric_0, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage26.ResumeLayout(False)
        TabPage26.PerformLayout()
        CType(Ex_Technology_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Technology_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Technology_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Technology_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Technology_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Ex_Technology_5, System.ComponentModel.ISupportInitialize).EndInit()
        MnuToolBar.ResumeLayout(False)
        MnuToolBar.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
