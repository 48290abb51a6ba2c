Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

''' <summary>
''' Captures a control's client area as it currently appears on screen. Windows covering the
''' control, or off-screen parts, are captured as whatever is shown there.
''' </summary>
Public Class cCaptureScreen
    Private Const SRCCOPY = 13369376

    Private Declare Auto Function BitBlt Lib "gdi32.dll" Alias "BitBlt" _
    (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

    'Capture control image (Ctrl = control to capture)
    Public Function GetFormImage(ByVal Ctrl As Control) As Bitmap
        'Get image of control, specified as a parameter, and return it as a bitmap
        'Determine the size of the "Capture" to make
        Dim width As Integer = Ctrl.ClientSize.Width
        ' A zero width or height, for example when the form is minimized, gives a 1-pixel bitmap,
        ' as New Bitmap takes no zero size.
        Dim height As Integer = Ctrl.ClientSize.Height

        'Create a new 32-bit bitmap image
        Dim map As New Bitmap(Math.Max(1, width), Math.Max(1, height))

        'Create a graphics object to draw with
        Dim target As Graphics = Nothing
        Try
            target = Graphics.FromImage(map)

            ' Get image from screen (on which it was painted)
            target.CopyFromScreen(Ctrl.PointToScreen(New Point(Ctrl.ClientRectangle.X, Ctrl.ClientRectangle.Y)), New Point(0, 0), map.Size)
        Catch
            map.Dispose()
            Throw
        Finally
            ' Only the Graphics is released here. The caller owns the returned bitmap and must dispose
            ' it.
            If target IsNot Nothing Then target.Dispose()
        End Try
        'Return image of the control to the calling function
        Return map
    End Function

End Class
