Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainHEX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainHEX))
        Me.statusStrip = New System.Windows.Forms.StatusStrip
        Me.toolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.fileSizeToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.bitToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.menuStrip = New System.Windows.Forms.MenuStrip
        Me.fileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.openToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.saveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.recentFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.copyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.copyHexStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pasteHexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.findToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.findNextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.goToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.selectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HexEditor = New Be.Windows.Forms.HexBox
        Me.openToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.saveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.encodingToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.EncodingSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BytesPerLineLabel = New System.Windows.Forms.ToolStripLabel
        Me.BytesPerLineComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.GroupsSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolStrip = New System.Windows.Forms.ToolStrip
        Me.GroupsLabel = New System.Windows.Forms.ToolStripLabel
        Me.GroupsComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.statusStrip.SuspendLayout()
        Me.menuStrip.SuspendLayout()
        Me.toolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'statusStrip
        '
        Me.statusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripStatusLabel, Me.fileSizeToolStripStatusLabel, Me.bitToolStripStatusLabel})
        Me.statusStrip.Location = New System.Drawing.Point(0, 554)
        Me.statusStrip.Name = "statusStrip"
        Me.statusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.statusStrip.Size = New System.Drawing.Size(719, 22)
        Me.statusStrip.SizingGrip = False
        Me.statusStrip.TabIndex = 14
        '
        'toolStripStatusLabel
        '
        Me.toolStripStatusLabel.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.toolStripStatusLabel.Name = "toolStripStatusLabel"
        Me.toolStripStatusLabel.Padding = New System.Windows.Forms.Padding(7, 0, 0, 0)
        Me.toolStripStatusLabel.Size = New System.Drawing.Size(7, 17)
        '
        'fileSizeToolStripStatusLabel
        '
        Me.fileSizeToolStripStatusLabel.Name = "fileSizeToolStripStatusLabel"
        Me.fileSizeToolStripStatusLabel.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.fileSizeToolStripStatusLabel.Size = New System.Drawing.Size(8, 17)
        '
        'bitToolStripStatusLabel
        '
        Me.bitToolStripStatusLabel.Name = "bitToolStripStatusLabel"
        Me.bitToolStripStatusLabel.Size = New System.Drawing.Size(0, 17)
        '
        'menuStrip
        '
        Me.menuStrip.BackColor = System.Drawing.SystemColors.Control
        Me.menuStrip.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.menuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fileToolStripMenuItem, Me.editToolStripMenuItem})
        Me.menuStrip.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip.Name = "menuStrip"
        Me.menuStrip.Padding = New System.Windows.Forms.Padding(6, 1, 0, 1)
        Me.menuStrip.Size = New System.Drawing.Size(719, 24)
        Me.menuStrip.TabIndex = 12
        Me.menuStrip.Text = "menuStrip1"
        '
        'fileToolStripMenuItem
        '
        Me.fileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.openToolStripMenuItem, Me.toolStripSeparator, Me.saveToolStripMenuItem, Me.toolStripSeparator2, Me.recentFilesToolStripMenuItem, Me.toolStripSeparator1, Me.exitToolStripMenuItem})
        Me.fileToolStripMenuItem.Name = "fileToolStripMenuItem"
        Me.fileToolStripMenuItem.Size = New System.Drawing.Size(37, 22)
        Me.fileToolStripMenuItem.Text = "File"
        '
        'openToolStripMenuItem
        '
        Me.openToolStripMenuItem.Image = CType(resources.GetObject("openToolStripMenuItem.Image"), System.Drawing.Image)
        Me.openToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.openToolStripMenuItem.Name = "openToolStripMenuItem"
        Me.openToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.openToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.openToolStripMenuItem.Text = "&Open"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(149, 6)
        '
        'saveToolStripMenuItem
        '
        Me.saveToolStripMenuItem.Image = CType(resources.GetObject("saveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.saveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveToolStripMenuItem.Name = "saveToolStripMenuItem"
        Me.saveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.saveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.saveToolStripMenuItem.Text = "&Save"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'recentFilesToolStripMenuItem
        '
        Me.recentFilesToolStripMenuItem.Enabled = False
        Me.recentFilesToolStripMenuItem.Name = "recentFilesToolStripMenuItem"
        Me.recentFilesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.recentFilesToolStripMenuItem.Text = "RecentFiles"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'exitToolStripMenuItem
        '
        Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
        Me.exitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.exitToolStripMenuItem.Text = "Exit"
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cutToolStripMenuItem, Me.copyToolStripMenuItem, Me.pasteToolStripMenuItem, Me.toolStripSeparator3, Me.copyHexStringToolStripMenuItem, Me.pasteHexToolStripMenuItem, Me.toolStripSeparator4, Me.findToolStripMenuItem, Me.findNextToolStripMenuItem, Me.goToToolStripMenuItem, Me.toolStripSeparator5, Me.selectAllToolStripMenuItem})
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(39, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'cutToolStripMenuItem
        '
        Me.cutToolStripMenuItem.Image = CType(resources.GetObject("cutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.cutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cutToolStripMenuItem.Name = "cutToolStripMenuItem"
        Me.cutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.cutToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.cutToolStripMenuItem.Text = "Cu&t"
        Me.cutToolStripMenuItem.Visible = False
        '
        'copyToolStripMenuItem
        '
        Me.copyToolStripMenuItem.Image = CType(resources.GetObject("copyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.copyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.copyToolStripMenuItem.Name = "copyToolStripMenuItem"
        Me.copyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.copyToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.copyToolStripMenuItem.Text = "&Copy"
        Me.copyToolStripMenuItem.Visible = False
        '
        'pasteToolStripMenuItem
        '
        Me.pasteToolStripMenuItem.Image = CType(resources.GetObject("pasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.pasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pasteToolStripMenuItem.Name = "pasteToolStripMenuItem"
        Me.pasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.pasteToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.pasteToolStripMenuItem.Text = "&Paste"
        Me.pasteToolStripMenuItem.Visible = False
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(196, 6)
        '
        'copyHexStringToolStripMenuItem
        '
        Me.copyHexStringToolStripMenuItem.Name = "copyHexStringToolStripMenuItem"
        Me.copyHexStringToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                        Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.copyHexStringToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.copyHexStringToolStripMenuItem.Text = "Copy &Hex-String"
        Me.copyHexStringToolStripMenuItem.Visible = False
        '
        'pasteHexToolStripMenuItem
        '
        Me.pasteHexToolStripMenuItem.Name = "pasteHexToolStripMenuItem"
        Me.pasteHexToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                        Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.pasteHexToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.pasteHexToolStripMenuItem.Text = "P&aste Hex-String"
        Me.pasteHexToolStripMenuItem.Visible = False
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(196, 6)
        Me.toolStripSeparator4.Visible = False
        '
        'findToolStripMenuItem
        '
        Me.findToolStripMenuItem.Image = CType(resources.GetObject("findToolStripMenuItem.Image"), System.Drawing.Image)
        Me.findToolStripMenuItem.Name = "findToolStripMenuItem"
        Me.findToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.findToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.findToolStripMenuItem.Text = "&Find"
        '
        'findNextToolStripMenuItem
        '
        Me.findNextToolStripMenuItem.Image = CType(resources.GetObject("findNextToolStripMenuItem.Image"), System.Drawing.Image)
        Me.findNextToolStripMenuItem.Name = "findNextToolStripMenuItem"
        Me.findNextToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.findNextToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.findNextToolStripMenuItem.Text = "Find &next"
        '
        'goToToolStripMenuItem
        '
        Me.goToToolStripMenuItem.Name = "goToToolStripMenuItem"
        Me.goToToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.goToToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.goToToolStripMenuItem.Text = "&Go to"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(196, 6)
        Me.toolStripSeparator5.Visible = False
        '
        'selectAllToolStripMenuItem
        '
        Me.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem"
        Me.selectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.selectAllToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.selectAllToolStripMenuItem.Text = "Select A&ll"
        Me.selectAllToolStripMenuItem.Visible = False
        '
        'HexEditor
        '
        Me.HexEditor.ColumnInfoVisible = True
        Me.HexEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HexEditor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HexEditor.HexCasing = Be.Windows.Forms.HexCasing.Lower
        Me.HexEditor.InfoForeColor = System.Drawing.Color.Gray
        Me.HexEditor.LineInfoVisible = True
        Me.HexEditor.Location = New System.Drawing.Point(0, 46)
        Me.HexEditor.Name = "HexBox1"
        Me.HexEditor.ShadowSelectionColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.HexEditor.Size = New System.Drawing.Size(719, 508)
        Me.HexEditor.StringViewVisible = True
        Me.HexEditor.TabIndex = 15
        Me.HexEditor.UseFixedBytesPerLine = True
        Me.HexEditor.VScrollBarVisible = True
        '
        'openToolStripButton
        '
        Me.openToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.openToolStripButton.Image = CType(resources.GetObject("openToolStripButton.Image"), System.Drawing.Image)
        Me.openToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.openToolStripButton.Name = "openToolStripButton"
        Me.openToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.openToolStripButton.Text = "&Open"
        '
        'saveToolStripButton
        '
        Me.saveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.saveToolStripButton.Image = CType(resources.GetObject("saveToolStripButton.Image"), System.Drawing.Image)
        Me.saveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.saveToolStripButton.Name = "saveToolStripButton"
        Me.saveToolStripButton.Size = New System.Drawing.Size(23, 19)
        Me.saveToolStripButton.Text = "&Save"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 22)
        '
        'encodingToolStripComboBox
        '
        Me.encodingToolStripComboBox.BackColor = System.Drawing.SystemColors.Control
        Me.encodingToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.encodingToolStripComboBox.DropDownWidth = 180
        Me.encodingToolStripComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.encodingToolStripComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.encodingToolStripComboBox.Name = "encodingToolStripComboBox"
        Me.encodingToolStripComboBox.Size = New System.Drawing.Size(100, 22)
        '
        'EncodingSeparator
        '
        Me.EncodingSeparator.Name = "ToolStripSeparator7"
        Me.EncodingSeparator.Size = New System.Drawing.Size(6, 22)
        '
        'BytesPerLineLabel
        '
        Me.BytesPerLineLabel.Name = "ToolStripLabel1"
        Me.BytesPerLineLabel.Size = New System.Drawing.Size(80, 19)
        Me.BytesPerLineLabel.Text = "BytesPerline:"
        '
        'BytesPerLineComboBox
        '
        Me.BytesPerLineComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BytesPerLineComboBox.Items.AddRange(New Object() {"8", "16", "32"})
        Me.BytesPerLineComboBox.Name = "cbBytesPerline"
        Me.BytesPerLineComboBox.Size = New System.Drawing.Size(75, 22)
        '
        'GroupsSeparator
        '
        Me.GroupsSeparator.Name = "ToolStripSeparator8"
        Me.GroupsSeparator.Size = New System.Drawing.Size(6, 22)
        '
        'toolStrip
        '
        Me.toolStrip.AutoSize = False
        Me.toolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.toolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.openToolStripButton, Me.saveToolStripButton, Me.toolStripSeparator6, Me.encodingToolStripComboBox, Me.EncodingSeparator, Me.BytesPerLineLabel, Me.BytesPerLineComboBox, Me.GroupsSeparator, Me.GroupsLabel, Me.GroupsComboBox})
        Me.toolStrip.Location = New System.Drawing.Point(0, 24)
        Me.toolStrip.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.toolStrip.Name = "toolStrip"
        Me.toolStrip.Size = New System.Drawing.Size(719, 22)
        Me.toolStrip.TabIndex = 13
        Me.toolStrip.Text = "toolStrip1"
        '
        'GroupsLabel
        '
        Me.GroupsLabel.Name = "ToolStripLabel2"
        Me.GroupsLabel.Size = New System.Drawing.Size(45, 19)
        Me.GroupsLabel.Text = "Groups:"
        '
        'GroupsComboBox
        '
        Me.GroupsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GroupsComboBox.Items.AddRange(New Object() {"Disabled", "2", "4", "8", "16", "32"})
        Me.GroupsComboBox.Name = "cbGroups"
        Me.GroupsComboBox.Size = New System.Drawing.Size(75, 22)
        '
        'frmMainHEX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 576)
        Me.Controls.Add(Me.HexEditor)
        Me.Controls.Add(Me.toolStrip)
        Me.Controls.Add(Me.statusStrip)
        Me.Controls.Add(Me.menuStrip)
        Me.Name = "frmMainHEX"
        Me.Text = "Quick BSM Editor - HexEditor"
        Me.statusStrip.ResumeLayout(False)
        Me.statusStrip.PerformLayout()
        Me.menuStrip.ResumeLayout(False)
        Me.menuStrip.PerformLayout()
        Me.toolStrip.ResumeLayout(False)
        Me.toolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents statusStrip As System.Windows.Forms.StatusStrip
    Private WithEvents toolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents fileSizeToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents bitToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents menuStrip As System.Windows.Forms.MenuStrip
    Private WithEvents fileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents openToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents saveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents recentFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents copyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents pasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents copyHexStringToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents pasteHexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents findToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents findNextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents goToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents selectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HexEditor As Be.Windows.Forms.HexBox
    Private WithEvents openToolStripButton As System.Windows.Forms.ToolStripButton
    Private WithEvents saveToolStripButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents encodingToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents EncodingSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BytesPerLineLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BytesPerLineComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupsSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents toolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents GroupsLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupsComboBox As System.Windows.Forms.ToolStripComboBox

End Class
End Namespace
