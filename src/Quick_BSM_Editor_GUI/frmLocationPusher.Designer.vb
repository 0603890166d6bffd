Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocationPusher
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FileLabel = New System.Windows.Forms.Label()
        Me.SizeLabel = New System.Windows.Forms.Label()
        Me.NewSizeBox = New System.Windows.Forms.NumericUpDown()
        Me.SetSizeButton = New System.Windows.Forms.Button()
        CType(Me.NewSizeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FileLabel
        '
        Me.FileLabel.AutoSize = True
        Me.FileLabel.Location = New System.Drawing.Point(12, 12)
        Me.FileLabel.Name = "FileLabel"
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.Location = New System.Drawing.Point(12, 36)
        Me.SizeLabel.Name = "SizeLabel"
        '
        'NewSizeBox
        '
        Me.NewSizeBox.Location = New System.Drawing.Point(12, 60)
        Me.NewSizeBox.Maximum = New Decimal(New Integer() {-1, 2147483647, 0, 0})
        Me.NewSizeBox.Name = "NewSizeBox"
        Me.NewSizeBox.Size = New System.Drawing.Size(200, 20)
        Me.NewSizeBox.TabIndex = 0
        '
        'SetSizeButton
        '
        Me.SetSizeButton.Location = New System.Drawing.Point(222, 58)
        Me.SetSizeButton.Name = "SetSizeButton"
        Me.SetSizeButton.Size = New System.Drawing.Size(100, 23)
        Me.SetSizeButton.TabIndex = 1
        Me.SetSizeButton.Text = "Set Size"
        '
        'frmLocationPusher
        '
        Me.ClientSize = New System.Drawing.Size(424, 94)
        Me.Controls.Add(Me.FileLabel)
        Me.Controls.Add(Me.SizeLabel)
        Me.Controls.Add(Me.NewSizeBox)
        Me.Controls.Add(Me.SetSizeButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLocationPusher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Size Change"
        CType(Me.NewSizeBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents NewSizeBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetSizeButton As System.Windows.Forms.Button
End Class
End Namespace
