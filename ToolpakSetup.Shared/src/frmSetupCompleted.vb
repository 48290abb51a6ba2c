''' <summary>
''' Declares the frmSetupCompleted class, whose body declares no fields, properties or methods.
''' </summary>
Public Class frmSetupCompleted
End Class
