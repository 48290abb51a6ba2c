Option Strict On
Imports System.Drawing
Imports System.Windows.Forms
Imports TorraZo
Imports System.Net.Mail
Imports LORRARIO
Imports Microsoft

Partial Public Class frmBuilder
    Inherits System.Windows.Forms.Form

#Region "Menus"
    ''' <summary>
    ''' Public, unlike most fields here, so code outside this assembly can reach the help menu;
    ''' narrowing it would break such access.
    ''' </summary>
    Public WithEvents mnuHelp As ToolStripMenuItem
    ''' <summary>
    ''' Protected rather than Friend, so a form that inherits frmBuilder can reach this context menu
    ''' and the toolbar below.
    ''' </summary>
    Protected WithEvents mnuPopupTile As ContextMenuStrip
    Protected WithEvents MnuToolBar As ToolStrip
    Public WithEvents btHelp As ToolStripButton
    Public WithEvents Label28 As Label
    Public WithEvents Label30 As Label
    Public WithEvents Label33 As Label
    Public WithEvents Label34 As Label
#End Region

End Class
