''' <summary>
''' Shows the program's name, version, description and copyright while it starts.
''' </summary>
Public Class frmSplash

	Public Sub Display(ByVal Title As String, ByVal Version As String, ByVal Description As String, ByVal Copyright As String, _
					   Optional ByVal Seconds As Integer = 5, Optional ByVal Modal As Boolean = False, Optional ByVal OnTop As Boolean = True)
		'---------------------------------------------------------------
		'--- SHOW THE TEXTS; THE TIMER CLOSES THE SCREEN AFTER SECONDS ---
		'---------------------------------------------------------------
		lblTitle.Text = Title
		lblVersion.Text = Version
		lblDescription.Text = Description
		lblCopyright.Text = Copyright
		Me.TopMost = OnTop
		tmrSplash.Interval = Seconds * 1000
		tmrSplash.Enabled = True

		If Modal Then
			Me.ShowDialog()
		Else
			' The start goes on at once, so the screen is painted now.
			Me.Show()
			Application.DoEvents()
		End If
	End Sub

	Private Sub tmrSplash_Tick(sender As Object, e As EventArgs) Handles tmrSplash.Tick
		Me.Close()
	End Sub

End Class
