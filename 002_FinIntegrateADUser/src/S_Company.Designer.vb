<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_Company
    Inherits FinIntegrateADUser.bsSingle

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
        Me.ToolStrip = New FinIntegrateADUserControl.ToolStrip
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.pnlBackGround.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBackGround
        '
        Me.pnlBackGround.Controls.Add(Me.txtCompanyName)
        Me.pnlBackGround.Controls.Add(Me.lblCompanyName)
        Me.pnlBackGround.Controls.Add(Me.ToolStrip)
        Me.pnlBackGround.Size = New System.Drawing.Size(552, 262)
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip.EnabledCloseButton = True
        Me.ToolStrip.EnabledDeleteButton = False
        Me.ToolStrip.EnabledExportButton = False
        Me.ToolStrip.EnabledGenerateButton = False
        Me.ToolStrip.EnabledImportButton = False
        Me.ToolStrip.EnabledNewButton = False
        Me.ToolStrip.EnabledSaveNCloseButton = True
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(552, 37)
        Me.ToolStrip.TabIndex = 3
        Me.ToolStrip.VisibleCloseButton = True
        Me.ToolStrip.VisibleDeleteButton = False
        Me.ToolStrip.VisibleExportButton = False
        Me.ToolStrip.VisibleGenerateButton = False
        Me.ToolStrip.VisibleImportButton = False
        Me.ToolStrip.VisibleNewButton = False
        Me.ToolStrip.VisibleSaveButton = True
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Location = New System.Drawing.Point(29, 83)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(82, 13)
        Me.lblCompanyName.TabIndex = 1
        Me.lblCompanyName.Text = "Company Name"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(135, 80)
        Me.txtCompanyName.MaxLength = 250
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(364, 20)
        Me.txtCompanyName.TabIndex = 2
        '
        'S_Company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 262)
        Me.Name = "S_Company"
        Me.Text = "Compant Profile Setup"
        Me.pnlBackGround.ResumeLayout(False)
        Me.pnlBackGround.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As FinIntegrateADUserControl.ToolStrip
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
End Class
