Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScriptEditor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FileLabel = New System.Windows.Forms.Label()
        Me.OffsetLabel = New System.Windows.Forms.Label()
        Me.OffsetBox = New System.Windows.Forms.NumericUpDown()
        Me.LengthLabel = New System.Windows.Forms.Label()
        Me.LengthBox = New System.Windows.Forms.NumericUpDown()
        Me.CutButton = New System.Windows.Forms.Button()
        Me.ResultLabel = New System.Windows.Forms.Label()
        CType(Me.OffsetBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LengthBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FileLabel
        '
        Me.FileLabel.AutoSize = True
        Me.FileLabel.Location = New System.Drawing.Point(12, 12)
        Me.FileLabel.Name = "FileLabel"
        '
        'OffsetLabel
        '
        Me.OffsetLabel.AutoSize = True
        Me.OffsetLabel.Location = New System.Drawing.Point(12, 40)
        Me.OffsetLabel.Name = "OffsetLabel"
        Me.OffsetLabel.Text = "Offset:"
        '
        'OffsetBox
        '
        Me.OffsetBox.Location = New System.Drawing.Point(70, 38)
        Me.OffsetBox.Maximum = New Decimal(New Integer() {-1, 2147483647, 0, 0})
        Me.OffsetBox.Name = "OffsetBox"
        Me.OffsetBox.Size = New System.Drawing.Size(140, 20)
        Me.OffsetBox.TabIndex = 0
        '
        'LengthLabel
        '
        Me.LengthLabel.AutoSize = True
        Me.LengthLabel.Location = New System.Drawing.Point(12, 66)
        Me.LengthLabel.Name = "LengthLabel"
        Me.LengthLabel.Text = "Length:"
        '
        'LengthBox
        '
        Me.LengthBox.Location = New System.Drawing.Point(70, 64)
        Me.LengthBox.Maximum = New Decimal(New Integer() {-1, 2147483647, 0, 0})
        Me.LengthBox.Name = "LengthBox"
        Me.LengthBox.Size = New System.Drawing.Size(140, 20)
        Me.LengthBox.TabIndex = 1
        '
        'CutButton
        '
        Me.CutButton.Location = New System.Drawing.Point(222, 62)
        Me.CutButton.Name = "CutButton"
        Me.CutButton.Size = New System.Drawing.Size(100, 23)
        Me.CutButton.TabIndex = 2
        Me.CutButton.Text = "Cut to File..."
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = True
        Me.ResultLabel.Location = New System.Drawing.Point(12, 94)
        Me.ResultLabel.Name = "ResultLabel"
        '
        'frmScriptEditor
        '
        Me.ClientSize = New System.Drawing.Size(424, 120)
        Me.Controls.Add(Me.FileLabel)
        Me.Controls.Add(Me.OffsetLabel)
        Me.Controls.Add(Me.OffsetBox)
        Me.Controls.Add(Me.LengthLabel)
        Me.Controls.Add(Me.LengthBox)
        Me.Controls.Add(Me.CutButton)
        Me.Controls.Add(Me.ResultLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScriptEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Cutter"
        CType(Me.OffsetBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LengthBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents OffsetLabel As System.Windows.Forms.Label
    Friend WithEvents OffsetBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents LengthLabel As System.Windows.Forms.Label
    Friend WithEvents LengthBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents CutButton As System.Windows.Forms.Button
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
End Class
End Namespace
