Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGoTO
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ByteIndexLabel = New System.Windows.Forms.Label()
        Me.ByteIndexBox = New System.Windows.Forms.NumericUpDown()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelGoToButton = New System.Windows.Forms.Button()
        CType(Me.ByteIndexBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ByteIndexLabel
        '
        Me.ByteIndexLabel.AutoSize = True
        Me.ByteIndexLabel.Location = New System.Drawing.Point(12, 15)
        Me.ByteIndexLabel.Name = "ByteIndexLabel"
        Me.ByteIndexLabel.Text = "Byte index:"
        '
        'ByteIndexBox
        '
        Me.ByteIndexBox.Location = New System.Drawing.Point(90, 12)
        Me.ByteIndexBox.Name = "ByteIndexBox"
        Me.ByteIndexBox.Size = New System.Drawing.Size(150, 20)
        Me.ByteIndexBox.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OkButton.Location = New System.Drawing.Point(84, 45)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = "OK"
        '
        'CancelGoToButton
        '
        Me.CancelGoToButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelGoToButton.Location = New System.Drawing.Point(165, 45)
        Me.CancelGoToButton.Name = "CancelGoToButton"
        Me.CancelGoToButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelGoToButton.TabIndex = 2
        Me.CancelGoToButton.Text = "Cancel"
        '
        'FormGoTO
        '
        Me.AcceptButton = Me.OkButton
        Me.CancelButton = Me.CancelGoToButton
        Me.ClientSize = New System.Drawing.Size(254, 80)
        Me.Controls.Add(Me.ByteIndexLabel)
        Me.Controls.Add(Me.ByteIndexBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelGoToButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormGoTO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Go To"
        CType(Me.ByteIndexBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ByteIndexLabel As System.Windows.Forms.Label
    Friend WithEvents ByteIndexBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelGoToButton As System.Windows.Forms.Button
End Class
End Namespace
