Namespace Quick_BSM_Editor_GUI
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomModeButton As System.Windows.Forms.Button
    Friend WithEvents BuildButton As System.Windows.Forms.Button
    Friend WithEvents OutputFolderButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileButton As System.Windows.Forms.Button
    Friend WithEvents MenuItemFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelOne As System.Windows.Forms.Label
    Friend WithEvents LabelTwo As System.Windows.Forms.Label
    Friend WithEvents LabelThree As System.Windows.Forms.Label
    Friend WithEvents InputFileLabel As System.Windows.Forms.Label
    Friend WithEvents OutputFolderLabel As System.Windows.Forms.Label
    Friend WithEvents BsmPathLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItemFive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorOne2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemNine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemTen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEleven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwelve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SidebarGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxThree As System.Windows.Forms.GroupBox
    Friend WithEvents OptionBCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionACheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ArgumentCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ArgumentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxFour As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxFive As System.Windows.Forms.GroupBox
    Friend WithEvents AutoLoadCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItemThirteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugWindowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItemFourteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFifteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSixteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeventeen As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
