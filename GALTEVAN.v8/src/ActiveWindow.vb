' Brings a top-level window to the foreground by finding it through user32 FindWindow, first by
' class name and, if that fails and a title is given, by window title. It can show and restore the
' window before calling SetForegroundWindow, and any failure, including an exception, returns
' False instead of raising.
Imports System.Runtime.InteropServices
#Disable Warning CA1416 ' Plattformkompatibilität überprüfen
Public Class ActiveWindow
    Private Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA" ( _
            ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function GetForegroundWindow Lib "user32.dll" Alias "GetForegroundWindow" () As Integer
    Private Declare Function ShowWindow Lib "user32.dll" Alias "ShowWindow" ( _
         ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer

    Private Const SW_RESTORE As Int16 = 9
    Private Const SW_SHOW As Int16 = 5
    Private Declare Function SetForegroundWindow Lib "user32.dll" Alias "SetForegroundWindow" ( _
                         ByVal hwnd As Integer) As Integer

    Public Shared Function App_Activate(Optional ByVal Title As String = "", _
             Optional ByVal ClassName As String = "", Optional ByVal _
            RestoreWindow As Boolean = False) As Boolean

        Try

            Dim lhWnd As Integer
            Dim NapWnd As String

            If ClassName <> "" Then
                NapWnd = Nothing
                lhWnd = FindWindow(ClassName, NapWnd)

                ' A handle of 0 or 1 counts as not found, and without a title there is nothing to
                ' fall back on.
                If (lhWnd = 0 Or lhWnd = 1) And Title = "" Then
                    Return False
                ElseIf (lhWnd = 0 Or lhWnd = 1) And Title <> "" Then
                    NapWnd = Nothing
                    lhWnd = FindWindow(NapWnd, Title)
                    If lhWnd = 0 Or lhWnd = 1 Then
                        Return False
                    End If
                End If
            ElseIf Title <> "" Then
                NapWnd = Nothing
                lhWnd = FindWindow(NapWnd, Title)
                If lhWnd = 0 Or lhWnd = 1 Then
                    Return False
                End If
            Else    'einer der beiden argumente muss übergeben sein
                Return False
            End If

            ' SW_SHOW followed by SW_RESTORE returns a minimized window to its normal size before
            ' it gets the focus.
            If RestoreWindow = True Then
                ShowWindow(lhWnd, SW_SHOW)
                ShowWindow(lhWnd, SW_RESTORE)
            End If
            System.Windows.Forms.Application.DoEvents()
            ' The handle variable is reused to hold the result, and a zero result becomes False
            ' below.
            lhWnd = SetForegroundWindow(lhWnd)

            If lhWnd = 0 Then Return False
            Return True

        Catch
            ' Clearing the legacy Err object keeps the swallowed exception from reaching later Err
            ' checks.
            Err.Clear()
            Return False
        End Try

    End Function
End Class
#Enable Warning CA1416 ' Plattformkompatibilität überprüfen
