Public Class MainWindowTests

    <Fact>
    Public Sub TheStartMakesTheMainWindowWithItsMenusAndEditor()
        Ui.Run(Sub()
                   Dim main As frmMain = My.Forms.frmMain
                   main.Show()
                   Assert.True(main.Visible)
                   Assert.Equal({"&File", "&Export", "&Edit", "&Help", "&View", "&About"}, main.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).Where(Function(t) Not t.All(AddressOf Char.IsDigit)).ToArray())
                   Assert.True(main.CodeEditor.Visible)
                   Assert.Same(main.CodeEditor, main.Controls.Cast(Of Control)().OfType(Of FastColoredTextBoxNS.FastColoredTextBox)().Single())
               End Sub)
    End Sub
End Class
