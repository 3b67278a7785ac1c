' Edits one entry of the shared Buttons collection and can copy or move that entry to another of
' twenty slots picked from a panel of numbered buttons. Setting ButtonNumber loads the entry into
' the form and colours the panel. Clicking a numbered button sets NewButtonNumber, which recolours
' the panel and enables Copy and Move only for a different slot below 20. Save, Copy and Move all
' write the form fields back to the current entry before closing with OK. Option Compare Text
' makes the Like test below case-insensitive.
Option Compare Text

Public Class frmSetupApp
    Dim propNewBtnNr As Byte
    Dim propBtnNr As Byte

    Private Sub frmSetupApp_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        ' 255 lies outside slots 0 to 19, so each time the form is shown or hidden no target is
        ' highlighted, Copy and Move are disabled and the heading shows no target.
        NewButtonNumber = 255
        FormatCopyMovePanel()
    End Sub

    Private Sub btnBrowseDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDirectory.Click
        If dlgFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtWorkingDirectory.Text = dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
        dlgFile.Filter = "All files (*.*)|*.*"
        ' Opens the file picker in the directory already typed, so the program is usually picked
        ' from the working directory.
        dlgFile.InitialDirectory = txtWorkingDirectory.Text
        If dlgFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtFileName.Text = dlgFile.FileName
        End If
    End Sub

    ''' <summary>
    ''' Shared by the Cancel buttons on both panels; nothing is written back to Buttons.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelSetup.Click, btnCancelCopyMove.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Clears only the form fields, and the stored entry stays unchanged until Save, Copy or Move
    ''' calls SaveButton.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtButtonLabel.Text = ""
        txtWorkingDirectory.Text = ""
        txtFileName.Text = ""
        txtParameters.Text = ""
        chkStartMinimized.Checked = False
        txtMustBeRunning.Text = ""
        txtMustNotBeRunning.Text = ""

    End Sub

    ''' <summary>
    ''' Saving first means edits made on the form are included in what gets copied.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Save changes
        SaveButton(ButtonNumber)

        ' Copy button data to new location
        Buttons(NewButtonNumber) = Buttons(ButtonNumber)

        ' End the dialog
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        ' Save changes
        SaveButton(ButtonNumber)

        ' Copy button data to new location, and clear old location
        Buttons(NewButtonNumber) = Buttons(ButtonNumber)
        ' The old slot is emptied only after its data has been assigned to the target.
        ClearButton(Buttons(ButtonNumber))

        ' Redisplay button data from old location, now empty
        DisplayButtonData(ButtonNumber)

        ' End the dialog
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnNewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnNewButton00.Click, btnNewButton01.Click, btnNewButton02.Click, _
        btnNewButton03.Click, btnNewButton04.Click, btnNewButton05.Click, _
        btnNewButton06.Click, btnNewButton07.Click, btnNewButton08.Click, _
        btnNewButton09.Click, btnNewButton10.Click, btnNewButton11.Click, _
        btnNewButton12.Click, btnNewButton13.Click, btnNewButton14.Click, btnNewButton15.Click, btnNewButton16.Click, btnNewButton17.Click, btnNewButton18.Click, btnNewButton19.Click

        ' Takes the slot number from the clicked control's name, for example "btnNewButton07"
        ' becomes "07", which Val turns into 7.
        NewButtonNumber = Val(Replace(sender.name, "btnNewButton", ""))

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save changes
        SaveButton(ButtonNumber)

        ' End the dialog
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub udNewButton_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both conditions must hold. With the reset value 255 or the current slot as target, both
        ' buttons stay disabled.
        btnCopy.Enabled = (NewButtonNumber <> ButtonNumber) And NewButtonNumber < 20
        btnMove.Enabled = (NewButtonNumber <> ButtonNumber) And NewButtonNumber < 20
    End Sub

    ''' <summary>
    ''' The value is stored before the panel and the Copy and Move buttons are refreshed, because
    ''' both refreshes read this property.
    ''' </summary>
    Friend Property NewButtonNumber As Byte
        Set(value As Byte)
            propNewBtnNr = value
            FormatCopyMovePanel()
            udNewButton_ValueChanged(Me, EventArgs.Empty)
        End Set
        Get
            Return propNewBtnNr
        End Get
    End Property

    ' Button Number of the button being setup
    Friend Property ButtonNumber As Byte
        Set(value As Byte)
            ' Setting this loads the slot's data into the form, so it should be set before the
            ' form is shown.
            propBtnNr = value
            DisplayButtonData(value)
            FormatCopyMovePanel()
        End Set
        Get
            Return propBtnNr
        End Get
    End Property

    Private Sub DisplayButtonData(ByVal BtnNr As Byte)
        ' Display label of button being setup in the form headings
        lblSetupTitle.Text = "Setup Button #" & BtnNr + 1
        ' ...and in the copy/move panel
        lblCopyMoveTitle.Text = "Copy or Move Button #" & BtnNr + 1

        ' Display button data
        txtButtonLabel.Text = Buttons(BtnNr).ButtonLabel
        txtWorkingDirectory.Text = Buttons(BtnNr).WorkingDirectory
        txtFileName.Text = Buttons(BtnNr).FileName
        txtParameters.Text = Buttons(BtnNr).Parameters
        chkStartMinimized.Checked = Buttons(BtnNr).StartMinimized
        ' Process lists are converted for display here and converted back by
        ' FormatProcessListForStorage in SaveButton.
        txtMustBeRunning.Text = FormatProcessListForDisplay(Buttons(BtnNr).MustBeRunning)
        txtMustNotBeRunning.Text = FormatProcessListForDisplay(Buttons(BtnNr).MustNotBeRunning)
    End Sub

    Private Sub FormatCopyMovePanel()
        ' Set button colours according to their type
        For Each btn In pnlCopyMove.Controls
            ' Only controls named "btnNewButton" followed by exactly two digits are treated as
            ' slot buttons, so other controls in the panel are skipped.
            If btn.Name Like "btnNewButton##" Then
                ' Set button number
                Dim BtnNr As Byte = Val(Replace(btn.name, "btnNewButton", ""))

                ' Display different colours for the current button, the chosen new button and the others
                If BtnNr = ButtonNumber Then
                    SetButtonColor(BtnNr, Color.Salmon)
                    ' disable button
                    btn.Enabled = False
                ElseIf BtnNr = NewButtonNumber Then
                    SetButtonColor(BtnNr, Color.PaleTurquoise)
                    ' Enable button
                    btn.Enabled = True
                Else
                    SetButtonColor(BtnNr, Color.LightGray)
                    ' Enable button
                    btn.Enabled = True
                End If
            End If
        Next

        ' update heading
        If NewButtonNumber = ButtonNumber Or NewButtonNumber > 20 Then
            lblCopyMoveTitle.Text = "Copy or Move Button #" & ButtonNumber + 1
        Else
            lblCopyMoveTitle.Text = "Copy or Move Button #" & ButtonNumber + 1 & " to Button #" & NewButtonNumber + 1
        End If
    End Sub

    ''' <summary>
    ''' Writes every form field into the given slot, and all callers pass ButtonNumber.
    ''' </summary>
    Private Sub SaveButton(ByVal BtnNr As Byte)
        ' Save form data to button
        Buttons(BtnNr).ButtonLabel = txtButtonLabel.Text
        Buttons(BtnNr).WorkingDirectory = txtWorkingDirectory.Text
        Buttons(BtnNr).FileName = txtFileName.Text
        Buttons(BtnNr).Parameters = txtParameters.Text
        Buttons(BtnNr).StartMinimized = chkStartMinimized.Checked
        Buttons(BtnNr).MustBeRunning = FormatProcessListForStorage(txtMustBeRunning.Text)
        Buttons(BtnNr).MustNotBeRunning = FormatProcessListForStorage(txtMustNotBeRunning.Text)
    End Sub

    Private Sub SetButtonColor(ByVal BtnNr As Integer, ByVal ButtonColor As Color)
        ' Format(7, "00") gives "07", matching the two-digit control names. The search includes
        ' nested controls, and the first match is recoloured.
        Dim Button As Control() = Me.pnlCopyMove.Controls.Find("btnNewButton" & Format(BtnNr, "00"), True)
        Button(0).BackColor = ButtonColor

    End Sub


End Class
