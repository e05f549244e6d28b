<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bsForm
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
        Me.tabInfomation = New System.Windows.Forms.TabControl()
        Me.tabpSummary = New System.Windows.Forms.TabPage()
        Me.dgvSummary = New FinIntegrateADUserControl.FinIntegrateADUser_DataGridView_Ext()
        Me.tabpDetails = New System.Windows.Forms.TabPage()
        Me.BlendPanel = New VbPowerPack.BlendPanel()
        Me.BlendPanelBack = New VbPowerPack.BlendPanel()
        Me.tabInfomation.SuspendLayout()
        Me.tabpSummary.SuspendLayout()
        Me.tabpDetails.SuspendLayout()
        Me.BlendPanelBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabInfomation
        '
        Me.tabInfomation.Controls.Add(Me.tabpSummary)
        Me.tabInfomation.Controls.Add(Me.tabpDetails)
        Me.tabInfomation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabInfomation.Location = New System.Drawing.Point(0, 0)
        Me.tabInfomation.Name = "tabInfomation"
        Me.tabInfomation.SelectedIndex = 0
        Me.tabInfomation.Size = New System.Drawing.Size(608, 571)
        Me.tabInfomation.TabIndex = 0
        '
        'tabpSummary
        '
        Me.tabpSummary.Controls.Add(Me.dgvSummary)
        Me.tabpSummary.Location = New System.Drawing.Point(4, 22)
        Me.tabpSummary.Name = "tabpSummary"
        Me.tabpSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpSummary.Size = New System.Drawing.Size(600, 545)
        Me.tabpSummary.TabIndex = 0
        Me.tabpSummary.Text = "Summary"
        Me.tabpSummary.UseVisualStyleBackColor = True
        '
        'dgvSummary
        '
        Me.dgvSummary.AddFormDescription = "Form Name"
        Me.dgvSummary.AddFormName = "Form Name"
        Me.dgvSummary.BackColor = System.Drawing.SystemColors.Control
        Me.dgvSummary.DGVRowSelectionColor = System.Drawing.Color.RoyalBlue
        Me.dgvSummary.DGVTitle = "Form Name"
        Me.dgvSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSummary.Location = New System.Drawing.Point(3, 3)
        Me.dgvSummary.Name = "dgvSummary"
        Me.dgvSummary.Size = New System.Drawing.Size(594, 539)
        Me.dgvSummary.TabIndex = 1
        '
        'tabpDetails
        '
        Me.tabpDetails.Controls.Add(Me.BlendPanel)
        Me.tabpDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabpDetails.Name = "tabpDetails"
        Me.tabpDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpDetails.Size = New System.Drawing.Size(600, 545)
        Me.tabpDetails.TabIndex = 1
        Me.tabpDetails.Text = "Detail"
        Me.tabpDetails.UseVisualStyleBackColor = True
        '
        'BlendPanel
        '
        Me.BlendPanel.Blend = New VbPowerPack.BlendFill(VbPowerPack.BlendStyle.Horizontal, System.Drawing.SystemColors.InactiveCaption, System.Drawing.SystemColors.Window)
        Me.BlendPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlendPanel.Location = New System.Drawing.Point(3, 3)
        Me.BlendPanel.Name = "BlendPanel"
        Me.BlendPanel.Size = New System.Drawing.Size(594, 539)
        Me.BlendPanel.TabIndex = 0
        '
        'BlendPanelBack
        '
        Me.BlendPanelBack.Blend = New VbPowerPack.BlendFill(VbPowerPack.BlendStyle.Horizontal, System.Drawing.SystemColors.InactiveCaption, System.Drawing.SystemColors.Window)
        Me.BlendPanelBack.Controls.Add(Me.tabInfomation)
        Me.BlendPanelBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlendPanelBack.Location = New System.Drawing.Point(0, 0)
        Me.BlendPanelBack.Name = "BlendPanelBack"
        Me.BlendPanelBack.Size = New System.Drawing.Size(608, 571)
        Me.BlendPanelBack.TabIndex = 1
        '
        'bsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 571)
        Me.Controls.Add(Me.BlendPanelBack)
        Me.Name = "bsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "bsForm"
        Me.tabInfomation.ResumeLayout(False)
        Me.tabpSummary.ResumeLayout(False)
        Me.tabpDetails.ResumeLayout(False)
        Me.BlendPanelBack.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents tabpSummary As System.Windows.Forms.TabPage
    Public WithEvents tabInfomation As System.Windows.Forms.TabControl
    Public WithEvents tabpDetails As System.Windows.Forms.TabPage
    Public WithEvents dgvSummary As FinIntegrateADUserControl.FinIntegrateADUser_DataGridView_Ext
    Public WithEvents BlendPanelBack As VbPowerPack.BlendPanel
    Public WithEvents BlendPanel As VbPowerPack.BlendPanel
End Class
