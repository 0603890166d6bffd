Namespace Quick_BSM_Editor_GUI
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuEntry01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents OutputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEntry02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OptionCheckOne As System.Windows.Forms.CheckBox
    Friend WithEvents BackupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EighthOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents NinthOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MenuEntry03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents ImageBoxOne As System.Windows.Forms.PictureBox
    Friend WithEvents HintTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageBoxTwo As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxThree As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxFour As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxFive As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxSix As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxSeven As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxEight As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBoxNine As System.Windows.Forms.PictureBox
    Friend WithEvents MenuEntry05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodeEditor As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents MenuEntry08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorTwo2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEntry12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SidebarButton As System.Windows.Forms.Button
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabelOne As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SeparatorThree2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEntry13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEntry16 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
