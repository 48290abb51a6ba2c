' Routes panel-builder requests by a name string to one of two launcher types: GALVIREX goes to
' HcPanelLauncher and LORRARIO goes to HwPanelLauncher. Each instance method creates a new
' launcher for the call, so no launcher state is kept between calls, and msgTitle is the only
' field the shown methods read. A name that matches no case gives a fallback result: False,
' Nothing, no action, or "???". CreateIniFile stores the root directory in an INI file through
' cComm and returns a catalog code, and SetFormCaption turns such a code into a window caption.
Imports GALVIREX.v8
Imports LORRARIO.v8
Imports SelreBex.v8

Public Class PanelBuilder

    ''' <summary>
    ''' Used as the dialog title when Refresh or Design reports an exception.
    ''' </summary>
    Private msgTitle As String = "ProjectPanel"
    Private PanelBuilderName As String
    Private _pbClosed As Boolean = False

    Public Sub New()


    End Sub

    ''' <summary>
    ''' Any name other than the two listed returns False without creating a launcher.
    ''' </summary>
    Public Function PanelBuilderClosed(pb As String) As Boolean
        Dim retValue As Boolean

        Select Case pb
            Case "GALVIREX"
                ' The value comes from a launcher built just for this read, so it reflects what
                ' PanelClosed reports on a new instance, not on one held here.
                retValue = New HcPanelLauncher().PanelClosed
            Case "LORRARIO"
                retValue = New HwPanelLauncher().PanelClosed
            Case Else
                retValue = False
        End Select

        Return retValue

    End Function


    ''' <summary>
    ''' Any name other than GALVIREX or LORRARIO leaves the result unset, so it returns False.
    ''' </summary>
    Public Shared Function printPreviewClosed(Pb As String) As Boolean
        ' Unlike PanelBuilderClosed, this reads PrintPreviewClosed through the launcher type
        ' itself, so no launcher instance is created.
        Select Case Pb
            Case "GALVIREX"
                printPreviewClosed = HcPanelLauncher.PrintPreviewClosed
            Case "LORRARIO"
                printPreviewClosed = HwPanelLauncher.PrintPreviewClosed
        End Select
    End Function

    Public Sub Refresh(pb As String)

        ' An unmatched name does nothing, and any exception is shown in full with ex.ToString in a
        ' critical dialog instead of being rethrown.
        Try
            Select Case pb
                Case "GALVIREX"
                    Call New HcPanelLauncher().RefreshPanelBuilder()
                Case "LORRARIO"
                    Call New HwPanelLauncher().RefreshPanelBuilder()
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, Me.msgTitle)
        End Try

    End Sub

    Public Sub Design(bRegistered As Boolean, PanelBuilderName As String, isForSpec As Boolean, Optional GALTEVANVersionNumber As string = "")


        ' GALTEVANVersionNumber is passed to the launcher unchanged and is empty when omitted.
        ' Unlike Refresh, an error dialog here shows only ex.Message.
        Try
            Select Case PanelBuilderName
                Case "GALVIREX"
                    Call (New HcPanelLauncher).LaunchPanelBuilder(bRegistered, isForSpec, GALTEVANVersionNumber)
                Case "LORRARIO"
                    Call (New HwPanelLauncher).LaunchPanelBuilder(bRegistered, isForSpec, GALTEVANVersionNumber)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.msgTitle)
        End Try

    End Sub

    Public Function PanelBuilderIcon(PanelBuilderName As String) As Icon

        Try
            Select Case PanelBuilderName
                ' This case has an empty body, so "PPTDI" leaves the Select without returning and
                ' reaches the final Return Nothing.
                Case "PPTDI"
                Case "GALVIREX"
                    Return (New HcPanelLauncher).PanelBuilderIcon
                Case "LORRARIO"
                    Return (New HwPanelLauncher).PanelBuilderIcon
                Case Else
                    Return Nothing
            End Select

        Catch ex As Exception
            Return Nothing
        End Try
        ' Only "PPTDI" reaches this line, because every other path returns inside the Try.
        Return Nothing

    End Function


    Public Function PanelBuilderBitmap(PanelBuilderName As String) As Bitmap

        ' Any exception while building the launcher or reading its bitmap returns Nothing, so
        ' callers cannot tell a failure from an unknown name.
        Try
            Select Case PanelBuilderName
                Case "GALVIREX"
                    Return (New HcPanelLauncher).PanelBuilderBitmap
                Case "LORRARIO"
                    Return (New HwPanelLauncher).PanelBuilderBitmap()
                Case Else
                    Return Nothing
            End Select

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' RootDir is rewritten on every call. The catalog code comes back through catalogCode. A
    ''' default is written only when the file has none, e.g. LORRARIO with an empty entry gives "HAN",
    ''' and GALVIREX gives "HHN".
    ''' </summary>
    Sub CreateIniFile(iniFileName As String, strAppPath As String, strIniPath As String, productName As String, ByRef catalogCode As String)

        Dim objComm As New SelreBex.v8.cComm

        ' INI_Write takes the value before the path, while INI_Read below takes the path before
        ' the fallback value.
        objComm.INI_Write(iniFileName, "RootDir", strAppPath, strIniPath)

        'need to know the initial catalog code for the product
        ' in case 3rd party cat file provides no materials
        catalogCode = objComm.INI_Read(iniFileName, "Catalog Code", strIniPath, "")

        ' An empty code triggers the product default. For example, productName "Other" stores
        ' "???", and SetFormCaption then has no matching case, so it returns "ProjectPanel for
        ' ???".
        If catalogCode = "" Then
            Select Case productName
                Case "GALVIREX"
                    Dim cPBHC As New HcPanelLauncher
                    catalogCode = "HHN"
                Case "LORRARIO"
                    Dim cPBHW As New HwPanelLauncher
                    catalogCode = "HAN"
                Case Else
                    catalogCode = "???"
            End Select

            ' Writing the default back means a later call reads a non-empty code and skips this
            ' block.
            objComm.INI_Write(iniFileName, "Catalog Code", catalogCode, strIniPath)
        End If

        objComm = Nothing

    End Sub

    ''' <summary>
    ''' Codes are matched exactly against fixed three-character cases, and unmatched codes get the
    ''' "???" suffix. Both defaults written by CreateIniFile, "HHN" and "HAN", have their own cases
    ''' here.
    ''' </summary>
    Public Function SetFormCaption(CatalogCode As String) As String

        Dim formCaption As String = "ProjectPanel for "

        Select Case CatalogCode
            Case "SLE"
                Return formCaption & "Teknion SLE - Euro Leverage"
            Case "EOS"
                Return formCaption & "Teknion EOS - Euro T/O/S"
            Case "TOS"
                Return formCaption & "T/O/S"
            Case "TLE"
                Return formCaption & "Teknion TLE - Leverage"
            Case "TQL"
                Return formCaption & "TQL - Express Leverage"
            Case "TST"
                Return formCaption & "Transit"
            Case "RIE"
                Return formCaption & "IE"
            Case "TDI"
                Return formCaption & "Teknion - District"
            Case "TAL"
                Return formCaption & "Altos"
            Case "TFF"
                Return formCaption & "Ledger"
            Case "RSS"
                Return formCaption & "Beside Storage"
            Case "HHN"
                Return formCaption & "Compose"
            Case "HAW"
                Return formCaption & "UniGroup Too"
            Case "HAN"
                Return formCaption & "Premise"
            Case "HPT"
                Return formCaption & "Patterns"
            Case "A47"
                Return formCaption & "DNA"
            Case "A70"
                Return formCaption & "DNA California"
            Case "A44"
                Return formCaption & "Stride"
            Case "HND"
                Return formCaption & "HON Abound"
            Case "MTX"
                Return formCaption & "AIS Matrix"
            Case "HFT"
                Return formCaption & "Canvas"
            Case "HEI"
                Return formCaption & "Ethospace"
            Case "STS"
                Return formCaption & "Sierra"
            Case "CAP"
                Return formCaption & "Capture"
            Case "CNU"
                Return formCaption & "Contrada"
            Case Else
                Return formCaption & "???"
        End Select

    End Function

End Class
