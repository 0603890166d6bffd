Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScriptRunning
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FileLabel = New System.Windows.Forms.Label()
        Me.Md5TextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'FileLabel
        '
        Me.FileLabel.AutoSize = True
        Me.FileLabel.Location = New System.Drawing.Point(12, 12)
        Me.FileLabel.Name = "FileLabel"
        '
        'Md5TextBox
        '
        Me.Md5TextBox.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Md5TextBox.Location = New System.Drawing.Point(12, 36)
        Me.Md5TextBox.Name = "Md5TextBox"
        Me.Md5TextBox.ReadOnly = True
        Me.Md5TextBox.Size = New System.Drawing.Size(400, 20)
        Me.Md5TextBox.TabIndex = 0
        '
        'frmScriptRunning
        '
        Me.ClientSize = New System.Drawing.Size(424, 70)
        Me.Controls.Add(Me.FileLabel)
        Me.Controls.Add(Me.Md5TextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScriptRunning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MD5"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents Md5TextBox As System.Windows.Forms.TextBox
End Class
End Namespace
