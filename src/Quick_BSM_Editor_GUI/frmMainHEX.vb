Option Strict On

Imports Be.Windows.Forms
Imports System.ComponentModel
Imports System.IO

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' HexEditor based on: http://hexbox.codeplex.com/
''' </summary>
''' <remarks></remarks>
Public Class frmMainHEX

#Region " Fields "

    Private _findForm As FormFind
    Private _findOptions As New Be.Windows.Forms.FindOptions

#End Region

#Region " Events "

    ''' <summary>
    ''' Shows the open dialog and loads the chosen file.
    ''' </summary>
    Private Sub openFile()
        ' The open callers dispose and clear the current provider before calling this. Cancelling
        ' the dialog therefore leaves the editor empty rather than showing the previous file.
        If Me.openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim bytes As Be.Windows.Forms.IByteProvider

            bytes = New Be.Windows.Forms.DynamicFileByteProvider(Me.openFileDialog.FileName)
            HexEditor.ByteProvider = bytes
        End If
    End Sub

    ''' <summary>
    ''' Any provider already loaded is disposed before the new file is opened, so the old one is
    ''' released rather than just replaced.
    ''' </summary>
    Public Sub OpenRun(ByVal filename As String)
        If HexEditor.ByteProvider IsNot Nothing Then
            Dim disposable As IDisposable = TryCast(HexEditor.ByteProvider, IDisposable)
            If disposable IsNot Nothing Then disposable.Dispose()
            HexEditor.ByteProvider = Nothing
        End If

        Me.Text = "Quick BSM Editor - HexEditor - " + filename
        Dim bytes As Be.Windows.Forms.IByteProvider
        bytes = New Be.Windows.Forms.DynamicFileByteProvider(filename)
        HexEditor.ByteProvider = bytes
    End Sub

    ''' <summary>
    ''' Raises when toy click open button.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">A <see cref="System.EventArgs"/> that contains the event data.</param>
    Private Sub openToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles openToolStripButton.Click
        If HexEditor.ByteProvider IsNot Nothing Then
            Dim disposable As IDisposable = TryCast(HexEditor.ByteProvider, IDisposable)
            If disposable IsNot Nothing Then disposable.Dispose()
            HexEditor.ByteProvider = Nothing
        End If
        openFile()
    End Sub

    ''' <summary>
    ''' Raises when form closed.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">A <see cref="System.Windows.Forms.FormClosingEventArgs"/> that contains the event data.</param>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The provider is released and detached before the control is disposed.
        Dim disposable As IDisposable = TryCast(HexEditor.ByteProvider, IDisposable)
        If disposable IsNot Nothing Then disposable.Dispose()
        HexEditor.ByteProvider = Nothing
        HexEditor.Dispose()
    End Sub

    ''' <summary>
    ''' Raises when form loaded.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">A <see cref="System.EventArgs"/> that contains the event data.</param>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim encoding As Be.Windows.Forms.DefaultByteCharConverter = New Be.Windows.Forms.DefaultByteCharConverter
        Dim ebcdic As Be.Windows.Forms.EbcdicByteCharProvider = New Be.Windows.Forms.EbcdicByteCharProvider

        ' The order of these two Add calls must match the Select Case in
        ' encodingToolStripComboBox_SelectedIndexChanged.
        Me.encodingToolStripComboBox.Items.Add(encoding.ToString)
        Me.encodingToolStripComboBox.Items.Add(ebcdic.ToString)
        Me.encodingToolStripComboBox.SelectedIndex = 0
        ' Setting SelectedIndex raises SelectedIndexChanged, which applies the setting. Index 0
        ' gives 8 bytes per line and index 2 of the groups list gives a group size of 4.
        Me.BytesPerLineComboBox.SelectedIndex = 0
        Me.GroupsComboBox.SelectedIndex = 2
    End Sub

#End Region

#Region " Find - GoTo - Implementation "

    ''' <summary>
    ''' Gets the FormFind instance. If findForm is not visible it will be shown.
    ''' </summary>
    Private Function getFindForm() As FormFind
        ' One find form is created on first use and reused afterwards. It shares _findOptions, so
        ' search settings persist between searches.
        If _findForm Is Nothing Then
            _findForm = New FormFind
            _findForm.HexBox = HexEditor
            _findForm.FindOptions = _findOptions
            _findForm.Show(Me)
        Else
            _findForm.Visible = True
            _findForm.Focus()
        End If
        Return _findForm
    End Function

