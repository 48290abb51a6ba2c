<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColorPicker
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCurrentColor = New System.Windows.Forms.Label()
        Me.txtColor_10 = New System.Windows.Forms.TextBox()
        Me.txtColor_9 = New System.Windows.Forms.TextBox()
        Me.txtColor_8 = New System.Windows.Forms.TextBox()
        Me.txtColor_7 = New System.Windows.Forms.TextBox()
        Me.txtColor_6 = New System.Windows.Forms.TextBox()
        Me.txtColor_5 = New System.Windows.Forms.TextBox()
        Me.txtColor_4 = New System.Windows.Forms.TextBox()
        Me.txtColor_3 = New System.Windows.Forms.TextBox()
        Me.txtColor_2 = New System.Windows.Forms.TextBox()
        Me.txtColor_1 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtColorCode = New System.Windows.Forms.TextBox()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.lblColorText = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.picFullBottom = New System.Windows.Forms.PictureBox()
        Me.picFullTop = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.picGrayShades = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picStandardColors = New System.Windows.Forms.PictureBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.picFullBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFullTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picGrayShades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picStandardColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblCurrentColor)
        Me.Panel1.Controls.Add(Me.txtColor_10)
        Me.Panel1.Controls.Add(Me.txtColor_9)
        Me.Panel1.Controls.Add(Me.txtColor_8)
        Me.Panel1.Controls.Add(Me.txtColor_7)
        Me.Panel1.Controls.Add(Me.txtColor_6)
        Me.Panel1.Controls.Add(Me.txtColor_5)
        Me.Panel1.Controls.Add(Me.txtColor_4)
        Me.Panel1.Controls.Add(Me.txtColor_3)
        Me.Panel1.Controls.Add(Me.txtColor_2)
        Me.Panel1.Controls.Add(Me.txtColor_1)
        Me.Panel1.Location = New System.Drawing.Point(11, 63)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(406, 297)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(287, 185)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Current Color"
        '
        'lblCurrentColor
        '
        Me.lblCurrentColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lblCurrentColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrentColor.Location = New System.Drawing.Point(287, 97)
        Me.lblCurrentColor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCurrentColor.Name = "lblCurrentColor"
        Me.lblCurrentColor.Size = New System.Drawing.Size(92, 88)
        Me.lblCurrentColor.TabIndex = 10
        '
        'txtColor_10
        '
        Me.txtColor_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_10.Location = New System.Drawing.Point(148, 234)
        Me.txtColor_10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_10.Name = "txtColor_10"
        Me.txtColor_10.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_10.TabIndex = 9
        Me.txtColor_10.Tag = "10"
        '
        'txtColor_9
        '
        Me.txtColor_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_9.Location = New System.Drawing.Point(148, 182)
        Me.txtColor_9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_9.Name = "txtColor_9"
        Me.txtColor_9.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_9.TabIndex = 8
        Me.txtColor_9.Tag = "9"
        '
        'txtColor_8
        '
        Me.txtColor_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_8.Location = New System.Drawing.Point(148, 129)
        Me.txtColor_8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_8.Name = "txtColor_8"
        Me.txtColor_8.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_8.TabIndex = 7
        Me.txtColor_8.Tag = "8"
        '
        'txtColor_7
        '
        Me.txtColor_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_7.Location = New System.Drawing.Point(148, 77)
        Me.txtColor_7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_7.Name = "txtColor_7"
        Me.txtColor_7.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_7.TabIndex = 6
        Me.txtColor_7.Tag = "7"
        '
        'txtColor_6
        '
        Me.txtColor_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_6.Location = New System.Drawing.Point(148, 25)
        Me.txtColor_6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_6.Name = "txtColor_6"
        Me.txtColor_6.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_6.TabIndex = 5
        Me.txtColor_6.Tag = "6"
        '
        'txtColor_5
        '
        Me.txtColor_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_5.Location = New System.Drawing.Point(16, 234)
        Me.txtColor_5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_5.Name = "txtColor_5"
        Me.txtColor_5.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_5.TabIndex = 4
        Me.txtColor_5.Tag = "5"
        '
        'txtColor_4
        '
        Me.txtColor_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_4.Location = New System.Drawing.Point(16, 182)
        Me.txtColor_4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_4.Name = "txtColor_4"
        Me.txtColor_4.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_4.TabIndex = 3
        Me.txtColor_4.Tag = "4"
        '
        'txtColor_3
        '
        Me.txtColor_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_3.Location = New System.Drawing.Point(16, 129)
        Me.txtColor_3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_3.Name = "txtColor_3"
        Me.txtColor_3.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_3.TabIndex = 2
        Me.txtColor_3.Tag = "3"
        '
        'txtColor_2
        '
        Me.txtColor_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_2.Location = New System.Drawing.Point(16, 77)
        Me.txtColor_2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_2.Name = "txtColor_2"
        Me.txtColor_2.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_2.TabIndex = 1
        Me.txtColor_2.Tag = "2"
        '
        'txtColor_1
        '
        Me.txtColor_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtColor_1.Location = New System.Drawing.Point(16, 25)
        Me.txtColor_1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColor_1.Name = "txtColor_1"
        Me.txtColor_1.Size = New System.Drawing.Size(109, 27)
        Me.txtColor_1.TabIndex = 0
        Me.txtColor_1.Tag = "1"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtColorCode)
        Me.Panel2.Controls.Add(Me.lblColor)
        Me.Panel2.Controls.Add(Me.lblColorText)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Location = New System.Drawing.Point(437, 12)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(458, 348)
        Me.Panel2.TabIndex = 6
        '
        'txtColorCode
        '
        Me.txtColorCode.Location = New System.Drawing.Point(319, 295)
        Me.txtColorCode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtColorCode.Name = "txtColorCode"
        Me.txtColorCode.Size = New System.Drawing.Size(116, 27)
        Me.txtColorCode.TabIndex = 8
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.Color.White
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColor.Location = New System.Drawing.Point(184, 295)
        Me.lblColor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(26, 27)
        Me.lblColor.TabIndex = 6
        '
        'lblColorText
        '
        Me.lblColorText.BackColor = System.Drawing.Color.White
        Me.lblColorText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColorText.Location = New System.Drawing.Point(70, 295)
        Me.lblColorText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColorText.Name = "lblColorText"
        Me.lblColorText.Size = New System.Drawing.Size(106, 27)
        Me.lblColorText.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(228, 300)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Color Code:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 300)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Color:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.picFullBottom)
        Me.GroupBox3.Controls.Add(Me.picFullTop)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 86)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(437, 197)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Full Color Palette"
        '
        'picFullBottom
        '
        Me.picFullBottom.Location = New System.Drawing.Point(11, 114)
        Me.picFullBottom.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picFullBottom.Name = "picFullBottom"
        Me.picFullBottom.Size = New System.Drawing.Size(415, 74)
        Me.picFullBottom.TabIndex = 1
        Me.picFullBottom.TabStop = False
        '
        'picFullTop
        '
        Me.picFullTop.Location = New System.Drawing.Point(11, 31)
        Me.picFullTop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picFullTop.Name = "picFullTop"
        Me.picFullTop.Size = New System.Drawing.Size(415, 74)
        Me.picFullTop.TabIndex = 0
        Me.picFullTop.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.picGrayShades)
        Me.GroupBox2.Location = New System.Drawing.Point(277, 12)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(171, 74)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Gray Shades"
        '
        'picGrayShades
        '
        Me.picGrayShades.Location = New System.Drawing.Point(11, 28)
        Me.picGrayShades.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picGrayShades.Name = "picGrayShades"
        Me.picGrayShades.Size = New System.Drawing.Size(144, 31)
        Me.picGrayShades.TabIndex = 0
        Me.picGrayShades.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picStandardColors)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(245, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Standard Colors"
        '
        'picStandardColors
        '
        Me.picStandardColors.Location = New System.Drawing.Point(11, 28)
        Me.picStandardColors.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picStandardColors.Name = "picStandardColors"
        Me.picStandardColors.Size = New System.Drawing.Size(216, 31)
        Me.picStandardColors.TabIndex = 0
        Me.picStandardColors.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(11, 12)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 32)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save Color"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(164, 12)
        Me.btnLoad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(104, 32)
        Me.btnLoad.TabIndex = 4
        Me.btnLoad.Text = "&Load Color"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(313, 12)
        Me.btnReset.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(104, 32)
        Me.btnReset.TabIndex = 5
        Me.btnReset.Text = "&Default Color"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(11, 383)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(100, 32)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(317, 383)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Enabled = False
        Me.btnAdd.Location = New System.Drawing.Point(437, 383)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(177, 32)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "<<==  &Add Custom Color"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(796, 383)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(100, 32)
        Me.btnHelp.TabIndex = 8
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'frmColorPicker
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(905, 426)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColorPicker"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Panel Builder - Color Picker"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.picFullBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFullTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.picGrayShades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picStandardColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtColor_1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentColor As System.Windows.Forms.Label
    Friend WithEvents txtColor_10 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblColorText As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtColorCode As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents picStandardColors As System.Windows.Forms.PictureBox
    Friend WithEvents picGrayShades As System.Windows.Forms.PictureBox
    Friend WithEvents picFullBottom As System.Windows.Forms.PictureBox
    Friend WithEvents picFullTop As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

End Class
