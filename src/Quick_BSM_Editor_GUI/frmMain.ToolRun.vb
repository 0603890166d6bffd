' Runs an external command-line tool from the application folder, with arguments built from the
' form's controls, and streams its output back into the form. OnCustomModeClick checks the paths,
' saves the editor text when no script path is known, disables editing and starts a worker thread.
' RunBuildCommand launches the tool and reads its output asynchronously. Each output line passes
' through OnToolOutputLine to WriteOutputLine, which moves the work onto the UI thread. At the end
' of output it re-enables editing once no process with the tool's name remains, and it may offer
' the output files. The remaining handlers save option changes to one INI section and open menus,
' dialogs and the readme.
Imports System.IO
Imports System.Threading
Imports Helpers

Namespace Quick_BSM_Editor_GUI
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the argument string for the chosen action and starts the tool with no window. It
    ''' returns as soon as asynchronous reading has begun. An action other than the three handled
    ''' leaves infoCommand as Nothing, so the tool starts with no arguments.
    ''' </summary>
    Private Sub RunBuildCommand(action As SharedHelpers.BuildAction)
        Dim infoCommand As String
        If action = SharedHelpers.BuildAction.Compile Then
            ' Compile joins the five prefixed text boxes and the option getters in this fixed
            ' order. Then come the script path, the input file and the output folder, each placed
            ' between two copies of the same encoded string, with other encoded separators between
            ' them.
            infoCommand = GetPrefixedText(Co1TextBox) & GetPrefixedText(Co2TextBox) & GetPrefixedText(Co3TextBox) & GetPrefixedText(Co4TextBox) & GetPrefixedText(Co5TextBox) & GetOptionIValue() & GetOptionGValue() & GetOptionBValue() & GetOptionAValue() & GetArgumentValue() & GetOptionDValue() & GetOptionCValue() & GetOptionEValue() & GetOptionFValue() & GetOptionHValue() & ResourceStrings.ReadEncodedString(13152) & _bsmFilePath & ResourceStrings.ReadEncodedString(13152) & ResourceStrings.ReadEncodedString(13155) & ResourceStrings.ReadEncodedString(13152) & InputFileLabel.Text & ResourceStrings.ReadEncodedString(13152) & ResourceStrings.ReadEncodedString(13158) & OutputFolderLabel.Text & ResourceStrings.ReadEncodedString(13152)
        ElseIf action = SharedHelpers.BuildAction.Analyze Then
            ' Analyze passes only the script path, the input file and the output folder. It uses
            ' its own leading string and a different separator between the paths.
            infoCommand = (ResourceStrings.ReadEncodedString(13163) & _bsmFilePath & ResourceStrings.ReadEncodedString(13178) & InputFileLabel.Text & ResourceStrings.ReadEncodedString(13178) & OutputFolderLabel.Text & ResourceStrings.ReadEncodedString(13152))
        ElseIf action = SharedHelpers.BuildAction.Help Then
            infoCommand = ResourceStrings.ReadEncodedString(13185)
        End If

        ' The Process object is not kept in a field here; OnToolOutputLine disposes it when output
        ' ends.
        Dim myProcess As New Process()
        myProcess.StartInfo.FileName = Application.StartupPath & ResourceStrings.ReadEncodedString(12673)
        myProcess.StartInfo.Arguments = infoCommand
        ' Redirecting output requires UseShellExecute to be False. Standard error is not
        ' redirected, so only standard output reaches the form.
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.RedirectStandardOutput = True
        myProcess.StartInfo.CreateNoWindow = True
        AddHandler myProcess.OutputDataReceived, AddressOf OnToolOutputLine
        myProcess.Start()
        ' Reading starts only after Start. Each line, and a final Nothing when the stream closes,
        ' arrives through OnToolOutputLine.
        myProcess.BeginOutputReadLine()
    End Sub

    ''' <summary>
    ''' Runs on a background reading thread, not the UI thread. Every line, including the final
    ''' Nothing, is passed on to WriteOutputLine; for the final Nothing, the cleanup happens first.
    ''' </summary>
    Public Sub OnToolOutputLine(sender As Object, e As DataReceivedEventArgs)
        If e.Data Is Nothing Then
            ' The output has ended, but the tool may not have exited yet. A wait with no time
            ' limit would also wait for this very output to end, so it is given one.
            Dim tool As Process = DirectCast(sender, Process)
            tool.WaitForExit(Integer.MaxValue)
            RemoveHandler tool.OutputDataReceived, AddressOf OnToolOutputLine
            tool.Dispose()
        End If
        ' On the last event this call comes after the disposal, so the end signal still reaches
        ' WriteOutputLine and triggers the finishing steps there.
        WriteOutputLine(e.Data)
    End Sub


    ''' <summary>
    ''' Appends one line of tool output to a text box or, when Message compares equal to Nothing,
    ''' runs the finishing steps. In Visual Basic an empty string compares equal to Nothing, so an
    ''' empty output line also takes the finishing branch. Any exception is shown in a message box.
    ''' </summary>
    Private Sub WriteOutputLine(Message As String)

        Try
            If Message <> Nothing Then 'Thread Safe function

                ' Invoke blocks the reading thread until the UI thread has appended the line, so
                ' lines arrive in order.
                If InvokeRequired Then
                    Invoke(New LogLineDelegate(AddressOf WriteOutputLine), Message)
                Else

                    ' DebugWindowCheckBox sends output to the debug window instead of the main output box.
                    If DebugWindowCheckBox.Checked <> True Then
                        ' The line reader strips line breaks, so each line gets the encoded line
                        ' ending added back.
                        OutputTextBox.AppendText(Message & ResourceStrings.ReadEncodedString(13204))
                    Else
                        ' frmDebug is the default My.Forms instance, so lines build up in the same
                        ' window across runs.
                        My.Forms.frmDebug.txtDebug.AppendText(Message & ResourceStrings.ReadEncodedString(13204))
                    End If
                End If
            ElseIf InvokeRequired Then
                ' The end of the output also arrives on the reader thread; the controls and the
                ' file picker belong to the UI thread.
                Invoke(New LogLineDelegate(AddressOf WriteOutputLine), Message)
            Else

                ' If any process with the tool's name is still running, the finishing steps are
                ' skipped and editing stays disabled. For example, with two tool processes
                ' running, the first end signal finds one left and does nothing.
                Dim isCode = Process.GetProcessesByName(ResourceStrings.ReadEncodedString(12351))
                If isCode.Count < 1 Then

                    EnableEditing()

                    Dim d As New IO.DirectoryInfo(OutputFolderLabel.Text)
                    ' If the output folder is missing, GetFiles throws and the catch below shows
                    ' the message instead of the file list.
                    Dim Files As IO.FileInfo() = d.GetFiles()

                    Dim stringList As New List(Of String)

                    ' Full paths are collected for the selection dialog. GetFiles lists only the
                    ' top level of the folder, so files in subfolders are not included.
                    For Each fi As FileInfo In Files
                        stringList.Add(fi.FullName)
                    Next


                    ' The dialog opens only when the option is on and the folder holds at least
                    ' one file. ShowDialog keeps the UI thread here until the dialog closes.
                    If HtmlViewCheckBox.Checked = True AndAlso Files.Length > 0 Then
                        Dim newFe = New frmSelectHTML(stringList)
                        newFe.ShowDialog()
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub OnExitClick(sender As Object, e As EventArgs) Handles ExitItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Starts a build from the current paths after a Yes/No confirmation. Both branches disable
    ''' editing before starting the worker thread. Editing is re-enabled later by the end-of-output
    ''' handling or by the stop button.
    ''' </summary>
    Private Sub OnCustomModeClick(sender As Object, e As EventArgs) Handles CustomModeButton.Click

        OutputTextBox.Clear()

        ' The paths must exist before anything is saved or run; a script path only when one is
        ' known, as the save dialog below asks for it otherwise.
        Dim ProceedWithCompile As Boolean = (File.Exists(InputFileLabel.Text) AndAlso (_bsmFilePath = Nothing OrElse File.Exists(BsmPathLabel.Text)) AndAlso IO.Directory.Exists(OutputFolderLabel.Text))

        If ProceedWithCompile = True Then
            If MessageBox.Show(ResourceStrings.ReadEncodedString(13209), ResourceStrings.ReadEncodedString(13767), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' With no known script path, the editor text is first saved to a file the user
                ' picks. Cancelling that dialog starts nothing and leaves editing enabled.
                If _bsmFilePath = Nothing Then

                    Dim svfd As New SaveFileDialog
                    svfd.Filter = ResourceStrings.ReadEncodedString(12852)

                    If svfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim sw As New StreamWriter(svfd.FileName)
                        sw.Write(CodeEditor.Text)
                        sw.Close()

                        ' The saved path goes under the same INI key that ShowScriptList writes.
                        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12427), svfd.FileName)

                        DisableEditing()

                        ' _saveThread holds the new thread; starting another build replaces the
                        ' reference without waiting for the earlier thread.
                        _saveThread = New Thread(AddressOf BuildSavedScript)
                        _saveThread.Start()
                    End If
                Else

                    DisableEditing()

                    ' A known script path skips the save and runs BuildExistingScript on its own
                    ' thread.
                    _saveThread = New Thread(AddressOf BuildExistingScript)
                    _saveThread.Start()

                End If

            End If

        Else

            ' Shown when any required path is missing; nothing is saved or started.
            MsgBox(ResourceStrings.ReadEncodedString(12899), MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub OpenScriptListPage(sender As Object, e As EventArgs) Handles MenuItemFifteen.Click
        OpenLink(SharedHelpers.BuildTarget.All)
    End Sub

    ''' <summary>
    ''' The argument box is enabled only while the check is on. Both branches write the current
    ''' check state to the same INI key.
    ''' </summary>
    Private Sub OnArgumentCheckChanged(sender As Object, e As EventArgs) Handles ArgumentCheck.CheckedChanged
        If ArgumentCheck.Checked Then
            ArgumentTextBox.Enabled = True
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5106), ArgumentCheck.Checked)
        Else
            ArgumentTextBox.Enabled = False
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5106), ArgumentCheck.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Both branches store the current check state under the same key, so the saved value follows
    ''' the box either way.
    ''' </summary>
    Private Sub OnOptionBChanged(sender As Object, e As EventArgs) Handles OptionBCheckBox.CheckedChanged
        If OptionBCheckBox.Checked Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5008), OptionBCheckBox.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5008), OptionBCheckBox.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Stores OptionACheckBox's new state under its own key in the same INI section.
    ''' </summary>
    Private Sub OnOptionAChanged(sender As Object, e As EventArgs) Handles OptionACheckBox.CheckedChanged
        If OptionACheckBox.Checked Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5052), OptionACheckBox.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5052), OptionACheckBox.Checked)
        End If
    End Sub

    ''' <summary>
    ''' The text is saved on every change. Write failures are swallowed, so typing is never
    ''' interrupted by a message.
    ''' </summary>
    Private Sub OnArgumentTextChanged(sender As Object, e As EventArgs) Handles ArgumentTextBox.TextChanged
        Try
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12523), ArgumentTextBox.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OpenUpdateDownload(sender As Object, e As EventArgs) Handles MenuItemTen.Click
        OpenLink(SharedHelpers.BuildTarget.Release)
    End Sub

    ''' <summary>
    ''' Stores OptionCCheckBox's new state under its own key in the shared section.
    ''' </summary>
    Private Sub OnOptionCChanged(sender As Object, e As EventArgs) Handles OptionCCheckBox.CheckedChanged
        If OptionCCheckBox.Checked Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4931), OptionCCheckBox.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4931), OptionCCheckBox.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Stores AutoLoadCheckBox's state under a key of its own in the shared section.
    ''' </summary>
    Private Sub OnOptionDChanged(sender As Object, e As EventArgs) Handles AutoLoadCheckBox.CheckedChanged
        If AutoLoadCheckBox.Checked Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4863), AutoLoadCheckBox.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4863), AutoLoadCheckBox.Checked)
        End If
    End Sub

    ''' <summary>
    ''' The stored value is read back by nothing in this file; WriteOutputLine checks the box
    ''' itself.
    ''' </summary>
    Private Sub OnHtmlViewChanged(sender As Object, e As EventArgs) Handles HtmlViewCheckBox.CheckedChanged
        If HtmlViewCheckBox.Checked Then
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4439), HtmlViewCheckBox.Checked)
        Else
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4439), HtmlViewCheckBox.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Loads the readme from the application folder into the output box, replacing its contents. A
    ''' missing file gives an error message instead.
    ''' </summary>
    Private Sub ShowReadme(sender As Object, e As EventArgs) Handles MenuEntry10.Click
        If File.Exists(Application.StartupPath & ResourceStrings.ReadEncodedString(13804)) Then
            OutputTextBox.Text = File.ReadAllText(Application.StartupPath & ResourceStrings.ReadEncodedString(13804))
        Else
            MsgBox(ResourceStrings.ReadEncodedString(13843), MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub OnShowOptionsClick(sender As Object, e As EventArgs) Handles OptionsItem.Click
        My.Forms.frmOptions.ShowDialog()
    End Sub

    ''' <summary>
    ''' Showing and hiding the same default frmDebug instance keeps its text between toggles.
    ''' WriteOutputLine reads this check to decide where lines go.
    ''' </summary>
    Private Sub OnDebugWindowChanged(sender As Object, e As EventArgs) Handles DebugWindowCheckBox.CheckedChanged
        If DebugWindowCheckBox.Checked Then
            My.Forms.frmDebug.Show()
        Else
            My.Forms.frmDebug.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Choosing a file updates the input label, _previousTitle and the INI entry, and the green
    ''' colour marks the path as set. Cancel changes nothing.
    ''' </summary>
    Private Sub OnBrowseFileClick(sender As Object, e As EventArgs) Handles OpenFileButton.Click
        Dim OFD = New OpenFileDialog()
        OFD.Filter = ResourceStrings.ReadEncodedString(13916)
        If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            InputFileLabel.Text = OFD.FileName
            _previousTitle = OFD.FileName
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12477), OFD.FileName)
            InputFileLabel.ForeColor = System.Drawing.Color.Green
        End If
    End Sub

    ''' <summary>
    ''' The chosen folder must still exist when OnCustomModeClick runs, and WriteOutputLine later
    ''' lists its files.
    ''' </summary>
    Private Sub OnBrowseFolderClick(sender As Object, e As EventArgs) Handles OutputFolderButton.Click
        Dim FBD = New FolderBrowserDialog
        If FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OutputFolderLabel.Text = FBD.SelectedPath
            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12498), FBD.SelectedPath)
            OutputFolderLabel.ForeColor = System.Drawing.Color.Green
        End If
    End Sub


    Private Sub OnKillProcessesClick(sender As Object, e As EventArgs) Handles StopButton.Click
        ' Get process reference.
        Try
            ' Kills every process with the tool's name, including ones this editor did not start.
            ' One that has exited meanwhile is passed over; any other failure is shown and skips
            ' the remaining kills and EnableEditing.
            Dim isCode = Process.GetProcessesByName(ResourceStrings.ReadEncodedString(12351))
            For Each oneProcess In isCode
                Try
                    oneProcess.Kill()
                Catch ex As InvalidOperationException
                End Try
            Next

            ' A killed tool still closes its output, so WriteOutputLine's finishing steps may run
            ' again afterwards.
            EnableEditing()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the id and name of every process on the machine to the code editor, not the output
    ''' box. Errors go only to the console.
    ''' </summary>
    Private Sub OnListProcessesClick(sender As Object, e As EventArgs) Handles MenuEntry06.Click
        Try
            Dim sprocess() As Process = Process.GetProcesses()
            For Each oneProc In sprocess
                CodeEditor.AppendText(oneProc.Id.ToString & ResourceStrings.ReadEncodedString(13155) & oneProc.ProcessName & ResourceStrings.ReadEncodedString(13204))
            Next
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After the modal script list closes, a set ScriptSaved flag loads the selected script into
    ''' the editor and makes it the current script path. The next build then skips the save dialog.
    ''' </summary>
    Private Sub ShowScriptList(sender As Object, e As EventArgs) Handles MenuItemSix.Click
        My.Forms.frmBmsScripts.ShowDialog()

        If SharedHelpers.ScriptSaved = True Then
            BsmPathLabel.Text = SharedHelpers.SelectedScriptPath
            CodeEditor.Text = IO.File.ReadAllText(SharedHelpers.SelectedScriptPath)
            _bsmFilePath = SharedHelpers.SelectedScriptPath
            BsmPathLabel.ForeColor = System.Drawing.Color.Green

            SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12427), SharedHelpers.SelectedScriptPath)
        End If

    End Sub
End Class
End Namespace
