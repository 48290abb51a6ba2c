' Fills the cDeclare 2D plan symbol and name arrays from two comma-separated lists, pairing
' entries by index.
Imports SelreBex.SELREBEX.v8
Public Class c2DPlan

    Public Sub Initialize2DPlanSymbolName(ByVal pbName As String)
        Dim symbolResult() As String = Nothing
        Dim nameResult() As String = Nothing

        ' The symbol list needs at least as many entries as the name list, because the loop
        ' indexes it by name position.
        symbolResult = Split(cDeclare.planSymbol2D, ",")
        nameResult = Split(cDeclare.planName2D, ",")
        Dim Select0 As Integer
        Dim Select1 As Integer
        Select0 = nameResult.GetLowerBound(0)
        Select1 = nameResult.GetUpperBound(0)
        ' This stores the upper bound, not the count. For example, "A, B" and "X, Y" give
        ' PlanSymbols 1, with Plan_Symbol A and B and Plan_Name X and Y after trimming.
        cDeclare.PlanSymbols = Select1
        ReDim cDeclare.Plan_Symbol(0 To Select1)
        ReDim cDeclare.Plan_Name(0 To Select1)

        For Selectindex As Integer = Select0 To Select1
            cDeclare.Plan_Symbol(Selectindex) = Trim(symbolResult(Selectindex))
            cDeclare.Plan_Name(Selectindex) = Trim(nameResult(Selectindex))

        Next Selectindex
    End Sub

End Class
