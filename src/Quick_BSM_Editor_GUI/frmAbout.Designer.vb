Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.WebsiteLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SupportLinkLabel = New System.Windows.Forms.LinkLabel()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(332, 279)
        Me.ExitButton.Name = Helpers.ResourceStrings.ReadEncodedString(182)
        Me.ExitButton.Size = New System.Drawing.Size(75, 23)
        Me.ExitButton.TabIndex = 0
        Me.ExitButton.Text = Helpers.ResourceStrings.ReadEncodedString(197)
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font(Helpers.ResourceStrings.ReadEncodedString(210), 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(135, 35)
        Me.TitleLabel.Name = Helpers.ResourceStrings.ReadEncodedString(251)
        Me.TitleLabel.Size = New System.Drawing.Size(250, 26)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = Helpers.ResourceStrings.ReadEncodedString(264)
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject(Helpers.ResourceStrings.ReadEncodedString(305)), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(12, 23)
        Me.LogoPictureBox.Name = Helpers.ResourceStrings.ReadEncodedString(340)
        Me.LogoPictureBox.Size = New System.Drawing.Size(93, 87)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 2
        Me.LogoPictureBox.TabStop = False
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Font = New System.Drawing.Font(Helpers.ResourceStrings.ReadEncodedString(210), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VersionLabel.Location = New System.Drawing.Point(313, 61)
        Me.VersionLabel.Name = Helpers.ResourceStrings.ReadEncodedString(363)
        Me.VersionLabel.Size = New System.Drawing.Size(72, 17)
        Me.VersionLabel.TabIndex = 3
        Me.VersionLabel.Text = Helpers.ResourceStrings.ReadEncodedString(384)
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Font = New System.Drawing.Font(Helpers.ResourceStrings.ReadEncodedString(210), 9.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SubtitleLabel.Location = New System.Drawing.Point(150, 131)
        Me.SubtitleLabel.Name = Helpers.ResourceStrings.ReadEncodedString(405)
        Me.SubtitleLabel.Size = New System.Drawing.Size(192, 17)
        Me.SubtitleLabel.TabIndex = 4
        Me.SubtitleLabel.Text = Helpers.ResourceStrings.ReadEncodedString(418)
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font(Helpers.ResourceStrings.ReadEncodedString(210), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(34, 185)
        Me.DescriptionLabel.Name = Helpers.ResourceStrings.ReadEncodedString(463)
        Me.DescriptionLabel.Size = New System.Drawing.Size(343, 45)
        Me.DescriptionLabel.TabIndex = 5
        Me.DescriptionLabel.Text = Helpers.ResourceStrings.ReadEncodedString(476)
        '
        'WebsiteLinkLabel
        '
        Me.WebsiteLinkLabel.AutoSize = True
        Me.WebsiteLinkLabel.Location = New System.Drawing.Point(254, 217)
        Me.WebsiteLinkLabel.Name = Helpers.ResourceStrings.ReadEncodedString(804)
        Me.WebsiteLinkLabel.Size = New System.Drawing.Size(85, 13)
        Me.WebsiteLinkLabel.TabIndex = 6
        Me.WebsiteLinkLabel.TabStop = True
        Me.WebsiteLinkLabel.Text = Helpers.ResourceStrings.ReadEncodedString(825)
        '
        'SupportLinkLabel
        '
        Me.SupportLinkLabel.AutoSize = True
        Me.SupportLinkLabel.Location = New System.Drawing.Point(182, 148)
        Me.SupportLinkLabel.Name = Helpers.ResourceStrings.ReadEncodedString(862)
        Me.SupportLinkLabel.Size = New System.Drawing.Size(112, 13)
        Me.SupportLinkLabel.TabIndex = 7
        Me.SupportLinkLabel.TabStop = True
        Me.SupportLinkLabel.Text = Helpers.ResourceStrings.ReadEncodedString(883)
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 314)
        Me.Controls.Add(Me.SupportLinkLabel)
        Me.Controls.Add(Me.WebsiteLinkLabel)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ExitButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(Helpers.ResourceStrings.ReadEncodedString(924)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Helpers.ResourceStrings.ReadEncodedString(945)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = Helpers.ResourceStrings.ReadEncodedString(962)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents WebsiteLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SupportLinkLabel As System.Windows.Forms.LinkLabel
End Class
End Namespace
