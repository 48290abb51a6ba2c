' Drives a native catalog reader that writes its results as prefix=value lines into temporary
' files, then parses those lines into Shared fields and arrays. ReadCatalogTempFile sizes its
' arrays from the option and group counts it is given, which OptionCount and GTableCount compute
' from the same file, so those counts must come first; it then loads the file and deletes both
' temp files. All results live in Shared fields, so each read replaces what the previous one left
' for every caller.
Imports System.IO
Imports System.Text

Public Class cCatalogReader
    ''' <summary>
    ''' These arrays are indexed (group, option), both counted from 1; row 0 and column 0 only
    ''' receive OG, ON, OD or OL lines that come before any group or option line.
    ''' </summary>
    Public Shared ONs As String(,), ODs As String(,), OGs As String(,), OLs As String(,), POs As String(,)
    Private Const pID As Integer = 301
    ''' <summary>
    ''' After ReadCatalogTempFile, ON_G_Counter(g) holds the number of options in group g.
    ''' </summary>
    Public Shared ON_G_Counter As Integer()
    Public Shared PN As String = "", PD As String = "", PL As String = "", WT As String = "", PZ As String = "", IM As String = "", CG As String = "", VO As String = ""
    Public Shared Sub WriteOptionToTempFile(ByVal sON As String, ByVal sTempY As String)
        'Write each Option Name into the tempfile, which will be used in function ReadOption.
        FileClose(1)
        FileOpen(1, sTempY, OpenMode.Output)
        PrintLine(1, sON & vbCrLf & vbCr & vbCrLf)
        FileClose(1)
    End Sub
    Public Shared Sub GetCatalogReaderStringBuilder(ByVal Pm As StringBuilder, ByVal Pp As StringBuilder, ByVal sTempFileNameX As StringBuilder, ByVal sTempFileNameY As StringBuilder, Optional ByVal isProjectSpec As Boolean = False)
        Dim chCallSeelctMfgStrBuilder As New StringBuilder, chCallSelectPartNumStrBuilder As New StringBuilder
        ' Always calls the 32-bit library, passing StringBuilder buffers instead of strings;
        ' DoEvents afterwards lets pending window messages such as repaints run after the blocking
        ' native call.
        Dim rtncode32 As Integer = cCatalogreaderdll32.CatReaderStringBuilder(Pm, Pp, sTempFileNameX, sTempFileNameY, pID)
        Application.DoEvents()
    End Sub
    Public Shared Sub GetCatalogReader(ByVal Pm As String, ByVal Pp As String, ByVal sTempFileNameX As String, ByVal sTempFileNameY As String, Optional ByVal isProjectSpec As Boolean = False)
        Dim chCallSeelctMfgStrBuilder As New StringBuilder, chCallSelectPartNumStrBuilder As New StringBuilder

        ' On a 64-bit system the 64-bit library is used unless isProjectSpec selects the 32-bit
        ' one, and on a 32-bit system only the 32-bit one is used. Results are read back from the
        ' temp files, not from the return codes.
        If cWindows.Is64BitOperatingSystem = True Then

            If isProjectSpec = True Then
                Dim rtncode32 As Integer = cCatalogreaderdll32.CatReader(Pm, Pp, sTempFileNameX, sTempFileNameY, pID)
            Else
                Dim rtncode64 As IntPtr = cCatalogreaderdll64.CatReader(Pm, Pp, sTempFileNameX, sTempFileNameY, pID, chCallSeelctMfgStrBuilder, chCallSelectPartNumStrBuilder)
            End If
        Else
            Dim rtncode32 As Integer = cCatalogreaderdll32.CatReader(Pm, Pp, sTempFileNameX, sTempFileNameY, pID)
        End If

        Application.DoEvents()
    End Sub

    Public Shared Sub GetPriceInformation(ByVal pN As String, ByVal catalogCode As String, ByVal optionsPassed As String, ByVal tempFileName As String, Optional ByVal isProjectSpc As Boolean = False)

        If cWindows.Is64BitOperatingSystem = True Then
            If isProjectSpc = True Then
                Dim rtncode32 As Integer = cCatalogreaderdll32.PriceInfo(pN, catalogCode, optionsPassed, tempFileName, pID)
            Else
                Dim rtncode64 As Integer = cCatalogreaderdll64.PriceInfo(pN, catalogCode, optionsPassed, tempFileName, pID)
            End If
        Else
            Dim rtncode32 As Integer = cCatalogreaderdll32.PriceInfo(pN, catalogCode, optionsPassed, tempFileName, pID)
        End If


    End Sub

    Public Shared Function TmpFile() As String
        'Return temporary file name
        Dim TT As String, FH As FileStream
        ' GetTempFileName already creates an empty file with a unique name; FileMode.Create
        ' truncates it again and Close releases the handle, so native code can open the file by
        ' name.
        TT = Path.GetTempFileName
        FH = New FileStream(TT, FileMode.Create)
        FH.Close()
        TmpFile = TT
    End Function
    Public Shared Function OptionCount(ByVal sTempfilenameX As String) As Integer
        'Count how many Options in the temporary file
        Dim prefix As String
        Dim s As StreamReader = New StreamReader(sTempfilenameX)
        Dim tempString As String
        Try
        ' Counts lines that start with PO= in any letter case after trimming; an empty file gives
        ' 0.
        Do While s.Peek() <> -1
            tempString = s.ReadLine()
            ' A line shorter than 3 characters gives a shorter prefix that matches no case.
            prefix = Trim(UCase(Left(tempString, 3)))
            Select Case prefix
                Case "PO="
                    OptionCount = OptionCount + 1

            End Select
        Loop
        Finally
        s.Close()
        End Try
    End Function
    Public Shared Function GTableCount(ByVal sTempfilenameX As String) As Integer
        'Count how many GTable lines (G0= to G9=) are in the temporary file.
        Dim prefix As String
        Dim s As StreamReader = New StreamReader(sTempfilenameX)
        Dim tempString As String
        Try
        Do While s.Peek() <> -1
            tempString = s.ReadLine()
            prefix = Trim(UCase(Left(tempString, 3)))
            ' Only one i can match a given prefix, so each line adds at most 1; G10= and higher
            ' give the prefix G10 and are not counted.
            For i As Integer = 0 To 9
                Select Case prefix
                    Case "G" & i & "="
                        GTableCount = GTableCount + 1
                End Select
            Next
        Loop
        Finally
        s.Close()
        End Try
    End Function
    Public Shared Sub ReadCatalogTempFile(ByVal Index As Integer, ByVal sTempfilenameX As String, ByVal sTempFileNameY As String, ByVal ON_Cnt As Integer, ByVal G_Cnt As Integer)
        ' A PO= line with no group before it goes into group 1 through the branch below, so one
        ' group row is needed even when the group count is 0.
        If ON_Cnt > 0 Then
            If Not (G_Cnt > 0) Then G_Cnt = 1
        End If
        Dim s As StreamReader = New StreamReader(sTempfilenameX)

        ' Bounds are inclusive: with 2 groups and 3 options each array is 3 by 4, and indices 1..2
        ' and 1..3 are used. ON_Cnt is the total over all groups, so it covers the largest single
        ' group.
        ONs = New String(G_Cnt, ON_Cnt) {}
        ODs = New String(G_Cnt, ON_Cnt) {}
        OGs = New String(G_Cnt, ON_Cnt) {}
        OLs = New String(G_Cnt, ON_Cnt) {}
        POs = New String(G_Cnt, ON_Cnt) {}
        Dim ln As String, val As String, G_Idx As Integer, ON_Idx As Integer, G_Counter As Integer
        ' Preserve keeps existing entries, so a slot this file never sets still holds its value
        ' from an earlier read.
        ReDim Preserve ON_G_Counter(G_Cnt)
        Dim prefix As String

        Try

            Do While s.Peek() <> -1
                ln = s.ReadLine()
                'don't shift the Left Definition without modification of SubString
                val = Trim(ln.Substring(3))
                'don't shift the Left Definition without modification of SubString
                prefix = Trim(UCase(ln.Substring(0, 3)))

                Select Case prefix
                    'Assign the pair of {PN, value} 
                    Case "PN="
                        PN = val
                    Case "PD="
                        PD = val
                    Case "PL="
                        PL = val
                    Case "WT="
                        WT = val
                    Case "PZ="
                        PZ = val
                    Case "IM="
                        IM = val
                    Case "CG="
                        CG = val
                    Case "VO="
                        VO = val

                    ' Only the next expected group number matches, G0= first and then G1= and so
                    ' on, and each match opens the next row and resets the option index. Example:
                    ' G0=, PO=, ON=A, PO=, ON=B, G1=, PO=, ON=C gives ONs(1,1)=A, ONs(1,2)=B,
                    ' ONs(2,1)=C, with ON_G_Counter(1)=2 and ON_G_Counter(2)=1.
                    Case "G" & G_Counter & "="
                        G_Counter = G_Counter + 1
                        G_Idx = G_Counter
                        ON_Idx = 0
                    ' A PO= line starts the next option, and the OG=, ON=, OD= and OL= lines after
                    ' it fill that option's slot. A PO= before any group line opens group 1, after
                    ' which the next expected group line is G1=, not G0=.
                    Case "PO="
                        ON_Idx = ON_Idx + 1
                        If G_Idx = 0 Then

                            G_Counter = G_Counter + 1
                            G_Idx = G_Counter
                        End If
                        ON_G_Counter(G_Idx) = ON_Idx


                    Case "OG="
                        OGs(G_Idx, ON_Idx) = val
                    Case "ON="
                        ONs(G_Idx, ON_Idx) = val

                    Case "OD="
                        ODs(G_Idx, ON_Idx) = val

                    Case "OL="
                        OLs(G_Idx, ON_Idx) = val

                End Select
            Loop

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Title:="Reading Catalog")
        Finally
            s.Close()
            File.Delete(sTempfilenameX)
            File.Delete(sTempFileNameY)


        End Try
    End Sub
End Class
