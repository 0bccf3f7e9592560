' The start: the login dialog, then the main window (run with the host that setup.sh lays out).
' The forms share one host (run/), so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Class StartTests

    Friend Shared ReadOnly AppPath As String = Path.Combine(Environment.GetEnvironmentVariable("RUN_DIR"), "app") & "/"

    ' The main window as the program shows it, on the given tab.
    Friend Shared Function OpenMain(ByVal tab As Integer) As frmUMSMain
        Dim main As New frmUMSMain
        main.AppPath = AppPath
        main.Show()
        main.SSTab1.SelectedIndex = tab
        Return main
    End Function

    ' Leaves the selected tab and selects it again, as a user does.
    Friend Shared Sub SelectTabAgain(ByVal main As frmUMSMain)
        Dim tab As Integer = main.SSTab1.SelectedIndex
        main.SSTab1.SelectedIndex = 0
        main.SSTab1.SelectedIndex = tab
    End Sub

    ' Raises a control's protected mouse event, such as "OnClick", as the user's click does.
    Friend Shared Sub RaiseUserEvent(ByVal control As Control, ByVal eventMethod As String)
        GetType(Control).GetMethod(eventMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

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
        Using main As frmUMSMain = OpenMain(0)
            Assert.Equal(5, main.SSTab1.TabPages.Count)
            Assert.True(main.Visible)
        End Using
    End Sub

End Class
