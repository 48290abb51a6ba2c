' Provides a small dialog for choosing a destination folder. The text box starts with the path
' given to the constructor, and the user can edit it or replace it with a folder browser. After
' the form closes, SaveTo returns the text box contents whichever button was pressed, so the
' caller must read DialogResult to tell OK from Cancel.
Imports System.Windows.Forms
Public Class frmSaveAsBmp
    Sub New(ByVal sPath As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtPath.Text = sPath
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnfold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfold.Click
        Dim MyFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog()

        ' set browser form
        With MyFolderBrowser
            .ShowNewFolderButton = True
            .Description = "Select a location to save panel type:"
            ' If the browser is cancelled, the path already in the box stays as it was.
            If .ShowDialog() = DialogResult.OK Then
                txtPath.Text = .SelectedPath
            End If
        End With
    End Sub
    Public ReadOnly Property SaveTo() As String
        Get
            ' Returns the raw text, including any typed edits, and does not check that the folder
            ' exists.
            SaveTo = txtPath.Text
        End Get
    End Property
    Private Sub txtPath_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPath.MouseHover
        ' Resetting the tooltip on every hover keeps it in step with edits and shows long paths
        ' that the box cuts off.
        ToolTip1.SetToolTip(txtPath, txtPath.Text)
    End Sub
End Class
