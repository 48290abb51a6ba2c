' Edits the mounting option, insert thickness and trim of one entry in the shared cPanel
' collection, chosen by the index given to the constructor. Load copies that entry's current
' values into the option buttons. OK sets DialogResult, and the closing handler then writes the
' selections back to the same entry.
Partial Public Class frmMountingOptions
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Index into cPanel, set once in the constructor; every handler reads and writes this same
	''' entry.
	''' </summary>
	Dim panelIndex As Integer

    ''' <summary>
    ''' Writes the choices back when OK ends the dialog; Close leaves the panel as it was.
    ''' </summary>
    Private Sub frmMountingOptions_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If DialogResult <> DialogResult.OK Then Exit Sub

        If optD.Checked Then
            cPanel(panelIndex).pGlassMountingOption = cHCPanel.GlassTopperMountingOptions.D
        ElseIf optS.Checked Then
            cPanel(panelIndex).pGlassMountingOption = cHCPanel.GlassTopperMountingOptions.S
        ElseIf optV.Checked Then
            cPanel(panelIndex).pGlassMountingOption = cHCPanel.GlassTopperMountingOptions.V
        Else
            ' When no mounting button is checked, S is stored as the fallback.
            cPanel(panelIndex).pGlassMountingOption = cHCPanel.GlassTopperMountingOptions.S
        End If

        If optInsert2.Checked Then
            cPanel(panelIndex).InsertThickness = "2"
        Else
            cPanel(panelIndex).InsertThickness = "4"
        End If
        If optAluminumTrim.Checked Then
            cPanel(panelIndex).PanelTrim = "A"
        Else
            cPanel(panelIndex).PanelTrim = "H"
        End If

    End Sub

    Private Sub frmMountingOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cPanel(panelIndex).Type = cHCPanel.PanelTypes.PT_GlassTopper Then
            optInsert2.Enabled = False
        Else
            optInsert2.Enabled = True
        End If
        ' Only glass topper and frameless glass panels have their buttons preloaded; other types
        ' keep the designer's initial states.
        If (cPanel(panelIndex).Type = cHCPanel.PanelTypes.PT_GlassTopper) Or (cPanel(panelIndex).Type = cHCPanel.PanelTypes.PT_FramelessGlass) Then
            Select Case cPanel(panelIndex).pGlassMountingOption
                Case cHCPanel.GlassTopperMountingOptions.D
                    optD.Checked = True
                Case cHCPanel.GlassTopperMountingOptions.S
                    optS.Checked = True
                Case cHCPanel.GlassTopperMountingOptions.V
                    optV.Checked = True
                ' A stored N has no button of its own and shows as S, so saving with OK turns it
                ' into S.
                Case cHCPanel.GlassTopperMountingOptions.N
                    optS.Checked = True
            End Select
            ' Any thickness other than "4" shows as 2.
            If cPanel(panelIndex).InsertThickness = "4" Then
                optInsert4.Checked = True
            Else
                optInsert2.Checked = True
            End If
            If cPanel(panelIndex).PanelTrim = "A" Then
                optAluminumTrim.Checked = True
            Else
                optSteelTrim.Checked = True
            End If
        End If
    End Sub

    Public Sub New(ByVal index As Integer)
        InitializeComponent()

        'Initializes properties set by user
        panelIndex = index
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' On a dialog shown with ShowDialog, setting DialogResult closes it, which runs the
        ' closing handler with OK.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
