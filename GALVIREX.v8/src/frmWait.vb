''' <summary>
''' Adds no members or behavior of its own; the class body is empty.
''' </summary>
Public Class frmWait


End Class
