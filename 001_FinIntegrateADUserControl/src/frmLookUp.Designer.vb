<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLookUp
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
        Me.dgvLookUp = New System.Windows.Forms.DataGridView()
        CType(Me.dgvLookUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvLookUp
        '
        Me.dgvLookUp.AllowUserToAddRows = False
        Me.dgvLookUp.AllowUserToDeleteRows = False
        Me.dgvLookUp.BackgroundColor = System.Drawing.Color.White
        Me.dgvLookUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLookUp.Location = New System.Drawing.Point(0, 0)
        Me.dgvLookUp.MultiSelect = False
        Me.dgvLookUp.Name = "dgvLookUp"
        Me.dgvLookUp.ReadOnly = True
        Me.dgvLookUp.RowHeadersVisible = False
        Me.dgvLookUp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLookUp.Size = New System.Drawing.Size(284, 261)
        Me.dgvLookUp.TabIndex = 0
        '
        'frmLookUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.dgvLookUp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmLookUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Look Up"
        CType(Me.dgvLookUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents dgvLookUp As System.Windows.Forms.DataGridView
End Class
