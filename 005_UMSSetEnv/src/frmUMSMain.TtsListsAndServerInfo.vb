Imports Microsoft.Win32
Imports System.IO
Imports System.Data.Odbc
Imports System.Threading
Imports System.Management
Imports System.Xml

Partial Friend Class frmUMSMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' ODBC connection that CBMcpSave_Click opens its transaction on; BeginTransaction needs the
	''' connection already open when the button is clicked.
	''' </summary>
	Private conn As OdbcConnection
	''' <summary>
	''' Prefix joined onto the install-relative paths below by plain concatenation, with no
	''' separator added. UpdateInfo also writes it into system.properties as BASE_DIR, with each
	''' backslash doubled.
	''' </summary>
	Public AppPath As String

	''' <summary>
	''' Holds the licensed TTS language count as text. It is compared as a string with ListLang2's
	''' item count, and Command1_Click converts it with CInt, so it must hold a number whenever the
	''' two differ.
	''' </summary>
	Public WithEvents txtRevTTSLangCount As System.Windows.Forms.TextBox
	Public WithEvents TxtConfPwd As System.Windows.Forms.TextBox
	Public WithEvents TxtNewPwd As System.Windows.Forms.TextBox
	Public WithEvents TxtCurPwd As System.Windows.Forms.TextBox
	Public WithEvents CBMcpSave As System.Windows.Forms.Button
	Public WithEvents TxtMCPIP As System.Windows.Forms.TextBox
	Public WithEvents TxtNodeID As System.Windows.Forms.TextBox
	''' <summary>
	''' Chosen TTS languages, which count against the licence. Items move between this list and
	''' Listlang1 and are never copied, so each language sits in exactly one of the two.
	''' </summary>
	Public WithEvents ListLang2 As System.Windows.Forms.ListBox
	''' <summary>
	''' Pool of TTS languages not yet chosen; its selected items feed ListLang2.
	''' </summary>
	Public WithEvents Listlang1 As System.Windows.Forms.ListBox
	''' <summary>
	''' Pool of voices not yet chosen; its items move to ListVoice2 and back.
	''' </summary>
	Public WithEvents ListVoice1 As System.Windows.Forms.ListBox
	Public WithEvents ListVoice2 As System.Windows.Forms.ListBox
	''' <summary>
	''' Holds the default voice. Every add is guarded by a clear or by an empty check, so it never
	''' has more than one item, and that item is one of ListVoice2's.
	''' </summary>
	Friend WithEvents ListDefault As System.Windows.Forms.ListBox
	Public WithEvents TxtUMSIP As System.Windows.Forms.TextBox
	Friend WithEvents LabelUMS As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents TbUDPport As System.Windows.Forms.TextBox

	''' <summary>
	''' Moves every selected pool language into ListLang2 only if the whole batch fits the licence.
	''' For example, with a licence of 3 and 1 language chosen, selecting 3 gives 1 + 3 = 4 &gt; 3,
	''' which is refused and moves nothing, while selecting 2 gives 3, which moves both.
	''' </summary>
	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
		' Checks the licence count before adding TTS language from the list
		Dim TotalTTSLang As Integer
		Dim LstLnglAddcnt As Integer
		Dim iDx As Integer
		TotalTTSLang = ListLang2.Items.Count

		' A list already at the licensed count is refused outright, before the selection is
		' counted.
		If txtRevTTSLangCount.Text = CStr(TotalTTSLang) Then
			MsgBox("Licensed TTS language count is " & TotalTTSLang, MsgBoxStyle.Information, "Information")
		Else
			LstLnglAddcnt = Listlang1.SelectedIndices.Count
			If LstLnglAddcnt < 0 Then
			ElseIf (LstLnglAddcnt + TotalTTSLang) > CInt(txtRevTTSLangCount.Text) Then
				MsgBox("Licensed TTS language count is " & txtRevTTSLangCount.Text, MsgBoxStyle.Information, "Information")
			Else
				' Walking from the last index down lets removing an item leave the indexes still
				' to be visited unchanged. Going upward would skip the item that slides into a
				' removed slot.
				For iDx = (Listlang1.Items.Count - 1) To 0 Step -1
					If Listlang1.GetSelected(iDx) Then
						ListLang2.Items.Add(Listlang1.Items.Item(iDx))
						Listlang1.Items.Remove(Listlang1.Items.Item(iDx))
					End If
				Next
			End If
		End If
	End Sub

	''' <summary>
	''' Returns every selected chosen language to the pool; freeing licence slots needs no count
	''' check.
	''' </summary>
	Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
		Dim iDx As Integer

		iDx = ListLang2.SelectedIndices.Count
		If iDx < 0 Then Exit Sub
		For iDx = (ListLang2.Items.Count - 1) To 0 Step -1
			If ListLang2.GetSelected(iDx) Then
				Listlang1.Items.Add(ListLang2.Items.Item(iDx))
				ListLang2.Items.Remove(ListLang2.Items.Item(iDx))
			End If
		Next
	End Sub

	''' <summary>
	''' Returns the one language that was double-clicked to the pool. The item is read as a String,
	''' and empty entries are left where they are.
	''' </summary>
	Private Sub ListLang2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListLang2.DoubleClick
		Dim iDx As Integer
		Dim bData As String

		iDx = ListLang2.SelectedIndex
		If iDx < 0 Then Exit Sub

		bData = ListLang2.Items.Item(iDx)
		If bData = "" Then Exit Sub

		Listlang1.Items.Add(bData)
		ListLang2.Items.Remove(bData)
	End Sub

	''' <summary>
	''' Adds the double-clicked language to the chosen list. Only a list already at the licensed
	''' count is refused, because one item at a time can at most reach the limit.
	''' </summary>
	Private Sub Listlang1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listlang1.DoubleClick
		Dim iDx As Integer
		Dim bData As String

		'IF selected TTS langauges add to list box are equal to licence counts of TTS language it will display message

		Dim TotalTTSLang As Integer
		TotalTTSLang = ListLang2.Items.Count

		If txtRevTTSLangCount.Text = CStr(TotalTTSLang) Then
			MsgBox("License count of TTS language is " & TotalTTSLang)
			Exit Sub
		End If

		iDx = Listlang1.SelectedIndex
		If iDx < 0 Then Exit Sub

		bData = Listlang1.Items.Item(iDx)
		If bData = "" Then Exit Sub

		ListLang2.Items.Add(bData)
		Listlang1.Items.Remove(bData)
	End Sub

	''' <summary>
	''' Moves every selected voice into ListVoice2, then fills an empty default.
	''' </summary>
	Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
		Dim iDx As Integer

		iDx = ListVoice1.Items.Count
		If iDx < 0 Then Exit Sub

		For iDx = (ListVoice1.Items.Count - 1) To 0 Step -1
			If ListVoice1.GetSelected(iDx) Then
				ListVoice2.Items.Add(ListVoice1.Items.Item(iDx))
				ListVoice1.Items.Remove(ListVoice1.Items.Item(iDx))
			End If
		Next

		' The default becomes ListVoice2's first item, which need not be one of the voices just
		' moved.
		If ListVoice2.Items.Count > 0 And ListDefault.Items.Count = 0 Then
			ListDefault.Items.Add(ListVoice2.Items.Item(0))
		End If
	End Sub

	''' <summary>
	''' Returns every selected chosen voice to the pool. If the default voice is among them, the
	''' default is cleared, so ListDefault never names a voice outside ListVoice2.
	''' </summary>
	Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
		Dim iDx As Integer

		iDx = ListVoice2.Items.Count
		If iDx < 0 Then Exit Sub

		For iDx = (ListVoice2.Items.Count - 1) To 0 Step -1
			If ListVoice2.GetSelected(iDx) Then
				' 대표 tts 를 삭제하면 대표 tts 를 없앤다(2005.06.16. start)
				If ListDefault.Items.Count > 0 Then
					If ListDefault.Items.Item(0) = ListVoice2.Items.Item(iDx) Then
						ListDefault.Items.Clear()
					End If
				End If
				' 대표 tts 를 삭제하면 대표 tts 를 없앤다(2005.06.16. end)

				ListVoice1.Items.Add(ListVoice2.Items.Item(iDx))
				ListVoice2.Items.Remove(ListVoice2.Items.Item(iDx))
			End If
		Next
	End Sub

	''' <summary>
	''' A double click behaves like Command7: it moves every selected voice back, not only the one
	''' clicked.
	''' </summary>
	Private Sub ListVoice2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListVoice2.DoubleClick
		Dim iDx As Integer

		iDx = ListVoice2.Items.Count

		If iDx < 0 Then Exit Sub

		For iDx = (ListVoice2.Items.Count - 1) To 0 Step -1
			If ListVoice2.GetSelected(iDx) Then
				'대표 tts 를 삭제하면 대표 tts 를 없앤다(2005.06.16. start)
				If ListDefault.Items.Count > 0 Then
					If ListDefault.Items.Item(0) = ListVoice2.Items.Item(iDx) Then
						ListDefault.Items.Clear()
					End If
				End If
				'대표 tts 를 삭제하면 대표 tts 를 없앤다(2005.06.16. end)

				ListVoice1.Items.Add(ListVoice2.Items.Item(iDx))
				ListVoice2.Items.Remove(ListVoice2.Items.Item(iDx))
			End If
		Next
	End Sub

	''' <summary>
	''' Moves the one double-clicked voice into ListVoice2. If no default exists yet, ListVoice2's
	''' first item becomes the default.
	''' </summary>
	Private Sub ListVoice1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListVoice1.DoubleClick
		Dim iDx As Integer
		Dim bData As String

		iDx = ListVoice1.SelectedIndex
		If iDx < 0 Then Exit Sub

		bData = ListVoice1.Items.Item(iDx)
		If bData = "" Then Exit Sub

		ListVoice2.Items.Add(bData)
		ListVoice1.Items.Remove(bData)

		If ListDefault.Items.Count = 0 Then
			ListDefault.Items.Add(ListVoice2.Items.Item(0))
		End If
	End Sub

	''' <summary>
	''' Replaces the default with the voice selected in ListVoice2; it does nothing when no voice is
	''' selected.
	''' </summary>
	Private Sub BTDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTDefault.Click
		Dim iDx As Integer = ListVoice2.SelectedIndex
		If iDx < 0 Then Exit Sub

		ListDefault.Items.Clear()
		ListDefault.Items.Add(ListVoice2.Items.Item(iDx))
	End Sub

	''' <summary>
	''' Finds the Tomcat folder through the registry and stops the Tomcat5 service. It then installs
	''' the program's server.xml, web.xml and two jars, points each Context in server.xml at the
	''' program's www folder, and starts the service again.
	''' </summary>
	Private Sub SetServerXML()
		Dim XmlDoc As XmlDocument
		Dim sSavePath1, sSavePath2, sSavePath3, sSavePath4 As String
		Dim XmlNodeList As XmlNodeList
		Dim XmlNode As XmlNode
		Dim subkeyDT As RegistryKey
		Dim TomcatPath As String

		XmlDoc = New XmlDocument
		sSavePath1 = "" : sSavePath2 = "" : sSavePath3 = "" : sSavePath4 = ""

		' The key is opened read-only. A missing key or a missing InstallPath value both fall back
		' to the same default folder.
		subkeyDT = Registry.LocalMachine.OpenSubKey("SOFTWARE\\Apache Software Foundation\\Tomcat\\5.5", False)
		If Not subkeyDT Is Nothing Then
			TomcatPath = CStr(subkeyDT.GetValue("InstallPath", "C:\Program Files\Apache Software Foundation\Tomcat 5.5"))
			subkeyDT.Close()
		Else
			TomcatPath = "C:\Program Files\Apache Software Foundation\Tomcat 5.5"
		End If

		' Repaints the tab before the blocking service stop and file copies.
		_SSTab1_TabPage1.Refresh()

		Try
			servicemgmt("StopService", "Tomcat5")
			' A fixed two-second pause before the service's files are overwritten; whether the
			' service has stopped is not checked.
			Thread.Sleep(2000)

			' The paths are set only after the stop call returns. If it throws, they stay empty,
			' the copy block below is skipped, and the service is still started at the end.
			sSavePath1 = TomcatPath & "\conf\server.xml"
			sSavePath2 = TomcatPath & "\conf\web.xml"
			sSavePath3 = TomcatPath & "\shared\lib\OSMail.jar"
			sSavePath4 = TomcatPath & "\shared\lib\sqljdbc.jar"

		Catch expt As Exception
			MsgBox(expt.Message, MsgBoxStyle.Exclamation, "Warning")
		End Try

		Try
			' Copying goes ahead only when Tomcat's server.xml already exists, which marks a real
			' installation.
			If Len(sSavePath1) And System.IO.File.Exists(sSavePath1) Then
				' Copied over the old files, so a source that can't be copied leaves them in place.
				System.IO.File.Copy(AppPath & "bin\server.xml", sSavePath1, True)
				System.IO.File.Copy(AppPath & "bin\web.xml", sSavePath2, True)

				' The jars are copied only when absent and are never replaced. The two XML files,
				' by contrast, are overwritten each time.
				If System.IO.File.Exists(sSavePath3) Then
				Else
					System.IO.File.Copy(AppPath & "bin\OSMail.jar", sSavePath3)
				End If

				If System.IO.File.Exists(sSavePath4) Then
				Else
					System.IO.File.Copy(AppPath & "bin\sqljdbc.jar", sSavePath4)
				End If

				XmlDoc.Load(sSavePath1)

				XmlNodeList = XmlDoc.DocumentElement.SelectNodes("/Server/Service/Engine/Host/Context")

				For Each XmlNode In XmlNodeList
					' Sets the second attribute by position, so this relies on the attribute order
					' of each Context element in the shipped server.xml.
					XmlNode.Attributes.Item(1).Value = AppPath & "ums\www"
				Next

				XmlDoc.Save(sSavePath1)
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Warning")
			' Re-enables the button that CBMcpSave_Click disabled before calling here.
			CBMcpSave.Enabled = True
		End Try

		' Runs after both Try blocks, so Tomcat is restarted even when stopping or copying failed.
		servicemgmt("StartService", "Tomcat5")
	End Sub

	''' <summary>
	''' Removes hosts.properties and sets BASE_DIR in system.properties. It writes an edited copy to
	''' the .bak file, then copies that back over the original, so the .bak ends up holding the new
	''' content.
	''' </summary>
	Private Sub UpdateInfo()
		' File.Delete raises no error when the file itself is missing.
		System.IO.File.Delete(AppPath & "\ums\www\hosts.properties")
		Dim sSavePath1, sSavePath2 As String
		Dim line As String

		Dim bFileE As Boolean
		sSavePath1 = AppPath & "\ums\www\WEB-INF\classes\system.properties"
		sSavePath2 = AppPath & "\ums\www\WEB-INF\classes\system.properties.bak"

		bFileE = System.IO.File.Exists(sSavePath1)
		If bFileE Then
			Dim objReader As New System.IO.StreamReader(sSavePath1)
			Dim objWriter As System.IO.StreamWriter
			objWriter = System.IO.File.CreateText(sSavePath2)
			line = objReader.ReadLine()
			Dim bFind As Boolean
			bFind = True

			Do Until line Is Nothing
				' Every line that starts with BASE_DIR= is replaced. For example, AppPath C:\UMS\
				' is written as BASE_DIR=C:\\UMS\\, because a properties file reads a backslash as
				' an escape.
				If line.IndexOf("BASE_DIR=") = 0 Then
					objWriter.WriteLine("BASE_DIR=" & AppPath.Replace("\", "\\"))
					bFind = False
				Else
					objWriter.WriteLine(line)
				End If
				line = objReader.ReadLine()
			Loop

			' A file with no BASE_DIR line gets one appended.
			If bFind Then
				objWriter.WriteLine("BASE_DIR=" & AppPath.Replace("\", "\\"))
			End If

			objReader.Close()
			objWriter.Flush()
			objWriter.Close()

			' The original is reopened for writing only after its reader was closed in the first
			' pass.
			Dim objReader2 As New System.IO.StreamReader(sSavePath2)
			Dim objWriter2 As System.IO.StreamWriter
			objWriter2 = System.IO.File.CreateText(sSavePath1)

			line = objReader2.ReadLine()
			Do Until line Is Nothing
				objWriter2.WriteLine(line)
				line = objReader2.ReadLine()
			Loop
			objReader2.Close()
			objWriter2.Flush()
			objWriter2.Close()
		End If
	End Sub


	''' <summary>
	''' Checks the node ID and both addresses, stops the UMS service if it runs, and rewrites the
	''' Tomcat and properties files. It then replaces the SME_SERVER_INFO rows with a CS row, plus
	''' US and MS rows when a UMS address is given.
	''' </summary>
	Private Sub CBMcpSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBMcpSave.Click
		Dim mRes As Microsoft.VisualBasic.MsgBoxResult
		Dim sUmssIns As String
		Dim LongIP As String
		Dim OneNum As String
		Dim IPCheck As String
		Dim j, cnt, strLen, chCnt As Integer
		Dim sValueDN, sIPValue, sUDP As String

		IPCheck = "0123456789."
		Cursor.Current = Cursors.WaitCursor

		' A node ID must have between 1 and 12 characters.
		If Me.TxtNodeID.Text = "" Or Len(Me.TxtNodeID.Text) > 12 Then
			MsgBox("Invalid Node ID. Please check input value.", MsgBoxStyle.Information, "Information")
			Me.TxtNodeID.Focus()
			Cursor.Current = Cursors.Default
			Exit Sub
		End If

		' Seven characters is the length of the shortest dotted address, such as 0.0.0.0.
		If Len(Me.TxtMCPIP.Text) < 7 Then
			MsgBox("Invalid IP Address. Please check input value.", MsgBoxStyle.Information, "Information")
			Me.TxtMCPIP.Focus()
			Cursor.Current = Cursors.Default
			Exit Sub
		End If

		If Len(Me.TxtUMSIP.Text) < 7 Then
			MsgBox("Invalid IP Address. Please check input value.", MsgBoxStyle.Information, "Information")
			Me.TxtUMSIP.Focus()
			Cursor.Current = Cursors.Default
			Exit Sub
		End If

		sIPValue = Me.TxtMCPIP.Text
		strLen = Len(sIPValue)

		chCnt = 0
		For cnt = 0 To strLen - 1
			OneNum = sIPValue.Chars(cnt)
			If OneNum = "." Then chCnt = chCnt + 1

			j = IPCheck.IndexOf(OneNum)
			If j < 0 Then
				MsgBox("Invalid charactor. Please check input value.", MsgBoxStyle.Information, "Information")
				Me.TxtMCPIP.Focus()
				Cursor.Current = Cursors.Default
				Exit Sub
			End If
		Next

		If chCnt <> 3 Then
			MsgBox("Invalid IP Address. Please check input value.", MsgBoxStyle.Information, "Information")
			Me.TxtMCPIP.Focus()
			Cursor.Current = Cursors.Default
			Exit Sub
		End If

		sIPValue = Me.TxtUMSIP.Text
		strLen = Len(sIPValue)

		chCnt = 0
		For cnt = 0 To strLen - 1
			OneNum = sIPValue.Chars(cnt)
			If OneNum = "." Then chCnt = chCnt + 1

			j = IPCheck.IndexOf(OneNum)
			If j < 0 Then
				MsgBox("Invalid charactor. Please check input value.", MsgBoxStyle.Information, "Information")
				Me.TxtUMSIP.Focus()
				Cursor.Current = Cursors.Default
				Exit Sub
			End If
		Next

		If chCnt <> 3 Then
			MsgBox("Invalid IP Address. Please check input value.", MsgBoxStyle.Information, "Information")
			Me.TxtUMSIP.Focus()
			Cursor.Current = Cursors.Default
			Exit Sub
		End If

		showstatus()

		' The confirmation is asked only when LabelUMS reads exactly "[ Running ]" after
		' showstatus(); answering No leaves everything untouched.
		If LabelUMS.Text = "[ Running ]" Then
			mRes = MsgBox("IP-UMS Service will be stopped. Are you sure ?", MsgBoxStyle.YesNo, "Confirmation")
			If mRes = MsgBoxResult.No Then
				Cursor.Current = Cursors.Default
				Exit Sub
			End If
			Call StopService()
		End If

		' Setting the MCP resource options.
		CBMcpSave.Enabled = False
		' The file changes come before the transaction, so a later rollback leaves them in place.
		Call SetServerXML()
		UpdateInfo()

		' The rows are replaced in one transaction: a failed statement rolls them back and ends
		' the save without the success message.
		Dim trans As OdbcTransaction = conn.BeginTransaction()
		' All existing rows are deleted, so the table ends up holding only the rows inserted
		' below.
		sUmssIns = "DELETE FROM SME_SERVER_INFO"
		Try
			Dim cmd As OdbcCommand = New OdbcCommand(sUmssIns, conn, trans)
			' The reader is closed at once, before the next command runs on the same connection
			' and transaction.
			Dim query As OdbcDataReader = cmd.ExecuteReader
			query.Close()
		Catch ex As OdbcException
			trans.Rollback()
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Warning")
			CBMcpSave.Enabled = True
			Exit Sub
		Finally

		End Try

		' MkIP2Long's result is put straight into the SQL text, while the node ID goes in as a
		' parameter.
		LongIP = MkIP2Long(Me.TxtMCPIP.Text)

		' ODBC binds each ? by position, so the parameter name given below is ignored and the
		' order of Add calls must match the placeholders.
		sUmssIns = "INSERT INTO SME_SERVER_INFO " & _
		"(SERVER_NAME, NODE_ID, IP_ADDR, WEB_PORT, " & _
		"UDP_PORT,TCP_PORT)  VALUES ('CS', ?, " & _
		LongIP & ",80, 5025 ,5025) "
		Try
			Dim cmd As OdbcCommand = New OdbcCommand(sUmssIns, conn, trans)
			cmd.Parameters.AddWithValue("NODE_ID", Me.TxtNodeID.Text)
			Dim query As OdbcDataReader = cmd.ExecuteReader
			query.Close()
		Catch ex As OdbcException
			trans.Rollback()
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Warning")
			CBMcpSave.Enabled = True
			Exit Sub
		Finally

		End Try

		' UMS insert to DB

		sValueDN = Me.TxtUMSIP.Text
		sUDP = Me.TbUDPport.Text

		' The US and MS rows share the one address converted from TxtUMSIP. Only the US row takes
		' its UDP port from TbUDPport, unchecked and bound as text.
		If sValueDN <> "" Then
			LongIP = MkIP2Long(sValueDN)
			sUmssIns = "INSERT INTO SME_SERVER_INFO " & _
			"(SERVER_NAME, NODE_ID, IP_ADDR, WEB_PORT, " & _
			"UDP_PORT,TCP_PORT)  VALUES ('US','', " & _
			LongIP & ",8080, ? ,5026) "
			Try
				Dim cmd As OdbcCommand = New OdbcCommand(sUmssIns, conn, trans)
				cmd.Parameters.AddWithValue("UDP_PORT", sUDP)
				Dim query As OdbcDataReader = cmd.ExecuteReader
				query.Close()
			Catch ex As OdbcException
				trans.Rollback()
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Warning")
				CBMcpSave.Enabled = True
				Exit Sub
			Finally

			End Try

			sUmssIns = "INSERT INTO SME_SERVER_INFO " & _
			"(SERVER_NAME, NODE_ID, IP_ADDR, WEB_PORT, " & _
			"UDP_PORT,TCP_PORT)  VALUES ('MS','', " & _
			LongIP & ",8080, 5023,5023) "
			Try
				Dim cmd As OdbcCommand = New OdbcCommand(sUmssIns, conn, trans)
				Dim query As OdbcDataReader = cmd.ExecuteReader
				query.Close()
			Catch ex As OdbcException
				trans.Rollback()
				MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Warning")
				CBMcpSave.Enabled = True
				Exit Sub
			Finally

			End Try
		End If

		' The commit comes only after every statement has succeeded.
		trans.Commit()
		MsgBox("MCP information has been saved successfully.", MsgBoxStyle.Information, "Information")
		Me.TxtUMSIP.ForeColor = SystemColors.WindowText

		Cursor.Current = Cursors.Default
	End Sub

	''' <summary>
	''' Keeps the password as the first line of the pwd file. An existing file is overwritten only
	''' when its first line equals the current-password field and the new and confirm fields match.
	''' With no file yet, the new password is saved without checking the current one.
	''' </summary>
	Private Sub CBSavePwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSavePwd.Click
		Dim bFileE As Boolean
		Dim objReader As System.IO.StreamReader
		Dim objWriter As System.IO.StreamWriter
		Dim line As String

		' All three fields must be filled, even when no password file exists yet.
		If Me.TxtCurPwd.Text = "" Or Me.TxtNewPwd.Text = "" Or Me.TxtConfPwd.Text = "" Then
			MsgBox("The password is incorrect. Please try again.", MsgBoxStyle.Information, "Information")
			Exit Sub
		End If

		bFileE = System.IO.File.Exists(AppPath & "\ums\bin\pwd")

		If bFileE Then
			objReader = New System.IO.StreamReader(AppPath & "\ums\bin\pwd")
			line = objReader.ReadLine()

			If line = Me.TxtCurPwd.Text Then

				objReader.Close()
				If Me.TxtNewPwd.Text = Me.TxtConfPwd.Text Then
					' This StreamWriter constructor overwrites the file, so the new password
					' replaces the old line rather than being appended.
					objWriter = New System.IO.StreamWriter(AppPath & "\ums\bin\pwd")
					objWriter.WriteLine(Me.TxtNewPwd.Text)
					objWriter.Close()
					MsgBox("Password has been saved successfully.", MsgBoxStyle.Information, "Information")
				Else
					MsgBox("The password is incorrect. Please try again", MsgBoxStyle.Information, "Information")
				End If
			Else
				MsgBox("The password is incorrect. Please try again", MsgBoxStyle.Information, "Information")
				objReader.Close()
			End If
		Else
			If Me.TxtNewPwd.Text = Me.TxtConfPwd.Text Then
				objWriter = System.IO.File.CreateText(AppPath & "\ums\bin\pwd")
				objWriter.WriteLine(Me.TxtNewPwd.Text)
				objWriter.Close()
				MsgBox("Password has been saved successfully.", MsgBoxStyle.Information, "Information")
			Else
				MsgBox("The passwords you entered did not match.", MsgBoxStyle.Information, "Information")
			End If
		End If
	End Sub
End Class
