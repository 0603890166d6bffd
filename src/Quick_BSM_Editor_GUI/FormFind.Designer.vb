Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFind
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FindTextBox = New System.Windows.Forms.TextBox()
        Me.TextRadioButton = New System.Windows.Forms.RadioButton()
        Me.HexRadioButton = New System.Windows.Forms.RadioButton()
        Me.MatchCaseCheckBox = New System.Windows.Forms.CheckBox()
        Me.FindNextButton = New System.Windows.Forms.Button()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'FindTextBox
        '
        Me.FindTextBox.Location = New System.Drawing.Point(12, 12)
        Me.FindTextBox.Name = "FindTextBox"
        Me.FindTextBox.Size = New System.Drawing.Size(290, 20)
        Me.FindTextBox.TabIndex = 0
        '
        'TextRadioButton
        '
        Me.TextRadioButton.Checked = True
        Me.TextRadioButton.Location = New System.Drawing.Point(12, 40)
        Me.TextRadioButton.Name = "TextRadioButton"
        Me.TextRadioButton.Size = New System.Drawing.Size(60, 24)
        Me.TextRadioButton.TabIndex = 1
        Me.TextRadioButton.Text = "Text"
        '
        'HexRadioButton
        '
        Me.HexRadioButton.AutoSize = True
        Me.HexRadioButton.Location = New System.Drawing.Point(80, 40)
        Me.HexRadioButton.Name = "HexRadioButton"
        Me.HexRadioButton.TabIndex = 2
        Me.HexRadioButton.Text = "Hex (41 42 ...)"
        '
        'MatchCaseCheckBox
        '
        Me.MatchCaseCheckBox.AutoSize = True
        Me.MatchCaseCheckBox.Location = New System.Drawing.Point(200, 40)
        Me.MatchCaseCheckBox.Name = "MatchCaseCheckBox"
        Me.MatchCaseCheckBox.TabIndex = 3
        Me.MatchCaseCheckBox.Text = "Match case"
        '
        'FindNextButton
        '
        Me.FindNextButton.Location = New System.Drawing.Point(227, 68)
        Me.FindNextButton.Name = "FindNextButton"
        Me.FindNextButton.Size = New System.Drawing.Size(75, 23)
        Me.FindNextButton.TabIndex = 4
        Me.FindNextButton.Text = "Find Next"
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = True
        Me.ResultLabel.Location = New System.Drawing.Point(12, 73)
        Me.ResultLabel.Name = "ResultLabel"
        '
        'FormFind
        '
        Me.AcceptButton = Me.FindNextButton
        Me.ClientSize = New System.Drawing.Size(314, 102)
        Me.Controls.Add(Me.FindTextBox)
        Me.Controls.Add(Me.TextRadioButton)
        Me.Controls.Add(Me.HexRadioButton)
        Me.Controls.Add(Me.MatchCaseCheckBox)
        Me.Controls.Add(Me.FindNextButton)
        Me.Controls.Add(Me.ResultLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormFind"
        Me.Text = "Find"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HexRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents MatchCaseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FindNextButton As System.Windows.Forms.Button
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
End Class
End Namespace
