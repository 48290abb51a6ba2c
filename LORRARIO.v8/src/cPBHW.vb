' Starts the panel builder form. Each launch overload reads project path, project name, 3D symbol
' path, SIF path and catalog code from an INI file through SelreBex.v8.cComm into shared settings,
' records the registration flag and version, then shows frmBuilder modally. The shared
' PanelBuilderClosed flag decides whether the form is disposed afterwards, and PanelClosed exposes
' it. Helpers report the executing assembly's version or file version, and two properties return
' embedded icon and splash resources.
Imports System.Reflection


Public Class cPBHW
    Public Shared PrintPreviewClosed As Boolean
    Sub New()

    End Sub

    Public Sub LaunchPanelBuilder(ByVal registed As Boolean, Optional ByVal ProjectSpec As Boolean = False)

        Dim CC As New SelreBex.v8.cComm

        runInsideProjectSpec = ProjectSpec
        ' The INI path is resolved first because every INI_Read call below takes it as an
        ' argument.
        strPathINI = CC.iniPath(iniFileName)
        strTheProjectPath = CC.INI_Read(iniFileName, "Project Path", strPathINI, "")
        strTheProjectName = CC.INI_Read(iniFileName, "Project Name", strPathINI, "")
        strThe3DSym_Dir = CC.INI_Read(iniFileName, "3DSym Path", strPathINI, "")
        strTheSIFFiles_Dir = CC.INI_Read(iniFileName, "SIF Path", strPathINI, "")
        CatalogCode = CC.INI_Read(iniFileName, "Catalog Code", strPathINI, "")
        PMRegistered = registed
        ' The file version is used here, not the shorter VersionNumber result.
        mPanelBuilder.strVersion = FileVersionNumber()

        Dim HW As New frmBuilder
        ' Blocks until the builder form closes, or hides for the print preview.
        HW.ShowDialog()
        ' Disposal happens only when the shared PanelBuilderClosed flag is true after ShowDialog
        ' returns.
        If PanelBuilderClosed Then HW.Dispose()

    End Sub

    Public Sub LaunchPanelBuilder(ByVal registed As Boolean, Optional ByVal ProjectSpec As Boolean = False, Optional ByVal GALTEVANVersionNumber As String = "")
        Try
            Dim CC As New SelreBex.v8.cComm

            runInsideProjectSpec = ProjectSpec
            strPathINI = CC.iniPath(iniFileName)
            strTheProjectPath = CC.INI_Read(iniFileName, "Project Path", strPathINI, "")
            strTheProjectName = CC.INI_Read(iniFileName, "Project Name", strPathINI, "")
            strThe3DSym_Dir = CC.INI_Read(iniFileName, "3DSym Path", strPathINI, "")
            strTheSIFFiles_Dir = CC.INI_Read(iniFileName, "SIF Path", strPathINI, "")
            CatalogCode = CC.INI_Read(iniFileName, "Catalog Code", strPathINI, "")
            PMRegistered = registed
            mPanelBuilder.strVersion = FileVersionNumber()
            mPanelBuilder.galteVanVersion = GALTEVANVersionNumber + "." + mPanelBuilder.strVersion

            Dim HW As New frmBuilder
            HW.ShowDialog()
            If PanelBuilderClosed Then HW.Dispose()
        Catch ex As Exception
            Dim y = ex.GetBaseException
            ' Any failure while reading settings or showing the form is reported in a message box
            ' instead of being rethrown.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Launch Panel Builder")
        End Try

    End Sub

    Public Function VersionNumber() As String
        'This gets the version from the assembly info tab.
        Dim version__1 As Version = Assembly.GetExecutingAssembly().GetName().Version
        Return (version__1.Major.ToString() & "." & version__1.Minor.ToString())

    End Function
    Public Function FileVersionNumber() As String
        Dim assembly As System.Reflection.Assembly = Assembly.GetExecutingAssembly()

        ' System.Diagnostics.FileVersionInfo
        Dim fileVersion As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(assembly.Location)
        ' Assigning to the function name sets the return value.
        FileVersionNumber = fileVersion.FileVersion

    End Function

    Public Sub RefreshPanelBuilder()
        Dim HW As New frmBuilder
        ' Show is modeless, so this returns at once without reloading settings or disposing the
        ' form.
        HW.Show()
    End Sub

    Public ReadOnly Property PanelBuilderIcon() As Icon
        Get
            Return My.Resources.PBHW
        End Get
    End Property
    Public ReadOnly Property PanelBuilderBitmap() As Bitmap
        Get
            Return My.Resources.splash
        End Get
    End Property

    Public ReadOnly Property PanelClosed() As Boolean
        Get
            Return PanelBuilderClosed
        End Get
    End Property
End Class
