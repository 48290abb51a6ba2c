''' <summary>
''' Holds one program-wide Boolean flag, RunCatalog, which starts as False.
''' </summary>
Module mReadCatalog
    Public RunCatalog As Boolean
End Module
