''' <summary>
''' Answers the message boxes the program shows while a test runs: each box's text is kept and the
''' box is closed with the given answer, as a user's click would.
''' </summary>
Friend Class MessageAnswerer
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answer As DialogResult
    Private WithEvents Ticker As New Timer With {.Interval = 20}

    Public Sub New(Optional ByVal Answer As DialogResult = DialogResult.No)
        Me.Answer = Answer
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                ' A file dialog is cancelled.
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
