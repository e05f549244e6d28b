<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S_ResetPassword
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
        Me.lblResetPasswordCode = New System.Windows.Forms.Label
        Me.txtResetPasswordCode = New System.Windows.Forms.TextBox
        Me.lblInfor1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblResetPasswordSeriesNo = New System.Windows.Forms.Label
        Me.txtResetPasswordSeriesNo = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblResetPasswordCode
        '
        Me.lblResetPasswordCode.AutoSize = True
        Me.lblResetPasswordCode.Location = New System.Drawing.Point(18, 23)
        Me.lblResetPasswordCode.Name = "lblResetPasswordCode"
        Me.lblResetPasswordCode.Size = New System.Drawing.Size(112, 13)
        Me.lblResetPasswordCode.TabIndex = 1
        Me.lblResetPasswordCode.Text = "Password Reset Code"
        '
        'txtResetPasswordCode
        '
        Me.txtResetPasswordCode.Enabled = False
        Me.txtResetPasswordCode.Location = New System.Drawing.Point(185, 20)
        Me.txtResetPasswordCode.Name = "txtResetPasswordCode"
        Me.txtResetPasswordCode.ReadOnly = True
        Me.txtResetPasswordCode.Size = New System.Drawing.Size(330, 20)
        Me.txtResetPasswordCode.TabIndex = 2
        Me.txtResetPasswordCode.TabStop = False
        '
        'lblInfor1
        '
        Me.lblInfor1.AutoSize = True
        Me.lblInfor1.Location = New System.Drawing.Point(10, 56)
        Me.lblInfor1.Name = "lblInfor1"
        Me.lblInfor1.Size = New System.Drawing.Size(513, 26)
        Me.lblInfor1.TabIndex = 3
        Me.lblInfor1.Text = "Please call and provide Mimetia support team (555-01230000) the above Password R" & _
            "eset Code. Mimetia" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "support team shall provide the Password Reset Key to yo" & _
            "u"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(10, 186)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(535, 39)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Important Notice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please do not close this form until you have entered the Password Res" & _
            "et Key. The password " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for ""admin"" user will be reset to ""admin"" after yp" & _
            "u click ""Reset Password"" button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblResetPasswordSeriesNo
        '
        Me.lblResetPasswordSeriesNo.AutoSize = True
        Me.lblResetPasswordSeriesNo.Location = New System.Drawing.Point(18, 101)
        Me.lblResetPasswordSeriesNo.Name = "lblResetPasswordSeriesNo"
        Me.lblResetPasswordSeriesNo.Size = New System.Drawing.Size(105, 13)
        Me.lblResetPasswordSeriesNo.TabIndex = 4
        Me.lblResetPasswordSeriesNo.Text = "Password Reset Key"
        '
        'txtResetPasswordSeriesNo
        '
        Me.txtResetPasswordSeriesNo.Location = New System.Drawing.Point(185, 98)
        Me.txtResetPasswordSeriesNo.Name = "txtResetPasswordSeriesNo"
        Me.txtResetPasswordSeriesNo.Size = New System.Drawing.Size(330, 20)
        Me.txtResetPasswordSeriesNo.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.AutoEllipsis = True
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(292, 141)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(125, 25)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.AutoEllipsis = True
        Me.btnReset.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnReset.ForeColor = System.Drawing.Color.Black
        Me.btnReset.Location = New System.Drawing.Point(146, 141)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(125, 25)
        Me.btnReset.TabIndex = 6
        Me.btnReset.Text = "Reset Password"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'S_ResetPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(556, 251)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.txtResetPasswordSeriesNo)
        Me.Controls.Add(Me.lblResetPasswordSeriesNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblInfor1)
        Me.Controls.Add(Me.txtResetPasswordCode)
        Me.Controls.Add(Me.lblResetPasswordCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S_ResetPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reset Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblResetPasswordCode As System.Windows.Forms.Label
    Friend WithEvents txtResetPasswordCode As System.Windows.Forms.TextBox
    Friend WithEvents lblInfor1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblResetPasswordSeriesNo As System.Windows.Forms.Label
    Friend WithEvents txtResetPasswordSeriesNo As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
End Class
