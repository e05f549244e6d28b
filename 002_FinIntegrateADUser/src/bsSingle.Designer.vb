<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bsSingle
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
        Me.pnlBackGround = New VbPowerPack.BlendPanel()
        Me.SuspendLayout()
        '
        'pnlBackGround
        '
        Me.pnlBackGround.Blend = New VbPowerPack.BlendFill(VbPowerPack.BlendStyle.Horizontal, System.Drawing.SystemColors.InactiveCaption, System.Drawing.SystemColors.Window)
        Me.pnlBackGround.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackGround.Location = New System.Drawing.Point(0, 0)
        Me.pnlBackGround.Name = "pnlBackGround"
        Me.pnlBackGround.Size = New System.Drawing.Size(593, 388)
        Me.pnlBackGround.TabIndex = 0
        '
        'bsSingle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(593, 388)
        Me.Controls.Add(Me.pnlBackGround)
        Me.Name = "bsSingle"
        Me.Text = "bsSingle"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBackGround As VbPowerPack.BlendPanel
End Class
