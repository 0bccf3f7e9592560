Imports System.Linq
Imports Microsoft.Win32

' The TTS tab: the languages (bin\language), the voices of the TTS engine in Mono's registry, and
' TTS_LANG, UMS_USER and SYSTEM_OPTION in the database.
Public Class TtsTests

    Private Const Engine As String = "SOFTWARE\ScanSoft\RealSpeak 4.0"
    ''' <summary>
    ''' AppPath is joined here with no separator; the file holds one selected language per line,
    ''' which is how OpenTab writes it and how the save test reads it back.
    ''' </summary>
    Private Shared ReadOnly LanguageFile As String = StartTests.AppPath & "bin/language"

    ' Opens the window with the given selected languages and TTS_LANG rows (language, voice,
    ' default), and selects the tab.
    Private Shared Function OpenTab(ByVal languages() As String, ByVal ParamArray voices()() As Object) As frmUMSMain
        ' Rewriting the file before the window opens makes the tab start from exactly these
        ' languages; an empty array leaves an empty file.
        File.WriteAllLines(LanguageFile, languages)
        ' TTS_LANG is cleared first so each test sees only the rows it passes, and each voice
        ' array fills the three markers in order: language, voice, default.
        Execute("DELETE FROM TTS_LANG")
        For Each voice As Object() In voices
            Execute("INSERT INTO TTS_LANG (language, voice, default_lang) VALUES (?, ?, ?)", voice)
        Next
        Return StartTests.OpenMain(3)
    End Function

    Private Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    Private Shared Sub Choose(ByVal list As ListBox, ByVal ParamArray names() As String)
        ' Clearing first leaves only the named items selected; a name not in the list gives
        ' IndexOf -1, SetSelected then throws, and the test fails at once.
        list.ClearSelected()
        For Each name As String In names
            list.SetSelected(list.Items.IndexOf(name), True)
        Next
    End Sub

    Private Shared Sub DoubleClick(ByVal list As ListBox, ByVal name As String)
        Choose(list, name)
        ' The handler acts on the current selection, so Choose must run first.
        StartTests.RaiseUserEvent(list, "OnDoubleClick")
    End Sub

    Private Shared Function TtsRows() As List(Of String)
        ' ORDER BY seq keeps the row order stable for the comparison with an expected array; each
        ' row arrives with its columns joined by "|".
        Return Rows("SELECT language, voice, default_lang FROM TTS_LANG ORDER BY seq")
    End Function

    <Fact>
    Public Sub WithoutTheEngineTheTabWarnsAndLanguagesCannotBeSaved()
        ' InstallPath and the voice names are saved before the tree is deleted so that the Finally
        ' block can rebuild them; other values under these keys are not restored.
        Dim installPath As Object = Registry.LocalMachine.OpenSubKey(Engine).GetValue("InstallPath")
        Dim voices() As String = Registry.LocalMachine.OpenSubKey(Engine & "\Language Resources").GetSubKeyNames()
        Registry.LocalMachine.DeleteSubKeyTree(Engine)
        Try
            Using answer As New DialogAnswerer("OK")
                Using main As frmUMSMain = OpenTab({"American-English"})
                    Assert.False(main.CBLangSave.Enabled)
                    Assert.Empty(main.ListLang2.Items)
                End Using
                ' This is checked after the window is disposed, so the warning was shown while the
                ' tab opened.
                Assert.Equal({"TTS Engine was not installed."}, answer.Seen)
            End Using
        Finally
            Registry.LocalMachine.CreateSubKey(Engine).SetValue("InstallPath", installPath)
            For Each voice As String In voices
                Registry.LocalMachine.CreateSubKey(Engine & "\Language Resources\" & voice)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub TheTabListsTheLanguagesAndTheInstalledVoices()
        Dim selected() As String = {"American-English", "Brazilian-Portuguese", "French"}
        Using main As frmUMSMain = OpenTab(selected,
                New Object() {"American English", "Jennifer", 1}, New Object() {"American English", "Tom", 0},
                New Object() {"German", "Steffi", 0}, New Object() {"Brazilian Portuguese", "Raquel", 0})
            Assert.Equal(selected, Items(main.ListLang2))
            ' With no language selected the left list holds 24 languages (see the removal test),
            ' so 24 - 3 selected leaves 21.
            Assert.Equal(21, main.Listlang1.Items.Count)
            Assert.Empty(Items(main.Listlang1).Intersect(selected))
            Assert.Equal({"American-English Jill", "French Virginie"}, Items(main.ListVoice1))
            Assert.Equal({"French Sebastien"}, Items(main.ListNoinstall))
            ' German Steffi is left out because German is not selected, and the stored "American
            ' English" appears with a hyphen; Tom is left out too.
            Assert.Equal({"American-English Jennifer", "Brazilian-Portuguese Raquel"}, Items(main.ListVoice2))
            Assert.Equal({"American-English Jennifer"}, Items(main.ListDefault))
            ' Opening the tab has already rewritten TTS_LANG, dropping Tom and Steffi, while
            ' Raquel and Jennifer keep their default flags.
            Assert.Equal({"American English|Jennifer|1", "Brazilian Portuguese|Raquel|0"}, TtsRows())

            StartTests.SelectTabAgain(main)
            Dim lists As String()() = {Items(main.Listlang1), Items(main.ListLang2), Items(main.ListVoice1), Items(main.ListNoinstall), Items(main.ListVoice2), Items(main.ListDefault)}
            ' On the second visit Tom, who has just been dropped from the rows, is listed as not
            ' installed.
            Assert.Equal({"American-English Tom", "French Sebastien"}, Items(main.ListNoinstall))
            StartTests.SelectTabAgain(main)
            ' A third visit leaves all six lists as they were after the second, so the tab settles
            ' after one reload.
            Assert.Equal(lists, {Items(main.Listlang1), Items(main.ListLang2), Items(main.ListVoice1), Items(main.ListNoinstall), Items(main.ListVoice2), Items(main.ListDefault)})
        End Using
    End Sub

    <Fact>
    Public Sub LanguagesAreAddedOnlyWithinTheLicensedCountAndRemovedAlways()
        Using main As frmUMSMain = OpenTab({"American-English"})
            Using answer As New DialogAnswerer("OK", "OK", "OK")
                main.txtRevTTSLangCount.Text = "1"
                Choose(main.Listlang1, "German")
                ' 1 selected + 1 chosen > 1 licensed, so this is refused with the first message,
                ' and the double-click gives the second, differently worded message.
                main.Command1.PerformClick()
                DoubleClick(main.Listlang1, "German")
                main.txtRevTTSLangCount.Text = "2"
                Choose(main.Listlang1, "German", "Italian")
                ' With 2 licensed, 1 + 2 chosen > 2 is refused, although German alone would fit.
                main.Command1.PerformClick()
                Assert.Equal({"American-English"}, Items(main.ListLang2))
                Assert.Equal({"Licensed TTS language count is 1", "License count of TTS language is 1", "Licensed TTS language count is 2"}, answer.Seen)
            End Using

            Choose(main.Listlang1, "German")
            ' With the count still 2, German alone fits (1 + 1 = 2) and is added with no dialog.
            main.Command1.PerformClick()
            main.txtRevTTSLangCount.Text = "3"
            DoubleClick(main.Listlang1, "Italian")
            Assert.Equal({"American-English", "German", "Italian"}, Items(main.ListLang2))
            Assert.DoesNotContain("German", Items(main.Listlang1))

            Choose(main.ListLang2, "American-English", "German")
            ' Removal has no license check: every selected item leaves, and the double-click
            ' empties the list even with 3 licensed.
            main.Command2.PerformClick()
            DoubleClick(main.ListLang2, "Italian")
            Assert.Empty(main.ListLang2.Items)
            Assert.Equal(24, main.Listlang1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LanguageSaveWritesTheFileAndRebuildsTheVoices()
        Using main As frmUMSMain = OpenTab({"American-English"}, New Object() {"American English", "Jennifer", 1})
            main.txtRevTTSLangCount.Text = "5"
            Choose(main.Listlang1, "German")
            main.Command1.PerformClick()
            Using answer As New DialogAnswerer("OK", "OK")
                ' Saving writes the file in list order; Jennifer stays chosen, and Tom, who is
                ' stored for a selected language but not chosen, shows as not installed.
                main.CBLangSave.PerformClick()
                Assert.Equal({"American-English", "German"}, File.ReadAllLines(LanguageFile))
                Assert.Equal({"American-English Jill", "German Steffi"}, Items(main.ListVoice1))
                Assert.Equal({"American-English Tom"}, Items(main.ListNoinstall))
                Assert.Equal({"American-English Jennifer"}, Items(main.ListVoice2))

                Choose(main.ListLang2, "American-English", "German")
                main.Command2.PerformClick()
                main.CBLangSave.PerformClick()
                ' Both saves show the same message, including the one that empties the list.
                Assert.Equal({"Language changed succeessfully.", "Language changed succeessfully."}, answer.Seen)
            End Using
            Assert.Empty(File.ReadAllLines(LanguageFile))
            Assert.Empty(TtsRows())
            ' After an empty save, all four voice lists are cleared as well.
            Assert.True(main.ListVoice1.Items.Count + main.ListVoice2.Items.Count + main.ListNoinstall.Items.Count + main.ListDefault.Items.Count = 0)
        End Using
    End Sub

    <Fact>
    Public Sub VoicesMoveAndTheDefaultFollows()
        Using main As frmUMSMain = OpenTab({"American-English", "German"})
            Assert.Equal({"American-English Jennifer", "American-English Jill", "German Steffi"}, Items(main.ListVoice1))
            Choose(main.ListVoice1, "American-English Jill")
            main.Command8.PerformClick()
            ' The first voice moved into an empty chosen list becomes the default; a later move
            ' leaves the default unchanged.
            Assert.Equal({"American-English Jill"}, Items(main.ListDefault))
            DoubleClick(main.ListVoice1, "German Steffi")
            Assert.Equal({"American-English Jill", "German Steffi"}, Items(main.ListVoice2))
            Assert.Equal({"American-English Jill"}, Items(main.ListDefault))

            Choose(main.ListVoice2, "German Steffi")
            main.BTDefault.PerformClick()
            Assert.Equal({"German Steffi"}, Items(main.ListDefault))
            ' Removing the voice that is the default also empties ListDefault.
            main.Command7.PerformClick()
            Assert.Empty(main.ListDefault.Items)
            DoubleClick(main.ListVoice2, "American-English Jill")
            Assert.Empty(main.ListVoice2.Items)
            Assert.Equal(3, main.ListVoice1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub VoiceSaveRewritesTheRowsAndTheDefaults()
        Execute("DELETE FROM UMS_USER")
        ' Only u1 has TTS_USE_DEFAULT other than 'N', so only u1 should take the saved default.
        Execute("INSERT INTO UMS_USER (USER_ID, TTS_USE_DEFAULT) VALUES (?, ?), (?, ?)", "u1", "Y", "u2", "N")
        Using main As frmUMSMain = OpenTab({"American-English", "German"}, New Object() {"American English", "Jennifer", 1})
            Choose(main.ListVoice1, "American-English Jill", "German Steffi")
            main.Command8.PerformClick()
            Choose(main.ListVoice2, "American-English Jill")
            main.BTDefault.PerformClick()
            Using answer As New DialogAnswerer("OK")
                main.CBVoiceSave.PerformClick()
                Assert.Equal({"Language-voice has been saved."}, answer.Seen)
            End Using
            ' Every row is rewritten with default 0 and only Jill is then set to 1, so Jennifer
            ' loses the flag she was opened with.
            Assert.Equal({"American English|Jennifer|0", "American English|Jill|1", "German|Steffi|0"}, TtsRows())
            Assert.Equal({"u1|American English|Jill", "u2||"}, Rows("SELECT USER_ID, TTS_LANG, TTS_VOICE FROM UMS_USER ORDER BY USER_ID"))
            ' OP_NAME ordering puts TTS_LANG before TTS_VOICE, giving the language and then the
            ' voice.
            Assert.Equal({"American English", "Jill"}, Rows("SELECT OP_VALUE FROM SYSTEM_OPTION WHERE OP_NAME LIKE 'TTS%' ORDER BY OP_NAME"))
            StartTests.SelectTabAgain(main)
            Assert.Equal({"American-English Jennifer", "American-English Jill", "German Steffi"}, Items(main.ListVoice2))
            Assert.Equal({"American-English Jill"}, Items(main.ListDefault))

            Choose(main.ListVoice2, "American-English Jill")
            main.Command7.PerformClick()
            Using answer As New DialogAnswerer("OK")
                main.CBVoiceSave.PerformClick()
                ' With the default removed the save is refused before TTS_LANG is touched, so the
                ' rows and options below still hold the first save.
                Assert.Equal({"Please select default language."}, answer.Seen)
            End Using
            Assert.Equal({"American English|Jennifer|0", "American English|Jill|1", "German|Steffi|0"}, TtsRows())
            Assert.Equal({"American English", "Jill"}, Rows("SELECT OP_VALUE FROM SYSTEM_OPTION WHERE OP_NAME LIKE 'TTS%' ORDER BY OP_NAME"))
        End Using
    End Sub

End Class