#End Region

    ''' <summary>
    ''' Raises when toy click "Find" button. (and if CTRL+F is pressed)
    ''' </summary>
    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findToolStripMenuItem.Click
        ' Called only to show or focus the find form; the result is not used.
        getFindForm()
    End Sub

    ''' <summary>
    ''' Raises when toy click "Find Next" button. (and if F3 is pressed)
    ''' </summary>
    Private Sub FindNextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findNextToolStripMenuItem.Click
        ' The find form is created first if needed, so F3 works even before Find has been opened.
        Dim findForm As FormFind = getFindForm()
        findForm.FindNext()
    End Sub

    ''' <summary>
    ''' Raises when toy click File/Open in menu.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">A <see cref="System.EventArgs"/> that contains the event data.</param>
    Private Sub openToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles openToolStripMenuItem.Click
        If HexEditor.ByteProvider IsNot Nothing Then
            Dim disposable As IDisposable = TryCast(HexEditor.ByteProvider, IDisposable)
            If disposable IsNot Nothing Then disposable.Dispose()
            HexEditor.ByteProvider = Nothing
        End If
        openFile()
    End Sub

    ''' <summary>
    ''' Raises when select another byte encoding in ToolStrip
    ''' </summary>
    Private Sub encodingToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles encodingToolStripComboBox.SelectedIndexChanged
        ' The indices follow the order the converters were added in MainForm_Load: 0 is the
        ' default converter, 1 is EBCDIC.
        Select Case encodingToolStripComboBox.SelectedIndex
            Case 0
                HexEditor.ByteCharConverter = New Be.Windows.Forms.DefaultByteCharConverter()
            Case 1
                HexEditor.ByteCharConverter = New Be.Windows.Forms.EbcdicByteCharProvider()
        End Select
    End Sub

    ''' <summary>
    ''' Raises when a file is dropped on the hex editor.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">A <see cref="System.Windows.Forms.DragEventArgs"/> that contains the event data.</param>
    Private Sub HexEditor_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles HexEditor.DragDrop
        Dim datao As Object = e.Data.GetData(DataFormats.FileDrop)
        Dim data As String() = CType(datao, String())
        ' Only a single dropped file is opened; dropping several files, or what is no file, does
        ' nothing. The file open before is released first.
        If data IsNot Nothing AndAlso data.Length = 1 Then
            Dim disposable As IDisposable = TryCast(HexEditor.ByteProvider, IDisposable)
            If disposable IsNot Nothing Then disposable.Dispose()
            Dim bytes As Be.Windows.Forms.IByteProvider
            bytes = New Be.Windows.Forms.DynamicFileByteProvider(data(0))
            HexEditor.ByteProvider = bytes
        End If
    End Sub

    ''' <summary>
    ''' Raises when something is dragged onto the hex editor.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">A <see cref="System.Windows.Forms.DragEventArgs"/> that contains the event data.</param>
    Private Sub HexEditor_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles HexEditor.DragEnter
        ' Every drag is accepted; HexEditor_DragDrop opens it only when it is a file list.
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub BytesPerLineComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BytesPerLineComboBox.SelectedIndexChanged
        ' The list is DropDownList and holds only "8", "16" and "32", so CInt always gets a number
        ' here.
        HexEditor.BytesPerLine = CInt(Me.BytesPerLineComboBox.Text)
        Me.HexEditor.Update()
    End Sub

    Private Sub GroupsComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GroupsComboBox.SelectedIndexChanged
        ' Index 0 is "Disabled", which is not a number, so it only hides the separators and leaves
        ' GroupSize at its last value.
        If GroupsComboBox.SelectedIndex > 0 Then
            HexEditor.GroupSize = CInt(Me.GroupsComboBox.Text)
            HexEditor.GroupSeparatorVisible = True
            Me.HexEditor.Update()
        Else
            HexEditor.GroupSeparatorVisible = False
            Me.HexEditor.Update()
        End If

    End Sub

    ''' <summary>
    ''' Raises when toy click "GoTo" button.
    ''' </summary>
    Private Sub GoToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goToToolStripMenuItem.Click
        Dim internalGoToForm As FormGoTO = New FormGoTO()

        ' ByteProvider.Length is read only inside this check.
        If HexEditor.CanSelectAll() Then
            internalGoToForm.SetMaxByteIndex(HexEditor.ByteProvider.Length)
            internalGoToForm.SetDefaultValue(HexEditor.SelectionStart)

            If internalGoToForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                HexEditor.SelectionStart = internalGoToForm.GetByteIndex()
                ' A length of 1 highlights the byte at the target offset.
                HexEditor.SelectionLength = 1
                HexEditor.Focus()
            End If
        End If
    End Sub

End Class
End Namespace
