Imports System.IO
Imports Helpers

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Sets the file at SharedHelpers.InputFilePath to the size entered: a larger size pads it with
''' zero bytes, a smaller one cuts its end off.
''' </summary>
Public Class frmLocationPusher

    Private Sub frmLocationPusher_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        FileLabel.Text = SharedHelpers.InputFilePath
        NewSizeBox.Value = New FileInfo(SharedHelpers.InputFilePath).Length
        ShowSize()
    End Sub

    Private Sub SetSizeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetSizeButton.Click
        Try
            Using stream As New FileStream(SharedHelpers.InputFilePath, FileMode.Open, FileAccess.Write)
                stream.SetLength(CLng(SharedHelpers.TypedValue(NewSizeBox)))
            End Using
            ShowSize()
        Catch ex As IOException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ShowSize()
        SizeLabel.Text = "Size: " & New FileInfo(SharedHelpers.InputFilePath).Length & " bytes"
    End Sub
End Class
End Namespace
