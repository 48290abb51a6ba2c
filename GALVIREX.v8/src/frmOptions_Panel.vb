' Designer-generated options form declaring two flow layout panels, a group box and a panel, whose
' constructor calls InitializeComponent and whose disposal releases the component container before
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOptions_Panel
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents grpWorkHeight As GroupBox
    Friend WithEvents grp4circuit3pluse1 As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel

    Dim ok As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still disposes its handle and child controls even
            ' if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
