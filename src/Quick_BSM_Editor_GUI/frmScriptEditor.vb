Imports System.IO
Imports Helpers

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Writes the bytes of the file at SharedHelpers.InputFilePath from the offset entered, as many as
''' the length entered or up to the end of the file, to a new file the user names.
''' </summary>
Public Class frmScriptEditor

    Private Sub frmScriptEditor_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        FileLabel.Text = SharedHelpers.InputFilePath
        ResultLabel.Text = "Size: " & New FileInfo(SharedHelpers.InputFilePath).Length & " bytes"
    End Sub

    Private Sub CutButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutButton.Click
        Dim source As Byte() = File.ReadAllBytes(SharedHelpers.InputFilePath)
        Dim offset As Long = CLng(SharedHelpers.TypedValue(OffsetBox))
        If offset >= source.Length Then
            ResultLabel.Text = "The offset lies past the end of the file (" & source.Length & " bytes)."
            Return
        End If
        Dim saveDialog As New SaveFileDialog
        If saveDialog.ShowDialog(Me) <> DialogResult.OK Then Return
        Dim count As Integer = CInt(Math.Min(CLng(SharedHelpers.TypedValue(LengthBox)), source.Length - offset))
        Using target As FileStream = File.Create(saveDialog.FileName)
            target.Write(source, CInt(offset), count)
        End Using
        ResultLabel.Text = "Wrote " & count & " bytes to " & saveDialog.FileName
    End Sub
End Class
End Namespace
