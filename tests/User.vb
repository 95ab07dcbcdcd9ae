''' <summary>
''' Answers dialogs as a user would. Its timer, started before the click, ticks inside the
''' dialog's modal loop: it notes the dialog's title and message, types Path into a file dialog's
''' name box, and presses the dialog's default button.
''' </summary>
Friend Class User
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public Path As String
    Private ReadOnly answered As New HashSet(Of Form)
    Private ReadOnly timer As New Timer With {.Interval = 200}

    Public Sub New(Optional ByVal path As String = Nothing)
        Me.Path = path
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not answered.Contains(x)).ToArray()
            answered.Add(f)
            Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Seen.Add(f.Text.Trim() & If(message Is Nothing, "", ": " & CStr(message.GetValue(f))))
            Dim name = f.Controls.OfType(Of ComboBox)().LastOrDefault(Function(c) c.GetType() Is GetType(ComboBox))
            If name IsNot Nothing AndAlso Path IsNot Nothing Then name.Text = Path
            f.AcceptButton.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
