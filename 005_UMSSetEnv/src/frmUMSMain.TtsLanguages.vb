' Drives the configuration form's tab changes and the text-to-speech language and voice setup.
' When the language tab opens, the saved language list is read from the bin\language file and
' matching voice names are put in ListVoice1. SetExistVoice and compInstallVoice then check each
' voice against the engine's Language Resources registry keys, moving voices that are missing to
' ListNoinstall or deleting them from ListVoice2 and TTS_LANG. CBLangSave_Click writes ListLang2
' back to the same file, one name per line, and repeats the voice rebuild, so the file format and
' the voice tables here must stay in step. The list boxes and the form's ODBC connection conn are
' the state these methods share.
Option Strict Off
Option Explicit On

Imports System.Management
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.Odbc
Partial Friend Class frmUMSMain
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Refreshes the page that was just selected; index 2 and any index above 4 have no case and
    ''' change nothing. The language and voice tables are local and repeated in CBLangSave_Click, so
    ''' a new language or voice must be added in both places, with the language name spelled exactly
    ''' as in the Select Case below.
    ''' </summary>
    Private Sub SSTab1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        ' Full set of languages offered in Listlang1; each name saved to the language file is
        ' later removed from this list by exact text, so entries must match those lines character
        ' for character.
        Dim languages() As String = New String() {"American-English", "British-English", "Australian-English", "Indian-English", "Mexican-Spanish", "Castilian-Spanish", "French", "Canadian-French", "Netherlands-Dutch","Belgian-Dutch", "Portuguese", "Brazilian-Portuguese", "Hong Kong-Cantonese", "Mandarin-Chinese", "German", "Italian", "Danish", "Swedish", "Norwegian", "Polish", "Russian", "Japanese", "Korean", "Basque"}
        ' Each voice entry is "<language> <voice>", split at its first space by SetExistVoice and
        ' compInstallVoice, and that language part is used in the registry key name; some entries,
        ' such as Spanish or Dutch, carry a shorter language part than the names above.
        Dim ameng As String() = New String() {"American-English Jennifer", "American-English Jill", "American-English Tom"}
        Dim british As String() = New String() {"British-English Daniel", "British-English Emily"}
        Dim aus As String() = New String() {"Australian-English Karen", "Australian-English Lee"}
        Dim indian As String() = New String() {"Indian-English Sangeeta"}
        Dim mexic As String() = New String() {"Mexican-Spanish Javier", "Mexican-Spanish Paulina"}
        Dim cast As String() = New String() {"Spanish Isabel"}
        Dim french As String() = New String() {"French Sebastien", "French Virginie"}
        Dim canfr As String() = New String() {"Canadian-French Felix", "Canadian-French Julie"}
        Dim netdut As String() = New String() {"Dutch Claire"}
        Dim beldut As String() = New String() {"Belgian-Dutch Ellen"}
        Dim port As String() = New String() {"Portuguese Madalena"}
        Dim brazport As String() = New String() {"Brazilian-Portuguese Raquel"}
        Dim cantonese As String() = New String() {"Hong Kong-Cantonese Sin-Ji"}
        Dim mandarin As String() = New String() {"Mandarin-Chinese Mei-Ling"}
        Dim german As String() = New String() {"German Steffi"}
        Dim italian As String() = New String() {"Italian Silvia"}
        Dim danish As String() = New String() {"Danish Nanna"}
        Dim swedish As String() = New String() {"Swedish Ingrid"}
        Dim norwegian As String() = New String() {"Norwegian Nora"}
        Dim polish As String() = New String() {"Polish Agata"}
        Dim russian As String() = New String() {"Russian Katerina"}
        Dim japanese As String() = New String() {"Japanese Kyoko"}
        Dim korean As String() = New String() {"Korean Narae"}
        Dim basque As String() = New String() {"Basque Arantxa"}

        Dim ftxtline As String
        Dim INIPath As String
        Dim fexist As Boolean
        Dim value, value1 As Integer
        Dim tIni As ClsIniFile
        Dim tTaskRegistry As Microsoft.Win32.RegistryKey
        Dim MCPDir As String

        ' Opened on every tab change, but read only by case 1 for the WEBDAV flag.
        tIni = New ClsIniFile(AppPath & "\ums\bin\system.dat")
        Select Case SSTab1.SelectedIndex
            Case 0
                CBInsert.Enabled = False
                Timer2.Enabled = False
            Case 1
                GetMCPInfo()
                GetUMSInfo()
                GetEmailAccount()

                ' CBMcpSave starts disabled each time this tab opens, after the three loaders
                ' above have run.
                CBMcpSave.Enabled = False
                Timer2.Enabled = False
                TextBoxProxyAddr.Enabled = CheckBoxUseProxy.Checked

                ' WEBDAV defaults to 1, so the three group boxes and ChkWebDav stay visible unless
                ' system.dat holds another value under MS_EXCHANGE.
                value1 = tIni.GetInteger("MS_EXCHANGE", "WEBDAV", 1)
                If value1 = 1 Then
                    GroupBox3.Visible = True
                    GroupBox4.Visible = True
                    GroupBox5.Visible = True
                    ChkWebDav.Visible = True
                Else
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    GroupBox5.Visible = False
                    ChkWebDav.Visible = False
                End If

            Case 3
                ' If the key is missing, OpenSubKey returns Nothing and GetValue then throws, so
                ' the Catch below is what detects an engine that is not installed.
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0", False)
                Try
                    MCPDir = tTaskRegistry.GetValue("InstallPath", "Nothing")
                    tTaskRegistry.Close()
                Catch ex As Exception
                    ' CBLangSave stays disabled and the language lists are left as they were
                    ' before this tab opened.
                    MsgBox("TTS Engine was not installed.", MsgBoxStyle.Exclamation, "Warning")
                    CBLangSave.Enabled = False
                    Exit Sub
                End Try

                ' Listlang1 is refilled with every language before saved ones are removed, so a
                ' chosen language never shows in both lists.
                Listlang1.Items.Clear()
                Listlang1.Items.AddRange(languages)

                Try
                    ' A missing file leaves fexist False, so ListLang2 ends up empty; only a
                    ' failing FileOpen reaches the Catch.
                    fexist = File.Exists(AppPath & "\bin\language")
                    If fexist Then
                        FileOpen(1, AppPath & "\bin\language", OpenMode.Input)
                    End If
                Catch ex As Exception
                    MsgBox("There is no selected language.", MsgBoxStyle.Information, "Information")
                End Try

                ListLang2.Items.Clear()
                If fexist = True Then
                    ' File number 1 is the one opened above and is closed after the loop; each
                    ' line is one language name as written by CBLangSave_Click.
                    Do While Not EOF(1)
                        ftxtline = LineInput(1)
                        ListLang2.Items.Add(ftxtline)
                        Listlang1.Items.Remove(ftxtline)
                    Loop
                    FileClose(1)
                End If

                ' With no saved language only ListVoice1 is cleared, and the registry and database
                ' checks below are skipped, leaving Timer2 untouched.
                value = ListLang2.Items.Count
                If value <= 0 Then
                    ListVoice1.Items.Clear()
                Else
                    ListVoice1.Items.Clear()
                    For value1 = 0 To value - 1
                        ' Late-bound comparison of the list item with each name; a line that
                        ' matches none adds no voices. Voices are appended in ListLang2 order,
                        ' e.g. French then Danish gives the two French voices followed by the one
                        ' Danish voice.
                        Select Case ListLang2.Items(value1)
                            Case "American-English"
                                ListVoice1.Items.AddRange(ameng)
                            Case "British-English"
                                ListVoice1.Items.AddRange(british)
                            Case "Australian-English"
                                ListVoice1.Items.AddRange(aus)
                            Case "Indian-English"
                                ListVoice1.Items.AddRange(indian)
                            Case "Mexican-Spanish"
                                ListVoice1.Items.AddRange(mexic)
                            Case "Castilian-Spanish"
                                ListVoice1.Items.AddRange(cast)
                            Case "French"
                                ListVoice1.Items.AddRange(french)
                            Case "Canadian-French"
                                ListVoice1.Items.AddRange(canfr)
                            Case "Netherlands-Dutch"
                                ListVoice1.Items.AddRange(netdut)
                            Case "Belgian-Dutch"
                                ListVoice1.Items.AddRange(beldut)
                            Case "Portuguese"
                                ListVoice1.Items.AddRange(port)
                            Case "Brazilian-Portuguese"
                                ListVoice1.Items.AddRange(brazport)
                            Case "Hong Kong-Cantonese"
                                ListVoice1.Items.AddRange(cantonese)
                            Case "Mandarin-Chinese"
                                ListVoice1.Items.AddRange(mandarin)
                            Case "German"
                                ListVoice1.Items.AddRange(german)
                            Case "Italian"
                                ListVoice1.Items.AddRange(italian)
                            Case "Danish"
                                ListVoice1.Items.AddRange(danish)
                            Case "Swedish"
                                ListVoice1.Items.AddRange(swedish)
                            Case "Norwegian"
                                ListVoice1.Items.AddRange(norwegian)
                            Case "Polish"
                                ListVoice1.Items.AddRange(polish)
                            Case "Russian"
                                ListVoice1.Items.AddRange(russian)
                            Case "Japanese"
                                ListVoice1.Items.AddRange(japanese)
                            Case "Korean"
                                ListVoice1.Items.AddRange(korean)
                            Case "Basque"
                                ListVoice1.Items.AddRange(basque)
                        End Select
                    Next value1
                    ' SetExistVoice works on the ListVoice1 just built, and compInstallVoice on
                    ' whatever ListVoice2 holds once DeleteTTSLang and GetTTSlang have run.
                    Call DeleteTTSLang()
                    Call GetTTSlang()
                    Call SetExistVoice()
                    Call compInstallVoice()
                    Timer2.Enabled = False
                End If

            Case 4
                ' The status page is refreshed and polled by Timer2 only while BtMCP is enabled;
                ' gExitCount is reset each time polling restarts.
                If BtMCP.Enabled = True Then
                    ChkStatusListBox1.Visible = False
                    Call showstatus()
                    gExitCount = 0
                    Timer2.Enabled = True
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Queries WMI for the State of the IP_UMS_SERVICE service and shows it in brackets. If no
    ''' service of that name exists, the loop runs zero times and LabelUMS keeps its previous text,
    ''' which then decides colour and button caption.
    ''' </summary>
    Private Sub showstatus()
        Dim objService As ManagementObject
        Dim moSearch As New ManagementObjectSearcher("SELECT State FROM Win32_Service Where Name = 'IP_UMS_SERVICE'")

        For Each objService In moSearch.Get

            LabelUMS.Text = "[ " & objService.Item("State").ToString & " ]"
            objService.Dispose()
            objService = Nothing
        Next

        moSearch.Dispose()
        moSearch = Nothing

        ' Win32_Service reports states such as Running or Stopped; only an exact "[ Running ]"
        ' offers Stop, and every other state, pending ones included, offers Start.
        If LabelUMS.Text = "[ Running ]" Then
            LabelUMS.ForeColor = System.Drawing.SystemColors.Highlight
            btUMS.Text = "Stop"
        Else
            LabelUMS.ForeColor = System.Drawing.SystemColors.ControlText
            btUMS.Text = "Start"
        End If
    End Sub


    ''' <summary>
    ''' Removes from ListVoice1 each voice whose Language Resources key is missing and lists it in
    ''' ListNoinstall instead. ListNoinstall is cleared first, so it reflects only the latest check.
    ''' </summary>
    Public Sub SetExistVoice()
        Dim SetExist As Boolean
        Dim value As Integer
        Dim tTaskRegistry As Microsoft.Win32.RegistryKey
        Dim tStr As String
        Dim tPos As Integer
        Dim tLocation As Integer = 0
        Dim tTaskPath As String = ""

        tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0", False)
        If Not tTaskRegistry Is Nothing Then
            tTaskPath = tTaskRegistry.GetValue("InstallPath", "")
            tTaskRegistry.Close()
        Else
            MsgBox("TTS Engine was not installed.", MsgBoxStyle.Exclamation, "Warning")
            Exit Sub
        End If

        ListNoinstall.Items.Clear()
        tLocation = ListVoice1.Items.Count
        If tLocation = 0 Then
            Exit Sub
        End If

        Dim lang1, lang2 As String

        ' Walks from the last item to the first so that removing an item never shifts one not yet
        ' visited.
        For value = 1 To tLocation
            tStr = ListVoice1.Items(tLocation - value)
            ' Splitting at the first space would cut Hong Kong-Cantonese at "Hong", so it is
            ' mapped by hand.
            If tStr = "Hong Kong-Cantonese Sin-Ji" Then
                lang1 = "Hong Kong Cantonese"
                lang2 = "(Sin-Ji)"
            ElseIf tStr = "Dutch Claire" Then
                lang1 = "Dutch"
                lang2 = "(Claire)"
            Else
                ' Example: "Mandarin-Chinese Mei-Ling" gives tPos 16, lang1 "Mandarin Chinese" and
                ' lang2 "(Mei-Ling)" (Substring(17, 25 - 16 - 1 = 8)), so the B5 branch opens
                ' "...\Language Resources\Mandarin Chinese B5 (Mei-Ling)".
                tPos = tStr.IndexOf(" ")
                lang1 = tStr.Substring(0, tPos)
                lang1 = lang1.Replace("-", " ")
                lang2 = tStr.Substring(tPos + 1, Len(tStr) - tPos - 1)
                lang2 = "(" & lang2 & ")"
            End If


            ' Key names differ per language: Brazilian Portuguese uses two spaces before the
            ' voice, Cantonese and Mandarin insert B5, all others use one space.
            If lang1 = "Brazilian Portuguese" Then
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & "  " & lang2, False)
            ElseIf lang1 = "Hong Kong Cantonese" Then
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & " B5 " & lang2, False)
            ElseIf lang1 = "Mandarin Chinese" Then
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & " B5 " & lang2, False)
            Else
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & " " & lang2, False)
            End If

            ' Only the key's existence is tested; the key is closed at once.
            If Not tTaskRegistry Is Nothing Then
                SetExist = True
                tTaskRegistry.Close()
            Else
                SetExist = False
            End If

            If SetExist = False Then
                ListNoinstall.Items.Add(tStr)
                ListVoice1.Items.Remove(tStr)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Applies the same registry check to ListVoice2; a missing voice is dropped from ListVoice2,
    ''' from ListDefault when it is the default shown there, and from the TTS_LANG table. There is
    ''' no Dutch case here, but "Dutch Claire" split at its first space yields the same lang1 and
    ''' lang2 as in SetExistVoice.
    ''' </summary>
    Public Sub compInstallVoice()
        Dim SetExist As Boolean
        Dim value As Integer
        Dim tTaskRegistry As Microsoft.Win32.RegistryKey
        Dim tStr As String
        Dim tPos As Integer
        Dim tLocation As Integer = 0
        Dim tTaskPath As String = ""

        tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0", False)
        If Not tTaskRegistry Is Nothing Then
            tTaskPath = tTaskRegistry.GetValue("InstallPath", "")
            tTaskRegistry.Close()
        Else
            MsgBox("TTS Engine was not installed.", MsgBoxStyle.Exclamation, "Warning")
            Exit Sub
        End If

        tLocation = ListVoice2.Items.Count
        If tLocation = 0 Then
            Exit Sub
        End If

        Dim sql, lang1, lang2 As String

        For value = 1 To tLocation
            ' Iterated backwards, as in SetExistVoice, because items are removed inside the loop.
            tStr = ListVoice2.Items(tLocation - value)
            If tStr = "Hong Kong-Cantonese Sin-Ji" Then
                lang1 = "Hong Kong Cantonese"
                lang2 = "(Sin-Ji)"
            Else
                tPos = tStr.IndexOf(" ")
                lang1 = tStr.Substring(0, tPos)
                lang1 = lang1.Replace("-", " ")
                lang2 = tStr.Substring(tPos + 1, Len(tStr) - tPos - 1)
                lang2 = "(" & lang2 & ")"
            End If

            If lang1 = "Brazilian Portuguese" Then
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & "  " & lang2, False)
            ElseIf lang1 = "Hong Kong Cantonese" Then
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & " B5 " & lang2, False)
            ElseIf lang1 = "Mandarin Chinese" Then
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & " B5 " & lang2, False)
            Else
                tTaskRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\\ScanSoft\\RealSpeak 4.0\\Language Resources\\" & lang1 & " " & lang2, False)
            End If

            If Not tTaskRegistry Is Nothing Then
                SetExist = True
                tTaskRegistry.Close()
            Else
                SetExist = False
            End If

            If SetExist = False Then
                If ListDefault.Items.Count > 0 Then
                    ' Only the first item of ListDefault is compared, and a match clears the whole
                    ' list.
                    If ListDefault.Items(0) = tStr Then
                        ListDefault.Items.Clear()
                    End If
                End If
                ListVoice2.Items.Remove(tStr)
                ' ODBC binds "?" markers by position, so the language must be added before the
                ' voice whatever the parameter names say. Rows are matched in the form
                ' CBVoiceSave_Click stores, such as language "Brazilian Portuguese" and voice "Raquel".
                sql = "DELETE FROM TTS_LANG where language = ? and voice = ?"
                Try
                    Dim okCommand As Odbc.OdbcCommand = New Odbc.OdbcCommand(sql, conn)
                    ' Cantonese is turned back to its hyphenated form, while other languages are
                    ' passed with the hyphen already replaced by a space; the voice loses its
                    ' brackets, e.g. "(Mei-Ling)" of length 10 gives Substring(1, 8) = "Mei-Ling".
                    okCommand.Parameters.AddWithValue("@language", If(lang1 = "Hong Kong Cantonese", "Hong Kong-Cantonese", lang1))
                    okCommand.Parameters.AddWithValue("@voice", lang2.Substring(1, Len(lang2) - 2))
                    ' The DELETE runs through ExecuteReader on the shared connection conn; the
                    ' reader is closed at once before the next command uses that connection.
                    Dim rsCommand As Odbc.OdbcDataReader = okCommand.ExecuteReader
                    rsCommand.Close()
                Catch eX As Exception
                    ' Any failure closes the form after two messages asking for a restart.
                    MsgBox(eX.Message(), MsgBoxStyle.Exclamation, "Warning")
                    MsgBox("You should restart configuration program", MsgBoxStyle.Information)
                    Me.Close()
                Finally
                End Try
            End If

        Next
    End Sub

    ''' <summary>
    ''' Saves the chosen languages, then rebuilds and checks the voices the same way tab 3 does. The
    ''' button is disabled while the file is rewritten and enabled again on both paths through this
    ''' method.
    ''' </summary>
    Private Sub CBLangSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CBLangSave.Click
        Dim value, value1, value2 As Integer
        Dim sql As String


        Dim ameng As String() = New String() {"American-English Jennifer", "American-English Jill", "American-English Tom"}
        Dim british As String() = New String() {"British-English Daniel", "British-English Emily"}
        Dim aus As String() = New String() {"Australian-English Karen", "Australian-English Lee"}
        Dim indian As String() = New String() {"Indian-English Sangeeta"}
        Dim mexic As String() = New String() {"Mexican-Spanish Javier", "Mexican-Spanish Paulina"}
        Dim cast As String() = New String() {"Spanish Isabel"}
        Dim french As String() = New String() {"French Sebastien", "French Virginie"}
        Dim canfr As String() = New String() {"Canadian-French Felix", "Canadian-French Julie"}
        Dim netdut As String() = New String() {"Dutch Claire"}
        Dim beldut As String() = New String() {"Belgian-Dutch Ellen"}
        Dim port As String() = New String() {"Portuguese Madalena"}
        Dim brazport As String() = New String() {"Brazilian-Portuguese Raquel"}
        Dim cantonese As String() = New String() {"Hong Kong-Cantonese Sin-Ji"}
        Dim mandarin As String() = New String() {"Mandarin-Chinese Mei-Ling"}
        Dim german As String() = New String() {"German Steffi"}
        Dim italian As String() = New String() {"Italian Silvia"}
        Dim danish As String() = New String() {"Danish Nanna"}
        Dim swedish As String() = New String() {"Swedish Ingrid"}
        Dim norwegian As String() = New String() {"Norwegian Nora"}
        Dim polish As String() = New String() {"Polish Agata"}
        Dim russian As String() = New String() {"Russian Katerina"}
        Dim japanese As String() = New String() {"Japanese Kyoko"}
        Dim korean As String() = New String() {"Korean Narae"}
        Dim basque As String() = New String() {"Basque Arantxa"}

        CBLangSave.Enabled = False
        'delete the old language file
        If File.Exists(AppPath & "\bin\language") Then
            ' The old file is removed and a new one created, so the file holds only the current
            ' ListLang2 content.
            File.Delete(AppPath & "\bin\language")
        End If

        Dim langfile As StreamWriter = File.CreateText(AppPath & "\bin\language")


        value1 = ListLang2.Items.Count
        ' An empty choice clears every voice list and all TTS_LANG rows and leaves an empty
        ' language file, so tab 3 will then show no selected language. Only OdbcException is
        ' caught on this path.
        If value1 <= 0 Then
            CBLangSave.Enabled = True
            ListVoice1.Items.Clear()
            ListVoice2.Items.Clear()
            ListNoinstall.Items.Clear()
            ListDefault.Items.Clear()
            sql = "DELETE FROM TTS_LANG"
            Try
                Dim okCommand As Odbc.OdbcCommand = New Odbc.OdbcCommand(sql, conn)
                Dim rsCommand As Odbc.OdbcDataReader = okCommand.ExecuteReader
                rsCommand.Close()
            Catch eX As Odbc.OdbcException
                MsgBox(eX.Message(), MsgBoxStyle.Exclamation, "Warning")
            Finally
            End Try

            langfile.Flush()
            langfile.Close()
            MsgBox("Language changed succeessfully.", MsgBoxStyle.Information, "Information")
            Exit Sub
        End If
        ' One language per line, the format tab 3 reads back with LineInput.
        For value = 0 To value1 - 1
            langfile.WriteLine(ListLang2.Items(value))
        Next value
        langfile.Flush()
        langfile.Close()
        CBLangSave.Enabled = True
        MsgBox("Language changed succeessfully.", MsgBoxStyle.Information, "Information")
        value2 = ListLang2.Items.Count
        ListVoice1.Items.Clear()
        ' Same mapping as in the tab handler; both copies must agree or the two paths will list
        ' different voices.
        For value = 0 To value2 - 1
            Select Case ListLang2.Items(value)
                Case "American-English"
                    ListVoice1.Items.AddRange(ameng)
                Case "British-English"
                    ListVoice1.Items.AddRange(british)
                Case "Australian-English"
                    ListVoice1.Items.AddRange(aus)
                Case "Indian-English"
                    ListVoice1.Items.AddRange(indian)
                Case "Mexican-Spanish"
                    ListVoice1.Items.AddRange(mexic)
                Case "Castilian-Spanish"
                    ListVoice1.Items.AddRange(cast)
                Case "French"
                    ListVoice1.Items.AddRange(french)
                Case "Canadian-French"
                    ListVoice1.Items.AddRange(canfr)
                Case "Netherlands-Dutch"
                    ListVoice1.Items.AddRange(netdut)
                Case "Belgian-Dutch"
                    ListVoice1.Items.AddRange(beldut)
                Case "Portuguese"
                    ListVoice1.Items.AddRange(port)
                Case "Brazilian-Portuguese"
                    ListVoice1.Items.AddRange(brazport)
                Case "Hong Kong-Cantonese"
                    ListVoice1.Items.AddRange(cantonese)
                Case "Mandarin-Chinese"
                    ListVoice1.Items.AddRange(mandarin)
                Case "German"
                    ListVoice1.Items.AddRange(german)
                Case "Italian"
                    ListVoice1.Items.AddRange(italian)
                Case "Danish"
                    ListVoice1.Items.AddRange(danish)
                Case "Swedish"
                    ListVoice1.Items.AddRange(swedish)
                Case "Norwegian"
                    ListVoice1.Items.AddRange(norwegian)
                Case "Polish"
                    ListVoice1.Items.AddRange(polish)
                Case "Russian"
                    ListVoice1.Items.AddRange(russian)
                Case "Japanese"
                    ListVoice1.Items.AddRange(japanese)
                Case "Korean"
                    ListVoice1.Items.AddRange(korean)
                Case "Basque"
                    ListVoice1.Items.AddRange(basque)
            End Select
        Next value

        ' Here SetExistVoice runs before GetTTSlang, the reverse of the tab handler's order;
        ' compInstallVoice still comes last.
        Call DeleteTTSLang()
        Call SetExistVoice()
        Call GetTTSlang()
        Call compInstallVoice()
    End Sub

End Class
