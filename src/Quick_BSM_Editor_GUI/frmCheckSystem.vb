' Checks whether a fixed set of files and folders exists under the System folder beside the
' application, and lists each one as a row marked OK in green or NOT FOUND in red. Load empties
' the list and Shown then fills it, so each opening of the form starts from an empty list. The
' checks run one after another on the UI thread, with short sleeps between them. The two language
' files are checked only when the Translations folder exists, so the list ends with 9 or 11 rows.
Imports System.IO
Imports System.Threading

Namespace Quick_BSM_Editor_GUI
Public Class frmCheckSystem

#Region " Private Sub - Addem Check System "

    ''' <summary>
    ''' Builds the rows in a fixed order on the calling UI thread. The sleeps add 500 + 6 × 250 =
    ''' 2000 ms, or 2500 ms when Translations exists. The form does not respond to input while they
    ''' run.
    ''' </summary>
    Private Sub AddemCheckSystem()

        ' Entry names are appended straight onto this prefix. For example, a startup path of
        ' C:\App gives C:\App/System/Config.ini, and Windows accepts the mixed separators.
        Dim Path As String = Application.StartupPath & "/System/"

        Thread.Sleep(500)

        ' ------------------------------------------------------------------------------------------------------------- '
        If File.Exists(Path & "Config.ini") = True Then
            ' Each row has an empty first column, the entry name in the second and the status in
            ' the third. File.Exists returns False instead of throwing for a bad path or a denied
            ' one, so such cases also show as NOT FOUND.
            Dim Check_1 As ListViewItem = CheckSystemListView.Items.Add("")
            ' Without this, every sub item is drawn with the item's own style and the status
            ' colour set below is ignored. Each row depends on this line.
            Check_1.UseItemStyleForSubItems = False
            Check_1.SubItems.Add("Config.ini")
            ' SubItems.Add returns the new sub item, so the colour applies only to the status
            ' cell.
            Check_1.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_1 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_1.UseItemStyleForSubItems = False
            Check_1.SubItems.Add("Config.ini")
            Check_1.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        ' Same row layout as Config.ini; only the checked name differs.
        If File.Exists(Path & "Config_ext.ini") = True Then
            Dim Check_2 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_2.UseItemStyleForSubItems = False
            Check_2.SubItems.Add("Config_ext.ini")
            Check_2.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_2 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_2.UseItemStyleForSubItems = False
            Check_2.SubItems.Add("Config_ext.ini")
            Check_2.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        If File.Exists(Path & "Game_Language.ini") = True Then
            Dim Check_3 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_3.UseItemStyleForSubItems = False
            Check_3.SubItems.Add("Game_Language.ini")
            Check_3.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_3 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_3.UseItemStyleForSubItems = False
            Check_3.SubItems.Add("Game_Language.ini")
            Check_3.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If
        ' ------------------------------------------------------------------------------------------------------------- '
        Thread.Sleep(250)
        ' ------------------------------------------------------------------------------------------------------------- '

        If File.Exists(Path & "Table.ini") = True Then
            ' Table.ini is checked with File.Exists like the other ini files above it.
            Dim Check_4 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_4.UseItemStyleForSubItems = False
            Check_4.SubItems.Add("Table.ini")
            Check_4.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_4 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_4.UseItemStyleForSubItems = False
            Check_4.SubItems.Add("Table.ini")
            Check_4.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        Thread.Sleep(250)

        ' VR2.dll is checked as a file. A folder with that name would not count.
        If File.Exists(Path & "VR2.dll") = True Then
            Dim Check_5 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_5.UseItemStyleForSubItems = False
            Check_5.SubItems.Add("VR2.dll")
            Check_5.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_5 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_5.UseItemStyleForSubItems = False
            Check_5.SubItems.Add("VR2.dll")
            Check_5.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        Thread.Sleep(250)

        ' Folders need Directory.Exists, because File.Exists returns False for a directory.
        If Directory.Exists(Path & "Converter") = True Then
            Dim Check_6 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_6.UseItemStyleForSubItems = False
            Check_6.SubItems.Add("Converter")
            Check_6.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_6 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_6.UseItemStyleForSubItems = False
            Check_6.SubItems.Add("Converter")
            Check_6.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        Thread.Sleep(250)

        ' Same folder check as Converter.
        If Directory.Exists(Path & "Patching") = True Then
            Dim Check_7 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_7.UseItemStyleForSubItems = False
            Check_7.SubItems.Add("Patching")
            Check_7.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_7 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_7.UseItemStyleForSubItems = False
            Check_7.SubItems.Add("Patching")
            Check_7.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        Thread.Sleep(250)

        ' Snippets is the last folder checked before Translations.
        If Directory.Exists(Path & "Snippets") = True Then
            Dim Check_8 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_8.UseItemStyleForSubItems = False
            Check_8.SubItems.Add("Snippets")
            Check_8.SubItems.Add("OK").ForeColor = Color.Green
        Else
            Dim Check_8 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_8.UseItemStyleForSubItems = False
            Check_8.SubItems.Add("Snippets")
            Check_8.SubItems.Add("NOT FOUND").ForeColor = Color.Red
        End If

        Thread.Sleep(250)

        ' ------------------------------------------------------------------------------------------------------------- '

        Dim Check_9 As Boolean = False

        If Directory.Exists(Path & "Translations") = True Then
            Dim Check_9_1 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_9_1.UseItemStyleForSubItems = False
            Check_9_1.SubItems.Add("Translations")
            Check_9_1.SubItems.Add("OK").ForeColor = Color.Green
            ' This flag records the folder result for the block below, which adds its rows only
            ' when the flag is True.
            Check_9 = True
        Else
            Dim Check_9_1 As ListViewItem = CheckSystemListView.Items.Add("")
            Check_9_1.UseItemStyleForSubItems = False
            Check_9_1.SubItems.Add("Translations")
            Check_9_1.SubItems.Add("NOT FOUND").ForeColor = Color.Red
            Check_9 = False
        End If

        ' The two language rows, for the files inside Translations, are added only when the
        ' Translations row reported OK. Otherwise the list ends at that row.
        If Check_9 = True Then

            Thread.Sleep(250)

            ' The path is relative to the System prefix, so the file must sit in
            ' System/Translations. The row shows only the file name, not the folder.
            If File.Exists(Path & "Translations/Fallback.ini") = True Then
                Dim Check_9_2 As ListViewItem = CheckSystemListView.Items.Add("")
                Check_9_2.UseItemStyleForSubItems = False
                Check_9_2.SubItems.Add("Fallback.ini")
                Check_9_2.SubItems.Add("OK").ForeColor = Color.Green
            Else
                Dim Check_9_2 As ListViewItem = CheckSystemListView.Items.Add("")
                Check_9_2.UseItemStyleForSubItems = False
                Check_9_2.SubItems.Add("Fallback.ini")
                Check_9_2.SubItems.Add("NOT FOUND").ForeColor = Color.Red
            End If

            Thread.Sleep(250)

            ' The German file is checked after Fallback.ini, so it always lands in the last row
            ' when both are present.
            If File.Exists(Path & "Translations/German.ini") = True Then
                Dim Check_9_3 As ListViewItem = CheckSystemListView.Items.Add("")
                Check_9_3.UseItemStyleForSubItems = False
                Check_9_3.SubItems.Add("German.ini")
                Check_9_3.SubItems.Add("OK").ForeColor = Color.Green
            Else
                Dim Check_9_3 As ListViewItem = CheckSystemListView.Items.Add("")
                Check_9_3.UseItemStyleForSubItems = False
                Check_9_3.SubItems.Add("German.ini")
                Check_9_3.SubItems.Add("NOT FOUND").ForeColor = Color.Red
            End If
        End If
        ' ------------------------------------------------------------------------------------------------------------- '

    End Sub

#End Region

    ''' <summary>
    ''' Shown fires after Load and after the form is first displayed, so the list has already been
    ''' cleared when the rows are added.
    ''' </summary>
    Private Sub frmCheckSystem_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        AddemCheckSystem()
    End Sub

    Private Sub frmCheckSystem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing here, before Shown, keeps the row count at 9 or 11 for each showing of the
        ' form, rather than adding to rows left from an earlier run.
        CheckSystemListView.Items.Clear()
    End Sub

End Class
End Namespace
