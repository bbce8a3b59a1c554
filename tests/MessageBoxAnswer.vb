''' <summary>
''' Answers the message boxes that come up, in turn, with the buttons given, as a user clicks
''' them, and keeps each box's caption and text.
''' </summary>
Public Class MessageBoxAnswer
    Implements IDisposable

    Private WithEvents timer As New Timer()
    Private ReadOnly buttons As New Queue(Of String)
    Public ReadOnly Captions As New List(Of String)
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ByVal ParamArray buttons As String())
        Array.ForEach(buttons, AddressOf Me.buttons.Enqueue)
        timer.Interval = 100
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box Is Nothing OrElse buttons.Count = 0 Then Return
        Captions.Add(box.Text)
        Texts.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
        Dim button As String = buttons.Dequeue()
        box.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
