''' <summary>
''' Loads project settings from an INI file into shared variables, then opens the builder form as a
''' modal dialog. The two LaunchPanelBuilder overloads do the same reads and differ only in that one
''' also builds galteVanVersion. The other members report the assembly's version numbers, open a
''' non-modal builder, and expose an icon, a splash bitmap and the closed flag.
''' </summary>
Public Class cPBHC

	Public Shared PrintPreviewClosed As Boolean

	Public Sub LaunchPanelBuilder(ByVal registed As Boolean, Optional ByVal ProjectSpec As Boolean = False)
		Dim cMyComm As SelreBex.v8.cComm

		cMyComm = New SelreBex.v8.cComm
		runInsideProjectSpec = ProjectSpec


		' The INI path is resolved once and passed to each read, and every key is read with "" as
		' its default.
		strPathINI = cMyComm.iniPath(iniFileName)
		strTheProjectPath = cMyComm.INI_Read(iniFileName, "Project Path", strPathINI, "")
		strTheProjectName = cMyComm.INI_Read(iniFileName, "Project Name", strPathINI, "")
		strThe3DSym_Dir = cMyComm.INI_Read(iniFileName, "3DSym Path", strPathINI, "")
		strTheSIFFiles_Dir = cMyComm.INI_Read(iniFileName, "SIF Path", strPathINI, "")
		CatalogCode = cMyComm.INI_Read(iniFileName, "Catalog Code", strPathINI, "")
		PMRegistered = registed
		' strVersion uses the file version, not the assembly version that VersionNumber returns.
		strVersion = FileVersionNumber()
		'----------------------------------------
		Dim a As New frmBuilder
		' ShowDialog returns when the builder closes, or hides for the print preview.
		a.ShowDialog()
		' The form is disposed only when PanelBuilderClosed is set. Otherwise the instance is left
		' undisposed.
		If PanelBuilderClosed Then a.Dispose()

	End Sub

	''' <summary>
	''' Same as the other overload, but also stores galteVanVersion. With the default empty argument,
	''' that value starts with a dot before the file version.
	''' </summary>
	Public Sub LaunchPanelBuilder(ByVal registed As Boolean, Optional ByVal ProjectSpec As Boolean = False, Optional GALTEVANVersionNumber As String = "")
		Dim cMyComm As SelreBex.v8.cComm

		cMyComm = New SelreBex.v8.cComm

		runInsideProjectSpec = ProjectSpec


		strPathINI = cMyComm.iniPath(iniFileName)
		strTheProjectPath = cMyComm.INI_Read(iniFileName, "Project Path", strPathINI, "")
		strTheProjectName = cMyComm.INI_Read(iniFileName, "Project Name", strPathINI, "")
		strThe3DSym_Dir = cMyComm.INI_Read(iniFileName, "3DSym Path", strPathINI, "")
		strTheSIFFiles_Dir = cMyComm.INI_Read(iniFileName, "SIF Path", strPathINI, "")
		CatalogCode = cMyComm.INI_Read(iniFileName, "Catalog Code", strPathINI, "")


		PMRegistered = registed

		strVersion = FileVersionNumber()
		galteVanVersion = GALTEVANVersionNumber + "." + strVersion
		cMyComm = Nothing
		'----------------------------------------
		Dim a As New frmBuilder
		a.ShowDialog()
		If PanelBuilderClosed Then a.Dispose()

	End Sub
	Public Function VersionNumber() As String
		Dim version As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
		Return version.Major.ToString + "." + version.Minor.ToString
	End Function
	Public Function FileVersionNumber() As String
		Dim executingAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()

		' Reads the version resource of the file at the assembly's location. FileVersion is
		' Nothing when that file has no version resource.
		Dim fvi As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(executingAssembly.Location)
		Return fvi.FileVersion
	End Function
	Public Sub RefreshPanelBuilder()
		' Show returns at once, unlike ShowDialog in LaunchPanelBuilder, and this form is not
		' disposed here.
		Dim c = New frmBuilder
		c.Show()
	End Sub

	Public ReadOnly Property PanelBuilderIcon() As Icon
		Get
			Return My.Resources.GALVIREX
		End Get
	End Property

	Public ReadOnly Property PanelBuilderBitmap() As System.Drawing.Bitmap
		Get
			Return My.Resources.Splash
		End Get
	End Property

	Public ReadOnly Property PanelClosed() As Boolean
		Get
			Return PanelBuilderClosed
		End Get
	End Property

End Class
