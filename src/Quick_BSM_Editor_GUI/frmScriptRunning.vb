Imports System.IO
Imports Helpers

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Shows the MD5 of the file at SharedHelpers.InputFilePath each time the window is shown.
''' </summary>
Public Class frmScriptRunning

    Private Sub frmScriptRunning_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        FileLabel.Text = SharedHelpers.InputFilePath
        Using md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create(), stream As FileStream = File.OpenRead(SharedHelpers.InputFilePath)
            Md5TextBox.Text = BitConverter.ToString(md5.ComputeHash(stream)).Replace("-", "").ToLowerInvariant()
        End Using
    End Sub
End Class
End Namespace
