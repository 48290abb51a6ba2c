' Declares the fixed-size control arrays, flags and helper objects for a builder form, and
' supplies its constructor and disposal. New calls InitializeComponent before anything else, and
' Dispose releases the component container before the base form.
Imports System.ComponentModel
Imports C1.Win.Command
Imports SelreBex.v8
Imports System.Windows.Forms
Imports TorraZo.v8
Imports DragButtonLib

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Class Declarations"
    ''' <summary>
    ''' A Visual Basic array bound is the upper index, so Pages(15) and Tab_Page(15) each hold 16
    ''' slots, 0 to 15.
    ''' </summary>
    Private Pages(15) As RadioButton
    Private Tab_Page(15) As TabControl


    ''' <summary>
    ''' These per-frame arrays have eight slots, 0 to 7, while the stack-on arrays below have seven,
    ''' 0 to 6.
    ''' </summary>
    Private Outsidepanel(7) As Panel
    Private Insidepanel(7) As Panel


    Private pnlPartnumber(7) As Panel
    Private lblFramePN(7) As Label
    Private lblFrameOPT(7) As PictureBox


    Private lblStackOn_Indicator(6) As Label
    Private Expl_Stackon(6) As PictureBox
    Private Wait As Boolean = False


    Private StructuralCrossbar(7) As Boolean
    Private SCrossBar(7) As Label
    Private Dragging As Boolean = False

    Private FoundInside(7) As Boolean
    Private FoundOutside(7) As Boolean
    Private PadInside(7) As Integer
    Private PadOutside(7) As Integer

    Private Text_Note(2) As String

    Dim cPrint As New cPanelTypePreview
    Dim cCursors As New cCursor
    Dim cCopy As New cCaptureScreen
    Dim cmm As New cComm
    Dim cColor As New cColorACAD
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only when disposing is True, not when disposing
            ' is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if releasing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
