' The start: the login dialog, then the main window (run with the host that setup.sh lays out).
' The forms share one host (run/), so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Class StartTests

    Friend Shared ReadOnly AppPath As String = Path.Combine(Environment.GetEnvironmentVariable("RUN_DIR"), "app") & "/"

    Private Shared Function TryLogIn(ByVal password As String) As Boolean
        Using dialog As New frmLogin
            dialog.Show()
            dialog.txtPassword.Text = password
            dialog.cmdOK.PerformClick()
            Return dialog.OK
        End Using
    End Function

    <Fact>
    Public Sub TheLoginTakesOnlyTheStoredPasswordOnceOneIsSet()
        Dim pwdFile As String = AppPath & "ums/bin/pwd"
        Assert.True(TryLogIn("anything"))
        File.WriteAllText(pwdFile, "right" & vbCrLf)
        Try
            Assert.True(TryLogIn("right"))
            Assert.False(TryLogIn("wrong"))
            Assert.False(TryLogIn(""))
        Finally
            File.Delete(pwdFile)
        End Try
    End Sub

    <Fact>
    Public Sub TheMainWindowOpensWithItsFiveTabs()
        Using main As New frmUMSMain
            main.AppPath = AppPath
            main.Show()
            Assert.Equal(5, main.SSTab1.TabPages.Count)
            Assert.True(main.Visible)
        End Using
    End Sub

End Class
