''' <summary>
''' Shows a non-blocking status message and pumps events so it paints at once.
''' </summary>
Public Class frmStatus
  Public Overloads Sub Show(ByVal Message As String)
    Me.Icon = iconicon
    lblStatus.Text = Message
    MyBase.Show()
    Application.DoEvents()
  End Sub
End Class
