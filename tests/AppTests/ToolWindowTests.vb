Imports System.Reflection

''' <summary>The windows the main window opens: options, keywords, checks, hex editor, file tools.</summary>
Public Class ToolWindowTests

    ''' <summary>
    ''' Reads a non-public instance member by name, trying a field first and then a property; when
    ''' neither exists, GetProperty returns Nothing and the GetValue call throws a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim field As FieldInfo = owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If field IsNot Nothing Then Return CType(field.GetValue(owner), T)
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    <Fact>
    Public Sub TheOptionsDialogKeepsItsSettingsOnClosing()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' The handler ticks auto-save, sets the interval to 30 and leaves through
                   ' ExitButton, after which the General section must hold both values.
                   Using answers As New Answers(Sub(f)
                                                    Dim options As frmOptions = CType(f, frmOptions)
                                                    options.AutoSaveCheckBox.Checked = True
                                                    options.AutoSaveIntervalBox.Value = 30
                                                    options.ExitButton.PerformClick()
                                                End Sub)
                       main.OptionsItem.PerformClick()
                   End Using
                   Dim settings As New clsInI.IniReader(SettingsFile)
                   Assert.True(settings.ReadBoolean("General", "chbAutoSave"))
                   Assert.Equal(30, settings.ReadInteger("General", "nAutoSaveInterval"))
                   ' The close option was never touched, so it must read False, as a missing key
                   ' does.
                   Assert.False(settings.ReadBoolean("General", "chbAutoSaveClose"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheKeywordEditorAddsEditsDeletesAndKeepsTheWordsOnClosing()
        Ui.Run(Sub()
                   ' The keywords live in a section of their own, the words joined by a vertical
                   ' bar.
                   Dim main As frmMain = RunTests.OpenWithPaths("[SOFTWARE\SynoFen.com\Quick BMS Editor\]", "AutoCompleteKeyWords=if|for|while")
                   Dim errors As New List(Of String)
                   Using answers As New Answers(Sub(f)
                                                    Dim editor As frmTextEditorSettings = CType(f, frmTextEditorSettings)
                                                    ' Item 1 is for, so deleting it leaves if and while;
                                                    ' Add then appends a new item at index 2, which Edit
                                                    ' opens and the test renames loop, giving
                                                    ' if|while|loop once ExitButton writes the list
                                                    ' back.
                                                    editor.KeyWords.Items(1).Selected = True
                                                    editor.DeleteMenuItem.PerformClick()
                                                    editor.AddMenuItem.PerformClick()
                                                    editor.KeyWords.Items(2).Selected = True
                                                    editor.EditMenuItem.PerformClick()
                                                    editor.KeyWords.Items(2).Text = "loop"
                                                    editor.ExitButton.PerformClick()
                                                End Sub)
                       main.MenuEntry05.PerformClick()
                   End Using
                   Assert.Equal("if|while|loop", New clsInI.IniReader(SettingsFile).ReadString("SOFTWARE\SynoFen.com\Quick BMS Editor\", "AutoCompleteKeyWords"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheKeywordEditorNeverDeletesTheFirstWordAndSaysWhenNothingIsSelected()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths("[SOFTWARE\SynoFen.com\Quick BMS Editor\]", "AutoCompleteKeyWords=if|for")
                   Using answers As New Answers(Sub(f)
                                                    Dim editor As frmTextEditorSettings = CType(f, frmTextEditorSettings)
                                                    ' With no item selected, Delete shows one message
                                                    ' box, answered by the OK queued after the handler.
                                                    editor.DeleteMenuItem.PerformClick()
                                                    ' Item 0 is the first word; deleting it is refused
                                                    ' without another message, as the single message
                                                    ' shows.
                                                    editor.KeyWords.Items(0).Selected = True
                                                    editor.DeleteMenuItem.PerformClick()
                                                    editor.Close()
                                                End Sub, Click("OK"))
                       main.MenuEntry05.PerformClick()
                       Assert.Single(answers.Messages)
                   End Using
                   ' The editor is left with Close rather than ExitButton, and the words must be
                   ' as they were.
                   Assert.Equal("if|for", New clsInI.IniReader(SettingsFile).ReadString("SOFTWARE\SynoFen.com\Quick BMS Editor\", "AutoCompleteKeyWords"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSystemCheckListsWhatIsThereAndWhatIsNot()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' A System folder is made from the startup path with Config.ini, a Translations
                   ' folder and Fallback.ini, so the check finds some entries and misses others.
                   Dim system As String = Application.StartupPath & "/System/"
                   Directory.CreateDirectory(system & "Translations")
                   File.WriteAllText(system & "Config.ini", "")
                   File.WriteAllText(system & "Translations/Fallback.ini", "")
                   Dim rows As String() = Nothing
                   Try
                       Using answers As New Answers(Sub(f)
                                                        Dim list As ListView = CType(f, frmCheckSystem).CheckSystemListView
                                                        ' The rows are awaited until there are 11 before
                                                        ' being read; subitem 1 holds the entry's name and
                                                        ' subitem 2 its status.
                                                        WaitFor(Function() list.Items.Count = 11)
                                                        rows = list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & "=" & i.SubItems(2).Text).ToArray()
                                                        f.Close()
                                                    End Sub)
                           main.MenuEntry02.PerformClick()
                       End Using
                   Finally
                       ' Finally removes the System folder even if the dialog step throws, so no
                       ' later test sees it.
                       Directory.Delete(system, True)
                   End Try
                   ' Rows 0 and 1 are the two config files and rows 8 to 10 the Translations
                   ' folder and two language files; the rows between are not checked.
                   Assert.Equal("Config.ini=OK", rows(0))
                   Assert.Equal("Config_ext.ini=NOT FOUND", rows(1))
                   Assert.Equal("Translations=OK", rows(8))
                   Assert.Equal("Fallback.ini=OK", rows(9))
                   Assert.Equal("German.ini=NOT FOUND", rows(10))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheAboutBoxShowsTheTextThatEndsTheTitle()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   Dim version As String = Nothing
                   Using answers As New Answers(Sub(f)
                                                    ' The handler copies the version label before
                                                    ' ExitButton closes the box.
                                                    version = CType(f, frmAbout).VersionLabel.Text
                                                    CType(f, frmAbout).ExitButton.PerformClick()
                                                End Sub)
                       main.MenuItemTwelve.PerformClick()
                   End Using
                   Assert.Equal("20267", version)
                   ' The same text must end the main window's title.
                   Assert.EndsWith(version, main.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheScriptListSaysItsDownloadFailedAndThatNothingIsSelected()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   Dim count As Integer = -1
                   ' The first OK answers the failed download, which comes before the list form;
                   ' the handler then counts the list and presses Open with nothing chosen, and
                   ' the last OK answers the message that follows.
                   Using answers As New Answers(Click("OK"), Sub(f)
                                                                 Dim scripts As frmBmsScripts = CType(f, frmBmsScripts)
                                                                 count = scripts.ScriptList.Items.Count
                                                                 ' With the list empty, Open has nothing to load, so
                                                                 ' the editor keeps its script.
                                                                 scripts.OpenScriptButton.PerformClick()
                                                                 scripts.Close()
                                                             End Sub, Click("OK"))
                       main.MenuItemSix.PerformClick()
                       ' 20230 is the same message the failed update check gives below, and 1496
                       ' the no-selection message.
                       Assert.Equal({"20230", "1496"}, answers.Messages)
                   End Using
                   Assert.Equal(0, count)
                   Assert.Equal("get SIZE long", main.CodeEditor.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheVersionsAreShownAndAFailedUpdateCheckOffersNoUpdate()
        Ui.Run(Sub()
                   ' MenuEntry03 shows the value of 14625 right after 14640, as the first message
                   ' 146401.2.3 shows.
                   Dim main As frmMain = RunTests.OpenWithPaths("14625=1.2.3")
                   ' Five answers are queued but only four message boxes are expected; the last,
                   ' No, would answer an update offer.
                   Using answers As New Answers(Click("OK"), Click("OK"), Click("OK"), Click("OK"), Click("No"))
                       main.MenuEntry03.PerformClick()
                       main.MenuEntry08.PerformClick()
                       main.MenuEntry12.PerformClick()
                       Assert.True(WaitFor(Function() answers.Messages.Count = 4))
                       ' No fifth box may come within 1.5 seconds, so the failed check offers no
                       ' update and the No is never used.
                       Assert.False(WaitFor(Function() answers.Messages.Count > 4, 1500))
                       Assert.Equal({"146401.2.3", "20230", "13957", "20230"}, answers.Messages)
                   End Using
                   ' After these steps the output box must hold exactly 14996.
                   Assert.Equal("14996", main.OutputTextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheHexEditorOpensTheInputFileFindsAndGoesTo()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' The hex editor opens the 19-byte input "HEADER ABC abc 0123".
                   main.MenuItemThirteen.PerformClick()
                   Dim hex As frmMainHEX = My.Forms.frmMainHEX
                   Assert.Equal(19, hex.HexEditor.ByteProvider.Length)
                   ' The menu items and the find form are private, so they are reached through
                   ' Member.
                   Member(Of ToolStripMenuItem)(hex, "findToolStripMenuItem").PerformClick()
                   Dim find As FormFind = Member(Of FormFind)(hex, "_findForm")
                   ' The two radio buttons must not overlap on the find form.
                   Assert.False(find.TextRadioButton.Bounds.IntersectsWith(find.HexRadioButton.Bounds))
                   find.FindTextBox.Text = "abc"
                   ' The search ignores case by default, so "abc" is first found at offset 7, the
                   ' ABC after "HEADER ".
                   find.FindNextButton.PerformClick()
                   Assert.Equal(7, hex.HexEditor.SelectionStart)
                   ' Find next starts after the current match and reaches the lower-case abc at
                   ' offset 11.
                   Member(Of ToolStripMenuItem)(hex, "findNextToolStripMenuItem").PerformClick()
                   Assert.Equal(11, hex.HexEditor.SelectionStart)
                   find.MatchCaseCheckBox.Checked = True
                   ' With case matching on, the search goes on from offset 11, finds no further
                   ' abc, and the label reports Not found.
                   find.FindNextButton.PerformClick()
                   Assert.Equal("Not found.", find.ResultLabel.Text)
                   find.HexRadioButton.Checked = True
                   ' In hex mode "30 31" are the bytes of the characters 0 and 1, found from
                   ' offset 0 at offset 15 with a two-byte selection.
                   find.FindTextBox.Text = "30 31"
                   hex.HexEditor.SelectionStart = 0
                   find.FindNextButton.PerformClick()
                   Assert.Equal(15, hex.HexEditor.SelectionStart)
                   Assert.Equal(2, hex.HexEditor.SelectionLength)
                   find.Close()
                   ' After Close, the menu shows the same FormFind object again, so the form held
                   ' in _findForm is reused rather than made anew.
                   Member(Of ToolStripMenuItem)(hex, "findToolStripMenuItem").PerformClick()
                   Assert.True(find.Visible)
                   hex.HexEditor.SelectionStart = 0
                   Using answers As New Answers(Sub(f)
                                                    ' The go-to box is answered with 4, which selects
                                                    ' one byte at offset 4.
                                                    CType(f, FormGoTO).ByteIndexBox.Text = "4"
                                                    CType(f, FormGoTO).OkButton.PerformClick()
                                                End Sub)
                       Member(Of ToolStripMenuItem)(hex, "goToToolStripMenuItem").PerformClick()
                   End Using
                   Assert.Equal(4, hex.HexEditor.SelectionStart)
                   Assert.Equal(1, hex.HexEditor.SelectionLength)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheHexEditorSetsEncodingLineWidthAndGroupsAndTakesADroppedFile()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   main.MenuItemThirteen.PerformClick()
                   Dim hex As frmMainHEX = My.Forms.frmMainHEX
                   ' A new hex window starts with 8 bytes per line and groups of 4.
                   Assert.Equal(8, hex.HexEditor.BytesPerLine)
                   Assert.Equal(4, hex.HexEditor.GroupSize)
                   ' Index 1 of the encoding list switches to the EBCDIC converter, index 2 of the
                   ' line-width list gives 32 bytes, and index 0 of the group list hides the
                   ' separators.
                   Member(Of ToolStripComboBox)(hex, "encodingToolStripComboBox").SelectedIndex = 1
                   Assert.IsType(Of Be.Windows.Forms.EbcdicByteCharProvider)(hex.HexEditor.ByteCharConverter)
                   hex.BytesPerLineComboBox.SelectedIndex = 2
                   Assert.Equal(32, hex.HexEditor.BytesPerLine)
                   hex.GroupsComboBox.SelectedIndex = 0
                   Assert.False(hex.HexEditor.GroupSeparatorVisible)
                   Dim dropped As String = Path.Combine(Work, "dropped.bin")
                   File.WriteAllBytes(dropped, {1, 2, 3})
                   ' OnDragDrop is a protected method of Control, so it is invoked by reflection
                   ' on the hex editor, with no keys held and the drop at point 0, 0.
                   Dim drop As Action(Of DataObject) = Sub(data) GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hex.HexEditor, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All)})
                   drop(New DataObject(DataFormats.FileDrop, New String() {dropped}))
                   ' A file drop loads the three-byte file in place of the input.
                   Assert.Equal(3, hex.HexEditor.ByteProvider.Length)
                   drop(New DataObject(DataFormats.Text, "words"))
                   ' A text drop is ignored, so the three bytes stay loaded.
                   Assert.Equal(3, hex.HexEditor.ByteProvider.Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheFileToolsShowTheMd5ChangeTheSizeAndCutARange()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   Dim input As String = Path.Combine(Work, "input.bin")
                   Dim md5 As String = Nothing
                   Dim piece As String = Path.Combine(Work, "piece.bin")
                   ' The handlers are listed in the order the windows open below: the MD5 window,
                   ' the cutter, the save dialog for the cut piece, then the size window.
                   Using answers As New Answers(Sub(f)
                                                    ' The handler copies the MD5 shown for the input
                                                    ' before closing the window.
                                                    md5 = CType(f, frmScriptRunning).Md5TextBox.Text
                                                    f.Close()
                                                End Sub, Sub(f)
                                                             Dim cutter As frmScriptEditor = CType(f, frmScriptEditor)
                                                             ' Offset 7 length 3 takes bytes 7 to 9 of "HEADER
                                                             ' ABC abc 0123", which is ABC, saved through the
                                                             ' dialog answered with piece.bin.
                                                             cutter.OffsetBox.Text = "7"
                                                             cutter.LengthBox.Text = "3"
                                                             cutter.CutButton.PerformClick()
                                                             f.Close()
                                                         End Sub, Choose(piece), Sub(f)
                                                                                     Dim sizer As frmLocationPusher = CType(f, frmLocationPusher)
                                                                                     ' The size is set to 6 and then 5, so the 19-byte
                                                                                     ' input ends at 5 bytes; the cut runs before this,
                                                                                     ' so it still reads the full file.
                                                                                     sizer.NewSizeBox.Text = "6"
                                                                                     sizer.SetSizeButton.PerformClick()
                                                                                     sizer.NewSizeBox.Text = "5"
                                                                                     sizer.SetSizeButton.PerformClick()
                                                                                     f.Close()
                                                                                 End Sub)
                       main.MenuEntry01.PerformClick()
                       Using hash As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
                           ' The expected value is the input's MD5 as lower-case hex, with the
                           ' dashes BitConverter puts between bytes removed.
                           Assert.Equal(BitConverter.ToString(hash.ComputeHash(File.ReadAllBytes(input))).Replace("-", "").ToLowerInvariant(), md5)
                       End Using
                       main.MenuEntry07.PerformClick()
                       Assert.Equal("ABC", File.ReadAllText(piece))
                       main.MenuEntry04.PerformClick()
                       Assert.Equal(5, New FileInfo(input).Length)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheFileToolsSayWhenNoInputFileIsLoaded()
        Ui.Run(Sub()
                   ' The input key is written empty, so no input file is loaded.
                   Dim main As frmMain = RunTests.OpenWithPaths("12477=")
                   Using answers As New Answers(Click("OK"), Click("OK"), Click("OK"))
                       main.MenuEntry01.PerformClick()
                       main.MenuEntry04.PerformClick()
                       main.MenuEntry07.PerformClick()
                       ' Each of the three tools refuses with 14026 instead of opening its window.
                       Assert.Equal({"14026", "14026", "14026"}, answers.Messages)
                   End Using
               End Sub)
    End Sub
End Class
