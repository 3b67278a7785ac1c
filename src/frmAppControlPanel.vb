Option Compare Text
Option Explicit On
Option Infer Off

Imports System.Diagnostics           ' Needed for Process Class
Imports System.IO

''' <summary>
''' Main launcher window: twenty buttons btnApp00 to btnApp19, each mapped to Buttons(0) to
''' Buttons(19), plus a tray icon and a timer that recolours the buttons.
''' </summary>
Public Class frmAppControlPanel

    ' For moving window without a standard window borders
    Private m_Dragging As Boolean
    Private m_DragStart As Point

    Friend WithEvents SysTrayIcon As System.Windows.Forms.NotifyIcon

    Private Sub frmAppControlPanel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Make sure window is restored before closing (hidden windows are minimized)
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal

        ' Save window position
        My.Settings.WindowPosition = Me.Location
        My.Settings.Save()

        ' Mono's NotifyIcon is not added to Me.components, so it is not disposed with the form
        SysTrayIcon.Dispose()

    End Sub

    Private Sub frmAppControlPanel_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try
            Dim ErrMsg As String = ""

            InitASCII()                                             ' Initialize ASCII data

            InitializeProgramInfo(2)                                ' Initialize program information variables

            If SetupSystemTrayIcon(ErrMsg) = False Then             ' Start System Tray program
                Throw New ApplicationException(ErrMsg)
            End If

            DisplayDonationScreen(True, True)                       ' Display donation info

            frmSplash.Display(MyName, "Version " & MyVersion, MyDescription, MyCopyright, 5, False, True)           ' Show splash screen

            ' Verify DATA folder
            If (My.Computer.FileSystem.DirectoryExists(MyDataPath) = False) Then ' Data directory doesn't exist
                My.Computer.FileSystem.CreateDirectory(MyDataPath)               ' Create data directory
            End If

            ' Create the data file
            If My.Computer.FileSystem.FileExists(ButtonFileName) = False Then           ' Check for existing file
                ' The file is created only when it is absent, so saved buttons are never
                ' overwritten at startup.
                If CreateButtonsDataFile(ButtonFileName, ErrMsg) = False Then Throw New ApplicationException(ErrMsg)
            End If

            ' Load the button data
            If LoadButtons(ErrMsg) = False Then Throw New ApplicationException(ErrMsg)

            ' Set title version
            Me.tslblTitle.Text = MyName & " v" & GetProgramVersion(1) & " by FENVEVIK"

            ' Restore window position and enable timer
            Me.Location = My.Settings.WindowPosition

            ' The timer starts only after LoadButtons, because every tick reads all twenty
            ' Buttons entries.
            Me.tmrMain.Enabled = True

            frmSplash.Close()      ' Close the splash screen

        Catch ex As Exception
            ' Any failure in the steps above ends the program after this message.
            MsgBox("Error loading main form!" & vbNewLine & vbNewLine & "ERROR:  " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "FATAL ERROR!")
            ExitProgram(False)
            End
        End Try

    End Sub

    ' For moving window without a standard window borders
    Private Sub frmAppControlPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, tsMain.MouseDown
        ' A press on a tool strip item is left to the item, as Windows Forms does, so its Click still comes.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso tsMain.GetItemAt(e.Location) Is Nothing Then
            ' Capture keeps MouseMove arriving while the cursor runs ahead of the form.
            Me.Capture = True
            m_DragStart = e.Location
            m_Dragging = True
        End If
    End Sub

    ' For moving window without a standard window borders
    Private Sub frmAppControlPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, tsMain.MouseDown
        If m_Dragging Then
            ' The grab point is in client coordinates. Grabbed at (10,5) and moved to (14,8),
            ' the form shifts by (4,3), which puts the grab point back under the cursor.
            Me.Location = Me.Location + New Size(e.Location.X - m_DragStart.X, e.Location.Y - m_DragStart.Y)
        End If
    End Sub

    ' For moving window without a standard window borders
    Private Sub frmAppControlPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, tsMain.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Capture = False
            m_Dragging = False
        End If
    End Sub

    Private Sub mnuMinimize_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        ' ShowInTaskbar is False, so a hidden form comes back only through the tray Restore
        ' item or a double-click on the icon.
        Me.Visible = False                ' Set to invisible (taskbar can't bring it back)
    End Sub

    Private Sub mnuRestore_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        Me.Visible = True
    End Sub

    Private Sub mnuHelp_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        frmHelp.ShowDialog()
    End Sub

    Private Sub mnuAbout_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        frmAboutWithDonations.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ' Support double-click on icon
    Private Sub SysTrayIcon_DoubleClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles SysTrayIcon.DoubleClick
        Me.Visible = Not Me.Visible
    End Sub

    Private Sub btnApp_MouseUp(sender As Object, e As MouseEventArgs) Handles btnApp00.MouseUp, btnApp01.MouseUp, btnApp02.MouseUp, btnApp03.MouseUp, btnApp04.MouseUp, btnApp05.MouseUp, btnApp06.MouseUp, btnApp07.MouseUp, btnApp08.MouseUp, btnApp09.MouseUp, btnApp10.MouseUp, btnApp11.MouseUp, btnApp12.MouseUp, btnApp13.MouseUp, btnApp14.MouseUp, btnApp15.MouseUp, btnApp16.MouseUp, btnApp17.MouseUp, btnApp18.MouseUp, btnApp19.MouseUp
        Dim strErrMsg As String = ""
        Dim objProcess As Process = Nothing

        ' The index comes from the control name, not its Tag, because both rows carry Tags 0
        ' to 9. For example "btnApp17" becomes "17", which gives 17.
        Dim BtnNr As Byte = CByte(Val(Replace(sender.name, "btnApp", "")))

        Select Case e.Button                                ' Test for which button pressed
            Case Windows.Forms.MouseButtons.Left            ' Launch the application
                ' A slot with no FileName ignores left clicks.
                If Buttons(BtnNr).FileName.Length > 0 Then
                    ' IsRunning fills objProcess ByRef, so a left click on a running program
                    ' ends it instead of starting a second copy.
                    If IsRunning(Buttons(BtnNr).FileName, Buttons(BtnNr).Parameters, objProcess) Then   ' Test for already running program
                        objProcess.Kill()                   ' Close app if running
                    Else
                        If CanRun(BtnNr) Then
                            ' This changes the current directory of this whole program, and it
                            ' stays changed after the launch.
                            If Buttons(BtnNr).WorkingDirectory.Length > 0 Then My.Computer.FileSystem.CurrentDirectory = Buttons(BtnNr).WorkingDirectory

                            Dim StartInfo As ProcessStartInfo
                            StartInfo = New ProcessStartInfo(Buttons(BtnNr).FileName, Buttons(BtnNr).Parameters)

                            If Buttons(BtnNr).StartMinimized Then               ' Start as Minimized
                                StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                            Else
                                StartInfo.WindowStyle = ProcessWindowStyle.Normal
                            End If

                            Process.Start(StartInfo)
                        End If
                    End If
                End If

            Case Windows.Forms.MouseButtons.Right           ' Open the button window
                ' Must be set before ShowDialog so the dialog edits the right slot.
                frmSetupApp.ButtonNumber = BtnNr

                If frmSetupApp.ShowDialog = Windows.Forms.DialogResult.OK Then   ' If OKAY Was pressed then save the new settings
                    If SaveButtonData(strErrMsg) = False Then
                        MsgBox("There was an error saving the button data!" & vbNewLine & vbNewLine & "ERROR:  " & strErrMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DATA SAVE ERROR!")
                    End If
                Else
                    ' Cancel reloads the file, which discards any in-memory changes the dialog
                    ' made to Buttons.
                    If LoadButtonData(strErrMsg) = False Then
                        MsgBox("There was an error loading the button data!" & vbNewLine & vbNewLine & "ERROR:  " & strErrMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DATA LOAD ERROR!")
                    End If
                End If

                'Update all buttons on form
                For clctr As Byte = 0 To 19
                    ' All twenty labels are refreshed because a reload can change any slot.
                    SetButtonLabel(clctr, Buttons(clctr).ButtonLabel)
                Next

        End Select
    End Sub

    Private Sub tmrMain_Tick(sender As System.Object, e As System.EventArgs) Handles tmrMain.Tick
        ' The timer is off for the whole pass, so a tick can't start again while DoEvents
        ' below runs pending events.
        tmrMain.Enabled = False                                 ' Disable timer to allow time to parse button press

        Try
            ' Colours are not refreshed while dragging. Exit Try still reaches the restart
            ' below, so the timer keeps running.
            If m_Dragging Then Exit Try

            For clctr As Byte = 0 To 19
                ' A blank label marks an unused slot, and it shows grey whatever FileName
                ' holds.
                If Buttons(clctr).ButtonLabel = "" Then         ' No button has been setup
                    SetButtonColor(clctr, Color.LightGray)
                    SetButtonLabel(clctr, "")
                Else
                    Dim objProcess As Process = Nothing
                    ' Green means running, pink means CanRun failed, and WhiteSmoke means
                    ' ready to start.
                    If IsRunning(Buttons(clctr).FileName, Buttons(clctr).Parameters, objProcess) Then   ' Determine if Button Application is already running
                        SetButtonColor(clctr, Color.LightGreen)

                    Else
                        If CanRun(clctr) = False Then           ' Run file is missing
                            SetButtonColor(clctr, Color.Pink)
                        Else
                            SetButtonColor(clctr, Color.WhiteSmoke)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception       ' Unable to log error locally because a thread is always running on this timer
            ' An exception stops colouring the remaining buttons for this pass only; the timer
            ' is still restarted.
            LogException(ex, False)
        End Try

        Application.DoEvents()                                  ' Allow pending events
        ' An Exit handled by DoEvents has closed the panel, and Mono's DoEvents swallows the
        ' message that ends Application.Run, so the program ends here instead.
        If Me.IsDisposed Then End
        tmrMain.Enabled = True                                  ' Restart the timer
    End Sub

    Private Sub tsbtnAbout_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnAbout.Click
        frmAboutWithDonations.ShowDialog()
    End Sub

    Private Sub tsbtnExit_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnExit.Click
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub tsbtnHelp_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnHelp.Click
        frmHelp.ShowDialog()
    End Sub

    Private Sub tsbtnMinimize_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnMinimize.Click
        Me.Visible = False
    End Sub


#Region "VB Code"
    ' ==========================================================
    ' Function for setting up application data files
    ' ==========================================================
    Private Function LoadButtons(Optional ByRef ErrMsg As String = "") As Boolean
        Try
            If LoadButtonData(ErrMsg) = False Then Throw New ApplicationException(ErrMsg)

            ' Add label info to buttons
            For clctr As Byte = 0 To 19
                SetButtonLabel(clctr, Buttons(clctr).ButtonLabel)
            Next

            Return True
        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try
    End Function


    ' ==========================================================
    ' ===== Code for System Tray =====
    ' ==========================================================
    Private Function SetupSystemTrayIcon(Optional ByRef ErrMsg As String = "") As Boolean
        Try
            ' Tray menu
            Dim Menu() As MenuItem = New MenuItem() {
                New MenuItem("Minimize", AddressOf mnuMinimize_Click),
                New MenuItem("Restore", AddressOf mnuRestore_Click),
                New MenuItem("----------"),
                New MenuItem("Help", AddressOf mnuHelp_Click),
                New MenuItem("About", AddressOf mnuAbout_Click),
                New MenuItem("--------"),
                New MenuItem("Exit", AddressOf mnuExit_Click)}

            ' Set icon menu
            Dim SysTrayIconMenu As New ContextMenu()
            SysTrayIconMenu.MenuItems.AddRange(Menu)

            ' Let tray icon display (adjust ToolTip Text)
            Me.SysTrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
            Me.SysTrayIcon.Icon = My.Resources.ProgramIcon
            Me.SysTrayIcon.ContextMenu = SysTrayIconMenu
            ' NotifyIcon.Text throws an ArgumentException above 63 characters, which would
            ' make SetupSystemTrayIcon fail and stop startup.
            Me.SysTrayIcon.Text = "AppControlPanel v" & MyVersion & " by FENVEVIK"         ' Change this to your specific application name and version
            Me.SysTrayIcon.Visible = True

            Return True
        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try
    End Function

    ' Set background color
    Private Sub SetButtonColor(ByVal BtnNr As Integer, ByVal ButtonColor As Color)
        ' Format pads the index to two digits, so 7 finds "btnApp07". An index outside 0 to 19
        ' finds nothing, and cmds(0) then throws.
        Dim cmds As Control() = Me.Controls.Find("btnApp" & Format(BtnNr, "00"), True)

        cmds(0).BackColor = ButtonColor
    End Sub

    ' Set button label and information
    Private Sub SetButtonLabel(ByVal BtnNr As Integer, ByVal strLabel As String)
        ' Same lookup as SetButtonColor; the index must be 0 to 19 or cmds(0) throws.
        Dim cmds As Control() = Me.Controls.Find("btnApp" & Format(BtnNr, "00"), True)

        cmds(0).Text = strLabel
    End Sub
#End Region
End Class
