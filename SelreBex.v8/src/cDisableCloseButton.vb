''' <summary>
''' Takes the close button off a form's title bar, so that the form closes only from its own code.
''' </summary>
Public Class cDisableCloseButton
    Public Sub DisableCloseButton(ByVal hWnd As IntPtr)
        Dim frm As Form = TryCast(Control.FromHandle(hWnd), Form)
        If frm IsNot Nothing Then frm.ControlBox = False
    End Sub
End Class
