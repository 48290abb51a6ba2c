' Lets the user pick one of five combinations and writes it to cPanel(0).FTCType. Load first sets
' FT_Canceled, so closing any way other than OK leaves that value. OK maps the checked option to
' its type, sets Ok, and closes. FormClosed then sets mDeclare.Cancel to the opposite of Ok.
Option Strict Off
Option Explicit On

Public Class frmFTCPick

    ''' <summary>
    ''' Stays False unless OK was clicked; read only in FormClosed.
    ''' </summary>
    Dim Ok As Boolean
    
    ''' <summary>
    ''' Pressing the mouse on either paired control checks the matching option. The four handlers
    ''' below work the same way.
    ''' </summary>
    Private Sub Fabric_Fabric0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fabric_Fabric1.MouseDown, Fabric_Fabric0.MouseDown
        optFabric_Fabric.Checked = True
    End Sub


    Private Sub Wood_Wood0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Wood_Wood1.MouseDown, Wood_Wood0.MouseDown
        optWood_Wood.Checked = True
    End Sub


    Private Sub Open_Open0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Open_Open1.MouseDown, Open_Open0.MouseDown
        optOpen_Open.Checked = True
    End Sub


    Private Sub Fabric_Wood0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fabric_Wood1.MouseDown, Fabric_Wood0.MouseDown
        optFabric_Wood.Checked = True
    End Sub


    Private Sub Wood_Fabric0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Wood_Fabric1.MouseDown, Wood_Fabric0.MouseDown
        optWood_Fabric.Checked = True
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If optFabric_Fabric.Checked Then
            cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Fbrc_Fbrc
        ElseIf optFabric_Wood.Checked Then
            cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Fbrc_Wood
        ElseIf optOpen_Open.Checked Then
            cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Open_Open
        ElseIf optWood_Fabric.Checked Then
            cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Wood_Fbrc
        ElseIf optWood_Wood.Checked Then
            cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Wood_Wood
        Else
            ' When no option is checked, OK still records FT_Canceled, but Ok becomes True, so
            ' mDeclare.Cancel ends up False.
            cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Canceled
        End If
        Ok = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Emulate Unloading the form upon Cancel....
        Ok = False
        Me.Close()
    End Sub

    Private Sub frmFTCPick_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including the window's close box, where Ok is still False, so
        ' Cancel becomes True.
        mDeclare.Cancel = Not Ok
    End Sub

    Private Sub frmFTCPick_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default - in case the form gets closed somehow....
        cPanel(0).FTCType = cHWPanel.FTCTypes.FT_Canceled
    End Sub
End Class
