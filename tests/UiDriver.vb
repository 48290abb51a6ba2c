''' <summary>
''' Answers the modal windows a job opens, one step per window, from Application.Idle.
''' </summary>
Friend Class UiDriver
    Implements IDisposable
    Private ReadOnly steps As Queue(Of Action(Of Form))
    Private current As Form
    ' Windows already open (a builder that opens a dialog) are the caller's, not this driver's.
    Private ReadOnly before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))

    Sub New(ParamArray actions As Action(Of Form)())
        steps = New Queue(Of Action(Of Form))(actions)
        AddHandler Application.Idle, AddressOf OnIdle
    End Sub

    Private Sub OnIdle(sender As Object, e As EventArgs)
        If current IsNot Nothing Then Return
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal AndAlso Not before.Contains(x))
        If f Is Nothing Then Return
        current = f
        AddHandler f.VisibleChanged, AddressOf Hidden
        ' A window no step expects is cancelled, so that a broken job fails instead of hanging.
        If steps.Count = 0 Then f.DialogResult = DialogResult.Cancel Else steps.Dequeue()(f)
    End Sub

    Private Sub Hidden(sender As Object, e As EventArgs)
        If CType(sender, Form).Visible Then Return
        RemoveHandler CType(sender, Form).VisibleChanged, AddressOf Hidden
        current = Nothing
    End Sub

    ''' <summary>Clicks the window's button with this text (without the &amp;).</summary>
    Shared Function Click(text As String) As Action(Of Form)
        Return Sub(f) FindAll(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    Shared Function FindAll(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(FindAll(x)))
    End Function

    Public ReadOnly Property Done As Boolean
        Get
            Return steps.Count = 0
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.Idle, AddressOf OnIdle
    End Sub
End Class

''' <summary>
''' What the builder and preview tests share: clicks raised on controls, and answering nested modal windows.
''' </summary>
Friend Module Ui
    Friend ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
    Friend ReadOnly RightClick As New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)

    ''' <summary>Calls the control's (or menu item's) protected On... method, as the mouse or keyboard would.</summary>
    Friend Sub Raise(c As Object, name As String, e As EventArgs)
        c.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Runs act; each step gets the next new modal window, also one that an earlier step opens. A failing step
    ''' ends the run (onFail, then the window is closed) and its error is thrown afterwards.
    ''' </summary>
    Friend Sub Answering(act As Action, onFail As Action, ParamArray steps As Action(Of Form)())
        Dim todo As New Queue(Of Action(Of Form))(steps), seen As New HashSet(Of Form), err As Exception = Nothing
        Dim idle As EventHandler =
            Sub(s, e)
                Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal AndAlso Not seen.Contains(x))
                If f Is Nothing OrElse todo.Count = 0 Then Return
                seen.Add(f)
                Try
                    todo.Dequeue()(f)
                Catch ex As Exception
                    err = If(err, ex)
                    todo.Clear()
                    onFail?.Invoke()
                    f.Close()
                End Try
            End Sub
        AddHandler Application.Idle, idle
        Try
            act()
        Finally
            RemoveHandler Application.Idle, idle
        End Try
        If err IsNot Nothing Then Throw New Exception("step failed", err)
        Xunit.Assert.Empty(todo)
    End Sub

    ''' <summary>Lets the windows run until the condition holds (at most 20 s).</summary>
    Friend Sub WaitFor(condition As Func(Of Boolean))
        Dim till = Date.Now.AddSeconds(20)
        Do Until condition() OrElse Date.Now > till
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Xunit.Assert.True(condition())
    End Sub

    ''' <summary>A project folder with its three subfolders, named in the product's INI as the current project.</summary>
    Friend Function NewProject(product As String, catalogCode As String) As String
        Dim prj As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), "Demo.PRJ")
        For Each d In {"3DSYM", "DRAWINGS", "SIFFILES"}
            IO.Directory.CreateDirectory(IO.Path.Combine(prj, d))
        Next
        IO.File.WriteAllLines(New SelreBex.v8.cComm().iniPath(product), {"[" & product & "]", "Project Path=" & prj, "Project Name=Demo",
            "3DSym Path=" & prj & "\3DSYM", "SIF Path=" & prj & "\SIFFILES", "Catalog Code=" & catalogCode})
        Return prj
    End Function

    ''' <summary>Types the note into TorraZo's open preview, saves it there and closes the preview.</summary>
    Friend Sub SaveNoteAndClosePreview(note As String)
        Dim p = Application.OpenForms.OfType(Of TorraZo.v8.frmPrintPreview).Single()
        p.txtNote_1.Text = note
        p.mnuSave.PerformClick()
        p.Close()
    End Sub
End Module
