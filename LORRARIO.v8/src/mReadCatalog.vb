' Runs a catalog lookup for a panel frame, a cover (NRC) or a tile, and loads the key=value lines
' it returns. GetCatalogReader creates two temp files, an output file and an options file. In edit
' mode it writes the item's stored options into the second file, calls cCatalogReader, and then
' hands both paths to ReadCatalogTempFile. That method first counts option lines and group headers
' to size its arrays, then parses the file line by line and deletes both temp files. Only NRC
' results are written back, and they go onto cPanel(0).
Option Strict Off
Option Explicit On

Imports SelreBex.v8
Imports System.IO

Module mReadCatalog

    Public RunCatalog As Boolean


    ''' <summary>
    ''' Looks up part sP at width sW and loads the result for item Index. isFrame and isNRC decide
    ''' which stored options are sent and where ReadCatalogTempFile puts the result. EditOption adds
    ''' the item's stored options to the second temp file before the call.
    ''' </summary>
    Public Sub GetCatalogReader(ByVal Index As Integer, ByVal sP As String, ByVal sW As String,
                                Optional ByVal isFrame As Boolean = False,
                                Optional ByVal isNRC As Boolean = False, Optional ByVal EditOption As Boolean = False)


        'declare two temp files to be passed into the report generator
        Dim sTempfilenameX As String = System.IO.Path.GetTempFileName()
        ' GetTempFileName already creates an empty file. Opening it with FileMode.Create truncates
        ' it, and closing the handles at once leaves both paths existing and empty before
        ' cCatalogReader writes to them.
        Dim fs As New FileStream(sTempfilenameX, FileMode.Create)
        Dim sTempFileNameY As String = System.IO.Path.GetTempFileName()
        Dim fs2 As New FileStream(sTempFileNameY, FileMode.Create)

        ' got to close these back up then reopen in readtempfile
        fs.Close()
        fs2.Close()

        ' sP is replaced by the full part number built from the base number and sW, and the
        ' catalog call receives this form.
        sP = mComm.FindPartNumber_Full(sP, sW)
        Dim Options As String = Nothing

        If EditOption Then
            ' isNRC is tested only after isFrame And Not isNRC, so a cover lookup uses NRCOptions
            ' whether or not isFrame is set, and everything else uses the tile's options. Options
            ' is taken only when the counter is above zero and the string is non-empty; otherwise
            ' nothing is written.
            If isFrame And Not isNRC Then
                If cPanel(Index).FrameON_Counter > 0 And cPanel(Index).FrameOptions <> "" Then Options = cPanel(Index).FrameOptions
            ElseIf isNRC Then
                If cPanel(Index).NRCON_Counter > 0 And cPanel(Index).NRCOptions <> "" Then Options = cPanel(Index).NRCOptions
            Else
                If cTile(Index).TileON_Counter > 0 And cTile(Index).TileOptions <> "" Then Options = cTile(Index).TileOptions
            End If

            If Options <> "" Then
                '2/24/10 TFS bug  # 176 - change non-breaking space to one that works with the I/O of the file
                Options = Options.Replace(" ", Convert.ToChar(160))

                ' A failed write is swallowed, which leaves the options file empty, and the
                ' catalog call still runs.
                Try
                    cCatalogReader.WriteOptionToTempFile(Options, sTempFileNameY)
                Catch
                End Try

            End If
        End If

        'get panel's partnumber from the catalog
        cCatalogReader.GetCatalogReader(CatalogCode, sP, sTempfilenameX, sTempFileNameY, runInsideProjectSpec)
        ' DoEvents lets pending window messages run after the catalog call and before its output
        ' file is parsed.
        Application.DoEvents()

        'Read the data from temp files into a strings 
        ReadCatalogTempFile(Index, sTempfilenameX, sTempFileNameY, isFrame, isNRC, EditOption)

    End Sub

    ''' <summary>
    ''' Counts option entries, the lines starting "PO=" in any case. A shorter line matches
    ''' nothing.
    ''' </summary>
    Public Function OptionCount(ByVal sTempfilenameX As String) As Integer
        Dim strVar As String
        Dim strendcode As String
        Dim OnCounter As Integer

        Dim mydata As New StreamReader(sTempfilenameX)
        Try
        While mydata.Peek <> -1
            strVar = mydata.ReadLine
            strendcode = Trim(UCase(Left(strVar, 3)))
            Select Case strendcode
                Case "PO="
                    OnCounter += 1
            End Select
        End While
        Finally
        mydata.Close()
        End Try
        Return OnCounter
    End Function

    ''' <summary>
    ''' Counts group header lines G0= through G9=. Each line can match at most one z. A two-digit
    ''' label such as G10= is cut to three characters and is not counted.
    ''' </summary>
    Public Function GTableCount(ByVal sTempfilenameX As String) As Integer

        Dim strVar As String
        Dim strendcode As String
        Dim GCounter As Integer
        Dim mydata As New StreamReader(sTempfilenameX)
        Try
        While mydata.Peek <> -1
            strVar = mydata.ReadLine
            strendcode = Trim(UCase(Left(strVar, 3)))

            Dim z As Integer
            For z = 0 To 9

                Select Case strendcode
                    Case "G" & z & "="
                        GCounter += 1
                End Select
            Next
        End While
        Finally
        mydata.Close()
        End Try
        Return GCounter
    End Function
    ''' <summary>
    ''' Parses the catalog output for item Index. Lines are three-character keys followed by a
    ''' value: part fields (PN=, PD=, and so on), group headers, and option records (PO= followed by
    ''' OG=, ON=, OD=, OL=).
    ''' </summary>
    Public Sub ReadCatalogTempFile(ByVal Index As Integer, ByVal sTempfilenameX As String, ByVal sTempFileNameY As String, ByVal isFrame As Boolean, ByVal isNRC As Boolean, Optional ByVal editOption As Boolean = False)
        Dim rstr As String
        Dim substr As String
        Dim strendcode As String
        Dim OnCounter As Integer
        Dim GCounter As Integer

        ' Both counts are taken in separate passes before parsing because they fix the array
        ' bounds. For example, lines G0=, PO=, PO=, G1=, PO= give GCounter 2 and OnCounter 3.
        OnCounter = OptionCount(sTempfilenameX)
        GCounter = GTableCount(sTempfilenameX)

        'if we know options exist but no G table found count is one (BEFORE it's changed)
        If OnCounter > 0 Then
            ' Options that appear with no group header are parsed into group 1, so this reserves
            ' that row.
            If GCounter <= 0 Then
                GCounter = 1
            End If
        End If

        Dim mydata As New StreamReader(sTempfilenameX)


        If Not editOption Then
            'If done in reports cancel
            If mydata.Peek = -1 Then
                'If no data do not change part selection
                If Not isFrame Then
                    ' A non-frame item is cleared with ClearPad before Cancel is set.
                    ClearPad(Index)
                End If
                Cancel = True
                Exit Sub
            End If
        Else
            ' In edit mode a result with no options is ignored, except for a tile of type
            ' Markerboard, which is still parsed.
            If OnCounter = 0 Then
                If isFrame Then
                    Exit Sub
                Else
                    If cTile(Index).Type <> HWPAD.TileTypes.Markerboard Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' sting to hold max number of variables PN, PD etc 
        'may need to adjust dimension if we have any options that exceed eight characters
        Dim On_PN, On_PD, On_PL, On_WT, On_PZ, On_IM, On_CG, On_VO, OD(0 To GCounter, 0 To OnCounter), OG(0 To GCounter, 0 To OnCounter), [ON](0 To GCounter, 0 To OnCounter), OL(0 To GCounter, 0 To OnCounter) As String

        ' The arrays are indexed (group, option) from 1, and row and column 0 stay unused.
        ' OnLevel(g) ends as the number of options in group g.
        Dim OnLevel(GCounter) As Integer
        Dim OGc, ONc As Integer
        Dim Gc As Integer
        Try
            While mydata.Peek <> -1
                rstr = mydata.ReadLine
                ' A line shorter than three characters makes Substring throw. The Catch below then
                ' shows the message, and reading stops there.
                substr = Trim(rstr.Substring(3))
                strendcode = Trim(UCase(rstr.Substring(0, 3)))
                Select Case strendcode
                    Case "PN="
                        On_PN = substr
                    Case "PD="
                        On_PD = substr
                    Case "PL="
                        On_PL = substr
                    Case "WT="
                        On_WT = substr
                    Case "PZ="
                        On_PZ = substr
                    Case "IM="
                        On_IM = substr
                    Case "CG="
                        On_CG = substr
                    Case "VO="
                        On_VO = substr
                    ' Only the next expected header matches. Gc starts at 0, so G0= becomes group
                    ' 1 and makes G1= the next one accepted; an out-of-sequence header matches
                    ' nothing.
                    Case "G" & Gc & "="
                        Gc += 1
                        OGc = Gc
                        ONc = 0
                    ' A PO= line opens the next option in the current group, or group 1 if no
                    ' header has been seen yet. The OG=, ON=, OD= and OL= lines fill the option
                    ' opened last. For example, G0=, PO=, ON=A, PO=, ON=B, G1=, PO=, ON=C gives
                    ' [ON](1,1)=A, [ON](1,2)=B and [ON](2,1)=C, with OnLevel 2 then 1.
                    Case "PO="
                        ONc += 1
                        If OGc = 0 Then
                            Gc += 1
                            OGc = Gc
                        End If
                        OnLevel(OGc) = ONc
                    Case "OG="
                        OG(OGc, ONc) = substr
                    Case "ON="
                        [ON](OGc, ONc) = substr
                    Case "OD="
                        OD(OGc, ONc) = substr
                    Case "OL="
                        OL(OGc, ONc) = substr


                End Select
            End While
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Reading Catalog")
        Finally
            mydata.Close()
            ' Both temp files are deleted here once parsing ends, whether it succeeded or not.
            File.Delete(sTempfilenameX)
            File.Delete(sTempFileNameY)
        End Try

        If isFrame Then
            If isNRC Then
                ' Cover results are stored on cPanel(0), not on cPanel(Index).
                With cPanel(0)
                    .NRCOption.PD = On_PD
                    .NRCOption.PL = On_PL
                    .NRCOption.WT = On_WT
                    .NRCOption.PZ = On_PZ
                    .NRCOption.IM = On_IM
                    .NRCOption.CG = On_CG
                    .NRCOption.VO = On_VO

                    ' The summary strings are rebuilt in group order, then option order. Each
                    ' entry is followed by a space, for example "A B C ".
                    .NRCOptions = ""
                    .NRCOptiondescriptions = ""

                    .NRCON_Counter = OnCounter
                    .NRCGtable_Counter = GCounter
                    ' ReDim without Preserve discards the previous arrays and resizes them to the
                    ' counts just read.
                    ReDim .NRCON_Level(GCounter)
                    ReDim .NRCOption.ONs(GCounter, OnCounter)
                    ReDim .NRCOption.ODs(GCounter, OnCounter)
                    ReDim .NRCOption.OGs(GCounter, OnCounter)
                    ReDim .NRCOption.OLs(GCounter, OnCounter)
                    .NRCOptionComplete = True
                    For Gc = 1 To .NRCGtable_Counter
                        .NRCON_Level(Gc) = OnLevel(Gc)
                        For ONc = 1 To .NRCON_Level(Gc)
                            .NRCOption.ONs(Gc, ONc) = [ON](Gc, ONc)
                            ' Any option still unresolved leaves NRCOptionComplete False.
                            If .NRCOption.ONs(Gc, ONc) = "??" Or .NRCOption.ONs(Gc, ONc) = "?" Then
                                .NRCOptionComplete = False
                            End If
                            .NRCOption.ODs(Gc, ONc) = OD(Gc, ONc)
                            .NRCOption.OGs(Gc, ONc) = OG(Gc, ONc)
                            .NRCOption.OLs(Gc, ONc) = OL(Gc, ONc)
                            .NRCOptions &= [ON](Gc, ONc) & " "
                            .NRCOptiondescriptions &= OD(Gc, ONc) & " "
                        Next
                    Next
                End With

            Else 'not NRC

            End If
        Else 'not frame

            With cTile(Index)

                'another way to use this reader is to read everything into cTile
            End With

        End If


    End Sub

End Module
