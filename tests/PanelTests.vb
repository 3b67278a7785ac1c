Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start of the panel, and the screens its tool strip opens.
''' </summary>
Public Class PanelTests

    ''' <summary>
    ''' Shows the panel as the program starts it, with the donation screen turned off through its own
    ''' registry value.
    ''' </summary>
    Friend Shared Function OpenPanel() As frmAppControlPanel
        InitializeProgramInfo(2)
        SetRegistryKeyValue(DonationKeyName, DonationKeyValue, "False")
        ' Show runs the panel's start, which makes the data folder and file when missing and
        ' labels the buttons from the file, as the next test checks.
        Dim Panel As New frmAppControlPanel
        Panel.Show()
        Return Panel
    End Function

    <Fact>
    Public Sub StartCreatesTheDataFileAndLabelsTheButtonsFromIt()
        InitializeProgramInfo(2)
        ' The whole data folder goes, so the start must make both it and the buttons file.
        If IO.Directory.Exists(MyDataPath) Then IO.Directory.Delete(MyDataPath, True)

        Dim Panel As frmAppControlPanel = OpenPanel()
        Assert.True(IO.Directory.Exists(MyDataPath))
        Assert.True(IO.File.Exists(ButtonFileName))
        Assert.Equal("AppControlPanel v" & GetProgramVersion(1) & " by FENVEVIK", Panel.tslblTitle.Text)
        Panel.Close()

        ' Labels are saved and then blanked in memory, so the new panel can only get them from the
        ' file.
        For n As Integer = 0 To 19
            Buttons(n).ButtonLabel = "Label " & n
        Next
        Assert.True(SaveButtonData())
        For n As Integer = 0 To 19
            Buttons(n).ButtonLabel = ""
        Next

        Panel = OpenPanel()
        For n As Integer = 0 To 19
            ' Find searches nested controls too; Format gives the names btnApp00 to btnApp19.
            Assert.Equal("Label " & n, Panel.Controls.Find("btnApp" & Format(n, "00"), True)(0).Text)
        Next
        Panel.Close()
    End Sub

    <Fact>
    Public Sub ExitKeepsThePositionAndRemovesTheTrayIcon()
        Dim Panel As frmAppControlPanel = OpenPanel()
        Dim IconDisposed As Boolean = False
        AddHandler Panel.SysTrayIcon.Disposed, Sub() IconDisposed = True

        ' Exit must store this location in WindowPosition and dispose of the tray icon, which the
        ' Disposed handler records.
        Panel.Location = New Point(120, 240)
        Panel.tsbtnExit.PerformClick()
        Assert.Equal(New Point(120, 240), Global.AppControlPanel.My.Settings.WindowPosition)
        Assert.True(IconDisposed)
    End Sub

    <Fact>
    Public Sub MinimizeHidesThePanelAndTheTrayBringsItBack()
        Dim Panel As frmAppControlPanel = OpenPanel()
        ' OnDoubleClick is protected; invoking it raises the tray icon's DoubleClick as a user
        ' would.
        Dim DoubleClick As MethodInfo = GetType(NotifyIcon).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)

        Panel.tsbtnMinimize.PerformClick()
        Assert.False(Panel.Visible)
        Panel.SysTrayIcon.ContextMenu.MenuItems(1).PerformClick()      ' Restore
        Assert.True(Panel.Visible)
        ' A double click hides a shown panel and shows a hidden one.
        DoubleClick.Invoke(Panel.SysTrayIcon, {EventArgs.Empty})
        Assert.False(Panel.Visible)
        DoubleClick.Invoke(Panel.SysTrayIcon, {EventArgs.Empty})
        Assert.True(Panel.Visible)
        Panel.Close()
    End Sub

    <Fact>
    Public Sub DraggingMovesThePanelByTheDistanceMovedButNotFromAToolStripItem()
        Dim Panel As frmAppControlPanel = OpenPanel()
        ' Calls a control's protected mouse method with a left-button event at a point in that
        ' control's coordinates.
        Dim Mouse As Action(Of Control, String, Point) = Sub(Target, Name, Where) GetType(Control).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(Target, {New MouseEventArgs(MouseButtons.Left, 1, Where.X, Where.Y, 0)})
        Panel.Location = New Point(100, 100)

        Mouse(Panel, "OnMouseDown", New Point(5, 60))
        Mouse(Panel, "OnMouseMove", New Point(45, 90))
        Mouse(Panel, "OnMouseUp", New Point(45, 90))
        ' Pressed at (5, 60) and moved to (45, 90), the panel moves by (40, 30): from (100, 100)
        ' to (140, 130).
        Assert.Equal(New Point(140, 130), Panel.Location)
        ' Once the button is up, moving no longer drags.
        Mouse(Panel, "OnMouseMove", New Point(80, 100))
        Assert.Equal(New Point(140, 130), Panel.Location)

        Dim OnExit As Point = Panel.tsbtnExit.Bounds.Location + New Size(5, 5)
        ' Pressed on the Exit item of the tool strip rather than on the form, so the move after it
        ' must not drag.
        Mouse(Panel.tsMain, "OnMouseDown", OnExit)
        Mouse(Panel, "OnMouseMove", OnExit + New Size(40, 30))
        Assert.Equal(New Point(140, 130), Panel.Location)
        Panel.Close()
    End Sub

    <Fact>
    Public Sub DonationScreenStaysAwayOnceItsBoxIsTicked()
        InitializeProgramInfo(2)
        Dim Shown As Integer = 0, Stored As String = ""
        ' Answers the screen from inside its ShowDialog: ticks the box and closes it
        Dim Answer As New Timer With {.Interval = 100}
        AddHandler Answer.Tick, Sub()
                                    Dim Donate As frmDonate = CType(Application.OpenForms("frmDonate"), frmDonate)
                                    If Donate Is Nothing Then Return
                                    Shown += 1
                                    Donate.chkDonate.Checked = True
                                    Donate.btnClose.PerformClick()
                                End Sub
        Answer.Start()
        ' Set to True so the screen shows on the first call.
        SetRegistryKeyValue(DonationKeyName, DonationKeyValue, "True")

        ' The timer ticks the box and closes the screen, which stores False; the second call then
        ' does not show it, so Shown stays 1.
        DisplayDonationScreen(True, True)
        GetRegistryKeyValue(DonationKeyName, DonationKeyValue, Stored)
        Assert.Equal("False", Stored)
        DisplayDonationScreen(True, True)
        Assert.Equal(1, Shown)
        Answer.Dispose()

        ' Closed without ticking the box, the screen stores True again.
        Dim Screen As New frmDonate
        Screen.Show()
        Screen.btnClose.PerformClick()
        GetRegistryKeyValue(DonationKeyName, DonationKeyValue, Stored)
        Assert.Equal("True", Stored)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAuthorAddressPhoneAndWebSite()
        InitializeProgramInfo(2)
        Dim About As New frmAboutWithDonations, Settings As Global.AppControlPanel.My.MySettings = Global.AppControlPanel.My.Settings

        About.Show()
        Assert.Equal(Settings.Author, About.lblAuthor.Text)
        ' The address is its two lines joined by a new line, as the About window joins MyAddress.
        Assert.Equal(Settings.Address1 & vbNewLine & Settings.Address2, About.lblAddress.Text)
        Assert.Equal(Settings.Phone, About.lblPhone.Text)
        Assert.Equal(Settings.WebSite, About.lblWeb.Text)
        About.Close()
    End Sub

    <Fact>
    Public Sub HelpLoadsTheManual()
        InitializeProgramInfo(2)
        Dim Help As New frmHelp

        Help.Show()
        Assert.Contains("left click on a button starts its program", Help.rtbHelp.Text)
        Help.Close()
    End Sub

End Class
