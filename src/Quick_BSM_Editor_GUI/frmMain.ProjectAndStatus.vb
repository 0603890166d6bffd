' The form's status bar, script editor and project settings are linked here through shared fields
' and controls. BrowseForProjectFile stores the chosen file in SharedHelpers.ProjectFilePath, then
' LoadIniFile copies its paths, check boxes and five text fields into the controls and into
' _bsmFilePath and _archivePath. Edits in the five Co text boxes are written through
' SharedHelpers.IniFile. On each tick, StatusTimer rebuilds the status line from these controls
' and AutoSaveTimer writes the editor text to _bsmFilePath. ConfirmAndReset clears what
' LoadIniFile set, and the remaining handlers open dialogs, links or the output folder, or capture
' a helper process's output.
Imports System.IO
Imports Helpers
Imports Quick_BSM_Editor_GUI.clsInI

Namespace Quick_BSM_Editor_GUI
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub UpdateStatusText(ByVal sender As Object, ByVal e As EventArgs) Handles StatusTimer.Tick
        ' The status line is rebuilt from scratch on every tick, in this fixed order. An empty Co
        ' box adds nothing, because GetPrefixedText returns "" for it. The same resource string
        ' 13152 is placed before and after the script path, the input file label and the output
        ' folder label.
        StatusLabel.Text = GetPrefixedText(Co1TextBox) & GetPrefixedText(Co2TextBox) & GetPrefixedText(Co3TextBox) & GetPrefixedText(Co4TextBox) & GetPrefixedText(Co5TextBox) & GetOptionIValue() & GetOptionGValue() & GetOptionBValue() & GetOptionAValue() & GetArgumentValue() & GetOptionDValue() & GetOptionCValue() & GetOptionEValue() & GetOptionFValue() & GetOptionHValue() & ResourceStrings.ReadEncodedString(13152) & _bsmFilePath & ResourceStrings.ReadEncodedString(13152) & ResourceStrings.ReadEncodedString(13155) & ResourceStrings.ReadEncodedString(13152) & InputFileLabel.Text & ResourceStrings.ReadEncodedString(13152) & ResourceStrings.ReadEncodedString(13158) & OutputFolderLabel.Text & ResourceStrings.ReadEncodedString(13152)
    End Sub

    Private Sub OpenOutputFolder(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntry13.Click
        ' Unlike ShowHtmlFileSelector, this does not check that the folder exists before starting
        ' it.
        Process.Start(OutputFolderLabel.Text)
    End Sub

    ''' <summary>
    ''' Runs the helper with no window and copies everything it prints into OutputTextBox.
    ''' </summary>
    Private Sub RunProcessAndCapture(ByVal sender As Object, ByVal e As EventArgs) Handles QuickListItem.Click
        Dim myProcess As New Process

        ' The helper's path is plain string concatenation onto Application.StartupPath.
        Dim myProcessInfo As New ProcessStartInfo(Application.StartupPath & ResourceStrings.ReadEncodedString(12673))

        ' Redirecting standard output requires UseShellExecute to be False.
        myProcessInfo.UseShellExecute = False

        myProcessInfo.Arguments = ResourceStrings.ReadEncodedString(15655)

        myProcessInfo.RedirectStandardOutput = True
        myProcessInfo.CreateNoWindow = True

        myProcess.StartInfo = myProcessInfo

        myProcess.Start()

        Dim myString As String
        Using myStreamReader As StreamReader = myProcess.StandardOutput
            ' ReadToEnd blocks the UI thread until the helper closes its output, so the form does
            ' not respond while the helper runs.
            myString = myStreamReader.ReadToEnd
        End Using
        myProcess.Dispose()

        OutputTextBox.Text = myString

    End Sub

    Private Sub OnCo1TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Co1TextBox.TextChanged
        ' Each Co box saves under section 4029 with its own key. LoadIniFile reads the same keys
        ' (12540 to 12600) but under section 16065.
        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12540), Co1TextBox.Text)
    End Sub

    Private Sub OnCo2TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Co2TextBox.TextChanged
        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12555), Co2TextBox.Text)
    End Sub

    ''' <summary>
    ''' With no declared return type, the function returns Object. For example, a box holding "x"
    ''' gives the 13155 prefix followed by "x", while an empty box gives "" and so no prefix.
    ''' </summary>
    Private Function GetPrefixedText(ByVal aText As TextBox)
        If aText.TextLength > 0 Then
            Return ResourceStrings.ReadEncodedString(13155) & aText.Text
        Else
            Return ""
        End If
    End Function

    Private Sub OnCo3TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Co3TextBox.TextChanged
        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12570), Co3TextBox.Text)
    End Sub

    Private Sub OnCo4TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Co4TextBox.TextChanged
        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12585), Co4TextBox.Text)
    End Sub

    Private Sub OnCo5TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Co5TextBox.TextChanged
        SharedHelpers.IniFile.Write(ResourceStrings.ReadEncodedString(4029), ResourceStrings.ReadEncodedString(12600), Co5TextBox.Text)
    End Sub

    Private Sub ShowHtmlFileSelector(ByVal sender As Object, ByVal e As EventArgs) Handles OpenHtmlFileItem.Click
        ' Lists only files directly in the output folder. It does not look in subfolders or filter
        ' by extension. With no output folder there are no files either.
        If Not Directory.Exists(OutputFolderLabel.Text) Then MsgBox(ResourceStrings.ReadEncodedString(15660), MsgBoxStyle.Critical) : Return
        Dim Dir As New IO.DirectoryInfo(OutputFolderLabel.Text)
        Dim DirF As IO.FileInfo() = Dir.GetFiles()
        Dim DirFA As IO.FileInfo
        Dim DAC As New List(Of String)

        For Each DirFA In DirF
            DAC.Add(DirFA.FullName)
        Next

        ' The count of files found equals the count in DAC, so either can be tested here. The
        ' missing-folder case and the empty-folder case show the same message.
        If DirF.Length > 0 Then
            ' The selector receives full paths, not bare file names.
            Dim SHTML As New frmSelectHTML(DAC)
            SHTML.ShowDialog()
        Else
            MsgBox(ResourceStrings.ReadEncodedString(15660), MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub ConfirmAndReset(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntry16.Click
        If MessageBox.Show(ResourceStrings.ReadEncodedString(15777), ResourceStrings.ReadEncodedString(15941), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Clears the project state that LoadIniFile fills in. ProjectFilePath is cleared too,
            ' so the reset leaves no stored project path.
            OutputFolderLabel.Text = Nothing
            ' Setting _bsmFilePath to Nothing makes SaveEditorText skip writing, so the editor
            ' cleared on the next line never overwrites the former script file. _archivePath, the
            ' check boxes and the Co boxes keep their values.
            _bsmFilePath = Nothing
            _previousTitle = Nothing
            CodeEditor.Clear()
            InputFileLabel.Text = Nothing
            BsmPathLabel.Text = Nothing
            SharedHelpers.ProjectFilePath = Nothing
        End If
    End Sub

    Private Sub BrowseForProjectFile(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntry15.Click
        Dim fd As New OpenFileDialog
        fd.Filter = ResourceStrings.ReadEncodedString(15964)

        ' The initial directory is set only when that subfolder exists under the startup path.
        ' Otherwise the dialog keeps its own default folder.
        If Directory.Exists(Application.StartupPath & ResourceStrings.ReadEncodedString(16019)) Then
            fd.InitialDirectory = Application.StartupPath & ResourceStrings.ReadEncodedString(16019)
        End If

        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' ProjectFilePath is set before LoadIniFile runs, and the title is updated only after
            ' loading, using the file name without its folder.
            SharedHelpers.ProjectFilePath = fd.FileName
            LoadIniFile(fd.FileName)
            Text = _baseTitle & ResourceStrings.ReadEncodedString(16038) & Path.GetFileName(fd.FileName)
        End If
    End Sub

    Private Sub LoadIniFile(ByVal aTxtPath As String)

        ' Every value below is read from the single section 16065 of the chosen file.
        Dim TBVSInI As New IniReader(aTxtPath)

        InputFileLabel.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12477))

        _previousTitle = LabelThree.Text

        ' The label shows the stored path either way. The colour only marks whether that file
        ' exists.
        If File.Exists(InputFileLabel.Text) Then
            InputFileLabel.ForeColor = Color.Green
        Else
            InputFileLabel.ForeColor = Color.Red
        End If

        _bsmFilePath = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12427))

        ' The path is kept in _bsmFilePath even when the file is missing. In that case the editor
        ' keeps its previous text, and the next auto-save writes that text to the missing path.
        If File.Exists(_bsmFilePath) Then
            CodeEditor.Text = File.ReadAllText(_bsmFilePath)
            BsmPathLabel.Text = _bsmFilePath
            BsmPathLabel.ForeColor = Color.Green
        Else
            BsmPathLabel.ForeColor = Color.Red
        End If

        OutputFolderLabel.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12498))

        If Directory.Exists(OutputFolderLabel.Text) Then
            ' If the folder does not exist, _archivePath keeps whatever value it had before.
            _archivePath = OutputFolderLabel.Text
            OutputFolderLabel.ForeColor = Color.Green
        Else
            OutputFolderLabel.ForeColor = Color.Red
        End If

        ' Only these reads are inside the Try. If one fails, the reads after it are skipped while
        ' the earlier values stay applied. Failures in the path reads above propagate to the
        ' caller.
        Try
            OptionACheckBox.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(5052))
            OptionBCheckBox.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(5008))
            ArgumentCheck.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(5106))
            ArgumentTextBox.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12523))
            OptionCCheckBox.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4931))
            AutoLoadCheckBox.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4863))
            BackupCheckBox.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4755))
            OptionCheckOne.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4669))
            NinthOptionCheck.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4587))
            EighthOptionCheck.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4493))
            HtmlViewCheckBox.Checked = TBVSInI.ReadBoolean(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(4439))

            ' Setting a different Text raises TextChanged, so each loaded Co value is written
            ' straight back through the OnCo handlers.
            Co1TextBox.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12540))
            Co2TextBox.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12555))
            Co3TextBox.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12570))
            Co4TextBox.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12585))
            Co5TextBox.Text = TBVSInI.ReadString(ResourceStrings.ReadEncodedString(16065), ResourceStrings.ReadEncodedString(12600))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub OpenPrimaryLink(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntry11.Click
        ' Both link items share OpenLink and differ only in the BuildTarget value they pass.
        OpenLink(SharedHelpers.BuildTarget.Primary)
    End Sub

    Private Sub OpenSecondaryLink(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemTwo.Click
        OpenLink(SharedHelpers.BuildTarget.Secondary)
    End Sub

    Private Sub SaveEditorText(ByVal sender As Object, ByVal e As EventArgs) Handles AutoSaveTimer.Tick
        ' In Visual Basic an empty string compares equal to Nothing, so an empty path also skips
        ' the write. Otherwise the whole file is replaced with the editor text on each tick.
        If Not _bsmFilePath = Nothing Then File.WriteAllText(_bsmFilePath, CodeEditor.Text)
    End Sub

    Private Sub ShowTextEditorSettings(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntry05.Click
        My.Forms.frmTextEditorSettings.ShowDialog()
    End Sub

    Private Sub ShowCheckSystem(ByVal sender As Object, ByVal e As EventArgs) Handles MenuEntry02.Click
        My.Forms.frmCheckSystem.ShowDialog()
    End Sub

    Private Sub ShowAboutBox(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemTwelve.Click
        My.Forms.frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Options dialog's "save when closing" saves the script as the auto-save timer does.
    ''' </summary>
    Private Sub SaveOnClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The setting is read at each close, so a change made in Options takes effect without a
        ' restart. The save completes before the form closes.
        If SharedHelpers.IniFile.ReadBoolean("General", "chbAutoSaveClose") Then SaveEditorText(sender, e)
    End Sub

    Private Sub RunToolOnShown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Shown is raised only the first time the form is displayed, so the tool runs
        ' automatically at most once per form instance.
        If SharedHelpers.IniFile.ReadBoolean("General", "chbAutoQBMS") Then RunToolWithoutArguments(sender, e)
    End Sub
End Class
End Namespace
