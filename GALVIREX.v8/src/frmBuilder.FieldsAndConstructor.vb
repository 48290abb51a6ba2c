' Holds the shared fields and lifetime code for a partial Windows Forms class: arrays of radio
' buttons, tab controls, picture boxes, labels and panels, plus drag, selection and tile state,
' and helper objects. The constructor builds the designer controls, and Dispose releases the
' components container before the base form.
Imports GALVIREX.v8.frmEpanelBuilder.ComponentItem
Imports TorraZo.v8.cUtility
Imports SelreBex.v8.cUtility


Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private pName As String = "ProjectPanel for  Northwind Designer"

#Region "Declare Basic Control"
    ''' <summary>
    ''' VB array bounds give the upper index, so Pages(13) holds 14 elements, indexes 0 through 13,
    ''' and likewise for each array here.
    ''' </summary>
    Private Pages(13) As RadioButton
    Private Tab_Page(13) As TabControl
    Private Ex_BaseFrame(5) As PictureBox
    Private Ex_OpenBaseFrame(5) As PictureBox
    Private Ex_GlassFrameRC(4) As PictureBox
    Private Ex_GlassFrameNRC(4) As PictureBox
    Private Ex_AddFrame(2) As PictureBox
    Public MarkOutside(8) As Label
    Public MarkInside(8) As Label
    Public InsideStackOn(3) As Label
    Public OutsideStackOn(3) As Label
    Private PanelOptions(6) As PictureBox
    Private lblFramePN(3) As Label
    Private lblFrameOPT(3) As PictureBox
    Private pnlPartnumber(3) As Panel
#End Region

#Region "Basic Variables"
    Private Dragging As Boolean = False
    Private Wait As Boolean = False
    Private SelectedPoint(3) As Single  'left,top,width,height
    Private SaveSelectedPoint(3) As Single  'left,top,width,height
    Private Text_Note(2) As String
    Private boolFoundInside(11) As Boolean
    Private boolFoundOutside(11) As Boolean
    Private intTileInside(11) As Short
    Private intTileOutside(11) As Short
#End Region

#Region "Object Variables"
    Private cCursors As New SelreBex.v8.cCursor
    Private cCopy As New SelreBex.v8.cCaptureScreen
    Private cmm As New SelreBex.v8.cComm

    Private cPrint As New TorraZo.v8.cPanelTypePreview

#End Region

#Region "Worker Variables"
    ''' <summary>
    ''' Field initializers run before the constructor body, so this worker and the wait form exist
    ''' before InitializeComponent.
    ''' </summary>
    Private backgroundWorker1 As New ComponentModel.BackgroundWorker
    Private frmLoding As New frmWait()
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees MyBase.Dispose runs even if disposing the components throws.
        Try
            ' When disposing is False, components is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
