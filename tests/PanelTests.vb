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
        Dim Panel As New frmAppControlPanel
        Panel.Show()
        Return Panel
    End Function

    <Fact>
    Public Sub StartCreatesTheDataFileAndLabelsTheButtonsFromIt()
        InitializeProgramInfo(2)
        If IO.Directory.Exists(MyDataPath) Then IO.Directory.Delete(MyDataPath, True)

        Dim Panel As frmAppControlPanel = OpenPanel()
        Assert.True(IO.Directory.Exists(MyDataPath))
        Assert.True(IO.File.Exists(ButtonFileName))
        Assert.Equal("AppControlPanel v" & GetProgramVersion(1) & " by FENVEVIK", Panel.tslblTitle.Text)
        Panel.Close()

        For n As Integer = 0 To 19
            Buttons(n).ButtonLabel = "Label " & n
        Next
        Assert.True(SaveButtonData())
        For n As Integer = 0 To 19
            Buttons(n).ButtonLabel = ""
        Next

        Panel = OpenPanel()
        For n As Integer = 0 To 19
            Assert.Equal("Label " & n, Panel.Controls.Find("btnApp" & Format(n, "00"), True)(0).Text)
        Next
        Panel.Close()
    End Sub

    <Fact>
    Public Sub ExitKeepsThePositionAndRemovesTheTrayIcon()
        Dim Panel As frmAppControlPanel = OpenPanel()
        Dim IconDisposed As Boolean = False
        AddHandler Panel.SysTrayIcon.Disposed, Sub() IconDisposed = True

        Panel.Location = New Point(120, 240)
        Panel.tsbtnExit.PerformClick()
        Assert.Equal(New Point(120, 240), Global.AppControlPanel.My.Settings.WindowPosition)
        Assert.True(IconDisposed)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAuthorAddressPhoneAndWebSite()
        InitializeProgramInfo(2)
        Dim About As New frmAboutWithDonations, Settings As Global.AppControlPanel.My.MySettings = Global.AppControlPanel.My.Settings

        About.Show()
        Assert.Equal(Settings.Author, About.lblAuthor.Text)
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
