''' <summary>
''' Shows what InitializeProgramInfo gathered about the program and its author, with a way to the
''' donation page.
''' </summary>
Public Class frmAboutWithDonations

	Private Sub frmAboutWithDonations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		'-----------------------------------------
		'--- DISPLAY PROGRAM AND AUTHOR DETAILS ---
		'-----------------------------------------
		Me.Text = "About " & MyName
		lblName.Text = MyName
		lblVersion.Text = "Version " & MyVersion
		lblReleaseDate.Text = MyReleaseDate
		lblCopyright.Text = MyCopyright
		lblDescription.Text = MyDescription
		lblAuthor.Text = MyAuthor
		lblAddress.Text = Join(MyAddress, vbNewLine)
		lblPhone.Text = MyPhone
		lblWeb.Text = MyWeb
	End Sub

	Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub btnDonate_Click(sender As Object, e As EventArgs) Handles btnDonate.Click
		GoToDonationPage()
	End Sub

End Class
