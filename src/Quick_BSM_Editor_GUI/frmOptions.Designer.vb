Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.AutoSaveGroup = New System.Windows.Forms.GroupBox()
        Me.IntervalLabel = New System.Windows.Forms.Label()
        Me.AutoSaveIntervalBox = New System.Windows.Forms.NumericUpDown()
        Me.AutoSaveCheckBox = New System.Windows.Forms.CheckBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.AutoGuiCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoOptionsGroup = New System.Windows.Forms.GroupBox()
        Me.AutoQbmsCheckBox = New System.Windows.Forms.CheckBox()
        Me.SeparatorGroup = New System.Windows.Forms.GroupBox()
        Me.CloseGroup = New System.Windows.Forms.GroupBox()
        Me.AutoSaveOnCloseCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoSaveGroup.SuspendLayout()
        CType(Me.AutoSaveIntervalBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AutoOptionsGroup.SuspendLayout()
        Me.CloseGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'AutoSaveGroup
        '
        Me.AutoSaveGroup.Controls.Add(Me.IntervalLabel)
        Me.AutoSaveGroup.Controls.Add(Me.AutoSaveIntervalBox)
        Me.AutoSaveGroup.Controls.Add(Me.AutoSaveCheckBox)
        Me.AutoSaveGroup.Location = New System.Drawing.Point(12, 12)
        Me.AutoSaveGroup.Name = "GroupBox1"
        Me.AutoSaveGroup.Size = New System.Drawing.Size(177, 104)
        Me.AutoSaveGroup.TabIndex = 0
        Me.AutoSaveGroup.TabStop = False
        Me.AutoSaveGroup.Text = "Auto Save Options"
        '
        'IntervalLabel
        '
        Me.IntervalLabel.AutoSize = True
        Me.IntervalLabel.Location = New System.Drawing.Point(121, 53)
        Me.IntervalLabel.Name = "Label1"
        Me.IntervalLabel.Size = New System.Drawing.Size(17, 13)
        Me.IntervalLabel.TabIndex = 2
        Me.IntervalLabel.Text = "ms"
        '
        'AutoSaveIntervalBox
        '
        Me.AutoSaveIntervalBox.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        Me.AutoSaveIntervalBox.Location = New System.Drawing.Point(24, 51)
        Me.AutoSaveIntervalBox.Maximum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.AutoSaveIntervalBox.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.AutoSaveIntervalBox.Name = "nAutoSaveInterval"
        Me.AutoSaveIntervalBox.Size = New System.Drawing.Size(91, 20)
        Me.AutoSaveIntervalBox.TabIndex = 1
        Me.AutoSaveIntervalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AutoSaveIntervalBox.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'AutoSaveCheckBox
        '
        Me.AutoSaveCheckBox.AutoSize = True
        Me.AutoSaveCheckBox.Location = New System.Drawing.Point(24, 28)
        Me.AutoSaveCheckBox.Name = "chbAutoSave"
        Me.AutoSaveCheckBox.Size = New System.Drawing.Size(121, 17)
        Me.AutoSaveCheckBox.TabIndex = 0
        Me.AutoSaveCheckBox.Text = "Enable Auto Save"
        Me.AutoSaveCheckBox.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(12, 220)
        Me.SaveButton.Name = "btnSave"
        Me.SaveButton.Size = New System.Drawing.Size(105, 39)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.SaveButton.Visible = False
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(272, 220)
        Me.ExitButton.Name = "btnExit"
        Me.ExitButton.Size = New System.Drawing.Size(105, 39)
        Me.ExitButton.TabIndex = 1
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'AutoGuiCheckBox
        '
        Me.AutoGuiCheckBox.AutoSize = True
        Me.AutoGuiCheckBox.Enabled = False
        Me.AutoGuiCheckBox.Location = New System.Drawing.Point(18, 37)
        Me.AutoGuiCheckBox.Name = "chbAutoGUI"
        Me.AutoGuiCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.AutoGuiCheckBox.TabIndex = 3
        Me.AutoGuiCheckBox.Text = "Automatically GUI"
        Me.AutoGuiCheckBox.UseVisualStyleBackColor = True
        '
        'AutoOptionsGroup
        '
        Me.AutoOptionsGroup.Controls.Add(Me.AutoQbmsCheckBox)
        Me.AutoOptionsGroup.Controls.Add(Me.AutoGuiCheckBox)
        Me.AutoOptionsGroup.Location = New System.Drawing.Point(202, 16)
        Me.AutoOptionsGroup.Name = "GroupBox2"
        Me.AutoOptionsGroup.Size = New System.Drawing.Size(175, 100)
        Me.AutoOptionsGroup.TabIndex = 4
        Me.AutoOptionsGroup.TabStop = False
        Me.AutoOptionsGroup.Text = "QBMS Options"
        '
        'AutoQbmsCheckBox
        '
        Me.AutoQbmsCheckBox.AutoSize = True
        Me.AutoQbmsCheckBox.Location = New System.Drawing.Point(18, 60)
        Me.AutoQbmsCheckBox.Name = "chbAutoQBMS"
        Me.AutoQbmsCheckBox.Size = New System.Drawing.Size(152, 17)
        Me.AutoQbmsCheckBox.TabIndex = 4
        Me.AutoQbmsCheckBox.Text = "Automatically Open QBMS"
        Me.AutoQbmsCheckBox.UseVisualStyleBackColor = True
        '
        'SeparatorGroup
        '
        Me.SeparatorGroup.Location = New System.Drawing.Point(12, 212)
        Me.SeparatorGroup.Name = "GroupBox3"
        Me.SeparatorGroup.Size = New System.Drawing.Size(365, 2)
        Me.SeparatorGroup.TabIndex = 5
        Me.SeparatorGroup.TabStop = False
        Me.SeparatorGroup.Text = "GroupBox3"
        '
        'CloseGroup
        '
        Me.CloseGroup.Controls.Add(Me.AutoSaveOnCloseCheckBox)
        Me.CloseGroup.Location = New System.Drawing.Point(12, 122)
        Me.CloseGroup.Name = "GroupBox4"
        Me.CloseGroup.Size = New System.Drawing.Size(365, 84)
        Me.CloseGroup.TabIndex = 6
        Me.CloseGroup.TabStop = False
        Me.CloseGroup.Text = "Automatic Save Options"
        '
        'AutoSaveOnCloseCheckBox
        '
        Me.AutoSaveOnCloseCheckBox.AutoSize = True
        Me.AutoSaveOnCloseCheckBox.Location = New System.Drawing.Point(24, 37)
        Me.AutoSaveOnCloseCheckBox.Name = "chbAutoSaveClose"
        Me.AutoSaveOnCloseCheckBox.Size = New System.Drawing.Size(250, 17)
        Me.AutoSaveOnCloseCheckBox.TabIndex = 5
        Me.AutoSaveOnCloseCheckBox.Text = "Automatically save when closing Quick BMS Editor"
        Me.AutoSaveOnCloseCheckBox.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 268)
        Me.Controls.Add(Me.CloseGroup)
        Me.Controls.Add(Me.SeparatorGroup)
        Me.Controls.Add(Me.AutoOptionsGroup)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.AutoSaveGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.AutoSaveGroup.ResumeLayout(False)
        Me.AutoSaveGroup.PerformLayout()
        CType(Me.AutoSaveIntervalBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AutoOptionsGroup.ResumeLayout(False)
        Me.AutoOptionsGroup.PerformLayout()
        Me.CloseGroup.ResumeLayout(False)
        Me.CloseGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AutoSaveGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents AutoSaveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSaveIntervalBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents IntervalLabel As System.Windows.Forms.Label
    Friend WithEvents AutoGuiCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SeparatorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AutoQbmsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AutoSaveOnCloseCheckBox As System.Windows.Forms.CheckBox
End Class
End Namespace
