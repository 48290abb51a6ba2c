Imports DragButtonLib.v8
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Drawing.ToolboxBitmap(GetType(PBDragButton))> _
Partial Class HCPAD
    Inherits PBDragButton

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Controls collection in .NET Compact Framework 
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ToolTip = New ToolTip(components)
        CType(picOption, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' picOption
        ' 
        picOption.Location = New Point(100, 5)
        picOption.Size = New Size(11, 11)
        picOption.Visible = False
        ' 
        ' lnLeft
        ' 
        lnLeft.Size = New Size(1, 23)
        ' 
        ' lnTop
        ' 
        lnTop.Size = New Size(113, 1)
        ' 
        ' lnRight
        ' 
        lnRight.Location = New Point(114, 0)
        lnRight.Size = New Size(1, 24)
        ' 
        ' lnBottom
        ' 
        lnBottom.Location = New Point(0, 23)
        lnBottom.Size = New Size(114, 1)
        ' 
        ' ToolTip
        ' 
        ToolTip.ToolTipIcon = ToolTipIcon.Info
        ' 
        ' HCPAD
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        Name = "HCPAD"
        Size = New Size(115, 24)
        CType(picOption, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents ToolTip As ToolTip


End Class
