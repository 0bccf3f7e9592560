Imports System.Linq
Imports System.Xml

' The System Information tab: the server rows, Tomcat's folder, system.properties and system.dat,
' through the stand-ins of the service manager, the sign-in, the coder and the Exchange tester.
Public Class SystemInfoTests

    ''' <summary>
    ''' An INI file whose MS_EXCHANGE section holds the Exchange and LAN settings this tab reads and
    ''' writes.
    ''' </summary>
    Private Shared ReadOnly SystemDat As String = StartTests.AppPath & "ums/bin/system.dat"
    Private Shared ReadOnly ServicesDir As String = Environment.GetEnvironmentVariable("SERVICES_DIR")
    Private Shared ReadOnly TomcatDir As String = Path.Combine(Environment.GetEnvironmentVariable("RUN_DIR"), "tomcat")

    ' Opens the window on the tab, with system.dat holding the given lines.
    Private Shared Function OpenTab(ByVal ParamArray exchangeLines() As String) As frmUMSMain
        ' The whole file is rewritten, so keys left by an earlier test never reach this one.
        File.WriteAllLines(SystemDat, New String() {"[MS_EXCHANGE]"}.Concat(exchangeLines))
        Return StartTests.OpenMain(1)
    End Function

    Private Shared Function Exchange(ByVal key As String) As String
        Return New ClsIniFile(SystemDat).GetString("MS_EXCHANGE", key, Nothing)
    End Function

    Private Shared Function ServerRows() As List(Of String)
        ' Each server row as "|"-joined fields; a NULL field shows as an empty piece, as in
        ' "MS||...".
        Return Rows("SELECT SERVER_NAME, NODE_ID, IP_ADDR, WEB_PORT, UDP_PORT, TCP_PORT FROM SME_SERVER_INFO ORDER BY SERVER_NAME")
    End Function

    <Fact>
    Public Sub TheTabShowsWhatWasSaved()
        ' IP_ADDR holds the address as a number: 167772161 is 10·16777216 + 1, shown as 10.0.0.1.
        Execute("UPDATE SME_SERVER_INFO SET NODE_ID = ?, IP_ADDR = ? WHERE SERVER_NAME = 'CS'", "7", 167772161)
        Execute("UPDATE SME_SERVER_INFO SET IP_ADDR = ?, UDP_PORT = ? WHERE SERVER_NAME = 'US'", 3232235796L, 5030)
        Using main As frmUMSMain = OpenTab("USE_PROXY=1", "PROXY_SETTING=proxy:8080", "USE_SSL=1", "USE_FBA=1", "EXCHANGE_SERVER=mail", "IDTYPE=0")
            Assert.Equal("7", main.TxtNodeID.Text)
            Assert.Equal("10.0.0.1", main.TxtMCPIP.Text)
            Assert.Equal("192.168.1.20", main.TxtUMSIP.Text)
            Assert.Equal("5030", main.TbUDPport.Text)
            Assert.True(main.CheckBoxUseProxy.Checked AndAlso main.TextBoxProxyAddr.Enabled)
            Assert.Equal("proxy:8080", main.TextBoxProxyAddr.Text)
            Assert.True(main.CheckHttps.Checked AndAlso main.CHKFBA.Checked AndAlso main.CBLogonFormat.Checked)
            Assert.Equal("mail", main.TextBoxWebDavIP.Text)
            ' With no WEBDAV key the WebDAV box is shown and checked and its groups are enabled.
            Assert.True(main.GroupBox3.Visible And main.GroupBox4.Visible And main.GroupBox5.Visible And main.ChkWebDav.Visible)
            Assert.True(main.ChkWebDav.Checked AndAlso main.GroupBox3.Enabled)
            ' Save stays disabled until a field is edited.
            Assert.False(main.CBMcpSave.Enabled)
            main.TxtNodeID.Text = "8"
            Assert.True(main.CBMcpSave.Enabled)

            File.WriteAllLines(SystemDat, {"[MS_EXCHANGE]", "WEBDAV=0"})
            ' The tab reads system.dat again only when it is selected again.
            StartTests.SelectTabAgain(main)
            Assert.False(main.GroupBox3.Visible Or main.GroupBox4.Visible Or main.GroupBox5.Visible Or main.ChkWebDav.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SaveRefusesWrongInputAndStopsWhenTheServiceMayNotBeStopped()
        File.WriteAllText(Path.Combine(ServicesDir, "IP_UMS_SERVICE.state"), "Running")
        Using main As frmUMSMain = OpenTab()
            Dim before As List(Of String) = ServerRows()
            Dim invalidIP As String = "Invalid IP Address. Please check input value."
            Dim invalidChar As String = "Invalid charactor. Please check input value."
            ' Each case holds the node ID, MCP IP, UMS IP, the one expected message and the box
            ' that should get the focus; a 13-digit node ID is refused like an empty one, and a
            ' letter or space counts as an invalid character, not an invalid IP.
            Dim cases As Object()() = {
                New Object() {"", "10.0.0.1", "10.0.0.2", "Invalid Node ID. Please check input value.", main.TxtNodeID},
                New Object() {"1234567890123", "10.0.0.1", "10.0.0.2", "Invalid Node ID. Please check input value.", main.TxtNodeID},
                New Object() {"1", "1.2.3", "10.0.0.2", invalidIP, main.TxtMCPIP},
                New Object() {"1", "10.0.0.1", "1.2.3", invalidIP, main.TxtUMSIP},
                New Object() {"1", "10.0.0.a", "10.0.0.2", invalidChar, main.TxtMCPIP},
                New Object() {"1", "10.0.0.1.5", "10.0.0.2", invalidIP, main.TxtMCPIP},
                New Object() {"1", "10.0.0.1", "10 0.0.2", invalidChar, main.TxtUMSIP},
                New Object() {"1", "10.0.0.1", "10.00012", invalidIP, main.TxtUMSIP}}
            For Each c As Object() In cases
                main.TxtNodeID.Text = CStr(c(0))
                main.TxtMCPIP.Text = CStr(c(1))
                main.TxtUMSIP.Text = CStr(c(2))
                ' Focus is moved away first, so the ActiveControl check shows the handler put it
                ' on the faulty box.
                main.TbUDPport.Focus()
                Using answer As New DialogAnswerer("OK")
                    main.CBMcpSave.PerformClick()
                    Assert.Equal(New String() {CStr(c(3))}, answer.Seen.ToArray())
                End Using
                Assert.Same(c(4), main.ActiveControl)
            Next

            main.TxtNodeID.Text = "2"
            main.TxtMCPIP.Text = "10.0.0.1"
            main.TxtUMSIP.Text = "10.0.0.2"
            ' server.xml is reset from its copy beside the run folder, giving a known file to
            ' compare after the refused save.
            File.Copy(Path.Combine(Environment.GetEnvironmentVariable("RUN_DIR"), "../stubs/tomcat/conf/server.xml"), TomcatDir & "/conf/server.xml", True)
            Dim tomcatServer As String = File.ReadAllText(TomcatDir & "/conf/server.xml")
            ' Refusing to stop the service leaves everything as it was: the state, the server
            ' rows, server.xml and the enabled Save button.
            Using answer As New DialogAnswerer("No")
                main.CBMcpSave.PerformClick()
                Assert.Equal(New String() {"IP-UMS Service will be stopped. Are you sure ?"}, answer.Seen.ToArray())
            End Using
            Assert.Equal("Running", File.ReadAllText(Path.Combine(ServicesDir, "IP_UMS_SERVICE.state")).Trim())
            Assert.Equal(before, ServerRows())
            Assert.Equal(tomcatServer, File.ReadAllText(TomcatDir & "/conf/server.xml"))
            Assert.True(main.CBMcpSave.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SaveSetsUpTomcatAndReplacesTheServerRows()
        File.WriteAllText(Path.Combine(ServicesDir, "IP_UMS_SERVICE.state"), "Running")
        Dim properties As String = StartTests.AppPath & "ums/www/WEB-INF/classes/system.properties"
        Using main As frmUMSMain = OpenTab()
            main.TxtNodeID.Text = "12"
            main.TxtMCPIP.Text = "10.0.0.1"
            main.TxtUMSIP.Text = "192.168.1.20"
            main.TbUDPport.Text = "5030"
            Using answer As New DialogAnswerer("Yes", "OK")
                main.CBMcpSave.PerformClick()
                Assert.Equal(New String() {"IP-UMS Service will be stopped. Are you sure ?", "MCP information has been saved successfully."}, answer.Seen.ToArray())
            End Using
            ' The accepted save stops the IP-UMS service and leaves Tomcat5 running.
            Assert.Equal("Stopped", File.ReadAllText(Path.Combine(ServicesDir, "IP_UMS_SERVICE.state")).Trim())
            Assert.Equal("Running", File.ReadAllText(Path.Combine(ServicesDir, "Tomcat5.state")).Trim())
            Assert.Equal(File.ReadAllText(StartTests.AppPath & "bin/web.xml"), File.ReadAllText(TomcatDir & "/conf/web.xml"))
            Assert.True(File.Exists(TomcatDir & "/shared/lib/OSMail.jar") And File.Exists(TomcatDir & "/shared/lib/sqljdbc.jar"))
            Dim server As New XmlDocument
            server.Load(TomcatDir & "/conf/server.xml")
            Dim context As XmlNode = server.SelectSingleNode("/Server/Service/Engine/Host/Context")
            ' docBase is AppPath plus ums\www with a backslash, even though AppPath ends in "/".
            Assert.Equal(StartTests.AppPath & "ums\www", context.Attributes("docBase").Value)
            Assert.Equal("true", context.Attributes("reloadable").Value)
            Assert.Contains("BASE_DIR=" & StartTests.AppPath, File.ReadAllLines(properties))
            Assert.Equal(New String() {"CS|12|167772161|80|5025|5025", "MS||3232235796|8080|5023|5023", "US||3232235796|8080|5030|5026"}, ServerRows().ToArray())

            ' The properties file now holds only WAN_IP, so the check can see BASE_DIR appended
            ' after the lines already there.
            File.WriteAllLines(properties, {"WAN_IP="})
            main.TxtNodeID.Text = "3"
            main.TxtMCPIP.Text = "10.0.0.9"
            main.TxtUMSIP.Text = "10.0.0.10"
            main.TbUDPport.Text = "5040"
            ' Only the success message comes this time; the state file already reads Stopped from
            ' the first save.
            Using answer As New DialogAnswerer("OK")
                main.CBMcpSave.PerformClick()
                Assert.Equal(New String() {"MCP information has been saved successfully."}, answer.Seen.ToArray())
            End Using
            Assert.Equal(New String() {"WAN_IP=", "BASE_DIR=" & StartTests.AppPath}, File.ReadAllLines(properties))
            Dim saved As String() = {"CS|3|167772169|80|5025|5025", "MS||167772170|8080|5023|5023", "US||167772170|8080|5040|5026"}
            Assert.Equal(saved, ServerRows().ToArray())

            ' A row that can't be written leaves the saved rows, and no success is reported.
            main.TbUDPport.Text = ""
            Using answer As New DialogAnswerer("OK")
                main.CBMcpSave.PerformClick()
                ' The error text names UDP_PORT, and Assert.Single also proves no success message
                ' followed.
                Assert.Contains("UDP_PORT", Assert.Single(answer.Seen))
            End Using
            Assert.Equal(saved, ServerRows().ToArray())
            Assert.True(main.CBMcpSave.Enabled)

            ' Without the run folder's server.xml, Tomcat keeps its own.
            File.Move(StartTests.AppPath & "bin/server.xml", StartTests.AppPath & "bin/server.xml.away")
            Try
                main.TbUDPport.Text = "5040"
                ' Two OKs allow for an extra message when server.xml is missing; only the last
                ' one, the success, is checked.
                Using answer As New DialogAnswerer("OK", "OK")
                    main.CBMcpSave.PerformClick()
                    Assert.Equal("MCP information has been saved successfully.", answer.Seen.Last())
                End Using
                Assert.True(File.Exists(TomcatDir & "/conf/server.xml"))
            Finally
                File.Move(StartTests.AppPath & "bin/server.xml.away", StartTests.AppPath & "bin/server.xml")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WindowsLogonSaveStoresTheFieldsEncoded()
        Using main As frmUMSMain = OpenTab()
            main.TBEmailLoginID.Text = "administrator"
            main.TBEmailPwd.Text = "secret"
            main.TBDomain.Text = ""
            Using answer As New DialogAnswerer("OK")
                main.BTSaveEmailAccount.PerformClick()
                Assert.Equal(New String() {"Windows logon information has been saved successfully."}, answer.Seen.ToArray())
            End Using
            ' Login and password are stored encoded, neither empty nor the typed text, while an
            ' empty domain stays empty.
            Assert.DoesNotContain(Exchange("ASLOGIN"), {"", "administrator"})
            Assert.DoesNotContain(Exchange("ASPASSWORD"), {"", "secret"})
            Assert.Equal("", Exchange("ASDOMAIN"))

            main.TBEmailLoginID.Text = ""
            main.TBEmailPwd.Text = ""
            ' Clearing the boxes and selecting the tab again reloads them, so the stored values
            ' decode back to the typed ones.
            StartTests.SelectTabAgain(main)
            Assert.Equal("administrator", main.TBEmailLoginID.Text)
            Assert.Equal("secret", main.TBEmailPwd.Text)
            Assert.Equal("", main.TBDomain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WindowsLogonCheckAsksTheSignIn()
        Using main As frmUMSMain = OpenTab()
            ' Only the first account is accepted; the wrong password and the third account, with
            ' domain CORP, both report code 1326.
            Dim accounts As String()() = {
                New String() {"administrator", "secret", "x"},
                New String() {"administrator", "wrong", ""},
                New String() {"administrator", "secret", "CORP"}}
            Using answer As New DialogAnswerer("OK", "OK", "OK")
                For Each account As String() In accounts
                    main.TBEmailLoginID.Text = account(0)
                    main.TBEmailPwd.Text = account(1)
                    main.TBDomain.Text = account(2)
                    main.ButtonCheckWinInfo.PerformClick()
                Next
                Assert.Equal(New String() {"Windows login information is correct", "Windows login information is not correct. Code=1326", "Windows login information is not correct. Code=1326"}, answer.Seen.ToArray())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LanAndSecuritySaveWritesTheSettings()
        Using main As frmUMSMain = OpenTab("WEBDAV=1")
            main.CheckBoxUseProxy.Checked = True
            main.TextBoxProxyAddr.Text = "proxy:8080"
            main.CheckHttps.Checked = True
            main.CHKFBA.Checked = True
            main.TextBoxWebDavIP.Text = "mail.local"
            main.CBLogonFormat.Checked = True
            Using answer As New DialogAnswerer("OK", "OK")
                main.ButtonLANSetting.PerformClick()
                ' IDTYPE is the inverse of CBLogonFormat (checked gives 0), and IGNORE_CERT stays
                ' 0 in both saves.
                Assert.Equal({"1", "proxy:8080", "1", "0", "1", "mail.local", "0"}, {Exchange("USE_PROXY"), Exchange("PROXY_SETTING"), Exchange("USE_SSL"), Exchange("IGNORE_CERT"), Exchange("USE_FBA"), Exchange("EXCHANGE_SERVER"), Exchange("IDTYPE")})

                main.CheckBoxUseProxy.Checked = False
                main.CheckHttps.Checked = False
                main.CHKFBA.Checked = False
                main.CBLogonFormat.Checked = False
                main.ButtonLANSetting.PerformClick()
                ' With the proxy off, PROXY_SETTING is saved empty although the box still holds
                ' proxy:8080, while EXCHANGE_SERVER keeps mail.local.
                Assert.Equal({"0", "", "0", "0", "0", "mail.local", "1"}, {Exchange("USE_PROXY"), Exchange("PROXY_SETTING"), Exchange("USE_SSL"), Exchange("IGNORE_CERT"), Exchange("USE_FBA"), Exchange("EXCHANGE_SERVER"), Exchange("IDTYPE")})
                Assert.Equal(New String() {"Lan&Security information has been saved successfully.", "Lan&Security information has been saved successfully."}, answer.Seen.ToArray())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheWebDavBoxIsSavedAtOnceAndEnablesTheGroups()
        Using main As frmUMSMain = OpenTab("WEBDAV=1")
            ' A CheckBox has no PerformClick, so its protected OnClick is raised instead; each
            ' click flips the box and writes WEBDAV at once, with no Save.
            StartTests.RaiseUserEvent(main.ChkWebDav, "OnClick")
            Assert.Equal("0", Exchange("WEBDAV"))
            Assert.False(main.GroupBox3.Enabled Or main.GroupBox4.Enabled)
            StartTests.RaiseUserEvent(main.ChkWebDav, "OnClick")
            Assert.Equal("1", Exchange("WEBDAV"))
            Assert.True(main.GroupBox3.Enabled And main.GroupBox4.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExchangeCheckRunsTheTesterWithTheTypedAccount()
        ' Builds an action that fills the Exchange check dialog with a fixed account and the given
        ' password, then presses OK.
        Dim fill As Func(Of String, Action(Of Form)) =
            Function(password As String) _
                Sub(dialog As Form)
                    Dim check As frmCheckExchange = CType(dialog, frmCheckExchange)
                    check.txtID.Text = "user@example.com"
                    check.Txtloginid.Text = "EXCHANGE\user"
                    check.txtPassword.Text = password
                    check.cmdOK.PerformClick()
                End Sub
        Dim cancel As Action(Of Form) = Sub(dialog As Form) CType(dialog, frmCheckExchange).cmdCancel.PerformClick()
        Using main As frmUMSMain = OpenTab()
            ' With no server name the check stops at a message before any dialog opens.
            main.TextBoxWebDavIP.Text = ""
            Using answer As New DialogAnswerer("OK")
                main.ButtonTestWebDAV.PerformClick()
                Assert.Equal(New String() {"Enter Exchange Server Name or IP"}, answer.Seen.ToArray())
            End Using

            main.TextBoxWebDavIP.Text = "exchange.local"
            ' The answers are used in order across the three clicks: the first click is cancelled
            ' and shows nothing, then the empty password, "secret word" and "secret" give the
            ' three messages in that order.
            Using answer As New DialogAnswerer(cancel, fill(""), "OK", fill("secret word"), "OK", fill("secret"), "OK")
                main.ButtonTestWebDAV.PerformClick()
                Assert.Empty(answer.Seen)
                main.ButtonTestWebDAV.PerformClick()
                main.ButtonTestWebDAV.PerformClick()
                Assert.Equal(New String() {"Enter E-Mail Password", "Test completed successfully.", "Exchange login information is not correct. (Code=1)"}, answer.Seen.ToArray())
            End Using
        End Using
    End Sub

End Class
