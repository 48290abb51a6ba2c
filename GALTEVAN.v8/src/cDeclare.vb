' Holds the shared state used by the panel builder and the two AutoCAD commands that launch it.
' Each command first checks the InstanceIsRuning guard. It then fills in a product code, a pair of
' comma-separated plan-symbol and plan-name lists, and a window title. Last, it passes the code,
' the command name and the title to PanelBuilder.StartApp.
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Microsoft.Win32
Imports System.Drawing

''' <summary>
''' Every field is Shared, so one set of values exists for the loaded assembly and lasts between
''' command runs.
''' </summary>
Friend Class cDeclare
    Friend Shared CatalogCode As String
    Friend Shared sTITLE As String

    Friend Shared Plan_Symbol() As String
    Friend Shared Plan_Name() As String

	Friend Shared iniFileName As String

    Friend Shared strINIPath As String
    Friend Shared strPathProgramData As String
    Friend Shared strPathWinHelp As String
    Friend Shared strPathWinSys As String
    Friend Shared strAPPPath As String
    Friend Shared strTheProjectName As String
	Friend Shared strThe3DSym_Dir As String
    Friend Shared strTheSIFFiles_Dir As String
    Friend Shared strTheProjectPath As String
    Friend Shared strTheDrawings_Dir As String
    Friend Shared strTheMDBPath As String

    Friend Shared iconicon As Drawing.Icon
    Friend Shared strPanelTypeName As String
    Friend Shared bmpPanelType As Bitmap
	Friend Shared PlanSymbols As Integer
    Friend Shared planNames As Integer
    Friend Shared pasted As Boolean
    Friend Shared TypeIndex As Integer
    ''' <summary>
    ''' Both commands set this to True before StartApp. In the code shown, the only place it returns
    ''' to False is a failed StartApp.
    ''' </summary>
    Friend Shared InstanceIsRuning As Boolean

    Friend Shared FormHeight As Integer
    Friend Shared FormWidth As Integer

    ''' <summary>
    ''' planSymbol2D and planName2D pair up by position. In GALVIREX, the first symbol -HC118P_ goes
    ''' with "18"" Wide Plan". Each command keeps the two lists the same length: 9 entries in
    ''' GALVIREX and 11 in LORRARIO.
    ''' </summary>
    Friend Shared planSymbol2D As String
    Friend Shared planName2D As String
End Class


Namespace GALTEVAN.v8
Public Class MyCommands
	Private pmCode As Integer
	Private start As Boolean
	<CommandMethod("PanelBuilder", "GALVIREX", CommandFlags.Modal)>
    Public Sub ZalvovexCompose()
        ' Re-entry guard shared by both commands. The flag is set before StartApp and cleared when
        ' the project window closes or StartApp fails, so while the window is open both exit here.
        If cDeclare.InstanceIsRuning = True Then Exit Sub
        cDeclare.InstanceIsRuning = True
        ' The product code is 406 here and 401 in LORRARIO. It is the first argument to StartApp.
        pmCode = 406
        cDeclare.planSymbol2D = "-HC118P_,-HC124P_,-HC130P_,-HC136P_,-HC142P_,-HC148P_,-HC154P_,-HC160P_,-HC172P_"
        cDeclare.planName2D = "18"" Wide Plan,24"" Wide Plan,30"" Wide Plan,36"" Wide Plan,42""Wide Plan,48"" Wide Plan," & _
                              "54"" Wide Plan,60"" Wide Plan,72"" Wide Plan"
        cDeclare.sTITLE = "ProjectPanel for Compose"
        start = PanelBuilder.StartApp(pmCode, "GALVIREX", cDeclare.sTITLE)
        ' A False result releases the guard so the command can run again. On True the flag stays
        ' set.
        If Not start Then cDeclare.InstanceIsRuning = False
    End Sub

    <CommandMethod("PanelBuilder", "LORRARIO", CommandFlags.Modal)>
    Public Sub ZalvovexPremise()
        If cDeclare.InstanceIsRuning = True Then Exit Sub
        cDeclare.InstanceIsRuning = True
        pmCode = 401
        ' The last four symbols end in DL or DR and line up with the left-swing and right-swing
        ' door names. Adding a symbol needs a matching name at the same position.
        cDeclare.planSymbol2D = "-HAN18P_,-HAN24P_,-HAN30P_,-HAN36P_,-HAN42P_,-HAN48P_,-HAN60P_,-HAN36DL,-HAN42DL,-HAN36DR,-HAN42DR"
        cDeclare.planName2D = "18"" Wide Plan,24"" Wide Plan,30"" Wide Plan,36"" Wide Plan,42""Wide Plan,48"" Wide Plan," & _
                              "60"" Wide Plan,36"" Wide Door (Left Swing),42"" Wide Door (Left Swing),36"" Wide Door (Right Swing),42"" Wide Door (Right Swing)"
        cDeclare.sTITLE = "ProjectPanel for Premise"
        start = PanelBuilder.StartApp(pmCode, "LORRARIO", cDeclare.sTITLE)
        If Not start Then cDeclare.InstanceIsRuning = False
    End Sub

End Class
End Namespace
