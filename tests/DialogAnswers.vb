''' <summary>
''' Answers the modal dialogs that open while it lives by clicking the buttons named, in order,
''' as a person would, and keeps the dialogs' captions. It waits half a second for a dialog to
''' settle: Mono's file dialog deadlocks when it closes while making its thumbnails.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 500}
    Private ReadOnly buttons As Queue(Of String)
    Private answered As Form
    Friend ReadOnly Captions As New List(Of String)

    Friend Sub New(ParamArray buttons As String())
        Me.buttons = New Queue(Of String)(buttons)
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If dialog Is Nothing OrElse dialog Is answered OrElse buttons.Count = 0 Then Return
        answered = dialog
        Captions.Add(dialog.Text)
        Dim name As String = buttons.Dequeue()
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = name).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
