''' <summary>
''' Answers the next message box with the button of the given caption, and keeps the box's
''' caption and text.
''' </summary>
Public Class MessageBoxAnswer
    Implements IDisposable

    Private WithEvents timer As New Timer()
    Private ReadOnly button As String
    Public Caption As String
    Public Text As String

    Public Sub New(ByVal button As String)
        Me.button = button
        timer.Interval = 100
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box Is Nothing Then Return
        timer.Stop()
        Caption = box.Text
        Text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
        box.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
