''' <summary>Running the extraction tool from the main window, and the windows around it.</summary>
Public Class RunTests

    ''' <summary>
    ''' Input file, script and output folder set in the settings, as a user leaves them; more lines
    ''' replace the keys they name, or follow them.
    ''' </summary>
    Friend Shared Function OpenWithPaths(ParamArray more As String()) As frmMain
        ' The input holds 19 ASCII bytes and the script one line; both are rewritten on each call,
        ' so tests that change them start fresh.
        File.WriteAllBytes(Path.Combine(Work, "input.bin"), System.Text.Encoding.ASCII.GetBytes("HEADER ABC abc 0123"))
        File.WriteAllText(Path.Combine(Work, "script.bms"), "get SIZE long")
        ' A default key is dropped when a line in more has the same name before its first equals
        ' sign, so "12498=" empties the output folder instead of adding a second key; a section
        ' header has no equals sign, matches no key, and the lines after it fall into that
        ' section, so ("[General]", "chbAutoQBMS=True") writes [4029], the three paths, [General],
        ' chbAutoQBMS=True.
        Dim keys As String() = {"12477=" & Path.Combine(Work, "input.bin"), "12427=" & Path.Combine(Work, "script.bms"), "12498=" & Path.Combine(Work, "out")}
        WriteIni(SettingsFile, {"[4029]"}.Concat(keys.Where(Function(k) Not more.Any(Function(m) m.Split("="c)(0) = k.Split("="c)(0)))).Concat(more).ToArray())
        ' frmMain is taken from My.Forms and shown after the file is written, so the window reads
        ' these settings.
        Dim main As frmMain = My.Forms.frmMain
        main.Show()
        Return main
    End Function

    ''' <summary>The tool's output as the log box shows it: each line ends with the line end (13204).</summary>
    Friend Shared Function OutputLines(ByVal text As String) As String()
        ' RemoveEmptyEntries drops the empty piece after the last terminator and any blank line.
        Return text.Split({"13204"}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub ConvertRunsTheToolWithTheOptionsAndGivesEditingBack()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths("12540=RUNWAY7", "5008=True")
                   ' The run goes on in the background: the editor is locked as soon as the click
                   ' returns and unlocked when the run ends, which the wait checks together with
                   ' the 13163 line.
                   main.BuildButton.PerformClick()
                   Assert.False(main.CodeEditor.Enabled)
                   Assert.True(WaitFor(Function() main.OutputTextBox.Text.Contains("13163") AndAlso main.CodeEditor.Enabled))
                   Dim lines As String() = OutputLines(main.OutputTextBox.Text)
                   ' One output line is the command line: it starts with 13155 and the value of
                   ' 12540, holds 13118 because 5008 is set, names the script, and ends with
                   ' 13158, the output folder and 13152.
                   Assert.Contains(lines, Function(l) l.StartsWith("13155RUNWAY7") AndAlso l.Contains("13118") AndAlso l.Contains(Path.Combine(Work, "script.bms")) AndAlso l.EndsWith("13158" & Path.Combine(Work, "out") & "13152"))
                   ' Another line follows 13163 with script, input and output folder joined by
                   ' 13178 and ends with 13152.
                   Assert.Contains(lines, Function(l) l = "13163" & Path.Combine(Work, "script.bms") & "13178" & Path.Combine(Work, "input.bin") & "13178" & Path.Combine(Work, "out") & "13152")
               End Sub)
    End Sub

    <Fact>
    Public Sub ConvertWithoutAScriptAsksWhereToSaveItFirst()
        Ui.Run(Sub()
                   ' The script key is written empty, so Convert has no script to run and must ask
                   ' where to save one first.
                   Dim main As frmMain = OpenWithPaths("12427=")
                   Using answers As New Answers(Click("OK"))
                       ' The save dialog's filter is a hidden string, which the stand-in gives as
                       ' a number; the dialog refuses it, and that shows the dialog was reached.
                       Dim failure As Exception = Record.Exception(Sub() main.BuildButton.PerformClick())
                       Assert.IsType(Of ArgumentException)(failure)
                       Assert.Contains("FileDialog.set_Filter", failure.StackTrace)
                       ' No message box comes up before the dialog is reached.
                       Assert.Empty(answers.Messages)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheEndOfARunOffersTheOutputFilesOnTheWindowsThread()
        Ui.Run(Sub()
                   ' The test expects 4439 set to make a finished run offer the output files;
                   ' page.html is written so that there is one to offer.
                   Dim main As frmMain = OpenWithPaths("4439=True")
                   File.WriteAllText(Path.Combine(Work, "out", "page.html"), "<p>")
                   Dim pickerThread As Integer = 0
                   ' The handler notes the thread the picker form is shown on, then closes it.
                   Using answers As New Answers(Sub(f)
                                                    pickerThread = Threading.Thread.CurrentThread.ManagedThreadId
                                                    f.Close()
                                                End Sub)
                       ' MenuItemFive starts a help run, and the picker comes from the end of that
                       ' run, not from the click itself.
                       main.MenuItemFive.PerformClick()
                       Assert.True(WaitFor(Function() answers.Done))
                   End Using
                   ' The picker must open on the test's window thread, not on a thread that reads
                   ' the tool's output.
                   Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, pickerThread)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomModeAsksFirstAndRunsOnlyOnYes()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   Using answers As New Answers(Click("No"), Click("Yes"))
                       ' The first question is answered No, so nothing runs and the editor stays
                       ' enabled; the second, Yes, starts a run whose output names script.bms
                       ' after 13163.
                       main.CustomModeButton.PerformClick()
                       Assert.True(main.CodeEditor.Enabled)
                       main.CustomModeButton.PerformClick()
                       Assert.Equal(2, answers.Messages.Count)
                   End Using
                   Assert.True(WaitFor(Function() main.OutputTextBox.Text.Contains("13163" & Path.Combine(Work, "script.bms")) AndAlso main.CodeEditor.Enabled))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConvertAndCustomModeRefuseWithoutAnOutputFolder()
        Ui.Run(Sub()
                   ' The output folder points at a path that does not exist.
                   Dim main As frmMain = OpenWithPaths("12498=" & Path.Combine(Work, "missing"))
                   Using answers As New Answers(Click("OK"), Click("OK"))
                       main.BuildButton.PerformClick()
                       main.CustomModeButton.PerformClick()
                       ' Both buttons refuse with 12899 before starting anything, so the editor
                       ' stays enabled and the output box empty.
                       Assert.Equal({"12899", "12899"}, answers.Messages)
                   End Using
                   Assert.True(main.CodeEditor.Enabled)
                   Assert.Equal("", main.OutputTextBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub StopGivesEditingBack()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   main.BuildButton.PerformClick()
                   ' Stop shows only while a run goes on; clicking it unlocks the editor and hides
                   ' the button again.
                   Assert.True(main.StopButton.Visible)
                   main.StopButton.PerformClick()
                   Assert.True(main.CodeEditor.Enabled)
                   Assert.False(main.StopButton.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDebugWindowTakesTheOutputWhileItIsOn()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   ' Checking the box shows frmDebug, and while it is shown the run's output goes
                   ' to its txtDebug box and the main output box stays empty.
                   main.DebugWindowCheckBox.Checked = True
                   Assert.True(My.Forms.frmDebug.Visible)
                   main.BuildButton.PerformClick()
                   Assert.True(WaitFor(Function() My.Forms.frmDebug.txtDebug.Text.Contains("13163") AndAlso main.CodeEditor.Enabled))
                   Assert.Equal("", main.OutputTextBox.Text)
                   main.DebugWindowCheckBox.Checked = False
                   Assert.False(My.Forms.frmDebug.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheStatusBarShowsTheCommandLine()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths("12555=DATE9")
                   ' The status label fills by itself after the window opens, so it is polled: it
                   ' must start with 13155 and the value of 12555 and name the input file.
                   Assert.True(WaitFor(Function() main.StatusLabel.Text.StartsWith("13155DATE9") AndAlso main.StatusLabel.Text.Contains(Path.Combine(Work, "input.bin"))))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheToolCheckSaysWhetherTheToolIsThere()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   Using answers As New Answers(Click("OK"), Click("OK"))
                       main.MenuItemEight.PerformClick()
                       ' The first check finds the tool and reports 12712; with its file deleted,
                       ' the second reports 12767.
                       File.Delete(Application.StartupPath & "12673")
                       main.MenuItemEight.PerformClick()
                       Assert.Equal({"12712", "12767"}, answers.Messages)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCommandListAndTheBareRunShowWhatTheToolPrints()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   main.QuickListItem.PerformClick()
                   ' The quick list must show exactly 15655 once surrounding whitespace is
                   ' trimmed.
                   Assert.Equal("15655", main.OutputTextBox.Text.Trim())
                   Using answers As New Answers(Click("OK"), Click("OK"))
                       main.DemoItem.PerformClick()
                       ' The bare run's usage text arrives as a single message box.
                       Assert.StartsWith("usage:", answers.Messages.Single())
                       ' A tool that prints more than a pipe holds, on both streams, is read to its end.
                       File.WriteAllText(Application.StartupPath & "12673", "#!/bin/sh" & vbLf & "if timeout 10 sh -c 'seq 20000; seq 20000 >&2'; then echo finished; fi" & vbLf)
                       ' chmod makes the script runnable, which ties this step to a Unix-like
                       ' system.
                       Process.Start("chmod", "+x " & Application.StartupPath & "12673").WaitForExit()
                       main.DemoItem.PerformClick()
                       ' Messages(1) is the second bare run's box, whose text must end with the
                       ' last number and finished.
                       Assert.EndsWith("20000" & vbLf & "finished" & vbLf, answers.Messages(1))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheProcessListGoesIntoTheEditor()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   ' The editor is cleared first, so every line checked comes from the process
                   ' list.
                   main.CodeEditor.Clear()
                   main.MenuEntry06.PerformClick()
                   ' Each process line is expected as its id, 13155 and its name; the test's own
                   ' process must be among them.
                   Assert.Contains(OutputLines(main.CodeEditor.Text), Function(l) l = Process.GetCurrentProcess().Id & "13155" & Process.GetCurrentProcess().ProcessName)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpRunsTheToolWithItsHelpArgument()
        Ui.Run(Sub()
                   Dim main As frmMain = OpenWithPaths()
                   main.MenuItemFive.PerformClick()
                   ' The help run's whole output is one line, 13185, followed by the terminator
                   ' OutputLines splits on.
                   Assert.True(WaitFor(Function() main.OutputTextBox.Text = "1318513204"))
               End Sub)
    End Sub
End Class
