''' <summary>
''' Offers string conversions that return 0 or False on non-numeric text, counter helpers that
''' change the caller's variable, a tooltip row formatter and a debug message box.
''' </summary>
Module mComm
#Region "Converting a string to Integer or Double"
    ''' <summary>
    ''' Non-numeric text, including empty text and Nothing, gives 0. CInt rounds halves to even, so
    ''' "2.5" gives 2 and "3.5" gives 4.
    ''' </summary>
    Public Function ConvertStrToInt(ByVal str As String) As Integer
        'Convert a string to Int
        If Not IsNumeric(str) Then
            Return 0
        End If
        If str = "0" Then
            Return 0
        Else
            Return CInt(str)
        End If
    End Function
    Public Function ConvertStrToDbl(ByVal str As String) As Double
        'Convert a string to Double
        If Not IsNumeric(str) Then
            Return 0
        End If
        If str = "0" Then
            Return 0.0
        Else
            Return CDbl(str)
        End If
    End Function
    ''' <summary>
    ''' Non-numeric text converts only when it is "true" or "false" in any case. Numeric text is
    ''' True unless it is zero, so "2" gives True.
    ''' </summary>
    Public Function ConvertStrToBool(ByVal str As String) As Boolean
        'Convert a string to boolean
        If Not IsNumeric(str) Then
            Select Case UCase(str)
                Case "FALSE", "TRUE" : Return CBool(str)
                Case Else : Return False
            End Select
        Else
            Return CBool(str)
        End If
    End Function

    Public Sub Increase1(ByRef NumVale As Integer)
        NumVale += 1
    End Sub
    Public Sub Increase2(ByRef NumVale As Integer)
        NumVale += 2
    End Sub

    Function OptionsOnToolTip(ByVal ONCounter As Integer, ByVal sPrompt As String, ByVal sON As String, ByVal sOD As String) As String
        If ONCounter > 0 Then
            Dim TmpLen As Integer

            On Error Resume Next

            OptionsOnToolTip = ""
            Dim sTmp As String
            Dim setTab As Integer
            setTab = 20

            TmpLen = sPrompt.Length
            ' Abs pads text longer than the column as well: a 23-character prompt gets 3 spaces,
            ' and "Option" (6 characters) gets 14.
            TmpLen = System.Math.Abs(setTab - TmpLen)

            sTmp = sPrompt & Space(TmpLen) & vbTab

            setTab = 15
            TmpLen = sON.Length
            TmpLen = System.Math.Abs(setTab - TmpLen)

            sTmp &= sON & Space(TmpLen) & vbTab & sOD & vbCr

            OptionsOnToolTip = sTmp
        Else
            Return ""
        End If


    End Function

#End Region
    Public Sub DebugMsg(ByVal s As String)

        MsgBox(s, MsgBoxStyle.Information, "Debug")
    End Sub

End Module
