' Answers the modal message boxes that a handler opens: records each one's text and clicks the
' next of the given answers ("Yes", "No", "OK").
Friend Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers As Queue(Of String)
    Private WithEvents poll As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray answerList() As String)
        answers = New Queue(Of String)(answerList)
        poll.Start()
    End Sub

    Private Sub poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles poll.Tick
        Dim forms As New List(Of Form)
        For Each f As Form In Application.OpenForms
            forms.Add(f)
        Next
        For Each f As Form In forms
            Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text Is Nothing OrElse answers.Count = 0 Then Continue For
            Seen.Add(CStr(text.GetValue(f)))
            Dim answer As String = answers.Dequeue()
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
