' A form that lists scripts read from downloaded text and saves the chosen one to a local file. On
' load it resets the saved flag in SharedHelpers and fills ScriptList with one row per matching
' line: a label, plus a subitem holding the text later passed to DownloadText. The open button
' downloads that subitem's target, writes it under the startup folder, then stores the path and
' sets the flag so the caller can read both after the form closes.
Imports System.IO
Imports Helpers

Namespace Quick_BSM_Editor_GUI
Public Class frmBmsScripts
    Private Sub frmBmsScripts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedHelpers.ScriptSaved = False
        Dim xpath As String = SharedHelpers.DownloadText(ResourceStrings.ReadEncodedString(1194))
        Dim str As String = SharedHelpers.ApplyTooltipsAndGetHtml(xpath, ResourceStrings.ReadEncodedString(1277))

        Dim lines As String() = str.Split(Environment.NewLine)
        For Each line As String In lines
            If line.Contains(ResourceStrings.ReadEncodedString(1290)) Then
                If line.Contains(ResourceStrings.ReadEncodedString(1329)) Then

                Else
                    ' Keeps the text six characters past the last marker; it must hold at least
                    ' one quote, or parts(1) throws.
                    Dim lpath As String = line.Substring(line.LastIndexOf(ResourceStrings.ReadEncodedString(1344)) + 6)
                    ' parts(0) is the text before the first quote and parts(1) the text between
                    ' the first two quotes.
                    Dim parts As String() = lpath.Split(ControlChars.Quote)
                    Dim nlabel As String() = parts(1).Replace(ResourceStrings.ReadEncodedString(1355), "").Split(ResourceStrings.ReadEncodedString(1358).ToUpperInvariant)
                    Dim item As ListViewItem = ScriptList.Items.Add(nlabel(0).Trim)
                    item.UseItemStyleForSubItems = False
                    item.SubItems.Add(ResourceStrings.ReadEncodedString(1361) & parts(0).Trim)

                End If
            End If
        Next

    End Sub

    Private Sub OpenScriptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenScriptButton.Click
        Try
            ' With several rows selected, only the first is used.
            If ScriptList.SelectedItems.Count > 0 Then
                If Not Directory.Exists(Application.StartupPath & ResourceStrings.ReadEncodedString(1420)) Then
                    Directory.CreateDirectory(Application.StartupPath & ResourceStrings.ReadEncodedString(1420))
                End If
                Dim xpath As String = SharedHelpers.DownloadText(ScriptList.SelectedItems(0).SubItems(1).Text)
                ' The regex strips characters from the label before it becomes the file name; the
                ' saved path is kept in SelectedScriptPath.
                SharedHelpers.SelectedScriptPath = Application.StartupPath & ResourceStrings.ReadEncodedString(1437) & System.Text.RegularExpressions.Regex.Replace(ScriptList.SelectedItems(0).Text, ResourceStrings.ReadEncodedString(1456), "") & ResourceStrings.ReadEncodedString(1487)
                ' An existing file with the same cleaned name is overwritten.
                System.IO.File.WriteAllText(SharedHelpers.SelectedScriptPath, xpath)
                SharedHelpers.ScriptSaved = True
                Me.Close()
            Else
                MsgBox(ResourceStrings.ReadEncodedString(1496), MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            ' ScriptSaved stays False and the form stays open when the download or write fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
End Class
End Namespace
