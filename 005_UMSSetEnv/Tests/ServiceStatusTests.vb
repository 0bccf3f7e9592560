' The Service Status tab and closing the window, through the service manager's stand-in.
Public Class ServiceStatusTests

    Private Shared ReadOnly StateFile As String = Path.Combine(Environment.GetEnvironmentVariable("SERVICES_DIR"), "IP_UMS_SERVICE.state")

    ''' <summary>
    ''' Pumps window messages so the form's timers can tick, until the condition holds or 20 seconds
    ''' pass; it does not fail by itself, so the caller asserts afterwards.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(20)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub TheTabShowsTheStateAndStopsAndStartsTheService()
        ' Starting from Running makes the tab offer Stop.
        File.WriteAllText(StateFile, "Running")
        Using main As frmUMSMain = StartTests.OpenMain(4)
            Assert.Equal("[ Running ]", main.LabelUMS.Text)
            Assert.Equal("Stop", main.btUMS.Text)
            Assert.True(main.Timer2.Enabled)

            ' The first click is refused and leaves the service Running; the second is accepted
            ' and stops it.
            Using answer As New DialogAnswerer("No", "Yes")
                main.btUMS.PerformClick()
                Assert.Equal("Running", File.ReadAllText(StateFile).Trim())
                main.btUMS.PerformClick()
                Assert.Equal(New String() {"Do you want to stop IP-UMS service?", "Do you want to stop IP-UMS service?"}, answer.Seen.ToArray())
            End Using
            Assert.Equal("Stopped", File.ReadAllText(StateFile).Trim())
            Assert.Equal("[ Stopped ]", main.LabelUMS.Text)
            Assert.Equal("Start", main.btUMS.Text)

            Using answer As New DialogAnswerer("Yes")
                main.btUMS.PerformClick()
            End Using
            Assert.Equal("Running", File.ReadAllText(StateFile).Trim())
            Assert.True(main.ChkStatusListBox1.Visible)
            ' After a start, Timer1 drives the status checklist; once it switches itself off, the
            ' fourth item, index 3, is checked.
            WaitFor(Function() Not main.Timer1.Enabled)
            Assert.False(main.Timer1.Enabled)
            Assert.True(main.ChkStatusListBox1.GetItemChecked(3))
            Assert.Equal("Stop", main.btUMS.Text)
            main.Timer2.Enabled = False
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksFirstAndNoKeepsTheWindow()
        ' Not in a Using block, because the accepted close disposes the window itself, as the last
        ' assert checks.
        Dim main As frmUMSMain = StartTests.OpenMain(0)
        Using answer As New DialogAnswerer("No", "Yes")
            main.Button1.PerformClick()
            Assert.True(main.Visible)
            main.Button1.PerformClick()
            Assert.Equal(New String() {"Do you want to close the application?", "Do you want to close the application?"}, answer.Seen.ToArray())
        End Using
        Assert.True(main.IsDisposed)
    End Sub

End Class
