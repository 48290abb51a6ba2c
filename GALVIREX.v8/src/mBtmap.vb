''' <summary>
''' Loads bitmaps embedded in the assembly into public module arrays for base, open base, glass and
''' stack frames. Each array is filled index by index from a parallel file name array. The resource
''' name is the assembly name, then ".v8.", then the file name. Load_imgBaseFrame loads the base
''' frames and then the stack, glass and open base images, and the arrays hold Nothing until they
''' are loaded.
''' </summary>
Module mBtmap
    ''' <summary>
    ''' Declared with an upper bound of 5, so its six slots line up with the six names. Index 2, for
    ''' example, holds Base50.bmp.
    ''' </summary>
    Public imgBaseFrame(5) As Bitmap
    Dim imgBaseFrameName() As String = New String() {"Base34.bmp", "Base42.bmp", "Base50.bmp", "Base58.bmp", "Base66.bmp", "Base74.bmp"}
    Public imgBaseFrame_a(5) As Bitmap
    Dim imgBaseFrameName_a() As String = New String() {"Base34a.bmp", "Base42a.bmp", "Base50a.bmp", "Base58a.bmp", "Base66a.bmp", "Base74a.bmp"}


    ''' <summary>
    ''' The glass arrays have five slots starting at 42, so the same index means a different size
    ''' than in the base arrays. Index 0 is Base42G.bmp here but Base34.bmp in imgBaseFrame.
    ''' </summary>
    Public imgGlassFrame(4) As Bitmap
    Dim imgGlassFrameName() As String = New String() {"Base42G.bmp", "Base50G.bmp", "Base58G.bmp", "Base66G.bmp", "Base74G.bmp"}


    Public imgOpenBaseFrame(5) As Bitmap
    Dim imgOpenBaseFrameName() As String = New String() {"OpenBase34.bmp", "OpenBase42.bmp", "OpenBase50.bmp", "OpenBase58.bmp", "OpenBase66.bmp", "OpenBase74.bmp"}
    Public imgOpenBaseFrame_a(5) As Bitmap
    Dim imgOpenBaseFrameName_a() As String = New String() {"OpenBase34a.bmp", "OpenBase42a.bmp", "OpenBase50a.bmp", "OpenBase58a.bmp", "OpenBase66a.bmp", "OpenBase74a.bmp"}


    Public imgGlassFrame0(4) As Bitmap
    Dim imgGlassFrameName0() As String = New String() {"Base42G0.bmp", "Base50G0.bmp", "Base58G0.bmp", "Base66G0.bmp", "Base74G0.bmp"}
    Public imgGlassFrame0_a(4) As Bitmap
    Dim imgGlassFrameName0_a() As String = New String() {"Base42Ga.bmp", "Base50Ga.bmp", "Base58Ga.bmp", "Base66Ga.bmp", "Base74Ga.bmp"}


    Public imgStack(2) As Bitmap
    Dim imgStackName() As String = New String() {"Stack16.bmp", "GlassStack16.bmp", "Stack24.bmp"}
    Public imgStack_a(2) As Bitmap
    ''' <summary>
    ''' Slots 0 and 1 both load Stack16a.bmp, so the glass stack shares its alternate image with the
    ''' plain 16 stack.
    ''' </summary>
    Dim imgStackName_a() As String = New String() {"Stack16a.bmp", "Stack16a.bmp", "Stack24a.bmp"}

    Public Sub Load_imgBaseFrame()
        Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name.ToString
        Dim MyImage As System.IO.Stream
        For I As Integer = 0 To 5
            ' If no resource has that name, GetManifestResourceStream returns Nothing and the
            ' Bitmap constructor throws, which stops the load. The streams stay open, which a
            ' Bitmap built from a stream needs for its whole lifetime.
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgBaseFrameName(I))
            imgBaseFrame(I) = New Bitmap(MyImage)

            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgBaseFrameName_a(I))
            imgBaseFrame_a(I) = New Bitmap(MyImage)

        Next I
        ' The other loaders run only after every base frame has loaded. Load_imgStack and
        ' Load_imgGlassFrame are private, so this is their only caller.
        Load_imgStack()
        Load_imgGlassFrame()
        Load_imgOpenBaseFrame()
    End Sub
    Public Sub Load_imgOpenBaseFrame()

        Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name.ToString
        Dim MyImage As System.IO.Stream
        For I As Integer = 0 To 5
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgOpenBaseFrameName(I))
            imgOpenBaseFrame(I) = New Bitmap(MyImage)
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgOpenBaseFrameName_a(I))
            imgOpenBaseFrame_a(I) = New Bitmap(MyImage)
        Next I

    End Sub
    Private Sub Load_imgStack()
        Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name.ToString
        Dim MyImage As System.IO.Stream
        For I As Integer = 0 To 2
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgStackName(I))
            imgStack(I) = New Bitmap(MyImage)

            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgStackName_a(I))
            imgStack_a(I) = New Bitmap(MyImage)

        Next I
    End Sub
    Private Sub Load_imgGlassFrame()
        Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name.ToString
        Dim MyImage As System.IO.Stream
        ' Each pass fills imgGlassFrame, imgGlassFrame0 and imgGlassFrame0_a at the same index.
        For I As Integer = 0 To 4
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgGlassFrameName(I))
            imgGlassFrame(I) = New Bitmap(MyImage)
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgGlassFrameName0(I))
            imgGlassFrame0(I) = New Bitmap(MyImage)
            MyImage = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(AssemblyName & ".v8." & imgGlassFrameName0_a(I))
            imgGlassFrame0_a(I) = New Bitmap(MyImage)
        Next I
    End Sub
End Module
