''' <summary>
''' Answers the modal windows a job opens, one step per window, from Application.Idle.
''' </summary>
Friend Class UiDriver
    Implements IDisposable
    Private ReadOnly steps As Queue(Of Action(Of Form))
    Private current As Form

    Sub New(ParamArray actions As Action(Of Form)())
        steps = New Queue(Of Action(Of Form))(actions)
        AddHandler Application.Idle, AddressOf OnIdle
    End Sub

    Private Sub OnIdle(sender As Object, e As EventArgs)
        If current IsNot Nothing Then Return
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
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
