<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HWPAD
    Inherits DragButtonLib.v8.PBDragButton

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picOption
        '
        Me.picOption.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picOption.Location = New System.Drawing.Point(100, 5)
        Me.picOption.Size = New System.Drawing.Size(11, 11)
        '
        'lnLeft
        '
        Me.lnLeft.Size = New System.Drawing.Size(1, 23)
        '
        'lnTop
        '
        Me.lnTop.Size = New System.Drawing.Size(113, 1)
        '
        'lnRight
        '
        Me.lnRight.Location = New System.Drawing.Point(114, 0)
        Me.lnRight.Size = New System.Drawing.Size(1, 24)
        '
        'lnBottom
        '
        Me.lnBottom.Location = New System.Drawing.Point(0, 23)
        Me.lnBottom.Size = New System.Drawing.Size(114, 1)
        '
        'ToolTip
        '
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'HWPAD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "HWPAD"
        Me.Size = New System.Drawing.Size(115, 24)
        CType(Me.picOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

End Class
