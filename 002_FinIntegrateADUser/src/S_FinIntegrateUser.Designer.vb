<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_FinIntegrateUser
    Inherits bsForm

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
        Me.CmbUserGroup = New System.Windows.Forms.ComboBox
        Me.lblUserGroup = New System.Windows.Forms.Label
        Me.lblUserName = New System.Windows.Forms.Label
        Me.lblUserId = New System.Windows.Forms.Label
        Me.lblDetailLine = New System.Windows.Forms.Label
        Me.lblDetail = New System.Windows.Forms.Label
        Me.txtUserId = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.cboFinIntegrateGroupFile = New FinIntegrateADUserControl.FinIntegrateADUser_LookUp
        Me.lblFinIntegrateGroupFile = New System.Windows.Forms.Label
        Me.tabpSummary.SuspendLayout()
        Me.tabInfomation.SuspendLayout()
        Me.tabpDetails.SuspendLayout()
        Me.BlendPanelBack.SuspendLayout()
        Me.BlendPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabpSummary
        '
        Me.tabpSummary.Size = New System.Drawing.Size(526, 253)
        '
        'tabInfomation
        '
        Me.tabInfomation.Size = New System.Drawing.Size(534, 279)
        '
        'tabpDetails
        '
        Me.tabpDetails.Size = New System.Drawing.Size(526, 253)
        '
        'dgvSummary
        '
        Me.dgvSummary.AddFormDescription = "FinIntegrate AD User"
        Me.dgvSummary.AddFormName = "FinIntegrate AD User"
        Me.dgvSummary.DGVTitle = "FinIntegrate AD User"
        Me.dgvSummary.Size = New System.Drawing.Size(520, 247)
        '
        'BlendPanelBack
        '
        Me.BlendPanelBack.Size = New System.Drawing.Size(534, 279)
        '
        'BlendPanel
        '
        Me.BlendPanel.Controls.Add(Me.lblFinIntegrateGroupFile)
        Me.BlendPanel.Controls.Add(Me.cboFinIntegrateGroupFile)
        Me.BlendPanel.Controls.Add(Me.txtUserName)
        Me.BlendPanel.Controls.Add(Me.txtUserId)
        Me.BlendPanel.Controls.Add(Me.lblDetailLine)
        Me.BlendPanel.Controls.Add(Me.lblDetail)
        Me.BlendPanel.Controls.Add(Me.CmbUserGroup)
        Me.BlendPanel.Controls.Add(Me.lblUserGroup)
        Me.BlendPanel.Controls.Add(Me.lblUserName)
        Me.BlendPanel.Controls.Add(Me.lblUserId)
        Me.BlendPanel.Controls.Add(Me.ToolStrip)
        Me.BlendPanel.Size = New System.Drawing.Size(520, 247)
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
        Me.ToolStrip.Size = New System.Drawing.Size(520, 37)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.VisibleCloseButton = True
        Me.ToolStrip.VisibleDeleteButton = True
        Me.ToolStrip.VisibleExportButton = False
        Me.ToolStrip.VisibleGenerateButton = False
        Me.ToolStrip.VisibleImportButton = False
        Me.ToolStrip.VisibleNewButton = False
        Me.ToolStrip.VisibleSaveButton = True
        '
        'CmbUserGroup
        '
        Me.CmbUserGroup.FormattingEnabled = True
        Me.CmbUserGroup.Location = New System.Drawing.Point(180, 149)
        Me.CmbUserGroup.Name = "CmbUserGroup"
        Me.CmbUserGroup.Size = New System.Drawing.Size(314, 21)
        Me.CmbUserGroup.TabIndex = 8
        '
        'lblUserGroup
        '
        Me.lblUserGroup.AutoSize = True
        Me.lblUserGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserGroup.Location = New System.Drawing.Point(25, 152)
        Me.lblUserGroup.Name = "lblUserGroup"
        Me.lblUserGroup.Size = New System.Drawing.Size(70, 15)
        Me.lblUserGroup.TabIndex = 7
        Me.lblUserGroup.Text = "User Group"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblUserName.Location = New System.Drawing.Point(25, 117)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(70, 15)
        Me.lblUserName.TabIndex = 5
        Me.lblUserName.Text = "User Name"
        '
        'lblUserId
        '
        Me.lblUserId.AutoSize = True
        Me.lblUserId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblUserId.Location = New System.Drawing.Point(25, 82)
        Me.lblUserId.Name = "lblUserId"
        Me.lblUserId.Size = New System.Drawing.Size(48, 15)
        Me.lblUserId.TabIndex = 3
        Me.lblUserId.Text = "User ID"
        '
        'lblDetailLine
        '
        Me.lblDetailLine.AutoSize = True
        Me.lblDetailLine.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailLine.Location = New System.Drawing.Point(56, 53)
        Me.lblDetailLine.Name = "lblDetailLine"
        Me.lblDetailLine.Size = New System.Drawing.Size(451, 13)
        Me.lblDetailLine.TabIndex = 2
        Me.lblDetailLine.Text = "__________________________________________________________________________"
        '
        'lblDetail
        '
        Me.lblDetail.AutoSize = True
        Me.lblDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetail.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblDetail.Location = New System.Drawing.Point(5, 53)
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.Size = New System.Drawing.Size(45, 15)
        Me.lblDetail.TabIndex = 1
        Me.lblDetail.Text = "Detail"
        '
        'txtUserId
        '
        Me.txtUserId.Location = New System.Drawing.Point(180, 79)
        Me.txtUserId.MaxLength = 20
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.Size = New System.Drawing.Size(314, 20)
        Me.txtUserId.TabIndex = 4
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(180, 114)
        Me.txtUserName.MaxLength = 100
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(314, 20)
        Me.txtUserName.TabIndex = 6
        '
        'cboFinIntegrateGroupFile
        '
        Me.cboFinIntegrateGroupFile.AddFormDescription = Nothing
        Me.cboFinIntegrateGroupFile.AddFormName = Nothing
        Me.cboFinIntegrateGroupFile.AllowTextValidating = True
        Me.cboFinIntegrateGroupFile.assemblyName = Nothing
        Me.cboFinIntegrateGroupFile.BackColor = System.Drawing.Color.Transparent
        Me.cboFinIntegrateGroupFile.ConnectionString = Nothing
        Me.cboFinIntegrateGroupFile.DataType = FinIntegrateADUserControl.FinIntegrateADUser_LookUp.intDataType.CharVar
        Me.cboFinIntegrateGroupFile.DecimalPoint = 0
        Me.cboFinIntegrateGroupFile.IncludeField = Nothing
        Me.cboFinIntegrateGroupFile.IncludeID = False
        Me.cboFinIntegrateGroupFile.Location = New System.Drawing.Point(180, 185)
        Me.cboFinIntegrateGroupFile.LookupDataBinding = Nothing
        Me.cboFinIntegrateGroupFile.MaxLength = Nothing
        Me.cboFinIntegrateGroupFile.Name = "cboFinIntegrateGroupFile"
        Me.cboFinIntegrateGroupFile.OrderBy = Nothing
        Me.cboFinIntegrateGroupFile.QuerryType = FinIntegrateADUserControl.FinIntegrateADUser_LookUp.intQuerryType.SingleTable
        Me.cboFinIntegrateGroupFile.ReturnValue = Nothing
        Me.cboFinIntegrateGroupFile.RowsPerPage = 0
        Me.cboFinIntegrateGroupFile.SetQuerry = Nothing
        Me.cboFinIntegrateGroupFile.Size = New System.Drawing.Size(314, 21)
        Me.cboFinIntegrateGroupFile.StarRankingField = Nothing
        Me.cboFinIntegrateGroupFile.TabIndex = 10
        Me.cboFinIntegrateGroupFile.WhereClause = Nothing
        '
        'lblFinIntegrateGroupFile
        '
        Me.lblFinIntegrateGroupFile.AutoSize = True
        Me.lblFinIntegrateGroupFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinIntegrateGroupFile.Location = New System.Drawing.Point(25, 188)
        Me.lblFinIntegrateGroupFile.Name = "lblFinIntegrateGroupFile"
        Me.lblFinIntegrateGroupFile.Size = New System.Drawing.Size(132, 15)
        Me.lblFinIntegrateGroupFile.TabIndex = 9
        Me.lblFinIntegrateGroupFile.Text = "FinIntegrate Group File"
        '
        'S_FinIntegrateUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 279)
        Me.Name = "S_FinIntegrateUser"
        Me.Text = "FinIntegrate Active Directory User Setup"
        Me.tabpSummary.ResumeLayout(False)
        Me.tabInfomation.ResumeLayout(False)
        Me.tabpDetails.ResumeLayout(False)
        Me.BlendPanelBack.ResumeLayout(False)
        Me.BlendPanel.ResumeLayout(False)
        Me.BlendPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip As FinIntegrateADUserControl.ToolStrip
    Friend WithEvents CmbUserGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUserGroup As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblUserId As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtUserId As System.Windows.Forms.TextBox
    Friend WithEvents lblDetailLine As System.Windows.Forms.Label
    Friend WithEvents lblDetail As System.Windows.Forms.Label
    Friend WithEvents cboFinIntegrateGroupFile As FinIntegrateADUserControl.FinIntegrateADUser_LookUp
    Friend WithEvents lblFinIntegrateGroupFile As System.Windows.Forms.Label
End Class
