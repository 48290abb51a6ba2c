<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        lblPrompt = New Label()
        txtInput = New TextBox()
        btnOk = New Button()
        btnCancel = New Button()
        SuspendLayout()
        ' 
        ' lblPrompt
        ' 
        lblPrompt.Location = New Point(12, 9)
        lblPrompt.Name = "lblPrompt"
        lblPrompt.Size = New Size(360, 80)
        lblPrompt.TabIndex = 0
        ' 
        ' txtInput
        ' 
        txtInput.Location = New Point(12, 95)
        txtInput.MaxLength = 75
        txtInput.Name = "txtInput"
        txtInput.Size = New Size(360, 22)
        txtInput.TabIndex = 1
        ' 
        ' btnOk
        ' 
        btnOk.Location = New Point(216, 128)
        btnOk.Name = "btnOk"
        btnOk.Size = New Size(75, 28)
        btnOk.TabIndex = 2
        btnOk.Text = "OK"
        ' 
        ' btnCancel
        ' 
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(297, 128)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(75, 28)
        btnCancel.TabIndex = 3
        btnCancel.Text = "Cancel"
        ' 
        ' frmInputBox
        ' 
        AcceptButton = btnOk
        CancelButton = btnCancel
        ClientSize = New Size(384, 168)
        Controls.Add(lblPrompt)
        Controls.Add(txtInput)
        Controls.Add(btnOk)
        Controls.Add(btnCancel)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmInputBox"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblPrompt As Label
    Friend WithEvents txtInput As TextBox
    Friend WithEvents btnOk As Button
    Friend WithEvents btnCancel As Button
End Class
