Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectHTML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectHTML))
        Me._lvFiles = New System.Windows.Forms.ListView()
        Me._btnOpenSelected = New System.Windows.Forms.Button()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'lvFiles
        '
        Me._lvFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me._lvFiles.FullRowSelect = True
        Me._lvFiles.GridLines = True
        Me._lvFiles.Location = New System.Drawing.Point(12, 19)
        Me._lvFiles.MultiSelect = False
        Me._lvFiles.Name = "lvFiles"
        Me._lvFiles.Size = New System.Drawing.Size(542, 104)
        Me._lvFiles.TabIndex = 0
        Me._lvFiles.UseCompatibleStateImageBehavior = False
        Me._lvFiles.View = System.Windows.Forms.View.Details
        '
        'btnOpenSelected
        '
        Me._btnOpenSelected.Location = New System.Drawing.Point(435, 129)
        Me._btnOpenSelected.Name = "btnOpenSelected"
        Me._btnOpenSelected.Size = New System.Drawing.Size(119, 27)
        Me._btnOpenSelected.TabIndex = 1
        Me._btnOpenSelected.Text = "Open Selected File"
        Me._btnOpenSelected.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File Path"
        Me.ColumnHeader1.Width = 500
        '
        'frmSelectHTML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 168)
        Me.Controls.Add(Me._btnOpenSelected)
        Me.Controls.Add(Me._lvFiles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectHTML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select HTML File"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _lvFiles As System.Windows.Forms.ListView
    Friend WithEvents _btnOpenSelected As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
End Class
End Namespace
