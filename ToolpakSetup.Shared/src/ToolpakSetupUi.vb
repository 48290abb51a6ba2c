Public Module ToolpakSetupUi

    ''' <summary>Shows the setup-complete dialog with the correct product name and version.</summary>
    Public Sub ShowComplete(context As ToolpakSetupContext, version As String)
        ' ShowDialog blocks until the user closes the form, and Using disposes it afterwards.
        Using frm As New frmSetupCompleted()
            frm.Label4.Text = context.ProductDisplayName & vbCrLf & "Installation Complete"
            frm.Label2.Text = "Version: " & version
            frm.Text = context.ProductDisplayName
            frm.ShowDialog()
        End Using
    End Sub

End Module
