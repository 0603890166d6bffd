Imports Be.Windows.Forms

Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Finds text, or bytes written in hex, in the hex editor from the caret on and selects the find.
''' Closing the window only hides it, so the hex editor can show it again.
''' </summary>
Public Class FormFind

    Public Property HexBox As HexBox
    Public Property FindOptions As FindOptions

    Public Sub FindNext()
        FindOptions.Type = If(HexRadioButton.Checked, FindType.Hex, FindType.Text)
        FindOptions.Text = FindTextBox.Text
        FindOptions.MatchCase = MatchCaseCheckBox.Checked
        Try
            FindOptions.Hex = FindTextBox.Text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
        Catch ex As Exception
            If FindOptions.Type = FindType.Hex Then ResultLabel.Text = "Not hex: " & FindTextBox.Text : Return
        End Try
        ResultLabel.Text = If(HexBox.Find(FindOptions) < 0, "Not found.", "Found at " & HexBox.SelectionStart & ".")
    End Sub

    Private Sub FindNextButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FindNextButton.Click
        FindNext()
    End Sub

    Private Sub FormFind_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub
End Class
End Namespace
