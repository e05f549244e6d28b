<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_FinIntegrate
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
        Me.lblDetail = New System.Windows.Forms.Label
        Me.lblDetailLine = New System.Windows.Forms.Label
        Me.lblFinIntegrateLocation = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.pnlBackGround.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBackGround
        '
        Me.pnlBackGround.Controls.Add(Me.btnBrowse)
        Me.pnlBackGround.Controls.Add(Me.txtLocation)
        Me.pnlBackGround.Controls.Add(Me.lblFinIntegrateLocation)
        Me.pnlBackGround.Controls.Add(Me.lblDetailLine)
        Me.pnlBackGround.Controls.Add(Me.lblDetail)
        Me.pnlBackGround.Controls.Add(Me.ToolStrip)
        Me.pnlBackGround.Size = New System.Drawing.Size(634, 262)
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip.EnabledCloseButton = True
        Me.ToolStrip.EnabledDeleteButton = True
        Me.ToolStrip.EnabledExportButton = True
        Me.ToolStrip.EnabledGenerateButton = True
        Me.ToolStrip.EnabledImportButton = True
        Me.ToolStrip.EnabledNewButton = True
        Me.ToolStrip.EnabledSaveNCloseButton = True
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(634, 37)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.VisibleCloseButton = True
        Me.ToolStrip.VisibleDeleteButton = False
        Me.ToolStrip.VisibleExportButton = False
        Me.ToolStrip.VisibleGenerateButton = False
        Me.ToolStrip.VisibleImportButton = False
        Me.ToolStrip.VisibleNewButton = False
        Me.ToolStrip.VisibleSaveButton = True
        '
        'lblDetail
        '
        Me.lblDetail.AutoSize = True
        Me.lblDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetail.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblDetail.Location = New System.Drawing.Point(10, 62)
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.Size = New System.Drawing.Size(45, 15)
        Me.lblDetail.TabIndex = 1
        Me.lblDetail.Text = "Detail"
        '
        'lblDetailLine
        '
        Me.lblDetailLine.AutoSize = True
        Me.lblDetailLine.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailLine.Location = New System.Drawing.Point(61, 62)
        Me.lblDetailLine.Name = "lblDetailLine"
        Me.lblDetailLine.Size = New System.Drawing.Size(571, 13)
        Me.lblDetailLine.TabIndex = 2
        Me.lblDetailLine.Text = "______________________________________________________________________________________________"
        '
        'lblFinIntegrateLocation
        '
        Me.lblFinIntegrateLocation.AutoSize = True
        Me.lblFinIntegrateLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblFinIntegrateLocation.Location = New System.Drawing.Point(21, 98)
        Me.lblFinIntegrateLocation.Name = "lblFinIntegrateLocation"
        Me.lblFinIntegrateLocation.Size = New System.Drawing.Size(156, 13)
        Me.lblFinIntegrateLocation.TabIndex = 3
        Me.lblFinIntegrateLocation.Text = "FinIntegrate Database Location"
        '
        'txtLocation
        '
        Me.txtLocation.Enabled = False
        Me.txtLocation.Location = New System.Drawing.Point(178, 95)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(410, 20)
        Me.txtLocation.TabIndex = 4
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(602, 94)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(26, 23)
        Me.btnBrowse.TabIndex = 5
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'S_FinIntegrate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 262)
        Me.Name = "S_FinIntegrate"
        Me.Text = "FinIntegrate Database Location Information Setup"
        Me.pnlBackGround.ResumeLayout(False)
        Me.pnlBackGround.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip As FinIntegrateADUserControl.ToolStrip
    Friend WithEvents lblFinIntegrateLocation As System.Windows.Forms.Label
    Friend WithEvents lblDetailLine As System.Windows.Forms.Label
    Friend WithEvents lblDetail As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
End Class
