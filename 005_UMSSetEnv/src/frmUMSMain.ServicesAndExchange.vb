' Runs the service and Exchange tabs of the main form. It starts and stops the IP_UMS_SERVICE
' Windows service through WMI, follows its start-up through a stage value in SME_SERVER_INFO, and
' saves Exchange logon and LAN settings to the MS_EXCHANGE section of system.dat. A start request
' clears the checklist, writes stage 1, turns on Timer1 and restarts the service. Timer1 then
' reads the stage on each tick and stops itself at stage 4. Timer2 refreshes the status and asks
' to close the form after 600 ticks. The handlers share the ODBC connection conn and the AppPath
' base folder.
Imports System.Threading
Imports System.Text
Imports System.IO
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo
Imports System.ComponentModel

Partial Friend Class frmUMSMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set to 0 when the service is stopped from btUMS.
	''' </summary>
	Public sTimer As Integer
	''' <summary>
	''' Counts Timer2 ticks. Timer2_Tick asks to close the form when the count reaches 600, then
	''' resets it.
	''' </summary>
	Public gExitCount As Integer
	''' <summary>
	''' Win32 logon type 2, an interactive logon. It is passed to LogonUserA when the Windows
	''' credentials are checked.
	''' </summary>
	Dim LOGON32_LOGON_INTERACTIVE As Integer = 2

	Public WithEvents CBInsert As System.Windows.Forms.Button
	Friend WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents ChkStatusListBox1 As System.Windows.Forms.CheckedListBox
	Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Public WithEvents TBEmailPwd As System.Windows.Forms.TextBox
	Public WithEvents TBEmailLoginID As System.Windows.Forms.TextBox
	Public WithEvents TBDomain As System.Windows.Forms.TextBox
	Friend WithEvents BtMCP As System.Windows.Forms.Button
	Friend WithEvents btUMS As System.Windows.Forms.Button
	Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBoxUseProxy As System.Windows.Forms.CheckBox
	Friend WithEvents TextBoxProxyAddr As System.Windows.Forms.TextBox
	Friend WithEvents CheckHttps As System.Windows.Forms.CheckBox
	Friend WithEvents TextBoxWebDavIP As System.Windows.Forms.TextBox
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents CHKFBA As System.Windows.Forms.CheckBox
	Friend WithEvents CBLogonFormat As System.Windows.Forms.CheckBox
	Public WithEvents ChkWebDav As System.Windows.Forms.CheckBox

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim srv As Microsoft.SqlServer.Management.Smo.Server
		Dim bkp As Backup
		Dim bkpDevice As BackupRestoreBase
		Dim sqlCon As New ServerConnection()
		Dim sBkupName As String
		Dim sDataBackupFileFrom As String
		Dim sDataBackupFileTo As String

		bkpDevice = New BackupRestoreBase

		bkp = New Microsoft.SqlServer.Management.Smo.Backup()
		sqlCon.LoginSecure = False
		sqlCon.ServerInstance = "localhost\SQLEXPRESS"
		sqlCon.Login = "ums"
		sqlCon.Password = "DB_PASSWORD"
		srv = New Server(sqlCon)
		' The date and time parts are not zero-padded, and Hour gives a 24-hour value. For
		' example, 9:05:03 ends the name with "_9_5_3.bkp". A name is unique only to the second.
		sBkupName = "IPUMS_" & Month(Now) & "_" & DateAndTime.Day(Now) & "_" & Year(Now) & "_" & Hour(Now) & "_" & Minute(Now) & "_" & Second(Now) & ".bkp"
		' The SQL Server instance writes the file, so its service account must be able to write to
		' C:\temp. The file is moved into the application's backup folder afterwards.
		sDataBackupFileFrom = "C:\temp\" & sBkupName
		With bkp
			.Devices.AddDevice(sDataBackupFileFrom, DeviceType.File)
			.Database = "IP_UMS"
			.BackupSetName = "IPUMSBACKUP"
			.BackupSetDescription = "Backup from VB.NET application"
			.Action = BackupActionType.Database
			.SqlBackup(srv)
		End With
		' The success message is shown before the move, so an exception from File.Move is raised
		' after the user has already been told the backup worked.
		MessageBox.Show("Backup Completed Sucessfully", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

		sDataBackupFileTo = AppPath & "ums\backup\" & sBkupName

		System.IO.File.Move(sDataBackupFileFrom, sDataBackupFileTo)

	End Sub

	''' <summary>
	''' status is a Win32_Service method name, StartService or StopService, called with no arguments
	''' on the local machine. The returned out-parameters are not read here. Callers learn the
	''' outcome from showstatus or from Timer1 polling.
	''' </summary>
	Private Sub servicemgmt(ByVal status As String, ByVal wService As String)
		Dim p As System.Management.ManagementPath
		Dim o As System.Management.ManagementObject
		Dim outparams As System.Management.ManagementBaseObject

		p = New System.Management.ManagementPath
		p.Server = Environment.MachineName
		p.NamespacePath = "root\CIMV2"
		p.RelativePath = "Win32_service.Name='" & wService & "'"
		o = New System.Management.ManagementObject(p)
		outparams = o.InvokeMethod(status, Nothing, Nothing)
	End Sub
	Private Sub UpdateStartStatus()
		Dim szCommand As String
		' Sets the start-up stage to '1' for the 'US' row. Timer1_Tick reads this same column and
		' treats '4' as finished, so this reset must happen before the service is restarted.
		szCommand = "UPDATE SME_SERVER_INFO SET URL_PATH = '1'  where SERVER_NAME = 'US'"

		Try
			Dim command As New Odbc.OdbcCommand(szCommand, conn)
			' Errors from running the statement are passed on to the outer Catch, so a stage left
			' from an earlier run does not end polling at once.
			Try
				Dim reader As Odbc.OdbcDataReader = command.ExecuteReader()
				reader.Close()
			Catch e As Exception
				Throw
			End Try
		Catch oExcept As Odbc.OdbcException
			' Me.Close triggers the confirmation in frmUMSMain_Closing. If the user declines,
			' control returns to the caller, which carries on with StartService.
			Timer1.Stop()
			MsgBox(oExcept.Message, MsgBoxStyle.Exclamation, "Warning")
			MsgBox("You should restart configuration program", MsgBoxStyle.Information)
			Me.Close()

		Finally

		End Try
	End Sub
	Private Sub BtMCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtMCP.Click
		Dim i As Integer
		Dim iRet As MsgBoxResult
		If BtMCP.Text = "Start" Then
			iRet = MsgBox("Do you want to start IP-UMS service?", MsgBoxStyle.YesNo, "OfficeServ IP-UMS")

			If iRet = MsgBoxResult.Yes Then
				Cursor = Cursors.WaitCursor
				LabelUMS.Text = "[ Processing ]"
				' Timer1 is a UI-thread timer. Its ticks cannot run until this handler returns,
				' which is after the restart and its two 2-second waits.
				Timer1.Enabled = True
				' Clears every stage mark so that Timer1_Tick can check each item again as the
				' stages come in.
				For i = 0 To ChkStatusListBox1.Items.Count - 1
					ChkStatusListBox1.SetItemChecked(i, False)
				Next
				ChkStatusListBox1.Visible = True
				UpdateStartStatus()
				_SSTab1_TabPage4.Refresh()
				Cursor = Cursors.Default

				' Blocks the UI thread for about 4 seconds. See StartService.
				StartService()

				BtMCP.Text = "Stop"
				BtMCP.Enabled = True
			End If

		Else
			iRet = MsgBox("Do you want to stop IP-UMS service?", MsgBoxStyle.YesNo, "OfficeServ IP-UMS")

			If iRet = MsgBoxResult.Yes Then
				_SSTab1_TabPage4.Refresh()
				StopService()
				For i = 0 To ChkStatusListBox1.Items.Count - 1
					ChkStatusListBox1.SetItemChecked(i, False)
				Next
				' Refreshes the status from the service itself, because Timer1 polling is not
				' turned on for a stop.
				showstatus()
				BtMCP.Text = "Start"
				BtMCP.Enabled = True
				Cursor = Cursors.Default
			End If
		End If
	End Sub

	Public Sub StartService()
		' Stops the service before starting it, so Start acts as a restart even if the service is
		' already running. The 2-second sleeps give each state change time to take effect before
		' the next step.
		servicemgmt("StopService", "IP_UMS_SERVICE")
		System.Threading.Thread.Sleep(2000)
		servicemgmt("StartService", "IP_UMS_SERVICE")
		System.Threading.Thread.Sleep(2000)
	End Sub
	Public Sub StopService()
		servicemgmt("StopService", "IP_UMS_SERVICE")
		System.Threading.Thread.Sleep(2000)
	End Sub

	Private Sub btUMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If btUMS.Text = "Start" Then
			servicemgmt("StartService", "IP_UMS_SERVICE")
			showstatus()
			BtMCP.Text = "Stop"
		Else
			servicemgmt("StopService", "IP_UMS_SERVICE")
			showstatus()
			BtMCP.Text = "Start"
		End If
	End Sub

	Private Sub txtLicenseValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicenseValue.TextChanged
		CBInsert.Enabled = True
	End Sub

	Private Sub TxtNodeID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNodeID.TextChanged
		CBMcpSave.Enabled = True
	End Sub

	Private Sub TxtMCPIP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMCPIP.TextChanged
		CBMcpSave.Enabled = True
	End Sub

	Private Sub TxtUMSIP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUMSIP.TextChanged
		CBMcpSave.Enabled = True
	End Sub

	Private Sub ListLang2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListLang2.SelectedIndexChanged
	End Sub


	''' <summary>
	''' Reads the stage that UpdateStartStatus reset, and marks the list items 0 to 3, so the list
	''' must hold at least four items. Stages 2 and 3 both check items 1 and 2. Any other value, or
	''' a missing row, leaves the list unchanged and polling continues.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

		Dim s As String
		Dim szActionCommand As String

		szActionCommand = "SELECT URL_PATH FROM SME_SERVER_INFO WHERE SERVER_NAME = 'US'"

		Try
			Dim command As New Odbc.OdbcCommand(szActionCommand, conn)
			Dim reader As Odbc.OdbcDataReader = command.ExecuteReader()
			If reader.Read() Then

				' Concatenating with "" turns a DBNull or numeric value into a string, so the
				' Select compares text.
				s = "" & reader.GetValue(0)
				Select Case s
					Case "1"
						If ChkStatusListBox1.GetItemChecked(0) = False Then
							ChkStatusListBox1.SetItemChecked(0, True)
						End If

					Case "2"
						If ChkStatusListBox1.GetItemChecked(1) = False Then
							ChkStatusListBox1.SetItemChecked(1, True)
							ChkStatusListBox1.SetItemChecked(2, True)
						End If

					Case "3"
						If ChkStatusListBox1.GetItemChecked(2) = False Then
							ChkStatusListBox1.SetItemChecked(1, True)
							ChkStatusListBox1.SetItemChecked(2, True)
						End If

					' Stage 4 ends polling. It always sets BtMCP to "Stop", even when the start
					' came from btUMS.
					Case "4"
						If ChkStatusListBox1.GetItemChecked(3) = False Then
							ChkStatusListBox1.SetItemChecked(3, True)
						End If
						BtMCP.Text = "Stop"
						showstatus()
						BtMCP.Enabled = True
						Timer1.Enabled = False
						Cursor = Cursors.Default
					Case Else

				End Select

			End If
			reader.Close()
		Catch oExcept As Exception
			Timer1.Stop()
			MsgBox(oExcept.Message, MsgBoxStyle.Exclamation, "Warning")
			MsgBox("You should restart configuration program", MsgBoxStyle.Information)
			Me.Close()

		Finally

		End Try

	End Sub

	Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Every Me.Close in this form goes through this prompt, including the automatic close from
	''' Timer2.
	''' </summary>
	Private Sub frmUMSMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		If MessageBox.Show("Do you want to close the application?", "Close Application", MessageBoxButtons.YesNo) = DialogResult.No Then
			e.Cancel = True
		End If
	End Sub

	Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

	End Sub

	Private Sub BTSaveEmailAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTSaveEmailAccount.Click
		Dim ClsIni As New ClsIniFile(AppPath & "\ums\bin\system.dat")
		Dim sEncString As String
		Dim pDestString As New StringBuilder(1024)
		Dim iRet As Integer
		sEncString = TBEmailLoginID.Text
		' Each value goes through ums_endec_rsa into the shared 1024-character buffer. A positive
		' return means the buffer holds the result to store. Otherwise an empty string is written
		' for that key.
		iRet = ums_endec_rsa(&H0, sEncString, pDestString)
		If iRet > 0 Then
			sEncString = pDestString.ToString
		Else
			sEncString = ""
		End If
		ClsIni.WriteString("MS_EXCHANGE", "ASLOGIN", sEncString)
		sEncString = TBEmailPwd.Text
		iRet = ums_endec_rsa(&H0, sEncString, pDestString)
		If iRet > 0 Then
			sEncString = pDestString.ToString
		Else
			sEncString = ""
		End If
		ClsIni.WriteString("MS_EXCHANGE", "ASPASSWORD", sEncString)
		sEncString = TBDomain.Text
		iRet = ums_endec_rsa(&H0, sEncString, pDestString)
		If iRet > 0 Then
			sEncString = pDestString.ToString
		Else
			sEncString = ""
		End If

		ClsIni.WriteString("MS_EXCHANGE", "ASDOMAIN", sEncString)
		MsgBox("Windows logon information has been saved successfully.", MsgBoxStyle.Information, "Information")
	End Sub

	Private Sub _SSTab1_TabPage0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _SSTab1_TabPage0.Click

	End Sub

	Private Sub ButtonLANSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLANSetting.Click
		Dim ClsIni As New ClsIniFile(AppPath & "\ums\bin\system.dat")
		Dim useProxy As Boolean
		Dim proxyaddr As String
		Dim idType As Boolean
		Dim webDAVIP As String
		If CheckBoxUseProxy.Checked = True Then
			useProxy = True
			' The proxy address is saved only when the proxy is in use. Otherwise PROXY_SETTING is
			' overwritten with an empty string.
			proxyaddr = TextBoxProxyAddr.Text
		Else
			useProxy = False
			proxyaddr = ""
		End If

		If useProxy Then
			ClsIni.WriteString("MS_EXCHANGE", "USE_PROXY", "1")
		Else
			ClsIni.WriteString("MS_EXCHANGE", "USE_PROXY", "0")
		End If
		ClsIni.WriteString("MS_EXCHANGE", "PROXY_SETTING", proxyaddr)

		' IGNORE_CERT is written only when HTTPS is on, so turning HTTPS off leaves the earlier
		' value in place. It is 0: the server's certificate is checked.
		If CheckHttps.Checked Then
			ClsIni.WriteString("MS_EXCHANGE", "IGNORE_CERT", "0")
			ClsIni.WriteString("MS_EXCHANGE", "USE_SSL", "1")
		Else
			ClsIni.WriteString("MS_EXCHANGE", "USE_SSL", "0")
		End If

		If CHKFBA.Checked Then
			ClsIni.WriteString("MS_EXCHANGE", "USE_FBA", "1")
		Else
			ClsIni.WriteString("MS_EXCHANGE", "USE_FBA", "0")
		End If

		webDAVIP = TextBoxWebDavIP.Text
		ClsIni.WriteString("MS_EXCHANGE", "EXCHANGE_SERVER", webDAVIP)

		' The mapping is inverted: checked stores IDTYPE 0 and unchecked stores 1.
		' ButtonTestWebDAV_Click uses the same mapping for logonType.
		idType = CBLogonFormat.Checked
		If idType Then
			ClsIni.WriteString("MS_EXCHANGE", "IDTYPE", "0")
		Else
			ClsIni.WriteString("MS_EXCHANGE", "IDTYPE", "1")
		End If

		MsgBox("Lan&Security information has been saved successfully.", MsgBoxStyle.Information, "Information")
	End Sub

	Private Sub btUMS_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUMS.Click
		Dim i As Integer
		Dim iRet As MsgBoxResult
		' Same flow as BtMCP_Click, but it drives btUMS's caption and also resets sTimer on stop.
		If btUMS.Text = "Start" Then
			iRet = MsgBox("Do you want to start IP-UMS service?", MsgBoxStyle.YesNo, "OfficeServ IP-UMS")

			If iRet = MsgBoxResult.Yes Then
				Cursor = Cursors.WaitCursor
				LabelUMS.Text = "[ Processing ]"
				Timer1.Enabled = True
				For i = 0 To ChkStatusListBox1.Items.Count - 1
					ChkStatusListBox1.SetItemChecked(i, False)
				Next
				ChkStatusListBox1.Visible = True
				UpdateStartStatus()
				_SSTab1_TabPage4.Refresh()
				Cursor = Cursors.Default

				StartService()

				btUMS.Text = "Stop"
				btUMS.Enabled = True
			End If

		Else
			iRet = MsgBox("Do you want to stop IP-UMS service?", MsgBoxStyle.YesNo, "OfficeServ IP-UMS")

			If iRet = MsgBoxResult.Yes Then
				_SSTab1_TabPage4.Refresh()
				sTimer = 0
				StopService()
				For i = 0 To ChkStatusListBox1.Items.Count - 1
					ChkStatusListBox1.SetItemChecked(i, False)
				Next
				showstatus()
				btUMS.Text = "Start"
				btUMS.Enabled = True
				Cursor = Cursors.Default
			End If
		End If
	End Sub

	Private Sub ButtonCheckWinInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCheckWinInfo.Click
		Dim ret As Long
		Dim retToken As IntPtr
		Dim email As String
		Dim pwd As String
		Dim domain As String
		email = TBEmailLoginID.Text
		pwd = TBEmailPwd.Text
		domain = TBDomain.Text

		' A domain of zero or one character is replaced with ".", which LogonUser takes to mean
		' the local account database.
		If Len(domain) < 2 Then
			domain = "."
		End If

		ret = LogonUserA(email, domain, pwd, LOGON32_LOGON_INTERACTIVE, 0, retToken)

		' A nonzero return means the logon succeeded. The token is needed only to prove that, so
		' it is closed at once.
		If ret Then
			CloseHandle(retToken)
			MsgBox("Windows login information is correct")
		Else
			' Err.LastDllError holds the Win32 error code set by the failed LogonUserA call.
			MsgBox("Windows login information is not correct. Code=" & Err.LastDllError)
		End If

	End Sub

	Private Sub ButtonTestWebDAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTestWebDAV.Click
		Dim frm As frmCheckExchange
		Dim ret As Integer
		Dim useSSL As Integer
		Dim logonType As Integer
		Dim fba As Integer
		Dim configuerUseProxy As Integer
		If Len(TextBoxWebDavIP.Text) = 0 Then
			MsgBox("Enter Exchange Server Name or IP")
			TextBoxWebDavIP.Focus()
			Exit Sub
		End If

		frm = New frmCheckExchange()
		frm.ShowDialog()
		If frm.OK Then
			Dim exchangeAddr As String
			Dim exchangeID As String
			Dim exchangePwd As String
			Dim p As System.Diagnostics.Process
			exchangeAddr = TextBoxWebDavIP.Text
			' The two fields from frmCheckExchange are joined with ";" into a single ID argument.
			exchangeID = frm.txtID.Text & ";" & frm.Txtloginid.Text
			exchangePwd = frm.txtPassword.Text

			Dim startinfo As New System.Diagnostics.ProcessStartInfo(AppPath & "ums\bin\MailFetchEx.exe")
			startinfo.UseShellExecute = False
			startinfo.WindowStyle = ProcessWindowStyle.Hidden
			startinfo.CreateNoWindow = True

			' The flags come from the current checkbox states, not from system.dat, so the
			' settings can be tested before they are saved.
			If Me.CheckHttps.Checked Then
				useSSL = 1
			Else
				useSSL = 0
			End If

			If Me.CBLogonFormat.Checked Then
				logonType = 0
			Else
				logonType = 1
			End If

			If Me.CHKFBA.Checked Then
				fba = 1
			Else
				fba = 0
			End If

			If Me.CheckBoxUseProxy.Checked Then
				configuerUseProxy = 1
			Else
				configuerUseProxy = 0
			End If

			' Argument order: the literal mode 0, server, ID, password, SSL, FBA, logon type,
			' proxy flag, proxy address. Each string is passed through QuoteArgument so that
			' spaces, quotes and backslashes reach MailFetchEx.exe intact.
			startinfo.Arguments = "  0 " & QuoteArgument(exchangeAddr) & " " & QuoteArgument(exchangeID) & " " & QuoteArgument(exchangePwd) & " " & useSSL & " " & fba & " " & logonType & " " & configuerUseProxy & " " & QuoteArgument(Me.TextBoxProxyAddr.Text) & " "
			Try
				p = System.Diagnostics.Process.Start(startinfo)
				' Waits up to 10 × 60 × 1000 = 600,000 ms, which is 10 minutes. If the process is
				' still running after that, reading ExitCode throws and the Catch reports failure
				' with ret still 0. A failed Process.Start gives the same message.
				p.WaitForExit(10 * 60 * 1000)
				ret = p.ExitCode
				If p.HasExited And ret = 0 Then
					MsgBox("Test completed successfully.")
				Else
					MsgBox("Exchange login information is not correct. (Code=" & ret & ")")
				End If
			Catch ex As Exception
				MsgBox("Exchange login information is not correct. (Code=" & ret & ")")
			Finally

			End Try
		End If

	End Sub

	''' <summary>
	''' Builds one double-quoted argument that Windows command-line parsing splits back to the exact
	''' original text. A run of backslashes is kept as it is unless it comes before a quote or the
	''' closing quote. Before a quote, n backslashes become 2n+1, so that the quote is escaped. At
	''' the end, they become 2n. For example, a\"b becomes "a\\\"b", and C:\x\ becomes "C:\x\\".
	''' Nothing is treated as an empty string, giving "".
	''' </summary>
	Private Shared Function QuoteArgument(ByVal value As String) As String
		Dim sb As New StringBuilder("""")
		Dim backslashes As Integer = 0
		If value Is Nothing Then value = ""
		For Each ch As Char In value
			If ch = "\"c Then
				backslashes = backslashes + 1
			Else
				If ch = """"c Then
					sb.Append("\"c, backslashes * 2 + 1)
				Else
					sb.Append("\"c, backslashes)
				End If
				backslashes = 0
				sb.Append(ch)
			End If
		Next
		sb.Append("\"c, backslashes * 2)
		sb.Append(""""c)
		Return sb.ToString()
	End Function

	Private Sub TbUDPport_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbUDPport.TextChanged
		CBMcpSave.Enabled = True
	End Sub

	Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
		' Timer2 is switched off while showstatus runs and while the close prompt is open, so
		' ticks cannot pile up or run again inside this handler.
		Timer2.Enabled = False
		showstatus()
		gExitCount = gExitCount + 1
		' After 600 ticks the form asks to close. The counter is reset after the prompt, so if the
		' user declines, the count starts over.
		If gExitCount >= (60 * 10) Then
			Me.Close()
			gExitCount = 0
		End If
		Timer2.Enabled = True
	End Sub

	Private Sub ChkWebDav_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWebDav.CheckedChanged

		' Both Exchange setting groups can be edited only while WebDAV is enabled.
		GroupBox3.Enabled = ChkWebDav.Checked
		GroupBox4.Enabled = ChkWebDav.Checked

	End Sub

	''' <summary>
	''' Saved on Click rather than CheckedChanged, so only a user click writes WEBDAV. Setting
	''' Checked in code changes the groups but does not rewrite system.dat.
	''' </summary>
	Private Sub ChkWebDav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWebDav.Click
		Dim ClsIni As New ClsIniFile(AppPath & "\ums\bin\system.dat")
		If ChkWebDav.Checked Then
			ClsIni.WriteString("MS_EXCHANGE", "WEBDAV", "1")
		Else
			ClsIni.WriteString("MS_EXCHANGE", "WEBDAV", "0")
		End If
	End Sub

	Private Sub CheckBoxIgnoreCert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Private Sub CheckBoxUseProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUseProxy.CheckedChanged
		' The proxy address box can be edited only while the proxy is turned on.
		' ButtonLANSetting_Click ignores its text when the proxy is off.
		TextBoxProxyAddr.Enabled = CheckBoxUseProxy.Checked
	End Sub

	Private Sub CHKFBA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHKFBA.CheckedChanged
	End Sub

	Private Sub frmUMSMain_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
	End Sub
End Class
