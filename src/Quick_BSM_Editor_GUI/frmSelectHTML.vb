' Lists the file paths given to the constructor and, on request, opens the first selected path
' with the program the operating system associates with it.
Namespace Quick_BSM_Editor_GUI
Public Class frmSelectHTML
    Private paths As List(Of String)
    Sub New(ByVal ll As List(Of String))
        InitializeComponent()
        paths = ll
    End Sub


    Private Sub frmSelectHTML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each ii As String In paths
            _lvFiles.Items.Add(ii)
        Next
    End Sub

    Private Sub btnOpenSelected_Click(sender As Object, e As EventArgs) Handles _btnOpenSelected.Click
        If _lvFiles.SelectedItems.Count > 0 Then
            ' Only the first selected path is opened, even when several are selected.
            System.Diagnostics.Process.Start(_lvFiles.SelectedItems(0).Text)
        End If
    End Sub
End Class
End Namespace
