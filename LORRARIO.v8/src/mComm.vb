''' <summary>
''' Shared helpers. They convert strings to numbers and Booleans, returning defaults for non-numeric
''' text instead of failing. They also build padded, tab-separated tooltip lines and put a width
''' into a part-number template.
''' </summary>
Module mComm
    Public Function ConvertStrToInt(ByVal str As String) As Integer
        If IsNumeric(str) Then
            If str = "0" Then Return 0
            ' CInt rounds halves to even, so "2.5" gives 2 and "3.5" gives 4; numeric text outside
            ' the Integer range still throws.
            Return CInt(str)
        End If
        Return 0
    End Function

    Public Function ConvertStrToDbl(ByVal str As String) As Double
        If IsNumeric(str) Then
            If str = "0" Then Return 0.0#
            Return CDbl(str)
        End If
        Return 0.0#
    End Function

    ''' <summary>
    ''' Non-numeric text other than true or false, in any case, returns the default False; numeric
    ''' text gives False only for zero.
    ''' </summary>
    Public Function ConvertStrToBool(ByVal str As String) As Boolean
        If IsNumeric(str) = False Then
            Select Case UCase(str)
                Case "FALSE", "TRUE" : Return CBool(str)
            End Select
        Else
            Return CBool(str)
        End If
    End Function

    Public Sub Increase1(ByRef NumVale As Integer)
        NumVale = NumVale + 1
    End Sub

    Public Sub Increase2(ByRef NumVale As Integer)
        NumVale = NumVale + 2
    End Sub

    Public Function OptionsOnToolTip(ByVal ONCounter As Integer, ByVal sPrompt As String, ByVal sON As String, ByVal sOD As String) As String
        Dim iFill As Integer
        Dim s As String
        If ONCounter > 0 Then
            Const iPromptMaxLen As Integer = 20
            Const iONMaxLen As Integer = 15
            On Error Resume Next 'quick and dirty method
            iFill = sPrompt.Length
            ' Abs pads by the difference even when the text is too long: a 4-character code gets
            ' 11 spaces, and an 18-character one gets 3.
            iFill = Math.Abs(iPromptMaxLen - iFill)
            s = sPrompt & Space(iFill) & Chr(9)
            iFill = sON.Length
            iFill = Math.Abs(iONMaxLen - iFill)
            s = s & sON & Space(iFill) & Chr(9) & sOD & Chr(13)
            Return s
        Else
            Return ""
        End If
    End Function

    Public Function FindPartNumber_Full(ByVal PartNumberToChange As String, ByVal TheWidth As String) As String
        Dim iInStr As Integer
        iInStr = InStr(PartNumberToChange, "xx")
        If iInStr > 0 Then
            Dim strTemp As String = PartNumberToChange
            ' The Mid statement overwrites only the first lowercase xx, with at most two
            ' characters of TheWidth; "AB-xx" with "30" gives "AB-30".
            Mid(strTemp, iInStr, 2) = TheWidth
            Return strTemp
        Else
            Return PartNumberToChange
        End If
    End Function

    Public Sub DebugMsg(ByVal s As String)
        MsgBox(s, vbInformation, "Debug")
    End Sub
End Module
