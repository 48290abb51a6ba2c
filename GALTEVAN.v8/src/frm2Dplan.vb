' Lists the space plan symbols and sends the chosen one to the CAD side when Place is clicked or
' an entry is double-clicked. The list is filled from Plan_Name, and its selected index looks up
' the matching code in Plan_Symbol, so both arrays must share the same order. A catalog value is
' read from BuildPNL.ini and appended to that code. Return closes this form and shows the open
' project form again.
Imports SelreBex.v8

Public Class frm2Dplan

    ' ****************************************************
    Private ProcessCanceled As Boolean

    ' ****************************************************
    Private Sub frm2DPlan_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set icon
        Me.Icon = iconicon

        ' Disable X button on form
        Call New cDisableCloseButton().DisableCloseButton(Me.Handle)

        Dim cnt As Integer
        ' VB sizes arrays by upper bound, so a PlanSymbols of 4 gives five entries, indices 0 to
        ' 4.
        Dim Array_Plan_Name(PlanSymbols) As Object

        For cnt = 0 To PlanSymbols
            Array_Plan_Name(cnt) = Plan_Name(cnt)
        Next
        ' ****************************************************

        lstPlan_Name.Items.AddRange(Array_Plan_Name)
        ' Preselecting the first entry lets Place work without a click first.
        lstPlan_Name.SelectedIndex = 0
    End Sub

    ' ****************************************************
    Private Sub cmdPlace_Click(sender As Object, e As EventArgs) Handles cmdPlace.Click
        Place2DSymbol()
    End Sub

    ' ****************************************************
    Private Sub lstPlan_Name_DoubleClick(sender As Object, e As EventArgs) Handles lstPlan_Name.DoubleClick
        Place2DSymbol()
    End Sub

    ' ****************************************************
    Private Sub Place2DSymbol()
        Dim sngCode As String
        Dim strValue As String

        Dim E_Plan_Code As String
        Dim Symbol_Index As Integer

        Dim referenceCommand As New cComm ' initialize reference

        If lstPlan_Name.SelectedItem Is Nothing Then

            MsgBox("You must select a space plan symbol before you can place it.",
                 MsgBoxStyle.Exclamation, "  Select Space Plan Symbol")
            Exit Sub
        End If

        Symbol_Index = lstPlan_Name.SelectedIndex
        ' The list was filled in array order, so the list index points straight at the symbol's
        ' code.
        E_Plan_Code = Plan_Symbol(Symbol_Index)

        ' An empty result counts as a missing entry and stops placement.
        strValue = referenceCommand.INI_Read(CatalogCode, "SyladsCode", strPathProgramData + "\BuildPNL.ini", "")

        If strValue <> "" Then
            sngCode = strValue
        Else
            MsgBox("Could not find the entry 'SyladsCode' under " & CatalogCode & vbCr _
                 & "in the file 'BuildPNL.ini' under the Windows directory." & vbCr _
                 & "Please make sure that this file exists and has this entry in it.",
                 MsgBoxStyle.Exclamation, "  Could Not Find INI Entry")
            Exit Sub
        End If

        ' The form stays hidden only while the command is sent.
        Me.Hide()

        Dim referenceCAD_v8 As New autoCadCommand

        ' A code of P1 with value A7 is sent as "P1 A7".
        referenceCAD_v8.sendPPCommand(E_Plan_Code & " " & sngCode)

        Me.Show()

    End Sub

    ' ****************************************************
    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Visible = False
        Me.Close()
        ' Control goes back to the first open project form.
        Application.OpenForms.OfType(Of frmProjectBuilt)().First().Show()

    End Sub
End Class
