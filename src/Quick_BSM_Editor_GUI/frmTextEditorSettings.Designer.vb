Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextEditorSettings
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTextEditorSettings))
        Me.KeyWords = New System.Windows.Forms.ListView()
        Me.KeyWordHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.KeyWordsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.WarningLabel = New System.Windows.Forms.Label()
        Me.KeyWordsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'KeyWords
        '
        Me.KeyWords.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.KeyWordHeader})
        Me.KeyWords.ContextMenuStrip = Me.KeyWordsMenu
        Me.KeyWords.FullRowSelect = True
        Me.KeyWords.GridLines = True
        Me.KeyWords.LabelEdit = True
        Me.KeyWords.Location = New System.Drawing.Point(12, 12)
        Me.KeyWords.MultiSelect = False
        Me.KeyWords.Name = "KeyWords"
        Me.KeyWords.Size = New System.Drawing.Size(466, 446)
        Me.KeyWords.TabIndex = 0
        Me.KeyWords.UseCompatibleStateImageBehavior = False
        Me.KeyWords.View = System.Windows.Forms.View.Details
        '
        'KeyWordHeader
        '
        Me.KeyWordHeader.Text = "Key Words"
        Me.KeyWordHeader.Width = 400
        '
        'KeyWordsMenu
        '
        Me.KeyWordsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMenuItem, Me.EditMenuItem, Me.MenuSeparator, Me.DeleteMenuItem})
        Me.KeyWordsMenu.Name = "KeyWordsMenu"
        Me.KeyWordsMenu.Size = New System.Drawing.Size(108, 76)
        '
        'AddMenuItem
        '
        Me.AddMenuItem.Name = "AddMenuItem"
        Me.AddMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AddMenuItem.Text = "Add"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.EditMenuItem.Text = "Edit"
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = "MenuSeparator"
        Me.MenuSeparator.Size = New System.Drawing.Size(104, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteMenuItem.Text = "Delete"
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(360, 464)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(118, 41)
        Me.ExitButton.TabIndex = 1
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'WarningLabel
        '
        Me.WarningLabel.AutoSize = True
        Me.WarningLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.WarningLabel.ForeColor = System.Drawing.Color.Red
        Me.WarningLabel.Location = New System.Drawing.Point(12, 478)
        Me.WarningLabel.Name = "WarningLabel"
        Me.WarningLabel.Size = New System.Drawing.Size(134, 13)
        Me.WarningLabel.TabIndex = 2
        Me.WarningLabel.Text = "Changes Filtered realtime"
        '
        'frmTextEditorSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 517)
        Me.Controls.Add(Me.WarningLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.KeyWords)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTextEditorSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Text Editor Settings"
        Me.KeyWordsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KeyWords As System.Windows.Forms.ListView
    Friend WithEvents KeyWordHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents KeyWordsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WarningLabel As System.Windows.Forms.Label
End Class
End Namespace
