Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckSystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckSystem))
        Me.CheckSystemListView = New System.Windows.Forms.ListView
        Me.HiddenColumn = New System.Windows.Forms.ColumnHeader
        Me.NameColumn = New System.Windows.Forms.ColumnHeader
        Me.DetailsColumn = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'CheckSystemListView
        '
        Me.CheckSystemListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HiddenColumn, Me.NameColumn, Me.DetailsColumn})
        Me.CheckSystemListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckSystemListView.GridLines = True
        Me.CheckSystemListView.Location = New System.Drawing.Point(0, 0)
        Me.CheckSystemListView.Name = "lvCheckSystem"
        Me.CheckSystemListView.Size = New System.Drawing.Size(459, 292)
        Me.CheckSystemListView.TabIndex = 0
        Me.CheckSystemListView.UseCompatibleStateImageBehavior = False
        Me.CheckSystemListView.View = System.Windows.Forms.View.Details
        '
        'HiddenColumn
        '
        Me.HiddenColumn.Width = 0
        '
        'NameColumn
        '
        Me.NameColumn.Text = "System"
        Me.NameColumn.Width = 250
        '
        'DetailsColumn
        '
        Me.DetailsColumn.Text = "Status"
        Me.DetailsColumn.Width = 160
        '
        'frmCheckSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 292)
        Me.Controls.Add(Me.CheckSystemListView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckSystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check System"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckSystemListView As System.Windows.Forms.ListView
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents DetailsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HiddenColumn As System.Windows.Forms.ColumnHeader

End Class
End Namespace
