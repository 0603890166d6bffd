' Loads five general settings from the shared INI file into the form's controls when the form
' opens, and writes the controls' values back when it closes. Any exception during loading is
' caught and ignored, so the controls not yet read keep their designer defaults, and those
' defaults are then written on close.
Imports Helpers

Namespace Quick_BSM_Editor_GUI
Public Class frmOptions

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles ExitButton.Click

        ' Close raises FormClosing, so leaving through this button also saves the settings.
        Me.Close()

    End Sub

    Private Sub frmOptions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Each key must match the key read in the Load handler exactly.
        SharedHelpers.IniFile.Write("General", "chbAutoSave", AutoSaveCheckBox.Checked)
        SharedHelpers.IniFile.Write("General", "nAutoSaveInterval", AutoSaveIntervalBox.Value.ToString)
        SharedHelpers.IniFile.Write("General", "chbAutoQBMS", AutoQbmsCheckBox.Checked)
        SharedHelpers.IniFile.Write("General", "chbAutoGUI", AutoGuiCheckBox.Checked)
        SharedHelpers.IniFile.Write("General", "chbAutoSaveClose", AutoSaveOnCloseCheckBox.Checked)

    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            AutoSaveCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean("General", "chbAutoSave")
            ' NumericUpDown takes only values from 15 to 900; a missing or other stored value
            ' leaves the designer default.
            Dim interval As Integer = SharedHelpers.IniFile.ReadInteger("General", "nAutoSaveInterval")
            ' Checking the bounds first matters because setting Value outside Minimum to Maximum
            ' throws, and the catch would then skip the three reads below.
            If interval >= AutoSaveIntervalBox.Minimum AndAlso interval <= AutoSaveIntervalBox.Maximum Then AutoSaveIntervalBox.Value = interval
            AutoGuiCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean("General", "chbAutoGUI")
            AutoQbmsCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean("General", "chbAutoQBMS")
            AutoSaveOnCloseCheckBox.Checked = SharedHelpers.IniFile.ReadBoolean("General", "chbAutoSaveClose")
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
