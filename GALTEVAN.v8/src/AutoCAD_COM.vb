' Drives AutoCAD through its COM interface. Each helper builds a command string and passes it to
' acadCommand, which brings the AutoCAD window forward through the Win32 wrappers and then sends
' the string. The COM application and document are captured when an instance is created, so an
' instance must be made while a drawing is open.
Imports System.Runtime.InteropServices

Imports Autodesk.AutoCAD.ApplicationServices

Imports Autodesk.AutoCAD.DatabaseServices

Public Class AutoCAD_COM

    Public objACAD As Autodesk.AutoCAD.Interop.AcadApplication = Application.AcadApplication
    ''' <summary>
    ''' This is read once, at construction, and is never refreshed; acadCommand asks objACAD for the
    ''' current document instead.
    ''' </summary>
    Public objACADDoc As Autodesk.AutoCAD.Interop.AcadDocument = objACAD.ActiveDocument

    'Win32 Function Calls
    Public Declare Function FindWindow Lib "user32.dll" Alias _
        "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName _
        As String) As Integer

    Public Declare Function GetForegroundWindow Lib "user32.dll" Alias "GetForegroundWindow" () As Integer

    Public Declare Function ShowWindow Lib "user32.dll" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer

    Public Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer

    Public Const SW_RESTORE As Short = 9

    Public Const SW_SHOW As Short = 5

    'workspace constant
    Private Const WORKSPACE As String = "prjwrksp"

    ''' <summary>
    ''' The window is found by its exact caption. The trailing Chr(13) acts as Enter, so the command
    ''' runs. A COM failure is shown in a critical message box and is not thrown.
    ''' </summary>
    Public Sub acadCommand(ByVal ACADCmd As String)
        Try
            'Bring the AutoCAD window to the foreground
            App_Activate(objACAD.Caption)

            'Send ACAD command
            objACAD.ActiveDocument.SendCommand(ACADCmd & Chr(13))

        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Critical, "Send Command to AutoCAD - Error")
        End Try

    End Sub

    Public Sub sendPPCommand(ByVal symbol As String)
        acadCommand("PP " & symbol)
    End Sub

    Public Function getProgram() As String
        Return Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("program").ToString
    End Function

    ''' <summary>
    ''' This is true only when the PROGRAM system variable equals prjwrksp. The value is lowercased
    ''' first, so case is ignored.
    ''' </summary>
    Public Function isWorkSpace() As Boolean
        Dim result As Boolean
        Dim pg As String = getProgram()

        If pg <> Nothing And pg.ToLower = WORKSPACE Then
            result = True
        Else
            result = False
        End If
        Return result
    End Function

    Public Sub sendClipboardCommand(ByVal clip As String)
        acadCommand(clip)
    End Sub

    ''' <summary>
    ''' The block must exist in the active drawing before anything is sent. The workspace check then
    ''' chooses WSPPN or PPN, and both take the block name and an N argument.
    ''' </summary>
    Public Sub sendPpnCommand(ByVal blkName As String)
        Dim ac As New autoCadCommand
        If ac.blockExist(blkName) Then
            If isWorkSpace() Then
                acadCommand("WSPPN " & blkName & " N")
            Else
                acadCommand("PPN " & blkName & " N")
            End If
        Else
            MsgBox("Block - (" & blkName & ") does not exist." & Chr(13) & "Please build panel type first.", MsgBoxStyle.Information, "ProjectPanel")
        End If
    End Sub

    Public Sub sendBuildMultAssyNewCommand(ByVal FilePath As String)
        acadCommand("BuildMultAssyNew " & FilePath)
    End Sub

    ''' <summary>
    ''' The window is looked up by ClassName first, falling back to Title if that fails. With
    ''' neither given, the function returns False. Handles of 0 or 1 count as not found.
    ''' RestoreWindow shows and restores the window before focusing it. A zero result from
    ''' SetForegroundWindow, or any exception, gives False.
    ''' </summary>
    Public Function App_Activate(ByVal Optional Title As String = "", _
                        ByVal Optional ClassName As String = "", _
                        ByVal Optional RestoreWindow As Boolean = False _
                        ) As Boolean

        Try

            Dim lngRet As Integer

            If ClassName <> "" Then
                lngRet = FindWindow(ClassName, Nothing)
                If (lngRet = 0 Or lngRet = 1) And Title = "" Then
                    Return False
                ElseIf (lngRet = 0 Or lngRet = 1) And Title <> "" Then

                    lngRet = FindWindow(Nothing, Title)

                    If lngRet = 0 Or lngRet = 1 Then
                        Return False
                    End If

                End If

            ElseIf Title <> "" Then
                lngRet = FindWindow(Nothing, Title)
                If lngRet = 0 Or lngRet = 1 Then
                    Return False
                End If
            Else
                Return False
            End If

            If RestoreWindow Then
                ShowWindow(lngRet, SW_SHOW)
                ShowWindow(lngRet, SW_RESTORE)
            End If

            ' This lets pending window messages be processed before focus moves.
            System.Windows.Forms.Application.DoEvents()

            lngRet = SetForegroundWindow(lngRet)

            If lngRet = 0 Then
                Return False
            Else
                Return True
            End If

        Catch

            Err.Clear()

            ' Hides errors only
            Return False

        End Try

    End Function

End Class
