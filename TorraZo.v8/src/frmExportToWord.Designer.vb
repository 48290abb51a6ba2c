<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToWord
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstPanelTypes = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSize = New System.Windows.Forms.ComboBox()
        Me.bntExist = New System.Windows.Forms.Button()
        Me.bntNew = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.bntOpen = New System.Windows.Forms.Button()
        Me.txtDoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bntOk = New System.Windows.Forms.Button()
        Me.bntSave = New System.Windows.Forms.Button()
        Me.bntClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstPanelTypes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 20)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(197, 245)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Panel Types"
        '
        'lstPanelTypes
        '
        Me.lstPanelTypes.CheckOnClick = True
        Me.lstPanelTypes.FormattingEnabled = True
        Me.lstPanelTypes.Location = New System.Drawing.Point(8, 22)
        Me.lstPanelTypes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lstPanelTypes.Name = "lstPanelTypes"
        Me.lstPanelTypes.Size = New System.Drawing.Size(180, 202)
        Me.lstPanelTypes.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbSize)
        Me.GroupBox2.Controls.Add(Me.bntExist)
        Me.GroupBox2.Controls.Add(Me.bntNew)
        Me.GroupBox2.Location = New System.Drawing.Point(228, 20)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(197, 245)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Export Options"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 175)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Size:"
        '
        'cmbSize
        '
        Me.cmbSize.FormattingEnabled = True
        Me.cmbSize.Items.AddRange(New Object() {"100%", "25%", "50%", "75%"})
        Me.cmbSize.Location = New System.Drawing.Point(76, 171)
        Me.cmbSize.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbSize.Name = "cmbSize"
        Me.cmbSize.Size = New System.Drawing.Size(111, 28)
        Me.cmbSize.TabIndex = 2
        Me.cmbSize.Text = "100%"
        '
        'bntExist
        '
        Me.bntExist.Location = New System.Drawing.Point(8, 97)
        Me.bntExist.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bntExist.Name = "bntExist"
        Me.bntExist.Size = New System.Drawing.Size(180, 37)
        Me.bntExist.TabIndex = 1
        Me.bntExist.Text = "Exist Document"
        Me.bntExist.UseVisualStyleBackColor = True
        '
        'bntNew
        '
        Me.bntNew.Location = New System.Drawing.Point(8, 29)
        Me.bntNew.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bntNew.Name = "bntNew"
        Me.bntNew.Size = New System.Drawing.Size(180, 37)
        Me.bntNew.TabIndex = 0
        Me.bntNew.Text = "New Document"
        Me.bntNew.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bntOpen)
        Me.GroupBox3.Controls.Add(Me.txtDoc)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 274)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(415, 62)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'bntOpen
        '
        Me.bntOpen.Location = New System.Drawing.Point(375, 17)
        Me.bntOpen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bntOpen.Name = "bntOpen"
        Me.bntOpen.Size = New System.Drawing.Size(32, 35)
        Me.bntOpen.TabIndex = 2
        Me.bntOpen.Text = "..."
        Me.bntOpen.UseVisualStyleBackColor = True
        '
        'txtDoc
        '
        Me.txtDoc.Location = New System.Drawing.Point(87, 20)
        Me.txtDoc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.Size = New System.Drawing.Size(287, 27)
        Me.txtDoc.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Document:"
        '
        'bntOk
        '
        Me.bntOk.Location = New System.Drawing.Point(12, 352)
        Me.bntOk.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bntOk.Name = "bntOk"
        Me.bntOk.Size = New System.Drawing.Size(85, 40)
        Me.bntOk.TabIndex = 3
        Me.bntOk.Text = "Export"
        Me.bntOk.UseVisualStyleBackColor = True
        '
        'bntSave
        '
        Me.bntSave.Location = New System.Drawing.Point(176, 352)
        Me.bntSave.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bntSave.Name = "bntSave"
        Me.bntSave.Size = New System.Drawing.Size(85, 40)
        Me.bntSave.TabIndex = 4
        Me.bntSave.Text = "Save"
        Me.bntSave.UseVisualStyleBackColor = True
        '
        'bntClose
        '
        Me.bntClose.Location = New System.Drawing.Point(340, 352)
        Me.bntClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.bntClose.Name = "bntClose"
        Me.bntClose.Size = New System.Drawing.Size(85, 40)
        Me.bntClose.TabIndex = 5
        Me.bntClose.Text = "Close"
        Me.bntClose.UseVisualStyleBackColor = True
        '
        'frmExportToWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(443, 406)
        Me.Controls.Add(Me.bntClose)
        Me.Controls.Add(Me.bntSave)
        Me.Controls.Add(Me.bntOk)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "frmExportToWord"
        Me.Text = "Exporting to Word"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSize As System.Windows.Forms.ComboBox
    Friend WithEvents bntExist As System.Windows.Forms.Button
    Friend WithEvents bntNew As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents bntOpen As System.Windows.Forms.Button
    Friend WithEvents txtDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bntOk As System.Windows.Forms.Button
    Friend WithEvents bntSave As System.Windows.Forms.Button
    Friend WithEvents bntClose As System.Windows.Forms.Button
    Friend WithEvents lstPanelTypes As System.Windows.Forms.CheckedListBox
End Class
