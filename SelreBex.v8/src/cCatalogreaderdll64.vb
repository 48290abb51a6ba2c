' Binds the 64-bit CatalogReaderDll64.dll library with the same two entry points as the 32-bit
' class, again wrapped so callers pass only the arguments that vary. The main difference is that
' CatReader hands the caller's two StringBuilder buffers to native code, which can write text back
' into them, and it returns a pointer-sized IntPtr instead of an Integer.
Imports System.Text
Public Class cCatalogreaderdll64
    ''' <summary>
    ''' nPID is a 64-bit Long here, while PriceInformation below takes a 32-bit Integer; each
    ''' declared width has to match what its native export expects.
    ''' </summary>
    Private Declare Function CatalogReader Lib "CatalogReaderDll64.dll" (ByVal pM As String,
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
                                  ByVal nPID As Long,
                                  ByVal bPO As Boolean,
                                  ByVal chCallSeelctMfg As StringBuilder,
                                  ByVal chCallSelectPartNum As StringBuilder) As IntPtr
    Public Shared Function CatReader(ByVal Pm As String,
                                     ByVal pP As String,
                                     ByVal pX As String,
                                     ByVal pY As String,
                                   ByVal pID As Long,
                                     ByVal chCallSeelctMfg As StringBuilder,
                                  ByVal chCallSelectPartNum As StringBuilder) As IntPtr
        ' Uses the same fixed arguments as the 32-bit CatReader; pID arrives widened from the
        ' Integer constant in cCatalogReader.
        Return cCatalogreaderdll64.CatalogReader(Pm, pP, "", "", "", "", "", "", pX, pY, False, False, "", pID, True, chCallSeelctMfg, chCallSelectPartNum)
    End Function

    Public Shared Function PriceInfo(ByVal pN As String,
                                       ByVal catalogCode As String,
                                       ByVal optionsPassed As String,
                                       ByVal tempFileName As String,
                                       ByVal pID As Integer) As Integer
        ' Identical to the 32-bit PriceInfo except for the library it calls.
        Return cCatalogreaderdll64.PriceInformation(pN, catalogCode, "1", optionsPassed, "", "", "", tempFileName, True, pID)
    End Function

    Private Declare Function PriceInformation Lib "CatalogReaderDll64.dll" (ByVal chPN As String,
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
