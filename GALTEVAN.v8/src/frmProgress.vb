''' <summary>
''' Progress form whose close button only hides it, leaving it reusable.
''' </summary>
Public Class frmProgress

    Private Sub bntClose_Click(sender As Object, e As EventArgs) Handles bntClose.Click
        Me.Hide()
    End Sub
End Class
