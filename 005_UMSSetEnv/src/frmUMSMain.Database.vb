' Implements the form's maintenance actions: saving the text-to-speech language and voice choices,
' and backing up, recreating or resetting the database and the data folders under AppPath.
' CBdbExe_Click drives every reset. It asks for confirmation, stops the service, requires a login,
' then calls one reset routine according to the checked option, while frm2 shows progress through
' its label and checklist. The routines mix direct statements on the shared ODBC connection conn
' with whole script files run by ExecuteSQL, and they delete and recreate folders. Many failures
' are only reported in a message box, and work continues with the next step.
Imports System.IO
Imports System.Data.Odbc
Imports System.Data.DataSet
Imports System.Management
Imports Microsoft.SqlServer.Management
Imports Microsoft.SqlServer.Management.Smo


Partial Friend Class frmUMSMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Progress window shared by the reset routines: they write the current step into its Label4
    ''' and tick ChkListBox1 entries by index, so which index means which step depends on the path
    ''' that reached them.
    ''' </summary>
    Dim frm2 As FrmMsg

    Public WithEvents CBdbExe As System.Windows.Forms.Button
    Public WithEvents OpSubscriber As System.Windows.Forms.RadioButton
    Public WithEvents OpGreeting As System.Windows.Forms.RadioButton
    Public WithEvents OpPrompt As System.Windows.Forms.RadioButton
    Public WithEvents OpMsg As System.Windows.Forms.RadioButton
    Public WithEvents OpBlock As System.Windows.Forms.RadioButton
    Public WithEvents OpAll As System.Windows.Forms.RadioButton
    Public WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' When checked, this takes the create path (CreateAll) ahead of every Op* option.
    ''' </summary>
    Friend WithEvents RBCreate As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Rebuilds TTS_LANG from ListVoice2, marks the first ListDefault entry as the default, and
    ''' copies that default into the UMS_USER rows and the TTS_LANG and TTS_VOICE system options.
    ''' Each statement has its own handler, so a failing step shows a warning, the later steps still
    ''' run, and the final success message appears either way.
    ''' </summary>
    Private Sub CBVoiceSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBVoiceSave.Click
        Dim str As String
        Dim language As String
        Dim voice As String
        Dim i, j, n As Integer
        Dim sp As Integer

        ' Checked before TTS_LANG is rewritten, so leaving here keeps the stored rows.
        If ListDefault.Items.Count = 0 Then
            MsgBox("Please select default language.", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If

        ' All rows are removed before the inserts, so the table ends up holding exactly the list
        ' entries whose insert succeeded.
        str = "DELETE FROM TTS_LANG"
        Try
            Dim dcmd As New OdbcCommand(str, conn)
            Dim drd As OdbcDataReader
            ' ExecuteReader is used for statements that return no rows; the reader is closed
            ' straight away so conn is free for the next command.
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch MyExpdel As OdbcException
            MsgBox(MyExpdel.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try

        n = ListVoice2.Items.Count
        For i = 0 To n - 1
            language = ListVoice2.Items.Item(i)

            ' Entries have the form 'Language-Name Voice'. This entry needs its own case because
            ' splitting at its first space would give 'Hong' as the language and 'Kong-Cantonese
            ' Sin-Ji' as the voice.
            If language = "Hong Kong-Cantonese Sin-Ji" Then
                voice = "Sin-Ji"
                language = "Hong Kong-Cantonese"
            Else
                ' Splits at the first space and turns hyphens in the language part into spaces.
                ' For 'US-English Name', sp is 10, voice becomes 'Name' and language becomes 'US
                ' English'. Each entry is expected to contain a space.
                sp = language.IndexOf(" ")
                voice = language.Substring(sp + 1, Len(language) - sp - 1)
                language = language.Substring(0, sp)
                language = language.Replace("-", " ")
            End If
            ' The ? markers are positional, so the order of the AddWithValue calls decides which
            ' value fills which marker; the parameter names play no part. New rows start with all
            ' three flags at 0.
            str = "INSERT INTO TTS_LANG (language, voice, default_lang, old_lang, default_update) " & _
            " VALUES (?, ?, 0,0,0)"

            Try
                Dim dcmd As New OdbcCommand(str, conn)
                dcmd.Parameters.AddWithValue("language", language)
                dcmd.Parameters.AddWithValue("voice", voice)
                Dim drd As OdbcDataReader
                drd = dcmd.ExecuteReader()
                drd.Close()
            Catch MyExpdel As OdbcException
                MsgBox(MyExpdel.Message, MsgBoxStyle.Exclamation, "Warning")
            Finally
            End Try
        Next i

        ' Only the first ListDefault entry is used. It is split by the same rule as the list
        ' entries, so it can match a row inserted above.
        language = ListDefault.Items.Item(0)


        If language = "Hong Kong-Cantonese Sin-Ji" Then
            voice = "Sin-Ji"
            language = "Hong Kong-Cantonese"
        Else
            sp = language.IndexOf(" ")
            voice = language.Substring(sp + 1, Len(language) - sp - 1)
            language = language.Substring(0, sp)
            language = language.Replace("-", " ")
        End If
        ' If the default is not among the inserted rows, nothing matches and no row is marked as
        ' the default.
        str = "UPDATE TTS_LANG SET default_lang = 1  where language = ? and voice = ?"
        Try
            Dim dcmd As New OdbcCommand(str, conn)
            dcmd.Parameters.AddWithValue("language", language)
            dcmd.Parameters.AddWithValue("voice", voice)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch MyExpdel As OdbcException
            MsgBox(MyExpdel.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try
        ' Users whose TTS_USE_DEFAULT is 'N' keep their own language and voice. By SQL comparison
        ' rules, rows where it is NULL are not matched either.
        str = "UPDATE UMS_USER SET TTS_LANG = ?, TTS_VOICE = ?" & _
        " where TTS_USE_DEFAULT <> 'N' "
        Try
            Dim dcmd As New OdbcCommand(str, conn)
            dcmd.Parameters.AddWithValue("language", language)
            dcmd.Parameters.AddWithValue("voice", voice)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch MyExpdel As OdbcException
            MsgBox(MyExpdel.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try


        ' Language and voice are two separate system options, so they take two statements.
        str = "UPDATE SYSTEM_OPTION SET OP_VALUE = ? where OP_NAME = 'TTS_LANG' "
        Try
            Dim dcmd As New OdbcCommand(str, conn)
            dcmd.Parameters.AddWithValue("language", language)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch MyExpdel As OdbcException
            MsgBox(MyExpdel.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try

        str = "UPDATE SYSTEM_OPTION SET OP_VALUE = ? where OP_NAME = 'TTS_VOICE' "
        Try
            Dim dcmd As New OdbcCommand(str, conn)
            dcmd.Parameters.AddWithValue("voice", voice)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch MyExpdel As OdbcException
            MsgBox(MyExpdel.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try


        MsgBox("Language-voice has been saved.", MsgBoxStyle.Information, "Information")

    End Sub

    ''' <summary>
    ''' Runs one reset chosen by the option buttons. The service is stopped as soon as the second
    ''' prompt is accepted, before the login, so cancelling the login leaves it stopped. The button
    ''' is disabled while the work runs and enabled again at the end or when no option is selected.
    ''' </summary>
    Private Sub CBdbExe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBdbExe.Click
        Dim result As Integer
        Dim frmLogin As New frmLogin
        Dim dlg As New FrmDlg
        Dim ProcessID As New Process
        result = MsgBox("Program data will be lost. Are you sure ?", MsgBoxStyle.YesNo, "Confirmation")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        result = MsgBox("IP-UMS Service must be stopped before performing this operation." & vbCrLf & "To continue, click 'Yes'.", MsgBoxStyle.YesNo, "Confirmation")
        If result = MsgBoxResult.No Then Exit Sub

        StopService()

        frmLogin.ShowDialog()
        If frmLogin.OK Then
            CBdbExe.Enabled = False
            frm2.nFlag = 0
            ' RBCreate is tested first, so it wins over any checked Op* button.
            If RBCreate.Checked Then
                frm2.Show()
                createAll()
            ElseIf OpAll.Checked = True Then

                ' A second dialog decides on a backup. OK backs up the database and data folders
                ' first; any other answer resets without a backup. The item ticked afterwards
                ' differs: index 3 follows the three backup steps, and index 0 is used otherwise.
                dlg.ShowDialog()
                If dlg.OK Then
                    'backup
                    frm2.nFlag = 0
                    frm2.Show()
                    BackupUMS()
                    ResetAll()
                    frm2.ChkListBox1.SetItemChecked(3, True)
                Else
                    'do not backup
                    frm2.nFlag = 1 ' all without backup
                    frm2.Show()
                    frm2.Label4.Text = "Reset All data..."
                    ResetAll()
                    frm2.ChkListBox1.SetItemChecked(0, True)

                End If

                ' Both reset-all paths then rewrite the web properties file so the WAN entries go
                ' back to fixed values.
                ClearWANIP()
            ElseIf OpBlock.Checked = True Then
                frm2.nFlag = 2 ' Block
                frm2.Show()
                ResetBlock()
                frm2.ChkListBox1.SetItemChecked(0, True)
            ElseIf OpMsg.Checked = True Then
                frm2.nFlag = 3 ' msg
                frm2.Show()
                ResetMsg()
                frm2.ChkListBox1.SetItemChecked(0, True)

            ElseIf OpPrompt.Checked = True Then
                frm2.nFlag = 4 ' prompt
                frm2.Show()
                ResetPrompt()
                frm2.ChkListBox1.SetItemChecked(0, True)

            ElseIf OpGreeting.Checked = True Then
                frm2.nFlag = 5 ' greeting
                frm2.Show()
                ResetGreeting()
                frm2.ChkListBox1.SetItemChecked(0, True)

            ElseIf OpSubscriber.Checked = True Then
                frm2.nFlag = 6 ' subscriber
                frm2.Show()
                ResetSubscriber()      ' insert subscriber 
                frm2.ChkListBox1.SetItemChecked(0, True)

            Else
                ' By this point the service has already been stopped, and it stays stopped.
                MsgBox("Select option.", MsgBoxStyle.Information, "Information")
                CBdbExe.Enabled = True
                Exit Sub
            End If
            ' Keeps the finished progress window on screen for two seconds before hiding it; the
            ' UI thread is blocked during the pause.
            System.Threading.Thread.Sleep(2000)
            frm2.Hide()
            MsgBox("Database has been reset. ", MsgBoxStyle.Information, "Information")
            CBdbExe.Enabled = True
        End If
    End Sub

    Sub ClearWANIP()
        Dim IsProp As Boolean
        Try
            IsProp = File.Exists(Me.AppPath & "\ums\www\WEB-INF\classes\system.properties")

            If IsProp = True Then

                ' Renaming first frees the original name for the writer. File.Move throws if a
                ' .tmp file already exists, and that lands in the handler below.
                File.Move(Me.AppPath & "\ums\www\WEB-INF\classes\system.properties", _
                Me.AppPath & "\ums\www\WEB-INF\classes\system.properties.tmp")

                Dim sr As StreamReader = New StreamReader(Me.AppPath & "\ums\www\WEB-INF\classes\system.properties.tmp")
                Dim sw As StreamWriter = New StreamWriter(Me.AppPath & "\ums\www\WEB-INF\classes\system.properties")
                Dim strLine As String
                While Not sr Is Nothing
                    strLine = sr.ReadLine()
                    If strLine Is Nothing Then
                        sr.Close()
                        sr = Nothing
                        Exit While
                    End If
                    ' InStr returns a 1-based position, or 0 when the text is absent. False
                    ' converts to 0, so this test means 'does not contain'.
                    If InStr(strLine, "WAN_IP") = False Then
                        If InStr(strLine, "WAN_CLASS") = False Then
                            sw.WriteLine(strLine)
                        Else

                            sw.WriteLine("WAN_CLASS=B")
                        End If
                    Else
                        sw.WriteLine("WAN_IP=127.0.0.1")
                    End If

                End While
                sw.Close()
            End If
        Catch ex As Exception
            ' Any failure in the block shows this message, including failures after the file was
            ' found.
            MsgBox("There is no system.properies file.", MsgBoxStyle.Information, "Information")
        End Try

        ' The call does not throw when the file is absent.
        File.Delete(Me.AppPath & "\ums\www\WEB-INF\classes\system.properties.tmp")

    End Sub

    ''' <summary>
    ''' Create path: backs up first, then runs the table scripts and the block, subscriber and
    ''' greeting resets. ResetSubscriber already calls ResetGreeting, so greetings are reset twice.
    ''' </summary>
    Sub CreateAll()
        BackupUMS()
        CreateTable()
        ResetBlock()
        ResetSubscriber()
        ResetGreeting()
    End Sub

    ''' <summary>
    ''' Backs up the database with SMO to a time-stamped file in C:\temp, moves it into AppPath's
    ''' dbbackup folder, then copies userdata and defdata into folders named after the same file,
    ''' ticking items 0, 1 and 2. Nothing here catches errors, so a failed connection, backup or
    ''' copy passes to the caller.
    ''' </summary>
    Sub BackupUMS()

        Dim ServerConnectioninfo As New Microsoft.SqlServer.Management.Common.ServerConnection
        Dim backupData As New Microsoft.SqlServer.Management.Smo.BackupRestoreBase
        Dim backupDatabase As New Microsoft.SqlServer.Management.Smo.Backup
        Dim server As Smo.Server
        Dim backupLocation, filePath, FileName, Instancename As String

        ' Parts are not zero-padded. Month 3, day 4 at 9:05:07 gives IPUMSBAK_3_4_, then the year,
        ' then _9_5_7.bkp. Two backups in the same second would get the same name.
        FileName = "IPUMSBAK_" & Month(Now) & "_" & DateAndTime.Day(Now) & "_" & _
            Year(Now) & "_" & Hour(Now) & "_" & Minute(Now) & "_" & Second(Now) & ".bkp"
        backupLocation = "C:\temp\" & FileName

        ' The target is the SQLEXPRESS instance on the host from GetTheComputerName, reached with
        ' SQL authentication and the login stored in settings.
        Instancename = GetTheComputerName()
        ' this is default value
        With ServerConnectioninfo
            .LoginSecure = False
            .ServerInstance = Instancename & "\SQLEXPRESS"
            .DatabaseName = "IP_UMS"
            .Login = My.Settings.UmsLogin
            .Password = My.Settings.UmsPassword
        End With

        ServerConnectioninfo.Connect()
        server = New Smo.Server(ServerConnectioninfo)

        ' The backup is written into C:\temp, so the folder must exist before SqlBackup runs.
        If System.IO.Directory.Exists("C:\temp") Then
        Else
            System.IO.Directory.CreateDirectory("C:\temp")
        End If

        ' Setup where the backup should go 
        With backupDatabase
            .Devices.AddDevice(backupLocation, Microsoft.SqlServer.Management.Smo.DeviceType.File)
            .Database = "IP_UMS"
            .BackupSetName = "IPUMSBACKUP"
            .BackupSetDescription = "Backup from VB.NET application"
            .Action = Microsoft.SqlServer.Management.Smo.BackupActionType.Database
            ' SqlBackup returns only when the backup has finished, so the file is complete when it
            ' is moved below.
            .SqlBackup(server)
        End With

        ServerConnectioninfo.Disconnect()
        frm2.ChkListBox1.SetItemChecked(0, True)
        ' The target folder is created if missing; File.Move throws if a file with that name
        ' already exists there.
        If System.IO.Directory.Exists(AppPath & "dbbackup") Then
        Else
            System.IO.Directory.CreateDirectory(AppPath & "dbbackup")
        End If
        filePath = Me.AppPath & "dbbackup\" & FileName
        File.Move(backupLocation, filePath)
        File.Delete(backupLocation)


        'copy userdata and defdata to dbbackup
        '---------------------------
        frm2.Label4.Text = "Backup user data..."

        ' Each copy goes into its own folder named after the backup file, which ties the file
        ' copies to their database backup.
        System.IO.Directory.CreateDirectory(Me.AppPath & "\dbbackup\userdata_" & FileName)

        CopyDirectory(Me.AppPath & "\ums\userdata", Me.AppPath & "\dbbackup\userdata_" & FileName)
        frm2.ChkListBox1.SetItemChecked(1, True)

        '---------------------------
        frm2.Label4.Text = "Backup prompt data..."

        System.IO.Directory.CreateDirectory(Me.AppPath & "\dbbackup\defdata_" & FileName)

        CopyDirectory(Me.AppPath & "\ums\defdata", Me.AppPath & "\dbbackup\defdata_" & FileName)
        frm2.ChkListBox1.SetItemChecked(2, True)
        '---------------------------
        frm2.Label4.Text = "Reset All data..."
    End Sub


    ''' <summary>
    ''' Empties the voicemail, email, ann, fax and greet folders and the whole defdata folder by
    ''' deleting and recreating each one. A folder that does not exist is left absent here, while
    ''' the Reset routines always create theirs.
    ''' </summary>
    Sub ClearData()
        Dim path As String
        ' delete voicemail data
        frm2.Label4.Text = "Clear user data..."
        path = Me.AppPath & "\ums\userdata\voicemail"
        If Directory.Exists(path) Then
            Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        End If

        ' delete email data
        path = Me.AppPath & "\ums\userdata\email"
        If Directory.Exists(path) = True Then
            Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        End If

        ' delete announcement data
        path = Me.AppPath & "\ums\userdata\ann"
        If Directory.Exists(path) = True Then
            Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        End If

        ' delete  fax data
        path = Me.AppPath & "\ums\userdata\fax"
        If Directory.Exists(path) = True Then
            Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        End If

        ' delete Greeting data
        path = Me.AppPath & "\ums\userdata\greet"
        If Directory.Exists(path) = True Then
            Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        End If
        frm2.ChkListBox1.SetItemChecked(0, True)

        ' delete default  data
        frm2.Label4.Text = "Clear prompt data..."
        path = Me.AppPath & "\ums\defdata"
        If Directory.Exists(path) = True Then
            Directory.Delete(path, True)
            Directory.CreateDirectory(path)
        End If
        frm2.ChkListBox1.SetItemChecked(1, True)
        '---------------------
        frm2.Label4.Text = "Reset block data..."

    End Sub

    ''' <summary>
    ''' Runs the table script and then the data script, in that order, through ExecuteSQL.
    ''' </summary>
    Sub CreateTable()
        Dim fileName As String
        fileName = Me.AppPath & "\bin_u?\ms_ums.sql"
        executeSQL(fileName)
        fileName = Me.AppPath & "\bin_u?\ms_umsdata_etc.sql"
        executeSQL(fileName)
    End Sub

    ''' <summary>
    ''' Rebuilds the tables, reloads block, subscriber and prompt data, and runs the language script
    ''' last so it applies on top of the freshly loaded rows. No backup is made here; CBdbExe_Click
    ''' decides on that beforehand.
    ''' </summary>
    Sub ResetAll()
        CreateTable()
        ResetBlock()
        ResetSubscriber()
        ResetPrompt()
        ResetLangInfo()
        frm2.Label4.Text = "Done."

    End Sub
    ''' <summary>
    ''' Reads the LanguageCode system option and runs the matching script from bin. A missing row
    ''' counts as 1, and 1 has no case, so no script runs; any value outside 2–17 also runs nothing.
    ''' </summary>
    Sub ResetLangInfo()
        Dim nLangNo As Integer
        Dim sql As String
        sql = "SELECT OP_VALUE FROM SYSTEM_OPTION WHERE OP_NAME = 'LanguageCode'"
        Try
            Dim dcmd As New OdbcCommand(sql, conn)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            If drd.Read Then
                nLangNo = CInt(drd.GetValue(0))
            Else
                nLangNo = 1
            End If

            drd.Close()
        Catch ex As Exception
            ' Close only asks the form to close, and the method goes on. nLangNo is still 0 at
            ' that point, so the Select below runs no script.
            Me.Close()
        Finally

        End Try
        ' For example, a stored value of 5 selects ms_en_gb.sql.
        Select Case nLangNo

            Case 2
                Call executeSQL(Me.AppPath & "\bin\ms_kr_kr.sql")
            Case 3
                Call executeSQL(Me.AppPath & "\bin\ms_sp_ca.sql")
            Case 4
                Call executeSQL(Me.AppPath & "\bin\ms_fr_ca.sql")
            Case 5
                Call executeSQL(Me.AppPath & "\bin\ms_en_gb.sql")
            Case 6
                Call executeSQL(Me.AppPath & "\bin\ms_en_as.sql")
            Case 7
                Call executeSQL(Me.AppPath & "\bin\ms_da_de.sql")
            Case 8
                Call executeSQL(Me.AppPath & "\bin\ms_du_ho.sql")
            Case 9
                Call executeSQL(Me.AppPath & "\bin\ms_ge_as.sql")
            Case 10
                Call executeSQL(Me.AppPath & "\bin\ms_it_it.sql")
            Case 11
                Call executeSQL(Me.AppPath & "\bin\ms_po_po.sql")
            Case 12
                Call executeSQL(Me.AppPath & "\bin\ms_ru_ru.sql")
            Case 13
                Call executeSQL(Me.AppPath & "\bin\ms_sp_sp.sql")
            Case 14
                Call executeSQL(Me.AppPath & "\bin\ms_sw_sw.sql")
            Case 15
                Call executeSQL(Me.AppPath & "\bin\ms_gr_gr.sql")
            Case 16
                Call executeSQL(Me.AppPath & "\bin\ms_fi_fi.sql")
            Case 17
                Call executeSQL(Me.AppPath & "\bin\ms_ge_ge.sql")

        End Select

    End Sub


    ''' <summary>
    ''' Reloads block data from its script file.
    ''' </summary>
    Sub ResetBlock()

        Call executeSQL(Me.AppPath & "\bin\ms_umsdata_block.sql")

    End Sub


    ''' <summary>
    ''' Empties the voicemail and email folders, then runs the message script. The script runs even
    ''' if the folder step failed, because that failure is only reported.
    ''' </summary>
    Sub ResetMsg()
        ' delete msg from ms
        Try
            Dim path1 As String = Me.AppPath & "\ums\userdata\voicemail"
            ' A missing folder is only created.
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\userdata\voicemail")

            path1 = Me.AppPath & "\ums\userdata\email"
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\userdata\email")

        Catch ex As Exception
            MsgBox("The process failed : " & ex.ToString(), MsgBoxStyle.Information, "Information")
        End Try

        Call executeSQL(Me.AppPath & "\bin\ms_ums_msg.sql")

    End Sub

    ''' <summary>
    ''' Empties ann, fax and defdata, refills defdata from defdata.org, then runs the prompt script.
    ''' The copy is outside the handler, so a missing defdata.org raises an exception to the caller.
    ''' </summary>
    Sub ResetPrompt()

        Try
            Dim path1 As String = Me.AppPath & "\ums\userdata\ann"
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\userdata\ann")

            path1 = Me.AppPath & "\ums\userdata\fax"
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\userdata\fax")

            path1 = Me.AppPath & "\ums\defdata"
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\defdata")

        Catch ex As Exception
            MsgBox("The process failed : " & ex.ToString(), MsgBoxStyle.Information, "Information")

        End Try
        CopyDirectory(Me.AppPath & "\ums\defdata.org", Me.AppPath & "\ums\defdata")
        ' end of copy
        executeSQL(Me.AppPath & "\bin\ms_umsdata_prompt.sql")


    End Sub

    ''' <summary>
    ''' Copies files first, then creates each subfolder under destination and fills it by a
    ''' recursive call. destination must already exist, and CopyTo does not overwrite, so a file
    ''' already at the target throws. DoEvents after each item keeps the progress window repainting
    ''' during long copies.
    ''' </summary>
    Sub CopyDirectory(ByVal source As String, ByVal destination As String)
        Dim srcDir As New DirectoryInfo(source)

        For Each fi As FileInfo In srcDir.GetFiles()
            fi.CopyTo(Path.Combine(destination, fi.Name))
            Application.DoEvents()
        Next

        ' Copy each subdirectory recursively... 
        For Each di As DirectoryInfo In srcDir.GetDirectories()
            Dim dstSubDir As String = Path.Combine(destination, di.Name)
            Directory.CreateDirectory(dstSubDir)

            CopyDirectory(di.FullName, dstSubDir)
            Application.DoEvents()
        Next

    End Sub

    ''' <summary>
    ''' Deletes every EXTENSION_PAN row, resets every EXTENSION and MAILBOX row (the updates have no
    ''' WHERE clause) to fixed counters, password '0000' and an empty DTMF name, then empties the
    ''' greet and name folders.
    ''' </summary>
    Sub ResetGreeting()
        Dim sql As String

        sql = "DELETE FROM EXTENSION_PAN"
        Try
            Dim dcmd As New OdbcCommand(sql, conn)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch Myexp As OdbcException
            MsgBox(Myexp.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try

        sql = "UPDATE EXTENSION set no_answer_number=1, busy_number=0,  blocked_number=0, night_number=0, screening_number=0, sub_password='0000', dtmf_name = '' "
        Try
            Dim dcmd As New OdbcCommand(sql, conn)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch Myexp As OdbcException
            MsgBox(Myexp.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try

        sql = "UPDATE MAILBOX set dtmf_name='', sub_password = '0000' "
        Try
            Dim dcmd As New OdbcCommand(sql, conn)
            Dim drd As OdbcDataReader
            drd = dcmd.ExecuteReader()
            drd.Close()
        Catch Myexp As OdbcException
            MsgBox(Myexp.Message, MsgBoxStyle.Exclamation, "Warning")
        Finally
        End Try


        ' delete Greeting data
        Try
            Dim path1 As String = Me.AppPath & "\ums\userdata\greet"
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\userdata\greet")

            path1 = Me.AppPath & "\ums\userdata\name"
            If Directory.Exists(path1) Then Directory.Delete(path1, True)
            Directory.CreateDirectory(Me.AppPath & "\ums\userdata\name")

        Catch ex As Exception
            MsgBox("The process failed : " & ex.ToString(), MsgBoxStyle.Information, "Information")

        End Try

    End Sub

    ''' <summary>
    ''' Runs the subscriber script, then also performs the full ResetMsg and ResetGreeting steps.
    ''' </summary>
    Sub ResetSubscriber()
        ' delete subscriber data
        Call executeSQL(Me.AppPath & "bin\ms_umsdata_sub.sql")
        '-----------------delete msg
        ResetMsg()
        ' delete greeting
        ResetGreeting()

    End Sub

    ''' <summary>
    ''' Runs a script file against the database on the local SQLEXPRESS instance by starting osql
    ''' and waiting for it to exit. No return value is assigned, so callers get False, and failures
    ''' show up only as message boxes.
    ''' </summary>
    Public Shared Function ExecuteSQL(ByVal strSQLfile As String) As Boolean

        Dim verKey As Microsoft.Win32.RegistryKey
        Dim sqlver1 As String

        ' The key is opened read-only. If it is missing, only a message is shown and no script
        ' runs.
        verKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Microsoft SQL Server\\90", False)

        If Not verKey Is Nothing Then
            sqlver1 = verKey.GetValue("VerSpecificRootDir", "")
            verKey.Close()
        Else
            MsgBox("MS-SQL Server Express was not installed.", MsgBoxStyle.Information, "Information")
            Exit Function
        End If

        ' Uses MachineName, while BackupUMS uses GetTheComputerName; each forms host\SQLEXPRESS.
        Dim instancename As String = System.Environment.MachineName
        Dim strsql As String


        Try
            Application.DoEvents()
            ' The script path is quoted so paths with spaces pass to osql as one argument. The
            ' password reaches osql through OSQLPASSWORD, not on its command line.
            Environment.SetEnvironmentVariable("OSQLPASSWORD", My.Settings.UmsPassword)
            strsql = "osql.exe -U " & My.Settings.UmsLogin & " -S " & instancename & "\SQLEXPRESS -d IP_UMS -i " & """" & strSQLfile & """"
            ' With Wait set to True, Shell blocks the UI thread until osql exits, so scripts run
            ' one after another in the order the reset routines call them.
            Dim retVal As Double = Microsoft.VisualBasic.Interaction.Shell(strsql, AppWinStyle.MinimizedFocus, True)
            Application.DoEvents()

        Catch ex As Exception
            MsgBox("The process failed : " & ex.ToString(), MsgBoxStyle.Information, "Information")

        End Try

    End Function
 End Class
