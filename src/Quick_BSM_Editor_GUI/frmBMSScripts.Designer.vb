Namespace Quick_BSM_Editor_GUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBmsScripts
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBmsScripts))
        Me.ScriptList = New System.Windows.Forms.ListView
        Me.ScriptColumn = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.PathColumn = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.OpenScriptButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ScriptList
        '
        Me.ScriptList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ScriptColumn, Me.PathColumn})
        Me.ScriptList.FullRowSelect = True
        Me.ScriptList.GridLines = True
        Me.ScriptList.Location = New System.Drawing.Point(12, 12)
        Me.ScriptList.Name = "lvScrips"
        Me.ScriptList.Size = New System.Drawing.Size(448, 396)
        Me.ScriptList.TabIndex = 1
        Me.ScriptList.UseCompatibleStateImageBehavior = False
        Me.ScriptList.View = System.Windows.Forms.View.Details
        '
        'ScriptColumn
        '
        Me.ScriptColumn.Text = "Game Engine Build"
        Me.ScriptColumn.Width = 400
        '
        'PathColumn
        '
        Me.PathColumn.Width = 0
        '
        'OpenScriptButton
        '
        Me.OpenScriptButton.Location = New System.Drawing.Point(12, 414)
        Me.OpenScriptButton.Name = "btnOpenScript"
        Me.OpenScriptButton.Size = New System.Drawing.Size(145, 34)
        Me.OpenScriptButton.TabIndex = 2
        Me.OpenScriptButton.Text = "Extract and open"
        Me.OpenScriptButton.UseVisualStyleBackColor = True
        '
        'frmBmsScripts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 457)
        Me.Controls.Add(Me.OpenScriptButton)
        Me.Controls.Add(Me.ScriptList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBmsScripts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select a Script from inside the BGE MB (EN)"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScriptList As System.Windows.Forms.ListView
    Friend WithEvents ScriptColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PathColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents OpenScriptButton As System.Windows.Forms.Button
End Class
End Namespace
