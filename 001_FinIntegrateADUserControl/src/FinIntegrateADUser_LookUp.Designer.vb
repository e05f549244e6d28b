<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinIntegrateADUser_LookUp
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.txtLookUp = New System.Windows.Forms.TextBox()
        Me.btnLookUp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtLookUp
        '
        Me.txtLookUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLookUp.Location = New System.Drawing.Point(0, 0)
        Me.txtLookUp.Name = "txtLookUp"
        Me.txtLookUp.Size = New System.Drawing.Size(226, 20)
        Me.txtLookUp.TabIndex = 0
        '
        'btnLookUp
        '
        Me.btnLookUp.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnLookUp.Location = New System.Drawing.Point(226, 0)
        Me.btnLookUp.Name = "btnLookUp"
        Me.btnLookUp.Size = New System.Drawing.Size(24, 21)
        Me.btnLookUp.TabIndex = 1
        Me.btnLookUp.Text = "..."
        Me.btnLookUp.UseVisualStyleBackColor = True
        '
        'FinIntegrateADUser_LookUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtLookUp)
        Me.Controls.Add(Me.btnLookUp)
        Me.Name = "FinIntegrateADUser_LookUp"
        Me.Size = New System.Drawing.Size(250, 21)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLookUp As System.Windows.Forms.TextBox
    Friend WithEvents btnLookUp As System.Windows.Forms.Button

End Class
