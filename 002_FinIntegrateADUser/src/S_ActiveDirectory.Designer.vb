<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_ActiveDirectory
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
        Me.ToolStrip = New FinIntegrateADUserControl.ToolStrip()
        Me.lblDetailLine = New System.Windows.Forms.Label()
        Me.lblDetail = New System.Windows.Forms.Label()
        Me.lblActiveDirectoryServer = New System.Windows.Forms.Label()
        Me.txtIP1 = New FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox()
        Me.lblIPDot1 = New System.Windows.Forms.Label()
        Me.txtIP2 = New FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox()
        Me.lblIPDot2 = New System.Windows.Forms.Label()
        Me.txtIP3 = New FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox()
        Me.lblIPDot3 = New System.Windows.Forms.Label()
        Me.txtIP4 = New FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox()
        Me.lblActiveDirectoryDomain = New System.Windows.Forms.Label()
        Me.txtDomainName = New System.Windows.Forms.TextBox()
        Me.pnlBackGround.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBackGround
        '
        Me.pnlBackGround.Controls.Add(Me.txtDomainName)
        Me.pnlBackGround.Controls.Add(Me.lblActiveDirectoryDomain)
        Me.pnlBackGround.Controls.Add(Me.txtIP4)
        Me.pnlBackGround.Controls.Add(Me.lblIPDot3)
        Me.pnlBackGround.Controls.Add(Me.txtIP3)
        Me.pnlBackGround.Controls.Add(Me.lblIPDot2)
        Me.pnlBackGround.Controls.Add(Me.txtIP2)
        Me.pnlBackGround.Controls.Add(Me.lblIPDot1)
        Me.pnlBackGround.Controls.Add(Me.txtIP1)
        Me.pnlBackGround.Controls.Add(Me.lblActiveDirectoryServer)
        Me.pnlBackGround.Controls.Add(Me.lblDetailLine)
        Me.pnlBackGround.Controls.Add(Me.lblDetail)
        Me.pnlBackGround.Controls.Add(Me.ToolStrip)
        Me.pnlBackGround.Size = New System.Drawing.Size(679, 312)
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
        Me.ToolStrip.Size = New System.Drawing.Size(679, 37)
        Me.ToolStrip.TabIndex = 13
        Me.ToolStrip.VisibleCloseButton = True
        Me.ToolStrip.VisibleDeleteButton = False
        Me.ToolStrip.VisibleExportButton = False
        Me.ToolStrip.VisibleGenerateButton = False
        Me.ToolStrip.VisibleImportButton = False
        Me.ToolStrip.VisibleNewButton = False
        Me.ToolStrip.VisibleSaveButton = True
        '
        'lblDetailLine
        '
        Me.lblDetailLine.AutoSize = True
        Me.lblDetailLine.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailLine.Location = New System.Drawing.Point(68, 55)
        Me.lblDetailLine.Name = "lblDetailLine"
        Me.lblDetailLine.Size = New System.Drawing.Size(571, 13)
        Me.lblDetailLine.TabIndex = 2
        Me.lblDetailLine.Text = "__________________________________________________________________________________" & _
            "____________"
        '
        'lblDetail
        '
        Me.lblDetail.AutoSize = True
        Me.lblDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetail.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblDetail.Location = New System.Drawing.Point(17, 55)
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.Size = New System.Drawing.Size(45, 15)
        Me.lblDetail.TabIndex = 1
        Me.lblDetail.Text = "Detail"
        '
        'lblActiveDirectoryServer
        '
        Me.lblActiveDirectoryServer.AutoSize = True
        Me.lblActiveDirectoryServer.BackColor = System.Drawing.Color.Transparent
        Me.lblActiveDirectoryServer.Location = New System.Drawing.Point(48, 115)
        Me.lblActiveDirectoryServer.Name = "lblActiveDirectoryServer"
        Me.lblActiveDirectoryServer.Size = New System.Drawing.Size(170, 13)
        Me.lblActiveDirectoryServer.TabIndex = 3
        Me.lblActiveDirectoryServer.Text = "Active Directory Server IP Address"
        '
        'txtIP1
        '
        Me.txtIP1.AllowNegative = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intNegative.N
        Me.txtIP1.DataType = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intDataType.Normal
        Me.txtIP1.DecimalPoint = 0
        Me.txtIP1.Location = New System.Drawing.Point(234, 112)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(50, 20)
        Me.txtIP1.TabIndex = 4
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIPDot1
        '
        Me.lblIPDot1.AutoSize = True
        Me.lblIPDot1.BackColor = System.Drawing.Color.Transparent
        Me.lblIPDot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPDot1.Location = New System.Drawing.Point(291, 117)
        Me.lblIPDot1.Name = "lblIPDot1"
        Me.lblIPDot1.Size = New System.Drawing.Size(11, 16)
        Me.lblIPDot1.TabIndex = 5
        Me.lblIPDot1.Text = "."
        '
        'txtIP2
        '
        Me.txtIP2.AllowNegative = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intNegative.N
        Me.txtIP2.DataType = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intDataType.Normal
        Me.txtIP2.DecimalPoint = 0
        Me.txtIP2.Location = New System.Drawing.Point(309, 112)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(50, 20)
        Me.txtIP2.TabIndex = 6
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIPDot2
        '
        Me.lblIPDot2.AutoSize = True
        Me.lblIPDot2.BackColor = System.Drawing.Color.Transparent
        Me.lblIPDot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPDot2.Location = New System.Drawing.Point(366, 117)
        Me.lblIPDot2.Name = "lblIPDot2"
        Me.lblIPDot2.Size = New System.Drawing.Size(11, 16)
        Me.lblIPDot2.TabIndex = 7
        Me.lblIPDot2.Text = "."
        '
        'txtIP3
        '
        Me.txtIP3.AllowNegative = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intNegative.N
        Me.txtIP3.DataType = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intDataType.Normal
        Me.txtIP3.DecimalPoint = 0
        Me.txtIP3.Location = New System.Drawing.Point(384, 112)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(50, 20)
        Me.txtIP3.TabIndex = 8
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIPDot3
        '
        Me.lblIPDot3.AutoSize = True
        Me.lblIPDot3.BackColor = System.Drawing.Color.Transparent
        Me.lblIPDot3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPDot3.Location = New System.Drawing.Point(441, 117)
        Me.lblIPDot3.Name = "lblIPDot3"
        Me.lblIPDot3.Size = New System.Drawing.Size(11, 16)
        Me.lblIPDot3.TabIndex = 9
        Me.lblIPDot3.Text = "."
        '
        'txtIP4
        '
        Me.txtIP4.AllowNegative = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intNegative.N
        Me.txtIP4.DataType = FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox.intDataType.Normal
        Me.txtIP4.DecimalPoint = 0
        Me.txtIP4.Location = New System.Drawing.Point(459, 112)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(50, 20)
        Me.txtIP4.TabIndex = 10
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblActiveDirectoryDomain
        '
        Me.lblActiveDirectoryDomain.AutoSize = True
        Me.lblActiveDirectoryDomain.BackColor = System.Drawing.Color.Transparent
        Me.lblActiveDirectoryDomain.Location = New System.Drawing.Point(48, 164)
        Me.lblActiveDirectoryDomain.Name = "lblActiveDirectoryDomain"
        Me.lblActiveDirectoryDomain.Size = New System.Drawing.Size(152, 13)
        Me.lblActiveDirectoryDomain.TabIndex = 11
        Me.lblActiveDirectoryDomain.Text = "Active Directory Domain Name"
        '
        'txtDomainName
        '
        Me.txtDomainName.Location = New System.Drawing.Point(234, 161)
        Me.txtDomainName.MaxLength = 100
        Me.txtDomainName.Name = "txtDomainName"
        Me.txtDomainName.Size = New System.Drawing.Size(275, 20)
        Me.txtDomainName.TabIndex = 12
        '
        'S_ActiveDirectory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 312)
        Me.Name = "S_ActiveDirectory"
        Me.Text = "Active Directory Controller Information Setup"
        Me.pnlBackGround.ResumeLayout(False)
        Me.pnlBackGround.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip As FinIntegrateADUserControl.ToolStrip
    Friend WithEvents lblDetailLine As System.Windows.Forms.Label
    Friend WithEvents lblDetail As System.Windows.Forms.Label
    Friend WithEvents txtIP1 As FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox
    Friend WithEvents lblActiveDirectoryServer As System.Windows.Forms.Label
    Friend WithEvents txtDomainName As System.Windows.Forms.TextBox
    Friend WithEvents lblActiveDirectoryDomain As System.Windows.Forms.Label
    Friend WithEvents txtIP4 As FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox
    Friend WithEvents lblIPDot3 As System.Windows.Forms.Label
    Friend WithEvents txtIP3 As FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox
    Friend WithEvents lblIPDot2 As System.Windows.Forms.Label
    Friend WithEvents txtIP2 As FinIntegrateADUserControl.FinIntegrateADUser_IPNumberBox
    Friend WithEvents lblIPDot1 As System.Windows.Forms.Label

End Class
