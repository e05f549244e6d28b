<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_User
    Inherits bsSingle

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
        Me.lblRePassword = New System.Windows.Forms.Label()
        Me.lblUserPassword = New System.Windows.Forms.Label()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtRePassword = New System.Windows.Forms.TextBox()
        Me.txtOldPassword = New System.Windows.Forms.TextBox()
        Me.lblOldPassword = New System.Windows.Forms.Label()
        Me.pnlBackGround.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBackGround
        '
        Me.pnlBackGround.Controls.Add(Me.txtOldPassword)
        Me.pnlBackGround.Controls.Add(Me.lblOldPassword)
        Me.pnlBackGround.Controls.Add(Me.txtRePassword)
        Me.pnlBackGround.Controls.Add(Me.txtPassword)
        Me.pnlBackGround.Controls.Add(Me.txtUserName)
        Me.pnlBackGround.Controls.Add(Me.txtUserID)
        Me.pnlBackGround.Controls.Add(Me.lblRePassword)
        Me.pnlBackGround.Controls.Add(Me.lblUserPassword)
        Me.pnlBackGround.Controls.Add(Me.lblUserName)
        Me.pnlBackGround.Controls.Add(Me.lblUserID)
        Me.pnlBackGround.Controls.Add(Me.ToolStrip)
        Me.pnlBackGround.Size = New System.Drawing.Size(599, 242)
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
        Me.ToolStrip.Size = New System.Drawing.Size(599, 37)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.VisibleCloseButton = True
        Me.ToolStrip.VisibleDeleteButton = False
        Me.ToolStrip.VisibleExportButton = False
        Me.ToolStrip.VisibleGenerateButton = False
        Me.ToolStrip.VisibleImportButton = False
        Me.ToolStrip.VisibleNewButton = False
        Me.ToolStrip.VisibleSaveButton = True
        '
        'lblRePassword
        '
        Me.lblRePassword.AutoSize = True
        Me.lblRePassword.BackColor = System.Drawing.Color.Transparent
        Me.lblRePassword.Location = New System.Drawing.Point(28, 170)
        Me.lblRePassword.Name = "lblRePassword"
        Me.lblRePassword.Size = New System.Drawing.Size(114, 13)
        Me.lblRePassword.TabIndex = 9
        Me.lblRePassword.Text = "Confirmation Password"
        '
        'lblUserPassword
        '
        Me.lblUserPassword.AutoSize = True
        Me.lblUserPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblUserPassword.Location = New System.Drawing.Point(28, 141)
        Me.lblUserPassword.Name = "lblUserPassword"
        Me.lblUserPassword.Size = New System.Drawing.Size(61, 15)
        Me.lblUserPassword.TabIndex = 7
        Me.lblUserPassword.Text = "Password"
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblUserName.Location = New System.Drawing.Point(28, 83)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(70, 15)
        Me.lblUserName.TabIndex = 3
        Me.lblUserName.Text = "User Name"
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = True
        Me.lblUserID.BackColor = System.Drawing.Color.Transparent
        Me.lblUserID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblUserID.Location = New System.Drawing.Point(28, 47)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(48, 15)
        Me.lblUserID.TabIndex = 1
        Me.lblUserID.Text = "User ID"
        Me.lblUserID.Visible = False
        '
        'txtUserID
        '
        Me.txtUserID.Enabled = False
        Me.txtUserID.Location = New System.Drawing.Point(157, 44)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.ReadOnly = True
        Me.txtUserID.Size = New System.Drawing.Size(283, 20)
        Me.txtUserID.TabIndex = 2
        Me.txtUserID.TabStop = False
        Me.txtUserID.Visible = False
        '
        'txtUserName
        '
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(157, 80)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.ReadOnly = True
        Me.txtUserName.Size = New System.Drawing.Size(283, 20)
        Me.txtUserName.TabIndex = 4
        Me.txtUserName.TabStop = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(157, 138)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(283, 20)
        Me.txtPassword.TabIndex = 8
        '
        'txtRePassword
        '
        Me.txtRePassword.Location = New System.Drawing.Point(157, 167)
        Me.txtRePassword.MaxLength = 15
        Me.txtRePassword.Name = "txtRePassword"
        Me.txtRePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRePassword.Size = New System.Drawing.Size(283, 20)
        Me.txtRePassword.TabIndex = 10
        '
        'txtOldPassword
        '
        Me.txtOldPassword.Location = New System.Drawing.Point(157, 109)
        Me.txtOldPassword.MaxLength = 15
        Me.txtOldPassword.Name = "txtOldPassword"
        Me.txtOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPassword.Size = New System.Drawing.Size(283, 20)
        Me.txtOldPassword.TabIndex = 6
        '
        'lblOldPassword
        '
        Me.lblOldPassword.AutoSize = True
        Me.lblOldPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblOldPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblOldPassword.Location = New System.Drawing.Point(28, 113)
        Me.lblOldPassword.Name = "lblOldPassword"
        Me.lblOldPassword.Size = New System.Drawing.Size(83, 15)
        Me.lblOldPassword.TabIndex = 5
        Me.lblOldPassword.Text = "Old Password"
        '
        'S_User
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 242)
        Me.Name = "S_User"
        Me.Text = "Admin User Password Setup"
        Me.pnlBackGround.ResumeLayout(False)
        Me.pnlBackGround.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip As FinIntegrateADUserControl.ToolStrip
    Friend WithEvents lblRePassword As System.Windows.Forms.Label
    Friend WithEvents lblUserPassword As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblOldPassword As System.Windows.Forms.Label
    Friend WithEvents txtRePassword As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
End Class
