' Restores the form's saved settings from the shared INI file at start-up, lets the user clear the
' remembered input file, and starts builds of the script in the code editor. Every setting sits in
' one section, and the section name and all keys come from ResourceStrings.ReadEncodedString, so a
' read and a write only meet when they use the same encoded ids. A build first checks that the
' input file and output folder exist. It may save the editor text to a new script file, locks
' editing, and then runs on a new thread that hands each build command back to the UI thread with
' Invoke. The option getters turn checkbox states into command-line fragments, and each returns an
' empty string when its box is unchecked.
#Region "Imports"

Imports System.IO
Imports Helpers

#End Region

Namespace Quick_BSM_Editor_GUI
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Variables"

    ''' <summary>
    ''' A delegate type that takes one message string, in the shape Invoke needs to hand a log line
    ''' to the UI thread.
    ''' </summary>
    Private Delegate Sub LogLineDelegate(Message As String)

#End Region

#Region "Controls"

    ''' <summary>
    ''' These five text boxes are filled at load from their own settings keys, Co1 through Co5.
    ''' </summary>
    Friend WithEvents Co2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Co1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Co4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Co5TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Co3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents HtmlViewCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' LoadSettings starts this timer only when the auto-save flag is set and a script path was
    ''' read. Its interval comes from settings in seconds.
    ''' </summary>
    Friend WithEvents AutoSaveTimer As System.Windows.Forms.Timer

#End Region


    ''' <summary>
    ''' Handles the form's Load event. Each path is shown green when it exists on disk and red
    ''' otherwise. Only an existing script file is read into the editor.
    ''' </summary>
    Private Sub LoadSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        StatusTimer.Start()

        ' With the sidebar hidden, the group box, editor and output box are widened to the form
        ' width less 60 pixels. An 860-pixel form gives each a width of 800, and the heights stay
        ' as they were.
        If Not SidebarGroupBox.Visible = True Then

            MainGroupBox.Size = New Point(Me.Size.Width - 60, Me.MainGroupBox.Size.Height)
            CodeEditor.Size = New Point(Me.Size.Width - 60, CodeEditor.Height)
            OutputTextBox.Size = New Point(Me.Size.Width - 60, OutputTextBox.Height)

        End If

        ' The build runs on threads started in OnConvertClick, which hand their work on the controls
        ' to the UI thread. With this set to False, WinForms no longer checks which thread
        ' touches a control.
        Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        ' Appends VersionText to the window title. A loaded project's file name follows it.
        Text += SharedHelpers.VersionText
        ' Saved before any file name is added, so it holds the title with the version only.
        _baseTitle = Text

        ' The label keeps the stored path even when the file is gone, and the colour below shows
        ' which case applies.
        InputFileLabel.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12477))
        _previousTitle = LabelThree.Text

        If File.Exists(InputFileLabel.Text) Then
            InputFileLabel.ForeColor = Color.Green
        Else
            InputFileLabel.ForeColor = Color.Red
        End If

        ' _bsmFilePath keeps the stored path whether or not the file exists. The editor text and
        ' BsmPathLabel are only set when it does.
        _bsmFilePath = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12427))

        If File.Exists(_bsmFilePath) Then
            CodeEditor.Text = File.ReadAllText(_bsmFilePath)
            BsmPathLabel.Text = _bsmFilePath
            BsmPathLabel.ForeColor = Color.Green
        Else
            BsmPathLabel.ForeColor = Color.Red
        End If

        OutputFolderLabel.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12498))

        ' _archivePath is only assigned when the folder exists, so a missing folder leaves it at
        ' its previous value.
        If Directory.Exists(OutputFolderLabel.Text) Then
            _archivePath = OutputFolderLabel.Text
            OutputFolderLabel.ForeColor = Color.Green
        Else
            OutputFolderLabel.ForeColor = Color.Red
        End If

        ' All option reads share one Try. The first read that throws skips every later setting,
        ' including the auto-save setup, and its message is shown in a box.
        Try
            OptionACheckBox.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5052))
            OptionBCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5008))
            ArgumentCheck.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(5106))
            ArgumentTextBox.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12523))
            OptionCCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4931))
            AutoLoadCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4863))
            BackupCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4755))
            OptionCheckOne.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4669))
            NinthOptionCheck.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4587))
            EighthOptionCheck.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4493))
            HtmlViewCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(4439))

            Co1TextBox.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12540))
            Co2TextBox.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12555))
            Co3TextBox.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12570))
            Co4TextBox.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12585))
            Co5TextBox.Text = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12600))


            ' Auto-save is armed only when its flag is true and a script path was read. The stored
            ' value is in seconds, so 30 gives 30000 ms. A value of zero or less makes the
            ' Interval setter throw, and the Catch then leaves the timer stopped. Both statements
            ' after the colon belong to the single-line If.
            If SharedHelpers.IniFile.ReadBoolean(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12615)) And Not _bsmFilePath = Nothing Then AutoSaveTimer.Interval = (SharedHelpers.IniFile.ReadInteger(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12638)) * 1000) : AutoSaveTimer.Start()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the remembered input file on screen and in settings. It writes an empty string under
    ''' the same key LoadSettings reads, so the next start shows an empty red label.
    ''' </summary>
    Private Sub ForgetInputFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemEleven.Click

        _previousTitle = Nothing
        InputFileLabel.Text = Nothing
        InputFileLabel.ForeColor = Color.Red
        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12477), "")


    End Sub

    ''' <summary>
    ''' Reports whether the file exists under the start-up folder. It uses the same encoded relative
    ''' path that RunExecutableOutput launches.
    ''' </summary>
    Private Sub CheckInstallation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemEight.Click

        If File.Exists(Application.StartupPath & ResourceStrings.ReadEncodedString(12673)) Then

            MsgBox(ResourceStrings.ReadEncodedString(12712), MsgBoxStyle.Information)

        Else

            MsgBox(ResourceStrings.ReadEncodedString(12767), MsgBoxStyle.Critical)

        End If

    End Sub

    Private Sub ShowHexEditor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemThirteen.Click

        frmMainHEX.Show()

        ' An empty label counts as Nothing, so after ForgetInputFile the hex editor opens without a
        ' file.
        If Not InputFileLabel.Text = Nothing Then

            frmMainHEX.OpenRun(InputFileLabel.Text)

        End If

    End Sub

    ''' <summary>
    ''' Runs the Help action through RunBuildCommand directly on the UI thread, without locking
    ''' editing as a build does.
    ''' </summary>
    Private Sub RunToolHelp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFive.Click

        RunBuildCommand(SharedHelpers.BuildAction.Help)

    End Sub

    ''' <summary>
    ''' Clears the output, validates the paths, and then starts the build on a new thread. If the
    ''' user cancels the save dialog, nothing starts and editing stays enabled.
    ''' </summary>
    Private Sub OnConvertClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildButton.Click

        OutputTextBox.Clear()

        ' The input file and the output folder must exist before a build starts, and so must the
        ' loaded script path when there is one. BsmPathLabel is only filled at load when its file
        ' exists. With no script path, the save dialog below asks for one.
        If File.Exists(InputFileLabel.Text) AndAlso (_bsmFilePath = Nothing OrElse File.Exists(BsmPathLabel.Text)) AndAlso Directory.Exists(OutputFolderLabel.Text) Then

            If _bsmFilePath = Nothing Then

                Dim saveDialog As New SaveFileDialog
                saveDialog.Filter = ResourceStrings.ReadEncodedString(12852)

                If saveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' The editor text goes to the chosen file and its path is stored in settings.
                    ' BuildSavedScript reads the path back from there on the worker thread instead
                    ' of receiving it as an argument.
                    Dim writer As New StreamWriter(saveDialog.FileName)
                    writer.Write(CodeEditor.Text)
                    writer.Close()
                    SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12427), saveDialog.FileName)

                    ' Editing is locked before the thread starts, so the script cannot change
                    ' while the build reads it. EnableEditing undoes this and also enables
                    ' DebugWindowCheckBox, which this method does not touch.
                    DisableEditing()
                    ' This thread is kept in the _saveThread field, while the branch below holds
                    ' its thread only in a local variable.
                    _saveThread = New System.Threading.Thread(AddressOf BuildSavedScript)
                    _saveThread.Start()

                End If

            Else

                DisableEditing()
                Dim buildThread As New System.Threading.Thread(AddressOf BuildExistingScript)
                buildThread.Start()

            End If

        Else

            ' Shown when any required path is missing. No thread starts and editing stays enabled.
            MsgBox(ResourceStrings.ReadEncodedString(12899), MsgBoxStyle.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Thread entry for a script that was just saved: takes its path from the settings, then builds.
    ''' </summary>
    Private Sub BuildSavedScript()
        ' Runs on the worker thread. Once the path is reread here, _bsmFilePath is set, so later
        ' clicks take the existing-script branch.
        _bsmFilePath = SharedHelpers.IniFile.ReadString(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12427))
        BuildExistingScript()
    End Sub

    ''' <summary>
    ''' Thread entry for a build. The command is read from the form's controls, so it is built and
    ''' started on the UI thread.
    ''' </summary>
    Private Sub BuildExistingScript()
        ' Invoke blocks this thread until the delegate has returned on the UI thread. So Analyze
        ' is only called after the Compile call has returned.
        Invoke(Sub() RunBuildCommand(SharedHelpers.BuildAction.Compile))
        Invoke(Sub() RunBuildCommand(SharedHelpers.BuildAction.Analyze))
    End Sub

    ''' <summary>
    ''' Returns the encoded fragment when the eighth option is checked and an empty string
    ''' otherwise. The Catch also returns an empty string, so a failure drops the option instead of
    ''' stopping the caller. The getters below follow the same pattern, each for its own checkbox.
    ''' </summary>
    Private Function GetOptionGValue() As Object

        Try
            If EighthOptionCheck.Checked Then
                Return ResourceStrings.ReadEncodedString(13055)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by NinthOptionCheck.
    ''' </summary>
    Private Function GetOptionHValue() As Object

        Try
            If NinthOptionCheck.Checked Then
                Return ResourceStrings.ReadEncodedString(13064)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by OptionCheckOne.
    ''' </summary>
    Private Function GetOptionEValue() As Object

        Try
            If OptionCheckOne.Checked Then
                Return ResourceStrings.ReadEncodedString(13073)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by BackupCheckBox.
    ''' </summary>
    Private Function GetOptionFValue() As Object

        Try
            If BackupCheckBox.Checked Then
                Return ResourceStrings.ReadEncodedString(13082)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by HtmlViewCheckBox.
    ''' </summary>
    Private Function GetOptionIValue() As Object

        Try
            If HtmlViewCheckBox.Checked Then
                Return ResourceStrings.ReadEncodedString(13091)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by AutoLoadCheckBox.
    ''' </summary>
    Private Function GetOptionDValue() As Object

        Try
            If AutoLoadCheckBox.Checked Then
                Return ResourceStrings.ReadEncodedString(13100)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by OptionCCheckBox.
    ''' </summary>
    Private Function GetOptionCValue() As Object

        Try
            If OptionCCheckBox.Checked Then
                Return ResourceStrings.ReadEncodedString(13109)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by OptionBCheckBox.
    ''' </summary>
    Private Function GetOptionBValue() As Object

        Try
            If OptionBCheckBox.Checked Then
                Return ResourceStrings.ReadEncodedString(13118)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, driven by OptionACheckBox.
    ''' </summary>
    Private Function GetOptionAValue() As Object

        Try
            If OptionACheckBox.Checked Then
                Return ResourceStrings.ReadEncodedString(13127)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' When enabled, places the user's argument text between two encoded strings. An empty text box
    ''' still yields both of those strings joined together.
    ''' </summary>
    Private Function GetArgumentValue() As Object

        Try
            If ArgumentCheck.Checked Then
                Return ResourceStrings.ReadEncodedString(13136) & ArgumentTextBox.Text & ResourceStrings.ReadEncodedString(13147)
            End If
            Return ""
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Locks the editor and every button that could change the script or start another build, and
    ''' shows StopButton in their place.
    ''' </summary>
    Private Sub DisableEditing()

        CodeEditor.Enabled = False
        OpenFileButton.Enabled = False
        BuildButton.Enabled = False
        CustomModeButton.Enabled = False
        StopButton.Visible = True

    End Sub

    ''' <summary>
    ''' The reverse of DisableEditing, which also enables DebugWindowCheckBox.
    ''' </summary>
    Private Sub EnableEditing()

        CodeEditor.Enabled = True
        DebugWindowCheckBox.Enabled = True
        OpenFileButton.Enabled = True
        BuildButton.Enabled = True
        CustomModeButton.Enabled = True
        StopButton.Visible = False

    End Sub

    ''' <summary>
    ''' Starts the executable without a window, blocks until it exits, and returns everything it
    ''' wrote to standard output. Standard error is not redirected.
    ''' </summary>
    Private Function RunExecutableOutput() As String

        Dim proc As New Process()
        Dim startInfo As New ProcessStartInfo(Application.StartupPath & ResourceStrings.ReadEncodedString(12673))
        startInfo.UseShellExecute = False
        startInfo.RedirectStandardOutput = True
        startInfo.CreateNoWindow = True
        proc.StartInfo = startInfo
        proc.Start()

        Dim output As String
        ' Standard output is read to the end before WaitForExit. That way the process cannot stall
        ' on a full output pipe while this method waits for it to exit.
        Using reader As StreamReader = proc.StandardOutput
            output = reader.ReadToEnd()
        End Using
        proc.WaitForExit()
        proc.Dispose()

        Return output

    End Function

End Class
End Namespace
