''' <summary>The main window's own jobs: its start, layout, settings, project and script files.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub TheStartMakesTheMainWindowWithItsMenusAndEditor()
        Ui.Run(Sub()
                   Dim main As frmMain = My.Forms.frmMain
                   main.Show()
                   Assert.True(main.Visible)
                   ' Menu items whose text is made only of digits are dropped before the
                   ' comparison, and since All is true for an empty string, items with empty text
                   ' are dropped too; the rest must match these six texts in this order.
                   Assert.Equal({"&File", "&Export", "&Edit", "&Help", "&View", "&About"}, main.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).Where(Function(t) Not t.All(AddressOf Char.IsDigit)).ToArray())
                   Assert.True(main.CodeEditor.Visible)
                   ' Single throws unless exactly one FastColoredTextBox sits among the window's
                   ' direct controls, so this fails if the editor is moved into another container
                   ' or a second one is added.
                   Assert.Same(main.CodeEditor, main.Controls.Cast(Of Control)().OfType(Of FastColoredTextBoxNS.FastColoredTextBox)().Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadingMarksMissingPathsRedAndFoundOnesGreen()
        Ui.Run(Sub()
                   ' Only the output folder is pointed at a path that does not exist; the input
                   ' file and script keep the paths OpenWithPaths writes, so the labels should
                   ' read green, green and red, and the editor should hold the script
                   ' OpenWithPaths wrote.
                   Dim main As frmMain = RunTests.OpenWithPaths("12498=" & Path.Combine(Work, "missing"))
                   Assert.Equal("get SIZE long", main.CodeEditor.Text)
                   Assert.Equal(Color.Green, main.InputFileLabel.ForeColor)
                   Assert.Equal(Color.Green, main.BsmPathLabel.ForeColor)
                   Assert.Equal(Color.Red, main.OutputFolderLabel.ForeColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSidebarOpensAndCloses()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' The button toggles: the first click opens the sidebar and narrows the editor
                   ' to the window width minus 270, the second closes it and widens the editor to
                   ' the width minus 60; with a 1000-pixel window that is 730, then 940.
                   main.SidebarButton.PerformClick()
                   Assert.True(main.SidebarGroupBox.Visible)
                   Assert.Equal(main.Width - 270, main.CodeEditor.Width)
                   main.SidebarButton.PerformClick()
                   Assert.False(main.SidebarGroupBox.Visible)
                   Assert.Equal(main.Width - 60, main.CodeEditor.Width)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAndTextBoxesAreKeptInTheSettings()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' Each change must reach the settings file at once, since the file is read
                   ' straight after with no save in between; the test expects 5008 under 4029 to
                   ' follow OptionBCheckBox, 12523 the argument box and 12570 Co3TextBox.
                   main.OptionBCheckBox.Checked = True
                   main.ArgumentCheck.Checked = True
                   main.ArgumentTextBox.Text = "4x"
                   main.Co3TextBox.Text = "RAM"
                   Dim settings As New clsInI.IniReader(SettingsFile)
                   Assert.True(settings.ReadBoolean("4029", "5008"))
                   ' Checking ArgumentCheck is what enables the argument box.
                   Assert.True(main.ArgumentTextBox.Enabled)
                   Assert.Equal("4x", settings.ReadString("4029", "12523"))
                   Assert.Equal("RAM", settings.ReadString("4029", "12570"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   main.ExitItem.PerformClick()
                   ' Visibility is polled with WaitFor rather than read once, so a close that
                   ' completes after the click returns still passes.
                   Assert.True(WaitFor(Function() Not main.Visible))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheAutoSaveTimerWritesTheScript()
        Ui.Run(Sub()
                   ' The test relies on the two extra keys, written into section 4029, to start
                   ' the timer; script.bms on disk must then match the editor within five seconds.
                   Dim main As frmMain = RunTests.OpenWithPaths("12615=True", "12638=1")
                   main.CodeEditor.Text = "get NAME string"
                   Assert.True(WaitFor(Function() File.ReadAllText(Path.Combine(Work, "script.bms")) = "get NAME string", 5000))
                   ' With the script forgotten the timer goes on ticking and saves nothing.
                   Using answers As New Answers(Click("Yes"))
                       ' Answering Yes to the new-project question clears the script path, so
                       ' later ticks have no file to write to.
                       main.MenuEntry16.PerformClick()
                   End Using
                   ' The condition is never true, so this is a plain wait of 2.5 seconds that lets
                   ' the timer tick again; the window must still be up afterwards.
                   WaitFor(Function() False, 2500)
                   Assert.True(main.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheScriptOnlyWhenTheOptionsAskForIt()
        Ui.Run(Sub()
                   ' The default settings carry no close option, so this first close leaves
                   ' script.bms with its original text.
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   main.CodeEditor.Text = "changed"
                   main.Close()
                   Assert.Equal("get SIZE long", File.ReadAllText(Path.Combine(Work, "script.bms")))
                   ' The appended lines open a General section after the 4029 keys and turn saving
                   ' on close on.
                   File.AppendAllLines(SettingsFile, {"[General]", "chbAutoSaveClose=True"})
                   ' The closed window has been disposed, so the My.Forms property makes a fresh
                   ' frmMain, which reads the changed settings file when shown.
                   main = My.Forms.frmMain
                   main.Show()
                   main.CodeEditor.Text = "changed"
                   main.Close()
                   Assert.Equal("changed", File.ReadAllText(Path.Combine(Work, "script.bms")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheToolRunsWhenTheWindowIsShownIfTheOptionsAskForIt()
        Ui.Run(Sub()
                   Using answers As New Answers(Click("OK"))
                       ' With the run-on-show option set, showing the window starts the tool
                       ' without any click; the tool's usage text comes back as the one message
                       ' box, answered OK.
                       Dim main As frmMain = RunTests.OpenWithPaths("[General]", "chbAutoQBMS=True")
                       Assert.True(WaitFor(Function() answers.Done))
                       Assert.StartsWith("usage:", answers.Messages.Single())
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ForgettingTheInputFileClearsItHereAndInTheSettings()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' The cleared input path must also reach key 12477 under 4029, where
                   ' OpenWithPaths stored it.
                   main.MenuItemEleven.PerformClick()
                   Assert.Equal("", main.InputFileLabel.Text)
                   Assert.Equal("", New clsInI.IniReader(SettingsFile).ReadString("4029", "12477"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingTheOutputFolderKeepsIt()
        Ui.Run(Sub()
                   ' The output folder key is written empty, so the chosen folder is the only
                   ' value the label and the settings can end up with.
                   Dim main As frmMain = RunTests.OpenWithPaths("12498=")
                   Dim folder As String = Directory.CreateDirectory(Path.Combine(Work, "chosen")).FullName
                   ' The folder dialog is answered with the folder made just above, and its full
                   ' path must show both in the label and in key 12498.
                   Using answers As New Answers(Choose(folder))
                       main.OutputFolderButton.PerformClick()
                   End Using
                   Assert.Equal(folder, main.OutputFolderLabel.Text)
                   Assert.Equal(folder, New clsInI.IniReader(SettingsFile).ReadString("4029", "12498"))
               End Sub)
    End Sub

    <Fact>
    Public Sub NewProjectClearsAfterItsQuestion()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' The first question is answered No, which must leave the script in the editor;
                   ' the second, Yes, clears the editor and all three path labels, checked
                   ' together by joining their texts.
                   Using answers As New Answers(Click("No"), Click("Yes"))
                       main.MenuEntry16.PerformClick()
                       Assert.Equal("get SIZE long", main.CodeEditor.Text)
                       main.MenuEntry16.PerformClick()
                   End Using
                   Assert.Equal("", main.CodeEditor.Text)
                   Assert.Equal("", main.InputFileLabel.Text & main.BsmPathLabel.Text & main.OutputFolderLabel.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' A project's own section is read: the dialog in front of it (MenuEntry15) takes a hidden
    ''' filter, which the hidden-string stand-in can't give, so the load is called as it calls it.
    ''' </summary>
    <Fact>
    Public Sub AProjectFileSetsThePathsAndOptions()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   File.WriteAllText(Path.Combine(Work, "other.bms"), "idstring OTHER")
                   ' The project keeps its keys in section 16065, not 4029: it names a script
                   ' other than the loaded one, an output folder that does not exist, and two
                   ' option values.
                   Dim project As String = WriteIni(Path.Combine(Work, "project.ini"), "[16065]", "12477=" & Path.Combine(Work, "input.bin"), "12427=" & Path.Combine(Work, "other.bms"), "12498=" & Path.Combine(Work, "nowhere"), "4931=True", "12585=12.5")
                   ' LoadIniFile is private, so it is found by reflection as a non-public instance
                   ' method; if it is renamed, GetMethod returns Nothing and the Invoke call
                   ' throws.
                   GetType(frmMain).GetMethod("LoadIniFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {project})
                   ' The editor takes the project's script text and the missing folder turns the
                   ' label red; the test expects 4931 to check OptionCCheckBox and 12585 to fill
                   ' Co4TextBox.
                   Assert.Equal("idstring OTHER", main.CodeEditor.Text)
                   Assert.Equal(Color.Red, main.OutputFolderLabel.ForeColor)
                   Assert.True(main.OptionCCheckBox.Checked)
                   Assert.Equal("12.5", main.Co4TextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewScriptEmptiesTheEditorAndForgetsTheScript()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' A new script empties the editor and forgets the script path, both on the
                   ' label and under key 12427.
                   main.MenuItemFour.PerformClick()
                   Assert.Equal("", main.CodeEditor.Text)
                   Assert.Equal("", main.BsmPathLabel.Text)
                   Assert.Equal("", New clsInI.IniReader(SettingsFile).ReadString("4029", "12427"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearingTheCacheDeletesTheCachedScriptsAfterItsQuestion()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   Dim cache As String = Application.StartupPath & "1420"
                   ' The cache folder is made from the startup path with one file in it, so the No
                   ' answer has something to keep and the Yes answer something to delete.
                   Directory.CreateDirectory(cache)
                   File.WriteAllText(Path.Combine(cache, "old.bms"), "x")
                   Using answers As New Answers(Click("No"), Click("Yes"))
                       main.MenuItemNine.PerformClick()
                       Assert.True(File.Exists(Path.Combine(cache, "old.bms")))
                       main.MenuItemNine.PerformClick()
                   End Using
                   Assert.Empty(Directory.GetFiles(cache))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheReadmeGoesIntoTheLogBoxOrIsSaidToBeMissing()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   ' The readme path is built by appending straight onto the startup path; the
                   ' first click finds the file and shows its text in the output box.
                   Dim readme As String = Application.StartupPath & "13804"
                   File.WriteAllText(readme, "read me")
                   main.MenuEntry10.PerformClick()
                   Assert.Equal("read me", main.OutputTextBox.Text)
                   ' With the file gone, the same menu item reports 13843 in a message box
                   ' instead.
                   File.Delete(readme)
                   Using answers As New Answers(Click("OK"))
                       main.MenuEntry10.PerformClick()
                       Assert.Equal({"13843"}, answers.Messages)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheHtmlListShowsTheOutputFilesOrSaysThereAreNone()
        Ui.Run(Sub()
                   Dim main As frmMain = RunTests.OpenWithPaths()
                   Dim listed As String() = Nothing
                   ' Two OK clicks answer the message boxes, and the handler copies the file names
                   ' from the list form's _lvFiles before closing it.
                   Using answers As New Answers(Click("OK"), Click("OK"), Sub(f)
                                                                              listed = CType(f, frmSelectHTML)._lvFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                                                                              f.Close()
                                                                          End Sub)
                       ' The first click finds no HTML page in the output folder and the second
                       ' has no folder at all; both must give message 15660.
                       main.OpenHtmlFileItem.PerformClick()
                       main.OutputFolderLabel.Text = Nothing
                       main.OpenHtmlFileItem.PerformClick()
                       Assert.Equal({"15660", "15660"}, answers.Messages)
                       ' The folder is set back and one page is written into it, so the third
                       ' click opens the list form, which names the page by its full path.
                       main.OutputFolderLabel.Text = Path.Combine(Work, "out")
                       File.WriteAllText(Path.Combine(Work, "out", "page.html"), "<p>")
                       main.OpenHtmlFileItem.PerformClick()
                   End Using
                   Assert.Equal({Path.Combine(Work, "out", "page.html")}, listed)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheEditorColoursTheKeywordsFromTheSettings()
        Ui.Run(Sub()
                   ' The keyword list comes from key 17283 in section 17270, here holding the
                   ' single word print.
                   Dim main As frmMain = RunTests.OpenWithPaths("[17270]", "17283=print")
                   main.CodeEditor.Text = "x print PRINT"
                   Dim box As RichTextBox = main.CodeEditor
                   ' In "x print PRINT", offset 2 length 5 is print and offset 8 length 5 is
                   ' PRINT, and both must be blue, so matching ignores case; the x at offset 0
                   ' must not be coloured.
                   box.Select(2, 5)
                   Assert.Equal(Color.Blue.ToArgb(), box.SelectionColor.ToArgb())
                   box.Select(8, 5)
                   Assert.Equal(Color.Blue.ToArgb(), box.SelectionColor.ToArgb())
                   box.Select(0, 1)
                   Assert.NotEqual(Color.Blue.ToArgb(), box.SelectionColor.ToArgb())
               End Sub)
    End Sub
End Class
