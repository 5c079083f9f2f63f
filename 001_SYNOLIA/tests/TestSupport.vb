' Helpers shared by the App tests.

' Answers every message box (and other modal window) that opens on the test's thread with its default button,
' keeping its text: the program's own error paths show message boxes.
Public NotInheritable Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    ' When set, a modal window is handed here (to fill in and close) instead of being closed.
    Public Handler As Action(Of Form)
    Private WithEvents ticker As New Timer() With {.Interval = 50}
    Private ReadOnly keep As New HashSet(Of Form)

    Public Sub New(ByVal ParamArray openForms() As Form)
        For Each f As Form In openForms
            keep.Add(f)
        Next
        For Each f As Form In Application.OpenForms
            keep.Add(f)
        Next
        ticker.Start()
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If keep.Contains(open) OrElse Not open.Modal Then Continue For
            keep.Add(open)
            If Handler IsNot Nothing Then
                Handler(open)
                Continue For
            End If
            Dim text = open.GetType().GetProperty("UIAMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(text Is Nothing, open.Text, CStr(text.GetValue(open, Nothing))))
            open.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
