' About dialog: on load the version label is filled from a shared helper, each link label starts a
' process from a string decoded from resources, and the exit button closes the form.
Namespace Quick_BSM_Editor_GUI
Public Class frmAbout

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub WebsiteLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLinkLabel.LinkClicked
        ' The number picks which encoded resource entry is read, and Process.Start hands the
        ' decoded string to the shell.
        Process.Start(Helpers.ResourceStrings.ReadEncodedString(825))
    End Sub

    Private Sub SupportLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SupportLinkLabel.LinkClicked
        Process.Start(Helpers.ResourceStrings.ReadEncodedString(971))
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionLabel.Text = Helpers.SharedHelpers.VersionText

    End Sub
End Class
End Namespace
