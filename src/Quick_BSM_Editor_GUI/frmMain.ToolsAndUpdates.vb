Imports System.IO
Imports System.Threading
Imports System.Text.Encoding
Imports System.Text.RegularExpressions
Imports Helpers


Namespace Quick_BSM_Editor_GUI
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The latest version is fetched on the UI thread before the message box appears, so the form
    ''' waits for that call to return.
    ''' </summary>
    Private Sub ShowLatestVersion(sender As Object, e As EventArgs) Handles MenuEntry08.Click
        MsgBox(ResourceStrings.ReadEncodedString(13957) & SharedHelpers.FetchLatestVersion(), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Runs the tool with an empty argument string and shows whatever it prints in one message box
    ''' once it has exited; the form stays blocked until then.
    ''' </summary>
    Private Sub RunToolWithoutArguments(sender As Object, e As EventArgs) Handles DemoItem.Click

        Dim p As New Process()
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.RedirectStandardError = True

        p.StartInfo.FileName = Application.StartupPath & ResourceStrings.ReadEncodedString(12673)
        p.StartInfo.Arguments = ""
        p.StartInfo.CreateNoWindow = True
        p.Start()
        ' Both pipes are read while the tool runs, so it never waits on a full one: the error
        ' stream is read and left unshown, the output is read to its end before the wait.
        p.BeginErrorReadLine()
        ' ReadToEnd returns only when the tool closes its output, so by the next line there is
        ' nothing left to read and WaitForExit only waits for the exit itself.
        Dim y = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        p.Dispose()
        MsgBox(y)

    End Sub

    ''' <summary>
    ''' The same check and the same message guard three menu entries. The path is copied into
    ''' SharedHelpers only after File.Exists succeeds, and the modal dialog opens right after that.
    ''' </summary>
    Private Sub ShowMd5Window(sender As Object, e As EventArgs) Handles MenuEntry01.Click
        If File.Exists(InputFileLabel.Text) Then
            SharedHelpers.InputFilePath = InputFileLabel.Text
            frmScriptRunning.ShowDialog()
        Else
            MsgBox(ResourceStrings.ReadEncodedString(14026), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub ShowSizeWindow(sender As Object, e As EventArgs) Handles MenuEntry04.Click
        If File.Exists(InputFileLabel.Text) Then
            SharedHelpers.InputFilePath = InputFileLabel.Text
            frmLocationPusher.ShowDialog()
        Else
            MsgBox(ResourceStrings.ReadEncodedString(14026), MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' This handler and the three below it follow the pattern of the first file's option handlers,
    ''' each with its own key in the same settings section.
    ''' </summary>
    Private Sub OnOptionFChanged(sender As Object, e As EventArgs) Handles BackupCheckBox.CheckedChanged
        If BackupCheckBox.Checked = True Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4755), BackupCheckBox.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4755), BackupCheckBox.Checked)
        End If

    End Sub

    Private Sub OnOptionEChanged(sender As Object, e As EventArgs) Handles OptionCheckOne.CheckedChanged
        If OptionCheckOne.Checked = True Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4669), OptionCheckOne.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4669), OptionCheckOne.Checked)
        End If
    End Sub

    Private Sub OnOptionHChanged(sender As Object, e As EventArgs) Handles NinthOptionCheck.CheckedChanged
        If NinthOptionCheck.Checked = True Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4587), NinthOptionCheck.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4587), NinthOptionCheck.Checked)
        End If
    End Sub

    Private Sub OnOptionGChanged(sender As Object, e As EventArgs) Handles EighthOptionCheck.CheckedChanged
        If EighthOptionCheck.Checked = True Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4493), EighthOptionCheck.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4493), EighthOptionCheck.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every file directly inside a fixed folder under the startup path, but only after a
    ''' Yes answer. Subfolders are left in place, and a file that cannot be deleted throws out of
    ''' the loop.
    ''' </summary>
    Private Sub ClearCache(sender As Object, e As EventArgs) Handles MenuItemNine.Click

        Dim r As Boolean = MessageBox.Show(ResourceStrings.ReadEncodedString(14079), ResourceStrings.ReadEncodedString(10161), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes

        If r = True Then
            Dim a As String
            Dim files() As String = IO.Directory.GetFiles(Application.StartupPath & ResourceStrings.ReadEncodedString(1420))
            For Each a In files
                System.IO.File.Delete(a)
            Next
        Else

        End If
    End Sub

    ''' <summary>
    ''' Blanks the script path label and writes that empty text under the key that holds the saved
    ''' script path, so the stored path is cleared too. Any exception is swallowed.
    ''' </summary>
    Private Sub ForgetScript(sender As Object, e As EventArgs) Handles MenuItemFour.Click
        Try
            BsmPathLabel.Text = vbNullString

            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12427), BsmPathLabel.Text)
            CodeEditor.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ShowCutterWindow(sender As Object, e As EventArgs) Handles MenuEntry07.Click
        If File.Exists(InputFileLabel.Text) Then
            SharedHelpers.InputFilePath = InputFileLabel.Text
            frmScriptEditor.ShowDialog()
        Else
            MsgBox(ResourceStrings.ReadEncodedString(14026), MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Restyles only the range that changed, so each edit costs work for that range and not for the
    ''' whole document.
    ''' </summary>
    Private Sub HighlightSyntax(e As FastColoredTextBoxNS.TextChangedEventArgs)
        ' Parentheses form the first bracket pair. The backslash is both the opening and the
        ' closing character of the second pair.
        CodeEditor.LeftBracket = "("c
        CodeEditor.RightBracket = ")"c
        CodeEditor.LeftBracket2 = "\"c
        CodeEditor.RightBracket2 = "\"c
        ' All six styles are removed from the range first, so text that no longer matches a
        ' pattern loses its old colour.
        e.ChangedRange.ClearStyle(_blueStyle, _boldUnderlineStyle, _grayStyle, _bracketStyle, _commentStyle, _brownItalicStyle)
        e.ChangedRange.SetStyle(_brownItalicStyle, ResourceStrings.ReadEncodedString(14186))
        e.ChangedRange.SetStyle(_commentStyle, ResourceStrings.ReadEncodedString(14209), RegexOptions.Multiline)
        e.ChangedRange.SetStyle(_commentStyle, ResourceStrings.ReadEncodedString(14218), RegexOptions.Multiline)
        e.ChangedRange.SetStyle(_commentStyle, ResourceStrings.ReadEncodedString(14229), RegexOptions.Singleline Or RegexOptions.RightToLeft)
        e.ChangedRange.SetStyle(_bracketStyle, ResourceStrings.ReadEncodedString(14268))
        e.ChangedRange.SetStyle(_grayStyle, ResourceStrings.ReadEncodedString(14379), RegexOptions.Multiline)
        e.ChangedRange.SetStyle(_boldUnderlineStyle, ResourceStrings.ReadEncodedString(14430))
        ' The keyword pattern is applied twice, once as read and once upper-cased, so both
        ' spellings of each keyword turn blue.
        e.ChangedRange.SetStyle(_blueStyle, SharedHelpers.ReadKeywords())
        e.ChangedRange.SetStyle(_blueStyle, SharedHelpers.ReadKeywords().ToUpper())
        ' Old folding markers are cleared before the four start/end pairs are set, so markers do
        ' not pile up when the same range is edited again.
        e.ChangedRange.ClearFoldingMarkers()
        e.ChangedRange.SetFoldingMarkers(ResourceStrings.ReadEncodedString(14531), ResourceStrings.ReadEncodedString(14534))
        e.ChangedRange.SetFoldingMarkers(ResourceStrings.ReadEncodedString(14537), ResourceStrings.ReadEncodedString(14548))
        e.ChangedRange.SetFoldingMarkers(ResourceStrings.ReadEncodedString(14561), ResourceStrings.ReadEncodedString(14588))
        e.ChangedRange.SetFoldingMarkers(ResourceStrings.ReadEncodedString(14611), ResourceStrings.ReadEncodedString(14618))


    End Sub



    ''' <summary>
    ''' Fires on every text change in the editor, including text set from code such as a loaded
    ''' script or the process list.
    ''' </summary>
    Private Sub OnCodeTextChanged(sender As Object, e As FastColoredTextBoxNS.TextChangedEventArgs) Handles CodeEditor.TextChanged
        HighlightSyntax(e)
    End Sub

    ''' <summary>
    ''' Reads the same settings key that CheckForUpdates compares against and
    ''' DownloadAndInstallUpdate writes after an update.
    ''' </summary>
    Private Sub ShowInstalledVersion(sender As Object, e As EventArgs) Handles MenuEntry03.Click
        Dim ver As String = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(14625))
        MsgBox(ResourceStrings.ReadEncodedString(14640) & ver, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Runs on the thread started by StartUpdateCheck, so text goes to OutputTextBox through
    ''' Invoke.
    ''' </summary>
    Private Sub CheckForUpdates()
        Dim CheckVer As String = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(14625))
        Dim LatestVer As String = SharedHelpers.FetchLatestVersion()
        ' With no latest version known (the download failed and said so), nothing is offered.
        If LatestVer = Nothing Then Return
        ' The comparison trims both values, so stray whitespace around the stored or fetched
        ' version does not count as a difference. For example, "1.2 " and "1.2" are treated as
        ' equal.
        If Not CheckVer.Trim = LatestVer.Trim Then
            If MessageBox.Show(ResourceStrings.ReadEncodedString(14697), ResourceStrings.ReadEncodedString(14806), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(14829)))
                ' UpdateQBMS starts yet another thread, so this check thread ends while the
                ' download goes on.
                UpdateQBMS()
            Else
                Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(14864)))
            End If
        Else
            Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(14905)))
        End If
    End Sub

    ''' <summary>
    ''' The start message is appended directly because this handler runs on the UI thread. The
    ''' network check is moved to a worker thread so the form keeps responding.
    ''' </summary>
    Private Sub StartUpdateCheck(sender As Object, e As EventArgs) Handles MenuEntry12.Click
        OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(14996))
        Dim T As New Threading.Thread(AddressOf CheckForUpdates)
        T.Start()
    End Sub


    Public Sub UpdateQBMS()
        Dim T As New Threading.Thread(AddressOf DownloadAndInstallUpdate)
        T.Start()
    End Sub


    ''' <summary>
    ''' Every step below runs in sequence on a worker thread. If any step throws, the message is
    ''' shown and the remaining steps are skipped, but the steps already done stay done.
    ''' </summary>
    Private Sub DownloadAndInstallUpdate()
        Try
            Dim newPath As String
            Dim downloadurl As String = ResourceStrings.ReadEncodedString(15073)
            Dim tempPath As String = Application.StartupPath & ResourceStrings.ReadEncodedString(15170)
            ' Any earlier download is removed first, because My.Computer.Network.DownloadFile
            ' without overwrite throws when the target file already exists.
            If File.Exists(tempPath) Then
                File.Delete(tempPath)
            End If
            Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(15207)))
            My.Computer.Network.DownloadFile(downloadurl, tempPath)
            ' The archive is extracted into the folder that contains the downloaded file.
            Dim fi = FileIO.FileSystem.GetFileInfo(tempPath)
            newPath = fi.Directory.ToString
            Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(15264)))
            ZipExtract.Extract(tempPath, newPath, False)
            SharedHelpers.WaitMilliseconds(200)
            ' Both copies overwrite their targets, since the last argument is True.
            File.Copy(Application.StartupPath & ResourceStrings.ReadEncodedString(15311), Application.StartupPath & ResourceStrings.ReadEncodedString(15348), True)
            File.Copy(Application.StartupPath & ResourceStrings.ReadEncodedString(15387), Application.StartupPath & ResourceStrings.ReadEncodedString(15424), True)
            Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(15463)))
            ' The folder is deleted with all of its contents and then created again empty. The
            ' short waits between the file steps come from SharedHelpers.WaitMilliseconds.
            Directory.Delete(Application.StartupPath & ResourceStrings.ReadEncodedString(15508), True)
            SharedHelpers.WaitMilliseconds(250)
            Directory.CreateDirectory(Application.StartupPath & ResourceStrings.ReadEncodedString(15508))
            Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(15519)))
            ' The version is fetched again and stored as the installed version, so the next
            ' CheckForUpdates finds the stored and fetched values equal.
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(14625), SharedHelpers.FetchLatestVersion())
            Invoke(Sub() OutputTextBox.AppendText(ResourceStrings.ReadEncodedString(15583)))
            MsgBox(ResourceStrings.ReadEncodedString(15622), MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Showing the sidebar narrows the three panels to the form width minus 270, and hiding it sets
    ''' them to the width minus 60. For a form 1000 pixels wide that gives 730 or 940. Heights are
    ''' kept.
    ''' </summary>
    Private Sub ToggleSidebar(sender As Object, e As EventArgs) Handles SidebarButton.Click
        If Not SidebarGroupBox.Visible Then
            MainGroupBox.Size = New Point(Size.Width - 270, MainGroupBox.Size.Height)
            CodeEditor.Size = New Point(Size.Width - 270, CodeEditor.Height)
            OutputTextBox.Size = New Point(Size.Width - 270, OutputTextBox.Height)

            SidebarGroupBox.Visible = True

            SidebarButton.Cursor = Cursors.PanEast
            SidebarButton.Refresh()
        Else
            'Quick Resize
            MainGroupBox.Size = New Point(Size.Width - 60, MainGroupBox.Size.Height)
            CodeEditor.Size = New Point(Size.Width - 60, CodeEditor.Height)
            OutputTextBox.Size = New Point(Size.Width - 60, OutputTextBox.Height)
            ' The cursor is set to point toward the direction the next click will move the
            ' sidebar.
            SidebarButton.Cursor = Cursors.PanWest
            SidebarButton.Refresh()
            SidebarGroupBox.Visible = False
        End If

    End Sub
End Class
End Namespace
