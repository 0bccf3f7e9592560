Partial Friend Class frmUMSMain

	Private Sub frmUMSMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		conn = New OdbcConnection(My.Settings.UmsOdbc)
		conn.Open()
		frm2 = New FrmMsg
	End Sub

	' The number MkIP2Long stores, shown dotted again.
	Private Function MkLong2IP(ByVal nIP As Long) As String
		Return (nIP \ 16777216) & "." & ((nIP \ 65536) Mod 256) & "." & ((nIP \ 256) Mod 256) & "." & (nIP Mod 256)
	End Function

	' Runs the query with its parameters and hands each row to readRow.
	Private Sub ReadRows(ByVal sql As String, ByVal readRow As Action(Of OdbcDataReader), ByVal ParamArray values() As Object)
		Dim cmd As New OdbcCommand(sql, conn)
		For Each value As Object In values
			cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, value)
		Next
		Dim reader As OdbcDataReader = cmd.ExecuteReader()
		Do While reader.Read()
			readRow(reader)
		Loop
		reader.Close()
	End Sub

	Private Sub GetMCPInfo()
		ReadRows("SELECT NODE_ID, IP_ADDR FROM SME_SERVER_INFO WHERE SERVER_NAME = ?", _
			Sub(row As OdbcDataReader)
				TxtNodeID.Text = row("NODE_ID").ToString()
				TxtMCPIP.Text = MkLong2IP(CLng(row("IP_ADDR")))
			End Sub, "CS")
	End Sub

	Private Sub GetUMSInfo()
		ReadRows("SELECT IP_ADDR, UDP_PORT FROM SME_SERVER_INFO WHERE SERVER_NAME = ?", _
			Sub(row As OdbcDataReader)
				TxtUMSIP.Text = MkLong2IP(CLng(row("IP_ADDR")))
				TbUDPport.Text = row("UDP_PORT").ToString()
			End Sub, "US")
	End Sub

	' The Windows logon fields as BTSaveEmailAccount_Click stores them, and the LAN & security
	' and WebDAV controls as ButtonLANSetting_Click and ChkWebDav_Click store them.
	Private Sub GetEmailAccount()
		Dim ClsIni As New ClsIniFile(AppPath & "\ums\bin\system.dat")
		TBEmailLoginID.Text = DecodeValue(ClsIni.GetString("MS_EXCHANGE", "ASLOGIN", ""))
		TBEmailPwd.Text = DecodeValue(ClsIni.GetString("MS_EXCHANGE", "ASPASSWORD", ""))
		TBDomain.Text = DecodeValue(ClsIni.GetString("MS_EXCHANGE", "ASDOMAIN", ""))
		CheckBoxUseProxy.Checked = ClsIni.GetInteger("MS_EXCHANGE", "USE_PROXY", 0) = 1
		TextBoxProxyAddr.Text = ClsIni.GetString("MS_EXCHANGE", "PROXY_SETTING", "")
		CheckHttps.Checked = ClsIni.GetInteger("MS_EXCHANGE", "USE_SSL", 0) = 1
		CHKFBA.Checked = ClsIni.GetInteger("MS_EXCHANGE", "USE_FBA", 0) = 1
		TextBoxWebDavIP.Text = ClsIni.GetString("MS_EXCHANGE", "EXCHANGE_SERVER", "")
		CBLogonFormat.Checked = ClsIni.GetInteger("MS_EXCHANGE", "IDTYPE", 1) = 0
		ChkWebDav.Checked = ClsIni.GetInteger("MS_EXCHANGE", "WEBDAV", 1) = 1
		GroupBox3.Enabled = ChkWebDav.Checked
		GroupBox4.Enabled = ChkWebDav.Checked
	End Sub

	Private Function DecodeValue(ByVal sValue As String) As String
		Dim pDestString As New StringBuilder(1024)
		If ums_endec_rsa(&H1, sValue, pDestString) > 0 Then Return pDestString.ToString
		Return ""
	End Function

	' A TTS_LANG row in the lists' form: "American English" + "Jennifer" is
	' "American-English Jennifer", the reverse of CBVoiceSave_Click.
	Private Function VoiceItem(ByVal row As OdbcDataReader) As String
		Dim language As String = row("language").ToString()
		If language <> "Hong Kong-Cantonese" Then language = language.Replace(" ", "-")
		Return language & " " & row("voice").ToString()
	End Function

	' Deletes the TTS_LANG rows whose voice the selected languages (ListVoice1) no longer offer.
	Private Sub DeleteTTSLang()
		Dim gone As New List(Of Object())
		ReadRows("SELECT language, voice FROM TTS_LANG", _
			Sub(row As OdbcDataReader)
				If Not ListVoice1.Items.Contains(VoiceItem(row)) Then gone.Add(New Object() {row("language"), row("voice")})
			End Sub)
		For Each key As Object() In gone
			ReadRows("DELETE FROM TTS_LANG WHERE language = ? AND voice = ?", Nothing, key)
		Next
	End Sub

	' Fills ListVoice2 from TTS_LANG and ListDefault from its default row, taking them out of
	' ListVoice1.
	Private Sub GetTTSlang()
		ListVoice2.Items.Clear()
		ListDefault.Items.Clear()
		ReadRows("SELECT language, voice, default_lang FROM TTS_LANG ORDER BY seq", _
			Sub(row As OdbcDataReader)
				Dim sItem As String = VoiceItem(row)
				ListVoice2.Items.Add(sItem)
				ListVoice1.Items.Remove(sItem)
				If CInt(row("default_lang")) = 1 Then ListDefault.Items.Add(sItem)
			End Sub)
	End Sub

End Class
