''' <summary>
''' Lets the user pick which .pty panel type files in the project folder to print, and reports the
''' choice through shared variables rather than a return value. Load fills and pre-checks the list,
''' OK stores the checked files and sets bPrint, and any close without bPrint leaves
''' SelectedListIndex at zero to signal no selection.
''' </summary>
Public Class frmPrintSelection
    ''' <summary>
    ''' This runs on every close path, so closing by the window's close box or the message box
    ''' Cancel also ends with zero selections.
    ''' </summary>
    Private Sub frmPrintSelection_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not bPrint Then
            SelectedListIndex = 0
        End If
    End Sub

    Private Sub frmPrintSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bPrint = False
        Me.Icon = iconicon

        With chklstPanelType
            Dim searchfile As String
            Dim i As Integer

            ' Dir with a pattern starts the search, Dir() with no argument continues it, and it
            ' returns an empty string once no files remain.
            searchfile = Dir(strTheProjectPath & "\*.pty")
            Do Until searchfile = vbNullString
                .Items.Add(searchfile, False)
                searchfile = Dir()
                Application.DoEvents()
            Loop

            For i = 0 To .Items.Count - 1
                ' When there is no current panel type, the first file is checked instead.
                If Not strPaneltypeName = "" Then
                    If CStr(.Items(i)) = strPaneltypeName & ".pty" Then
                        .SetItemChecked(i, True)
                    End If
                Else
                    .SetItemChecked(0, True)
                End If
            Next
        End With

    End Sub

    Private Sub bntOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntOK.Click
        Dim i As Integer
        Dim j As Integer
        Dim bChecked As Boolean

        j = chklstPanelType.Items.Count - 1

        For i = 0 To j
            If chklstPanelType.GetItemChecked(i) = True Then
                bChecked = True
                Exit For
            End If
        Next i

        If Not bChecked Then
            Dim PMID As MsgBoxResult
            ' OK keeps the form open so the user can tick a type, while Cancel closes it without
            ' printing.
            PMID = MsgBox("Please select panel type to print.", MsgBoxStyle.OkCancel, "Print panel type...")
            If PMID = MsgBoxResult.Cancel Then
                Me.Visible = False
                Me.Close()
            End If
        Else
            ' Slots match list positions, so unchecked files leave gaps: with three files and the
            ' first and third checked, slots 0 and 2 are filled and slot 1 stays empty, and
            ' SelectedListIndex and TotalPanelType are both 2.
            ReDim SelectedTypes(j)
            SelectedListIndex = 0

            With chklstPanelType
                For i = 0 To j
                    If .GetItemCheckState(i) = CheckState.Checked Then
                        SelectedListIndex = SelectedListIndex + 1
                        SelectedTypes(i) = .Items(i)
                    End If
                Next i

            End With

            TotalPanelType = j
            bPrint = True
            Me.Visible = False
            Me.Close()
        End If
    End Sub

    Private Sub bntCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntCancel.Click
        bPrint = False
        SelectedListIndex = 0
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim i As Integer

        With chklstPanelType
            For i = 0 To .Items.Count - 1
                .SetItemChecked(i, False)
            Next
        End With

    End Sub


    Private Sub btnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckAll.Click
        Dim i As Integer

        With chklstPanelType
            For i = 0 To .Items.Count - 1
                .SetItemChecked(i, True)
            Next
        End With
    End Sub

End Class
