Imports System.IO
Imports Helpers

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Sets the file at SharedHelpers.ReportPath to the size entered: a larger size pads it with
''' zero bytes, a smaller one cuts its end off.
''' </summary>
Public Class frmLocationPusher

    Private Sub frmLocationPusher_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        FileLabel.Text = SharedHelpers.ReportPath
        NewSizeBox.Value = New FileInfo(SharedHelpers.ReportPath).Length
        ShowSize()
    End Sub

    Private Sub SetSizeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetSizeButton.Click
        Try
            Using stream As New FileStream(SharedHelpers.ReportPath, FileMode.Open, FileAccess.Write)
                stream.SetLength(CLng(SharedHelpers.TypedValue(NewSizeBox)))
            End Using
            ShowSize()
        Catch ex As IOException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ShowSize()
        SizeLabel.Text = "Size: " & New FileInfo(SharedHelpers.ReportPath).Length & " bytes"
    End Sub
End Class
End Namespace
