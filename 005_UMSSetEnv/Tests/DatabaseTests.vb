Imports System.Linq

' The Database tab: the resets, the table creation with its backup, and the password, through
' MariaDB, osql.exe, the SMO stand-in and the run folder.
Public Class DatabaseTests

    Private Shared ReadOnly AppPath As String = StartTests.AppPath
    Private Shared ReadOnly UserData As String = AppPath & "ums/userdata/"
    ''' <summary>
    ''' The service's state as a plain file: tests write Running before a run and read it back to
    ''' see whether the run stopped the service.
    ''' </summary>
    Private Shared ReadOnly StateFile As String = Path.Combine(Environment.GetEnvironmentVariable("SERVICES_DIR"), "IP_UMS_SERVICE.state")
    ''' <summary>
    ''' These texts must match the shown messages exactly, including the space before the question
    ''' mark and the space that ends Done.
    ''' </summary>
    Private Const AreYouSure As String = "Program data will be lost. Are you sure ?"
    Private Const MustStop As String = "IP-UMS Service must be stopped before performing this operation." & vbCrLf & "To continue, click 'Yes'."
    Private Const Done As String = "Database has been reset. "

    Public Sub New()
        ' The backup is written to C:\temp, which Mono finds below the working directory.
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("RUN_DIR")
    End Sub

    ''' <summary>
    ''' Gives an answer for DialogAnswerer that types the password into the login dialog and presses
    ''' OK; with no ums/bin/pwd file any password is taken, which is why the resets pass "any".
    ''' </summary>
    Private Shared Function LogIn(ByVal password As String) As Action(Of Form)
        Return Sub(dialog As Form)
                   CType(dialog, frmLogin).txtPassword.Text = password
                   CType(dialog, frmLogin).cmdOK.PerformClick()
               End Sub
    End Function

    Private Shared Function Progress(ByVal main As frmUMSMain) As FrmMsg
        ' Reads the window's private progress form through reflection, so a test can check its
        ' visibility and checklist after a run.
        Return CType(GetType(frmUMSMain).GetField("frm2", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main), FrmMsg)
    End Function

    ' Runs the chosen option as a user does, answering the dialogs; returns the messages shown.
    Private Shared Function RunReset(ByVal main As frmUMSMain, ByVal choice As RadioButton, ByVal ParamArray answers() As Object) As String()
        ' Nothing leaves the option buttons as they are, which is how the no-option case is
        ' reached.
        If choice IsNot Nothing Then choice.Checked = True
        ' The answerer must start before the click, since PerformClick does not return until the
        ' modal dialogs it opens are closed; Seen is copied before Using disposes the timer.
        Using answer As New DialogAnswerer(answers)
            main.CBdbExe.PerformClick()
            Return answer.Seen.ToArray()
        End Using
    End Function

    Private Shared Sub PutFiles(ByVal ParamArray folders() As String)
        For Each folder As String In folders
            Directory.CreateDirectory(UserData & folder)
            ' Each folder gets one file named and filled after it, e.g. PutFiles("fax") writes
            ' ums/userdata/fax/fax.dat, so the folder counts as not empty until a reset clears it.
            File.WriteAllText(UserData & folder & "/" & folder & ".dat", folder)
        Next
    End Sub

    Private Shared Function IsEmpty(ByVal folder As String) As Boolean
        ' Counts files and subfolders alike; a missing folder throws, so a passing check also
        ' shows the folder exists.
        Return Directory.GetFileSystemEntries(folder).Length = 0
    End Function

    Private Shared Sub AddSubscriber()
        ' Empties the four subscriber tables so the test starts from exactly the one subscriber
        ' added below, 2001, with password 1234 in extension and mailbox and PAN 2002.
        For Each table As String In {"EXTENSION_PAN", "MAILBOX", "EXTENSION", "UMS_USER"}
            Execute("DELETE FROM " & table)
        Next
        Execute("INSERT INTO UMS_USER (USER_ID, TTS_USE_DEFAULT) VALUES (?, ?)", "2001", "Y")
        Execute("INSERT INTO EXTENSION (EXT_NO, no_answer_number, busy_number, blocked_number, night_number, screening_number, sub_password, dtmf_name) VALUES (?, 4, 4, 4, 4, 4, ?, ?)", "2001", "1234", "ann")
        Execute("INSERT INTO MAILBOX (MAILBOX_NO, sub_password, dtmf_name) VALUES (?, ?, ?)", "2001", "1234", "ann")
        Execute("INSERT INTO EXTENSION_PAN (EXT_NO, PAN_NO) VALUES (?, ?)", "2001", "2002")
    End Sub

    Private Shared Function Subscriber() As String
        ' Joins the rows of UMS_USER, EXTENSION, MAILBOX and EXTENSION_PAN, in that order, with
        ' ";", so an empty string means all four tables are empty.
        Return String.Join(";", Rows("SELECT USER_ID FROM UMS_USER").Concat(Rows("SELECT * FROM EXTENSION")).Concat(Rows("SELECT * FROM MAILBOX")).Concat(Rows("SELECT * FROM EXTENSION_PAN")))
    End Function

    <Fact>
    Public Sub ExecuteEndsWithNothingChangedWhenRefused()
        File.WriteAllText(StateFile, "Running")
        Using main As frmUMSMain = StartTests.OpenMain(2)
            ' A No to the first question ends the run; a No to the second ends it before the
            ' service is touched, as the state check shows.
            Assert.Equal({AreYouSure}, RunReset(main, main.OpBlock, "No"))
            Assert.Equal({AreYouSure, MustStop}, RunReset(main, main.OpBlock, "Yes", "No"))
            Assert.Equal("Running", File.ReadAllText(StateFile).Trim())
            PutFiles("voicemail")
            Dim cancel As Action(Of Form) = Sub(dialog As Form) CType(dialog, frmLogin).cmdCancel.PerformClick()
            ' Cancelling the login still leaves the service Stopped, because the Yes to the second
            ' question has already stopped it; the voicemail file survives.
            Assert.Equal({AreYouSure, MustStop}, RunReset(main, main.OpMsg, "Yes", "Yes", cancel))
            Assert.Equal("Stopped", File.ReadAllText(StateFile).Trim())
            File.WriteAllText(AppPath & "ums/bin/pwd", "right" & vbCrLf)
            Try
                ' Against the stored password "right", "wrong" is refused, and no message follows
                ' the two questions.
                Assert.Equal({AreYouSure, MustStop}, RunReset(main, main.OpMsg, "Yes", "Yes", LogIn("wrong")))
            Finally
                File.Delete(AppPath & "ums/bin/pwd")
            End Try
            Assert.False(IsEmpty(UserData & "voicemail"))

            main.OpMsg.Checked = False
            ' With no option chosen the run gets through the questions and the login, then only
            ' asks for an option, and the button is enabled again.
            Assert.Equal({AreYouSure, MustStop, "Select option."}, RunReset(main, Nothing, "Yes", "Yes", LogIn("any"), "OK"))
            Assert.True(main.CBdbExe.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EachResetResetsItsPartInARow()
        AddSubscriber()
        ' A second extension, 2003, with blocked_number 2 and no dtmf_name, shows that the resets
        ' act on every row and not only the subscriber's.
        Execute("INSERT INTO EXTENSION (EXT_NO, blocked_number, sub_password) VALUES (?, 2, ?)", "2003", "5678")
        PutFiles("voicemail", "email", "ann", "fax", "greet", "name")
        File.WriteAllText(AppPath & "ums/defdata/old.dat", "old")
        Using main As frmUMSMain = StartTests.OpenMain(2)
            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpBlock, "Yes", "Yes", LogIn("any"), "OK"))
            ' Only the block numbers change: 2001's 4 given to blocked_number now reads 0 and
            ' 2003's 2 is gone, while the passwords and 2001's other 4s stay.
            Assert.Equal("2001|4|4|0|4|4|1234|ann;2003|1|0|0|0|0|5678|", String.Join(";", Rows("SELECT * FROM EXTENSION ORDER BY EXT_NO")))
            Assert.Equal("Stopped", File.ReadAllText(StateFile).Trim())
            Assert.False(Progress(main).Visible)
            Assert.Equal({"Reset block data"}, Progress(main).ChkListBox1.CheckedItems.Cast(Of String)())

            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpMsg, "Yes", "Yes", LogIn("any"), "OK"))
            ' The message reset clears voicemail and email but leaves the folders that belong to
            ' later resets.
            Assert.True(IsEmpty(UserData & "voicemail") And IsEmpty(UserData & "email"))
            Assert.False(IsEmpty(UserData & "ann"))

            ' A missing folder is made anew, and the later folders are still cleared.
            Directory.Delete(UserData & "ann", True)
            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpPrompt, "Yes", "Yes", LogIn("any"), "OK"))
            Assert.True(IsEmpty(UserData & "ann") And IsEmpty(UserData & "fax"))
            ' The prompt reset empties defdata of everything but prompt.txt, so old.dat is gone;
            ' greet is left for the greeting reset.
            Assert.Equal({"prompt.txt"}, Directory.GetFiles(AppPath & "ums/defdata").Select(Function(f) Path.GetFileName(f)))
            Assert.False(IsEmpty(UserData & "greet"))

            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpGreeting, "Yes", "Yes", LogIn("any"), "OK"))
            ' UMS_USER keeps 2001; both extensions get password 0000, numbers 1|0|0|0|0 and an
            ' empty dtmf_name; the mailbox gets 0000 and no name; EXTENSION_PAN has no row, so
            ' nothing follows the last ";".
            Assert.Equal("2001;2001|1|0|0|0|0|0000|;2003|1|0|0|0|0|0000|;2001|0000|", Subscriber())
            Assert.True(IsEmpty(UserData & "greet") And IsEmpty(UserData & "name"))

            PutFiles("voicemail", "greet")
            ' The subscriber reset empties all four tables and clears the voicemail and greet
            ' folders refilled just above.
            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpSubscriber, "Yes", "Yes", LogIn("any"), "OK"))
            Assert.Equal("", Subscriber())
            Assert.True(IsEmpty(UserData & "voicemail") And IsEmpty(UserData & "greet"))
        End Using
    End Sub

    <Fact>
    Public Sub CreateTablesBacksUpTheDatabaseAndFilesFirst()
        AddSubscriber()
        ' NODE_ID 77 is a value to find in the dump, and to see replaced by 1 once the tables are
        ' created anew.
        Execute("UPDATE SME_SERVER_INFO SET NODE_ID = ? WHERE SERVER_NAME = 'CS'", "77")
        PutFiles("voicemail")
        Dim backups As String = AppPath & "dbbackup"
        If Directory.Exists(backups) Then Directory.Delete(backups, True)
        Using main As frmUMSMain = StartTests.OpenMain(2)
            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.RBCreate, "Yes", "Yes", LogIn("any"), "OK"))
            Assert.Equal(4, Progress(main).ChkListBox1.Items.Count)
        End Using
        ' Single fails unless exactly one IPUMSBAK_ dump was written, which is why dbbackup is
        ' deleted first.
        Dim dump As String = Directory.GetFiles(backups, "IPUMSBAK_*.bkp").Single()
        Dim name As String = Path.GetFileName(dump)
        Assert.Contains("'2001'", File.ReadAllText(dump))
        Assert.Contains("'77'", File.ReadAllText(dump))
        ' The userdata and defdata copies are named after the dump's file name, so the three parts
        ' of one backup go together.
        Assert.True(File.Exists(backups & "/userdata_" & name & "/voicemail/voicemail.dat"))
        Assert.True(File.Exists(backups & "/defdata_" & name & "/prompt.txt"))
        Assert.False(File.Exists("C:\temp\" & name))
        Assert.Equal("", Subscriber())
        ' The new tables hold the three server rows with only CS given NODE_ID 1; the NULLs of MS
        ' and US show as empty pieces.
        Assert.Equal({"CS|1", "MS|", "US|"}, Rows("SELECT SERVER_NAME, NODE_ID FROM SME_SERVER_INFO ORDER BY SERVER_NAME"))
        Assert.True(IsEmpty(UserData & "voicemail"))
    End Sub

    <Fact>
    Public Sub AllAsksForABackupResetsEverythingAndRunsTheLanguageScript()
        Dim properties As String = AppPath & "ums/www/WEB-INF/classes/system.properties"
        Dim startingRows As String = AppPath & "bin_u?/ms_umsdata_etc.sql"
        Dim original As String = File.ReadAllText(startingRows)
        Dim backups As String = AppPath & "dbbackup"
        If Directory.Exists(backups) Then Directory.Delete(backups, True)
        ' The backup question is a FrmDlg and not a message box, so it is answered with an action
        ' clicking btYes or btNo.
        Dim yes As Action(Of Form) = Sub(dialog As Form) CType(dialog, FrmDlg).btYes.PerformClick()
        Dim no As Action(Of Form) = Sub(dialog As Form) CType(dialog, FrmDlg).btNo.PerformClick()
        Using main As frmUMSMain = StartTests.OpenMain(2)
            AddSubscriber()
            ' Resetting all rewrites WAN_IP and WAN_CLASS in system.properties and leaves other
            ' keys such as BASE_DIR as they were.
            File.WriteAllLines(properties, {"BASE_DIR=x", "WAN_IP=10.1.1.1", "WAN_CLASS=A"})
            Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpAll, "Yes", "Yes", LogIn("any"), yes, "OK"))
            Assert.Single(Directory.GetFiles(backups, "IPUMSBAK_*.bkp"))
            Assert.Equal("", Subscriber())
            Assert.Equal({"BASE_DIR=x", "WAN_IP=127.0.0.1", "WAN_CLASS=B"}, File.ReadAllLines(properties))
            Assert.Equal({"American English", "Jennifer"}, Rows("SELECT OP_VALUE FROM SYSTEM_OPTION WHERE OP_NAME LIKE 'TTS%' ORDER BY OP_NAME"))

            AddSubscriber()
            ' With LanguageCode 2 in the starting rows the reset must leave other TTS rows; the
            ' file is restored even if the run fails.
            File.WriteAllText(startingRows, original.Replace("('LanguageCode', '1')", "('LanguageCode', '2')"))
            Try
                Assert.Equal({AreYouSure, MustStop, Done}, RunReset(main, main.OpAll, "Yes", "Yes", LogIn("any"), no, "OK"))
            Finally
                File.WriteAllText(startingRows, original)
            End Try
            ' Declining the backup writes no new dump, so the first run's dump stays the only one.
            Assert.Single(Directory.GetFiles(backups, "IPUMSBAK_*.bkp"))
            Assert.Equal({"Reset all data without backup"}, Progress(main).ChkListBox1.CheckedItems.Cast(Of String)())
            Assert.Equal("", Subscriber())
            Assert.Equal({"Korean", "Narae"}, Rows("SELECT OP_VALUE FROM SYSTEM_OPTION WHERE OP_NAME LIKE 'TTS%' ORDER BY OP_NAME"))
        End Using
        ' The second run left LanguageCode 2 in the table; setting it back to 1 keeps later tests
        ' on the first language.
        Execute("UPDATE SYSTEM_OPTION SET OP_VALUE = ? WHERE OP_NAME = 'LanguageCode'", "1")
    End Sub

    <Fact>
    Public Sub ThePasswordIsChangedOnlyWithTheRightOneAndAMatchingConfirmation()
        Dim pwdFile As String = AppPath & "ums/bin/pwd"
        File.Delete(pwdFile)
        Dim attempts As String()() = {
            New String() {"", "new", "new"},
            New String() {"old", "one", "other"},
            New String() {"old", "first", "first"},
            New String() {"wrong", "second", "second"},
            New String() {"first", "second", "other"},
            New String() {"first", "second", "second"}}
        Using main As frmUMSMain = StartTests.OpenMain(2)
            Using answer As New DialogAnswerer("OK", "OK", "OK", "OK", "OK", "OK")
                For Each attempt As String() In attempts
                    main.TxtCurPwd.Text = attempt(0)
                    main.TxtNewPwd.Text = attempt(1)
                    main.TxtConfPwd.Text = attempt(2)
                    main.CBSavePwd.PerformClick()
                Next
                ' The first three attempts, with no stored password, give the incorrect, mismatch
                ' and success messages and store "first"; the last three, checked against "first",
                ' give two incorrect messages without the final period, then a success that stores
                ' "second".
                Assert.Equal({"The password is incorrect. Please try again.", "The passwords you entered did not match.", "Password has been saved successfully.",
                              "The password is incorrect. Please try again", "The password is incorrect. Please try again", "Password has been saved successfully."}, answer.Seen)
            End Using
        End Using
        Try
            Using login As New frmLogin
                login.Show()
                login.txtPassword.Text = "second"
                ' The login now takes "second", which shows the sixth attempt wrote it to the pwd
                ' file.
                login.cmdOK.PerformClick()
                Assert.True(login.OK)
            End Using
        Finally
            File.Delete(pwdFile)
        End Try
    End Sub

End Class
