' Binds the 32-bit CatalogReaderDll.dll library and wraps its entry points so callers pass only
' the few arguments that vary. CatalogReader and CatalogReaderStringBuilder map the same native
' export, one marshaling plain strings and the other StringBuilder buffers. The wrappers fill the
' unused text arguments with empty values, pass False for bF and bS, and pass True for bPO.
' PriceInfo wraps the private PriceInformation declaration in the same way.
Imports System.Runtime.InteropServices
Imports System.Text
Public Class cCatalogreaderdll32
    ''' <summary>
    ''' DllImport without a CharSet marshals String arguments as ANSI copies that go one way into
    ''' native code; the Integer return is the native function's status value.
    ''' </summary>
    <DllImport("CatalogReaderDll.dll", EntryPoint:="CatalogReader")>
    Public Shared Function CatalogReader(ByVal pM As String,
                                     ByVal pP As String,
                                     ByVal pT1 As String,
                                     ByVal pT2 As String,
                                     ByVal pT3 As String,
                                     ByVal pT4 As String,
                                     ByVal pT5 As String,
                                     ByVal pZ As String,
                                     ByVal pX As String,
                                     ByVal pY As String,
                                     ByVal bF As Boolean,
                                     ByVal bS As Boolean,
                                     ByVal pI As String,
                                     ByVal nPID As Integer,
                                     ByVal bPO As Boolean,
                                     ByVal chCallSeelctMfg As String,
                                     ByVal chCallSelectPartNum As String) As Integer
    End Function
    ''' <summary>
    ''' This maps the same export as above, but StringBuilder arguments go in as writable buffers
    ''' sized by their capacity, so native code can write text back into them.
    ''' </summary>
    <DllImport("CatalogReaderDll.dll", EntryPoint:="CatalogReader")>
    Public Shared Function CatalogReaderStringBuilder(ByVal pM As StringBuilder,
                                     ByVal pP As StringBuilder,
                                     ByVal pT1 As StringBuilder,
                                     ByVal pT2 As StringBuilder,
                                     ByVal pT3 As StringBuilder,
                                     ByVal pT4 As StringBuilder,
                                     ByVal pT5 As StringBuilder,
                                     ByVal pZ As StringBuilder,
                                     ByVal pX As StringBuilder,
                                     ByVal pY As StringBuilder,
                                     ByVal bF As Boolean,
                                     ByVal bS As Boolean,
                                     ByVal pI As StringBuilder,
                                     ByVal nPID As Integer,
                                     ByVal bPO As Boolean,
                                     ByVal chCallSeelctMfg As StringBuilder,
                                     ByVal chCallSelectPartNum As StringBuilder) As Integer
    End Function
    Public Shared Function CatReaderStringBuilder(ByVal Pm As StringBuilder,
                                     ByVal pP As StringBuilder,
                                     ByVal pX As StringBuilder,
                                     ByVal pY As StringBuilder,
                                   ByVal pID As Integer) As Integer
        ' The empty StringBuilders are created anew on each call, so anything native code writes
        ' into them is discarded; only Pm, pP, pX and pY belong to the caller.
        Return cCatalogreaderdll32.CatalogReaderStringBuilder(Pm, pP, New StringBuilder(""), New StringBuilder(""), New StringBuilder(""), New StringBuilder(""), New StringBuilder(""), New StringBuilder(""), pX, pY, False, False, New StringBuilder(""), pID, True, New StringBuilder(""), New StringBuilder(""))
    End Function
    Public Shared Function CatReader(ByVal Pm As String,
                                     ByVal pP As String,
                                     ByVal pX As String,
                                     ByVal pY As String,
                                   ByVal pID As Integer) As Integer
        ' pX and pY are the two temp file names from cCatalogReader, passed in the ninth and tenth
        ' positions; any text the export writes back is lost because Strings are copied in.
        Return cCatalogreaderdll32.CatalogReader(Pm, pP, "", "", "", "", "", "", pX, pY, False, False, "", pID, True, "", "")
    End Function

    Public Shared Function PriceInfo(ByVal pN As String,
                                        ByVal catalogCode As String,
                                        ByVal optionsPassed As String,
                                        ByVal tempFileName As String,
                                        ByVal pID As Integer) As Integer
        ' The fixed arguments are "1" for chPZ, empty strings for chOD, chPL and chPD, and True
        ' for bUpdatePD; the caller's options go in as chON.
        Return cCatalogreaderdll32.PriceInformation(pN, catalogCode, "1", optionsPassed, "", "", "", tempFileName, True, pID)
    End Function

    ''' <summary>
    ''' A Declare without Auto also marshals strings as ANSI, and because it is Private it can only
    ''' be reached through PriceInfo.
    ''' </summary>
    Private Declare Function PriceInformation Lib "CatalogReaderDll.dll" (ByVal chPN As String,
                                             ByVal chMFC As String,
                                             ByVal chPZ As String,
                                             ByVal chON As String,
                                             ByVal chOD As String,
                                             ByVal chPL As String,
                                             ByVal chPD As String,
                                             ByVal lpsTempFile As String,
                                             ByVal bUpdatePD As Boolean,
                                             ByVal nPID As Integer) As Integer

End Class
