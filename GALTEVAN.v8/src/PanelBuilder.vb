Imports System.Reflection

Imports SelreBex.v8

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices

Imports System.IO
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry


Public Class PanelBuilder
    Public Shared PrintPreview As Boolean
    Friend Shared DesignPanel As Boolean
    Friend Shared ClosePanelBuilder As Boolean

    ''' <summary>
    ''' Returns False, before any window is shown, when the large-font check or the
    ''' screen-resolution check is true, or after an exception has been caught and shown.
    ''' Otherwise it returns True.
    ''' </summary>
    Friend Shared Function StartApp(ByVal PMCode As Integer, ByVal iniName As String, ByVal Title As String) As Boolean

        Try
            Dim objComm As New cComm
            Dim cPlan As New c2DPlan
            ' Must be set before Initialize2DPlanSymbolName and iniPath below read it.
            cDeclare.iniFileName = iniName

            'Scan ini file to find the 2D plan symbol name for this panel type
            cPlan.Initialize2DPlanSymbolName(cDeclare.iniFileName)

            ' Ends with a backslash, so file names can be appended directly.
            cDeclare.strPathProgramData = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\ProjectMatrix\"
            cDeclare.strINIPath = objComm.iniPath(cDeclare.iniFileName)
            cDeclare.strAPPPath = AppDomain.CurrentDomain.BaseDirectory

            Dim objFont As New cFont
            If objFont.UsingLargFont = True Then
                Return False
            End If

            Dim rObject As New cResolution
            If rObject.CheckScreenResolution Then
                Return False
            End If

            Dim impPB As New ProjectPanel.v8.PanelBuilder
            cDeclare.iconicon = impPB.PanelBuilderIcon(iniName)

            impPB.CreateIniFile(cDeclare.iniFileName, cDeclare.strAPPPath, cDeclare.strINIPath, iniName, cDeclare.CatalogCode)
            Dim impPB1 As New cPanelBuilder
            impPB1.PanelIcon = cDeclare.iconicon
            impPB1.PanelBitmap = impPB.PanelBuilderBitmap(iniName)
            objComm.ShowSplash(False, impPB1.PanelBitmap, "", "")
            impPB = Nothing

            System.Threading.Thread.Sleep(300)
            objComm = Nothing
            impPB1 = Nothing

            ' The form is shown modeless, so StartApp returns while it stays open.
            Call New frmProjectBuilt().Show()

        Catch ex As Exception
            ' The full exception text is shown, and no window was opened.
            MsgBox(ex.ToString)
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Returns the file version of this add-in's own assembly, not the version of the host.
    ''' </summary>
    Public Shared Function FileVersionNumber() As String
        Dim pfi As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Return pfi.FileVersion.ToString
    End Function

End Class
