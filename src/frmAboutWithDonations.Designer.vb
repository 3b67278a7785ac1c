<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutWithDonations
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
		Me.lblName = New System.Windows.Forms.Label()
		Me.lblVersion = New System.Windows.Forms.Label()
		Me.lblReleaseDate = New System.Windows.Forms.Label()
		Me.lblCopyright = New System.Windows.Forms.Label()
		Me.lblDescription = New System.Windows.Forms.Label()
		Me.lblAuthor = New System.Windows.Forms.Label()
		Me.lblAddress = New System.Windows.Forms.Label()
		Me.lblPhone = New System.Windows.Forms.Label()
		Me.lblWeb = New System.Windows.Forms.Label()
		Me.btnDonate = New System.Windows.Forms.Button()
		Me.btnClose = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'lblName
		Me.lblName.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.Color.RoyalBlue
		Me.lblName.Location = New System.Drawing.Point(12, 12)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(376, 36)
		Me.lblName.TabIndex = 0
		Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblVersion
		Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVersion.Location = New System.Drawing.Point(12, 52)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.Size = New System.Drawing.Size(376, 20)
		Me.lblVersion.TabIndex = 1
		Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblReleaseDate
		Me.lblReleaseDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblReleaseDate.Location = New System.Drawing.Point(12, 74)
		Me.lblReleaseDate.Name = "lblReleaseDate"
		Me.lblReleaseDate.Size = New System.Drawing.Size(376, 20)
		Me.lblReleaseDate.TabIndex = 2
		Me.lblReleaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblCopyright
		Me.lblCopyright.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyright.Location = New System.Drawing.Point(12, 96)
		Me.lblCopyright.Name = "lblCopyright"
		Me.lblCopyright.Size = New System.Drawing.Size(376, 20)
		Me.lblCopyright.TabIndex = 3
		Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblDescription
		Me.lblDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDescription.Location = New System.Drawing.Point(12, 120)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Size = New System.Drawing.Size(376, 40)
		Me.lblDescription.TabIndex = 4
		Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblAuthor
		Me.lblAuthor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAuthor.Location = New System.Drawing.Point(12, 168)
		Me.lblAuthor.Name = "lblAuthor"
		Me.lblAuthor.Size = New System.Drawing.Size(376, 20)
		Me.lblAuthor.TabIndex = 5
		Me.lblAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblAddress
		Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddress.Location = New System.Drawing.Point(12, 190)
		Me.lblAddress.Name = "lblAddress"
		Me.lblAddress.Size = New System.Drawing.Size(376, 48)
		Me.lblAddress.TabIndex = 6
		Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblPhone
		Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPhone.Location = New System.Drawing.Point(12, 240)
		Me.lblPhone.Name = "lblPhone"
		Me.lblPhone.Size = New System.Drawing.Size(376, 20)
		Me.lblPhone.TabIndex = 7
		Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'lblWeb
		Me.lblWeb.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWeb.Location = New System.Drawing.Point(12, 262)
		Me.lblWeb.Name = "lblWeb"
		Me.lblWeb.Size = New System.Drawing.Size(376, 20)
		Me.lblWeb.TabIndex = 8
		Me.lblWeb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'btnDonate
		Me.btnDonate.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.btnDonate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnDonate.Location = New System.Drawing.Point(20, 292)
		Me.btnDonate.Name = "btnDonate"
		Me.btnDonate.Size = New System.Drawing.Size(360, 25)
		Me.btnDonate.TabIndex = 9
		Me.btnDonate.Text = "Go to the FENVEVIK Website to Make a Secure Donation"
		Me.btnDonate.UseVisualStyleBackColor = False
		'btnClose
		Me.btnClose.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClose.Location = New System.Drawing.Point(20, 322)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(360, 25)
		Me.btnClose.TabIndex = 10
		Me.btnClose.Text = "Close"
		Me.btnClose.UseVisualStyleBackColor = False
		'frmAboutWithDonations
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Khaki
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(400, 360)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnDonate)
		Me.Controls.Add(Me.lblWeb)
		Me.Controls.Add(Me.lblPhone)
		Me.Controls.Add(Me.lblAddress)
		Me.Controls.Add(Me.lblAuthor)
		Me.Controls.Add(Me.lblDescription)
		Me.Controls.Add(Me.lblCopyright)
		Me.Controls.Add(Me.lblReleaseDate)
		Me.Controls.Add(Me.lblVersion)
		Me.Controls.Add(Me.lblName)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAboutWithDonations"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents lblVersion As System.Windows.Forms.Label
	Friend WithEvents lblReleaseDate As System.Windows.Forms.Label
	Friend WithEvents lblCopyright As System.Windows.Forms.Label
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents lblAuthor As System.Windows.Forms.Label
	Friend WithEvents lblAddress As System.Windows.Forms.Label
	Friend WithEvents lblPhone As System.Windows.Forms.Label
	Friend WithEvents lblWeb As System.Windows.Forms.Label
	Friend WithEvents btnDonate As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
