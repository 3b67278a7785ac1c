Option Compare Text
Option Strict On
Option Explicit On
Option Infer Off

Module modDonationScreen

    ''' <summary>
    ''' Overwritten from DisplayCheckBox each time the screen is considered, and only while
    ''' donations are enabled.
    ''' </summary>
    Public DisplayDonationCheckBox As Boolean = True
    ''' <summary>
    ''' When False, DisplayDonationScreen does nothing at all.
    ''' </summary>
    Public DonationsEnabled As Boolean = True

    Public ReadOnly Property DonationPageURL() As String
        'donation page URL
        Get
            Return ("http://software.example/k9dur/donate.htm")
        End Get
    End Property

    Public ReadOnly Property DonationPageTitle() As String
        'donation page title (for process identification)
        Get
            ' Used as a Like pattern. Each asterisk matches any run of characters, and Option
            ' Compare Text makes the match case-insensitive.
            Return ("*K9DUR*Software*Donation*Page*")
        End Get
    End Property

    Public ReadOnly Property DonationKeyName() As String
        'donation info registry key name
        Get
            ' A per-user key, one for each application name in MyName.
            Return "HKEY_CURRENT_USER\Software\ZALDARIO Software\" & MyName
        End Get
    End Property

    Public ReadOnly Property DonationKeyValue() As String
        'donation info registry key value
        Get
            Return "DisplayDonationScreen"
        End Get
    End Property

    ''' <summary>
    ''' Shows frmDonate modally when donations are enabled and either CheckRegistry is False or the
    ''' stored setting counts as true. "True" is passed as the default for the lookup.
    ''' </summary>
    Public Sub DisplayDonationScreen(Optional ByVal CheckRegistry As Boolean = True, Optional ByVal DisplayCheckBox As Boolean = True)
        'this routine determines whether or not the donation screen should be displayed, and does so if needed.

        Dim sKeyValue As String
        Dim blDisplayScreen As Boolean
        Dim defaultValue As String
        Dim errMsg As String

        Try

            'display the donation screen, if necessary
            If DonationsEnabled Then
                'initialize values
                sKeyValue = ""
                DisplayDonationCheckBox = DisplayCheckBox
                'check registry for permission to display donate screen
                If CheckRegistry Then
                    defaultValue = CStr(True)
                    errMsg = ""
                    GetRegistryKeyValue(DonationKeyName, DonationKeyValue, sKeyValue, defaultValue, errMsg)
                    blDisplayScreen = IsTrue(sKeyValue)
                Else
                    blDisplayScreen = True
                End If
                'display the screen if needed or not checking registry
                If blDisplayScreen Then
                    ' ShowDialog blocks until the form is closed.
                    frmDonate.ShowDialog()
                End If
            End If

        Catch ex As Exception 'handle errors
            'log and display error message
            LogException(ex, True)
            ' Any error here, including one raised while the form is shown, is treated as fatal.
            AbortProgram = True
            ExitProgram(False)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the page in the default browser and then blocks the calling thread while it polls
    ''' window titles. The wait is 5 s, then up to 20 checks with a 500 ms pause after each miss, so
    ''' about 15 s at most. If the page never appears, this is not reported.
    ''' </summary>
    Public Sub GoToDonationPage()
        'this routine launches the web browser to display the K9DUR donation page

        Dim proc As Process
        Dim procs() As Process
        Dim blDonationPageLoaded As Boolean
        Dim intAttempts As Integer

        Try

            'launch the browser to the donation page
            proc = Process.Start(DonationPageURL)
            'give page a chance to load
            Threading.Thread.Sleep(5000)
            'wait for the browser to load the donation page
            Do
                'get a list of all running processes
                procs = Process.GetProcesses
                'initialize page loaded flag
                blDonationPageLoaded = False
                'look for the process running the donation page
                For Each proc In procs
                    'check for the process with the donation page as the main window
                    If proc.MainWindowTitle Like DonationPageTitle Then
                        'set page loaded flag
                        blDonationPageLoaded = True
                        Exit For
                    End If
                Next proc
                'stop waiting after a while if the page never shows up
                intAttempts += 1
                If Not blDonationPageLoaded Then Threading.Thread.Sleep(500)
            Loop Until blDonationPageLoaded OrElse intAttempts >= 20

        Catch ex As Exception
            ' Failures such as no browser being associated with the link are shown to the user,
            ' not rethrown.
            MsgBox("An error occurred while trying to open the K9DUR Software Donation Page." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "BROWSER ERROR!")
        End Try

    End Sub

End Module
