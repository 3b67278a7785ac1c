''' <summary>
''' Shows a donation prompt and saves whether it should appear again. On load, the checkbox is shown
''' or hidden according to DisplayDonationCheckBox. Either button closes the form, which runs
''' FormClosing to write the preference to the registry and then FormClosed to dispose the form. In
''' every handler except Load and the donate button, an exception is logged, AbortProgram is set and
''' ExitProgram(False) is called.
''' </summary>
Public Class frmDonate

	Private Sub frmDonate_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
		'------------------------------------------
		'--- RELEASE RESOURCES USED BY THE FORM ---
		'------------------------------------------
		Try
			Me.Dispose()
		Catch ex As Exception
			LogException(ex, True)
			AbortProgram = True
			ExitProgram(False)
		End Try
	End Sub

	Private Sub frmDonate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		'---------------------------------------------------------------------
		'--- SAVE USER'S SELECTION FOR DONATION SCREEN DISPLAY IN REGISTRY ---
		'---------------------------------------------------------------------
		Try

			Dim Display As String
			' A checked box means the screen should not be shown again, so the stored value is the
			' inverse: checked stores "False" and unchecked stores "True".
			If chkDonate.Checked Then Display = CStr(False) Else Display = CStr(True)
			SetRegistryKeyValue(DonationKeyName, DonationKeyValue, Display, "")

		Catch ex As Exception
			LogException(ex, True)
			AbortProgram = True
			ExitProgram(False)
		End Try
	End Sub

	Private Sub frmDonate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		'---------------------------------------------
		'--- ENABLE TRANSPARENT BACKGROUND CONTROLS---
		'---------------------------------------------
		Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)


		'----------------------------------------------------------------------------------------
		'--- SHOW OR HIDE "DO NOT DISPLAY AGAIN CHECKBOX" BASED UPON PROGRAMMING (MODDONATION) --
		'----------------------------------------------------------------------------------------
		chkDonate.Visible = DisplayDonationCheckBox
	End Sub

	Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
		'-------------------------------
		'--- CLOSE DONATION SCREEN ---
		'-------------------------------
		Try
			Me.Close()
		Catch ex As Exception
			LogException(ex, True)
			AbortProgram = True
			ExitProgram(False)
		End Try
	End Sub

	Private Sub btnDonate_Click(sender As Object, e As EventArgs) Handles btnDonate.Click
		'---------------------------------------------
		'--- GO TO FENVEVIK DONATION WEBSITE ADDRESS ---
		'---------------------------------------------
		GoToDonationPage()
		' Closing here still runs FormClosing, so the checkbox choice is saved even when the user
		' donates.
		Me.Close()
	End Sub


End Class
