''' <summary>
''' Asks for one line of text; OK hands it back through mPublic.m_ProjectName.
''' </summary>
Public Class frmInputBox

    ''' <summary>
    ''' Title, prompt and the text the box starts with. With Password set the text is hidden.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Title As String, ByVal Prompt As String, ByVal InputName As String, ByVal DefaultText As String, ByVal Password As Boolean) As DialogResult
        Me.Text = Title
        lblPrompt.Text = Prompt
        txtInput.Name = InputName
        txtInput.Text = DefaultText
        txtInput.UseSystemPasswordChar = Password
        txtInput.SelectAll()
        Return MyBase.ShowDialog()
    End Function

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        m_ProjectName = Trim(txtInput.Text)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
