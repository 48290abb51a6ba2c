''' <summary>
''' The builders' drag cursors: 1 while a tile is dragged, 6 where it may not be dropped. The custom
''' cursor art is not in the code base, so the system's cursors stand in for it.
''' </summary>
Public Class cCursor
    Public customCursors(6) As Cursor

    Public Sub LoadCustomCursors()
        customCursors(0) = Cursors.Default
        customCursors(1) = Cursors.SizeAll
        customCursors(2) = Cursors.Hand
        customCursors(3) = Cursors.Cross
        customCursors(4) = Cursors.UpArrow
        customCursors(5) = Cursors.WaitCursor
        customCursors(6) = Cursors.No
    End Sub
End Class
