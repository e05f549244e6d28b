<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinIntegrateADUserPatch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblDesc = New System.Windows.Forms.Label
        Me.progressFinDeferTax = New System.Windows.Forms.ProgressBar
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPatch = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PicboxProduct = New System.Windows.Forms.PictureBox
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.lblPatchVersion = New System.Windows.Forms.Label
        Me.pbImage = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicboxProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(197, 173)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(388, 20)
        Me.txtLocation.TabIndex = 1
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.BackColor = System.Drawing.Color.Transparent
        Me.chkDefault.Location = New System.Drawing.Point(496, 202)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(104, 17)
        Me.chkDefault.TabIndex = 3
        Me.chkDefault.Text = "Default Location"
        Me.chkDefault.UseVisualStyleBackColor = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(584, 172)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(30, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(194, 155)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(88, 15)
        Me.lblLocation.TabIndex = 18
        Me.lblLocation.Text = "Patch Location"
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(194, 108)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(384, 47)
        Me.lblDesc.TabIndex = 17
        Me.lblDesc.Text = "FinIntegrate ADUser System Patch provide the update of FinIntegrate ADUser System" & _
            ""
        '
        'progressFinDeferTax
        '
        Me.progressFinDeferTax.Location = New System.Drawing.Point(190, 464)
        Me.progressFinDeferTax.Name = "progressFinDeferTax"
        Me.progressFinDeferTax.Size = New System.Drawing.Size(429, 24)
        Me.progressFinDeferTax.TabIndex = 6
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(463, 435)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPatch
        '
        Me.btnPatch.Location = New System.Drawing.Point(544, 435)
        Me.btnPatch.Name = "btnPatch"
        Me.btnPatch.Size = New System.Drawing.Size(75, 23)
        Me.btnPatch.TabIndex = 5
        Me.btnPatch.Text = "Patch"
        Me.btnPatch.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Image = My.Resources.Resources.Patch
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(0, 105)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(188, 387)
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'PicboxProduct
        '
        Me.PicboxProduct.BackColor = System.Drawing.Color.White
        Me.PicboxProduct.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicboxProduct.Image = My.Resources.Resources.FinIntegrate_New_Logo2
        Me.PicboxProduct.Location = New System.Drawing.Point(0, 0)
        Me.PicboxProduct.Name = "PicboxProduct"
        Me.PicboxProduct.Size = New System.Drawing.Size(624, 105)
        Me.PicboxProduct.TabIndex = 0
        Me.PicboxProduct.TabStop = False
        '
        'lblPatchVersion
        '
        Me.lblPatchVersion.AutoSize = True
        Me.lblPatchVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblPatchVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatchVersion.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPatchVersion.Location = New System.Drawing.Point(344, 36)
        Me.lblPatchVersion.Name = "lblPatchVersion"
        Me.lblPatchVersion.Size = New System.Drawing.Size(263, 24)
        Me.lblPatchVersion.TabIndex = 10
        Me.lblPatchVersion.Text = "ADUser System Patch 1.3.0"
        '
        'pbImage
        '
        Me.pbImage.Image = My.Resources.Resources.FinLogo
        Me.pbImage.Location = New System.Drawing.Point(440, 65)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(179, 35)
        Me.pbImage.TabIndex = 9
        Me.pbImage.TabStop = False
        '
        'FinIntegrateADUserPatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(624, 492)
        Me.Controls.Add(Me.lblPatchVersion)
        Me.Controls.Add(Me.progressFinDeferTax)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPatch)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.pbImage)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.PicboxProduct)
        Me.Controls.Add(Me.lblLocation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FinIntegrateADUserPatch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FinIntegrate ADUser Application Patch"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicboxProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicboxProduct As System.Windows.Forms.PictureBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents progressFinDeferTax As System.Windows.Forms.ProgressBar
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPatch As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblPatchVersion As System.Windows.Forms.Label
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox

End Class
