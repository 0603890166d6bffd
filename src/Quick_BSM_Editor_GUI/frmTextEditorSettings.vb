' Keeps the auto-complete keyword list in a ListView, loading it from the settings store when the
' form opens and writing it back whenever the form closes. Keywords are stored as one
' pipe-separated string under a single key. The context menu adds, edits or removes entries in
' between.
Imports Helpers

Namespace Quick_BSM_Editor_GUI
Public Class frmTextEditorSettings

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveSettings()
    End Sub

    Private Sub SaveSettings()
        Try
            Dim OutputString As String = Nothing
            For Each Key As ListViewItem In KeyWords.Items
                OutputString &= Key.Text & "|"
            Next
            ' Drops the trailing separator, so "a|b|" becomes "a|b". With no items, OutputString
            ' is still Nothing, and the exception is reported by the Catch.
            OutputString = OutputString.Substring(0, OutputString.Length - 1)
            SharedHelpers.IniFile.Write("SOFTWARE\SynoFen.com\Quick BMS Editor\", "AutoCompleteKeyWords", OutputString)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub frmTextEditorSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub

    Private Sub frmTextEditorSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ts As String = SharedHelpers.IniFile.ReadString("SOFTWARE\SynoFen.com\Quick BMS Editor\", "AutoCompleteKeyWords")
        ' Reverses SaveSettings' joining, so "a|b" yields the items "a" and "b".
        For Each k As String In ts.Split("|"c)
            Dim item As ListViewItem = KeyWords.Items.Add(k)
            item.UseItemStyleForSubItems = False
        Next
        KeyWords.Focus()
        KeyWords.Update()
    End Sub

    Private Sub AddMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddMenuItem.Click
        ' Adds a blank entry; it stays blank until edited, and a blank entry is saved as an empty
        ' segment between pipes.
        KeyWords.Items.Add("")
    End Sub

    Private Sub EditMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click
        Try
            ' Index 0, the first keyword, is never edited. With nothing selected, SelectedItems(0)
            ' throws and the message box shows it.
            If KeyWords.SelectedItems(0).Index > 0 Then
                KeyWords.SelectedItems(0).BeginEdit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
        Try
            ' The same rule as editing applies: the first keyword can't be deleted, and an empty
            ' selection ends in the Catch.
            If KeyWords.SelectedItems(0).Index > 0 Then
                KeyWords.SelectedItems(0).Remove()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
