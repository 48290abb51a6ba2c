' Declares the controls and private state of a Windows Forms form: two panel-and-label groups, a
' C1 docking tab with two pages and an HCPAD control. After the controls come constants and fields
' for mouse and drag coordinates, display flags, brushes, selection indexes and a running total.
' None of the fields has an initializer, so until assigned each Boolean starts False, each number
' zero and each String Nothing.
Imports SelreBex.v8
Imports C1.Win.Command

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

    'required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' access makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents InsidePanel_3 As System.Windows.Forms.Panel
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents OutsidePanel_3 As System.Windows.Forms.Panel
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents C1DockingTab1 As C1.Win.Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage2 As C1.Win.Command.C1DockingTabPage
    Friend WithEvents _HCPAd As HCPAD

    ''' <summary>
    ''' Const values are fixed at compile time, so the form cannot change them at run time.
    ''' </summary>
    Private Const TILEDRIFTALLOWANCE As Integer = 3
    Private Const UPFLOOR As Double = 1.09
    Private mouseX As Integer
    Private mouseY As Integer
    Private DragX As Integer
    Private DragY As Integer
    Private m_Drag As Boolean
    Private newType As Boolean
    Private BuiltPanel As Boolean
    Private CurrentSelectedType As String
    Private HeightNoStatusbar As Integer
    Private HeightStatusbar As Integer
    Private Stack_Ok As Boolean
    Private IconGreen As Boolean
    Private IconRed As Boolean
    Private EditColor_PreTile As Boolean
    Private intColorSpecify As Integer
    ''' <summary>
    ''' SolidBrush wraps a GDI+ resource, so each of these brushes holds that resource until it is
    ''' disposed.
    ''' </summary>
    Private brush1 As System.Drawing.SolidBrush
    Private brush2 As System.Drawing.SolidBrush
    Private brush3 As System.Drawing.SolidBrush
    Private brush4 As System.Drawing.SolidBrush
    Private boolViewStatusBar As Boolean
    Private boolAlwaysOnTop As Boolean
    Private boolViewTips As Boolean
    Private bool_TAG5_IsColor As Boolean
    Private bool_TAG4 As Boolean
    Private boolReplaceExistFile As Boolean
    ''' <summary>
    ''' Int16 limits this value to the range -32768 to 32767.
    ''' </summary>
    Private Insert_Level As Int16
    Private CtrL_Down As Boolean
    Private Ctrl_Insert As Boolean
    Private boolCTRL_OKPlace As Boolean
    Private Captured_Index As Integer
    Private VZAR As Integer
    Private panelLeft As Integer
    Private boolCatalogView As Boolean
    Private selectedPanelIndex As Integer

    Private OptionEditing As Boolean
    Private topCapOptionEditing As Boolean
    Private Tips As String
    Private PrintPreview As Boolean
    Private strTag3 As String

    Private lstTypeHeight As Integer
    Private newProperty As Boolean

    Private ListPriceTotal As Double
    Private SavedTopCap As String
    Private partNotFound As Boolean

End Class
