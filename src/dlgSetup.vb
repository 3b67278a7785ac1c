Public Class dlgSetup

    Private Sub dlgSettings_Closing(sender As Object, e As System.EventArgs) Handles Me.Closing

    End Sub

    Private Sub dlgSettings_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Stops the handlers below from treating the loaded values as user changes. It also stops
        ' SelectedIndexChanged from running, so PopulateAppsList shows or hides the edit panel
        ' itself.
        FormLoading = True

        'Setup captions on form. Replace underscores with spaces
        lblTitle.Text = Replace(SettingsGroup, "_", " ", , , CompareMethod.Text) & " Settings"

        'Set program data
        PopulateAppsList()
        chkAlwaysOnTop.Checked = AlwaysOnTop
        chkCheckVersion.Checked = CheckVersion
        udMaxApps.Value = MaxAppsPerRow

        'Set size layout
        Select Case DisplaySize
            ' A DisplaySize outside 0 to 2 leaves all three size buttons unchecked.
            Case = 0
                rbDisplaySize0.Checked = True
            Case = 1
                rbDisplaySize1.Checked = True
            Case = 2
                rbDisplaySize2.Checked = True
        End Select
        FormLoading = False
    End Sub

    Private Sub btnBrowseDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDirectory.Click

        If dlgFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtWorkingDirectory.Text = dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click

        dlgFile.Filter = "All files (*.*)|*.*"
        dlgFile.InitialDirectory = txtWorkingDirectory.Text

        If dlgFile.ShowDialog() = DialogResult.OK Then
            txtFileName.Text = dlgFile.FileName
        End If

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnCancelApplication_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelApplication.Click
        ' Clearing the selection hides the edit panel through SelectedIndexChanged, and the field
        ' contents are not saved.
        lstApps.SelectedIndex = -1
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDeleteApplication_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteApplication.Click
        Dim _app_index As Integer
        Dim _response As MsgBoxResult

        ' Index 0 is the "-- Add New --" row and -1 means nothing is selected; neither can be
        ' deleted.
        If lstApps.SelectedIndex > 0 Then
            _response = MsgBox("--- WARNING! ---" & vbNewLine & vbNewLine &
                               "You are about to permanently delete this application " & "from the list of controlled applications. " &
                               "This action cannot be undone." & vbNewLine & vbNewLine &
                               "Are you certain that you want to detete it?",
                               vbQuestion Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "CONFIRM DELETE!")
            If _response = MsgBoxResult.Yes Then
                _app_index = GetAppIndexByName(Apps, lstApps.SelectedItem.ToString)
                If Not _app_index < 0 Then
                    Apps.RemoveAt(_app_index)
                End If
                ' The list row is removed even when no matching app was found in Apps.
                lstApps.Items.RemoveAt(lstApps.SelectedIndex)
                lstApps.SelectedIndex = -1
            End If
        End If

    End Sub

    Private Sub btnSaveApplication_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveApplication.Click
        Dim _temp_item() As String
        Dim _temp_list As String
        Dim _processes_must_be_running As List(Of String)
        Dim _processes_must_not_be_running As List(Of String)
        Dim _workingdirectory As String
        Dim _target As String
        Dim _parameters As String
        Dim _run_minimized As Boolean

        'Retrieve values from screen into variables
        _target = Me.txtFileName.Text
        _parameters = Me.txtParameters.Text
        _workingdirectory = Me.txtWorkingDirectory.Text
        _run_minimized = chkStartMinimized.Checked

        'Retrieve list of must be running processes and convert to a list
        'of  strings
        _temp_list = txtMustBeRunning.Text
        'Remove duplicate newline combinations
        Do While InStr(_temp_list, vbNewLine & vbNewLine, CompareMethod.Text) > 0
            _temp_list = Replace(_temp_list, vbNewLine & vbNewLine, vbNewLine, , , CompareMethod.Text)
        Loop
        _temp_item = Split(_temp_list, vbNewLine, , CompareMethod.Text)
        _processes_must_be_running = New List(Of String)
        _processes_must_be_running.AddRange(_temp_item)


        'Retrieve list of must not be running processes and convert to a list
        'of  strings
        _temp_list = txtMustNotBeRunning.Text
        'Remove duplicate newline combinations
        Do While InStr(_temp_list, vbNewLine & vbNewLine, CompareMethod.Text) > 0
            _temp_list = Replace(_temp_list, vbNewLine & vbNewLine, vbNewLine, , , CompareMethod.Text)
        Loop
        _temp_item = Split(_temp_list, vbNewLine, , CompareMethod.Text)
        _processes_must_not_be_running = New List(Of String)
        _processes_must_not_be_running.AddRange(_temp_item)

        'Allocate new application item with values from screen
        Dim _app As New App(_target, _workingdirectory, _parameters, _run_minimized,
                           _processes_must_be_running, _processes_must_not_be_running)

        'Update or add entry in list of applications
        ' An app opened from the list replaces its own entry, even with a new target. A new one is
        ' matched by TargetName, so saving it with an existing target name replaces that entry
        ' instead of adding a second one.
        Dim index As Integer = If(lstApps.SelectedIndex > 0, lstApps.SelectedIndex - 1, GetAppIndexByName(Apps, _app.TargetName))
        If index = -1 Then
            'App is new, add it to list
            Apps.Add(_app)
        Else
            'App already exists, update it
            Apps.Item(index) = _app
        End If
        ' Rebuilding the list clears the selection and, when apps exist, hides the edit panel.
        PopulateAppsList()

        'Save applications to configuration file
        SaveAppsFile(AppsFile, Apps, "")
    End Sub

    Private Sub btnSortApplications_Click(sender As System.Object, e As System.EventArgs) Handles btnSortApplications.Click
        SortMode = Not SortMode
    End Sub

    Private Sub chkAlwaysOnTop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlwaysOnTop.CheckedChanged
        If Not FormLoading Then
            AlwaysOnTop = chkAlwaysOnTop.Checked
        End If
    End Sub

    Private Sub chkCheckVersion_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCheckVersion.CheckedChanged
        If Not FormLoading Then
            CheckVersion = chkCheckVersion.Checked
        End If
    End Sub

    'Variables for sorting the list of applications
    Dim dragIndex As Integer
    Dim dragItem As String

    Private Sub lstApps_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstApps.MouseDown
        If SortMode Then
            dragIndex = lstApps.IndexFromPoint(e.X, e.Y)
            ' Row 0 is the "-- Add New --" entry and cannot be dragged. A click below the last
            ' item gives -1 and is ignored.
            If dragIndex > 0 Then
                dragItem = lstApps.Items(dragIndex).ToString
                lstApps.DoDragDrop(dragItem, DragDropEffects.Move)
            End If
        End If
    End Sub

    Private Sub lstApps_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstApps.DragOver
        If SortMode Then
            e.Effect = DragDropEffects.Move
        End If

    End Sub

    Private Sub lstApps_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstApps.DragDrop
        If SortMode Then
            Dim _point As System.Drawing.Point
            Dim _app As App = Nothing
            Dim SortedItem As String
            Dim SortedList As New List(Of App)

            'Graphically sort the items
            _point = lstApps.PointToClient(New System.Drawing.Point(e.X, e.Y))
            ' The drop point arrives in screen coordinates, so it is converted to list coordinates
            ' first. Dropping below the last item gives -1, which moves the item to the end. A drop
            ' on row 0, the "-- Add New --" entry, moves nothing.
            Dim newIndex As Integer = lstApps.IndexFromPoint(_point)
            If (newIndex = -1) Then newIndex = lstApps.Items.Count - 1
            If (dragIndex >= 0 AndAlso newIndex > 0 AndAlso dragIndex <> newIndex) Then
                lstApps.Items.RemoveAt(dragIndex)
                lstApps.Items.Insert(newIndex, dragItem)
            End If

            'Build new list of applications from the newly sorted names
            For i As Integer = 1 To lstApps.Items.Count - 1
                SortedItem = lstApps.Items.Item(i).ToString
                SortedList.Add(GetAppByName(Apps, SortedItem))
            Next

            'Clear old list of applications
            Apps.Clear()

            'Replace list of applications with sorted list
            Apps = SortedList

            'Disable selecting applicationsg so it doesn't look as though you can edit them
            lstApps.SelectedIndex = -1
        End If
    End Sub

    Private Property SortMode() As Boolean
        Get
            ' Sort mode is kept only as the list's background colour, so any other code that sets
            ' lstApps.BackColor also switches sort mode.
            Return lstApps.BackColor = Color.LemonChiffon
        End Get
        Set(ByVal value As Boolean)
            If value Then
                lstApps.BackColor = Color.LemonChiffon
            Else
                ' Turning sort mode off is the point where a drag-reordered list gets written to
                ' the file.
                lstApps.BackColor = Color.White

                'Save applications to configuration file
                SaveAppsFile(AppsFile, Apps, "")
            End If

            ' Runs on every toggle, so any edit in progress is dropped without saving.
            pnlSetup.Visible = False
            lstApps.SelectedIndex = -1

        End Set
    End Property

    Private Sub lstApps_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstApps.SelectedIndexChanged
        Dim _index_displayed As Integer = -1

        If Not FormLoading And Not SortMode Then
            Select Case lstApps.SelectedIndex
                Case = -1
                    'No app selected, hide area for editing apps
                    pnlSetup.Visible = False
                Case = 0
                    'App index #0 (first item) selected, set up for allocating new application
                    pnlSetup.Visible = True
                    ' Passing Apps.Count, one past the last item, makes DisplayApplication clear
                    ' the fields for a new entry.
                    DisplayApplication(Apps.Count)
                Case Else
                    'App index selected is one less than listbox index (because 1st item in listbox = "Add new" item)
                    pnlSetup.Visible = True
                    ' Example: list row 3 is Apps item 2.
                    DisplayApplication(lstApps.SelectedIndex - 1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' All three buttons share this handler. It also fires for the button being unchecked, so it
    ''' reads whichever button is now checked.
    ''' </summary>
    Private Sub rbDisplaySize_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbDisplaySize2.CheckedChanged, rbDisplaySize1.CheckedChanged, rbDisplaySize0.CheckedChanged
        If Not FormLoading Then
            If rbDisplaySize0.Checked Then
                DisplaySize = 0
            ElseIf rbDisplaySize1.Checked Then
                DisplaySize = 1
            ElseIf rbDisplaySize2.Checked Then
                DisplaySize = 2
            End If
        End If

    End Sub

    Private Sub udMaxApps_ValueChanged(sender As System.Object, e As System.EventArgs) Handles udMaxApps.ValueChanged
        If Not FormLoading Then
            MaxAppsPerRow = Convert.ToInt32(udMaxApps.Value)
        End If
    End Sub

    ''' <summary>
    ''' _nr is a Byte, so only positions 0 to 255 can be passed in.
    ''' </summary>
    Private Sub DisplayApplication(ByVal _nr As Byte)
        'Display application in screen fields
        lblApplicationTitle.Text = "Setup Application #" & _nr + 1


        If _nr > Apps.Count - 1 Then
            'New application, empty all fields
            txtFileName.Text = ""
            txtParameters.Text = ""
            txtWorkingDirectory.Text = ""
            chkStartMinimized.Checked = False
            txtMustBeRunning.Text = ""
            txtMustNotBeRunning.Text = ""
        Else
            'Existing application, load values into fields
            txtFileName.Text = Apps.Item(_nr).Target
            txtParameters.Text = Apps.Item(_nr).Parameters
            txtWorkingDirectory.Text = Apps.Item(_nr).WorkingDirectory
            chkStartMinimized.Checked = Apps.Item(_nr).RunMinimized
            txtMustBeRunning.Text = FormatProcessListForDisplay(Apps.Item(_nr).MustBeRunning)
            txtMustNotBeRunning.Text = FormatProcessListForDisplay(Apps.Item(_nr).MustNotBeRunning)
        End If

    End Sub

    Private Sub PopulateAppsList()
        'Populates list of applications
        lstApps.Items.Clear()
        lstApps.Items.Add("-- Add New --")

        If Apps.Count = 0 Then
            'No applications, set up to allocate new application
            lstApps.SelectedIndex = 0
            ' Set here directly because SelectedIndexChanged does nothing while FormLoading is
            ' True.
            pnlSetup.Visible = True
        Else
            'There are applications, display them in the list in their stored order
            'Add all current applications to the list
            For i As Integer = 0 To Apps.Count - 1
                lstApps.Items.Add(Apps.Item(i).TargetName)
            Next

            lstApps.SelectedIndex = -1

            'Ensure setup area is not visible
            pnlSetup.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Starts True so the change handlers write nothing back to the settings while the form is
    ''' filling its controls. Load sets it to False at the end.
    ''' </summary>
    Private FormLoading As Boolean = True
End Class
