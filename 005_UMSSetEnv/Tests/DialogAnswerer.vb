' Answers the modal message boxes that a handler opens: records each one's text and clicks the
' next of the given answers ("Yes", "No", "OK"). An answer that is an Action(Of Form) is handed
' the open modal dialog of the program instead. A message beyond the answers is recorded and closed.
Friend Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers As Queue(Of Object)
    Private WithEvents poll As New Timer With {.Interval = 50}
    Private pending As Boolean

    Public Sub New(ByVal ParamArray answerList() As Object)
        answers = New Queue(Of Object)(answerList)
        poll.Start()
    End Sub

    Private Sub poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles poll.Tick
        If pending Then Return
        Dim forms As New List(Of Form)
        For Each f As Form In Application.OpenForms
            forms.Add(f)
        Next
        For Each f As Form In forms
            Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If answers.Count = 0 Then
                ' A message that no answer was given for is recorded and closed, so the test fails
                ' on what it saw instead of waiting.
                If text Is Nothing Then Continue For
                Seen.Add(CStr(text.GetValue(f)))
                f.Close()
                Exit For
            End If
            If TypeOf answers.Peek() Is Action(Of Form) Then
                If text IsNot Nothing OrElse Not f.Modal Then Continue For
                ' Run after this tick: a message box that the action opens needs the timer.
                Dim action As Action(Of Form) = CType(answers.Dequeue(), Action(Of Form))
                Dim dialog As Form = f
                pending = True
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    pending = False
                                                    action(dialog)
                                                End Sub))
                Exit For
            End If
            If text Is Nothing Then Continue For
            Seen.Add(CStr(text.GetValue(f)))
            Dim answer As String = CStr(answers.Dequeue())
            For Each c As Control In f.Controls
                If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = answer Then
                    CType(c, Button).PerformClick()
                    Exit For
                End If
            Next
            Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        poll.Dispose()
    End Sub

End Class
