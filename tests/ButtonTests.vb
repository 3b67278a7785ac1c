Imports System.Reflection

''' <summary>
''' The buttons data file, the setup window, and starting, watching and ending programs.
''' </summary>
Public Class ButtonTests

    ' A copy of sleep under a name of its own, so no other process shares it
    Private Shared ReadOnly Sleeper As String = IO.Path.Combine(IO.Path.GetTempPath(), "acpsleeper")

    ''' <summary>
    ''' The copy is made once, before any test of the class runs, and overwrites one left from an
    ''' earlier run. Its file name without extension, acpsleeper, is the process name IsRunning
    ''' looks up and the name the tests give as a needed or forbidden process.
    ''' </summary>
    Shared Sub New()
        IO.File.Copy("/bin/sleep", Sleeper, True)
    End Sub

    ''' <summary>
    ''' Starting from ClearButton leaves every field not set here as an empty string or an empty
    ''' list, never Nothing. The process texts go through FormatProcessListForStorage as the setup
    ''' window's do, so "a", a blank line and "b" become {"a", "b"}.
    ''' </summary>
    Private Shared Function NewButton(ByVal Label As String, ByVal FileName As String, Optional ByVal MustBeRunning As String = "", _
                                      Optional ByVal MustNotBeRunning As String = "") As ButtonData
        Dim Button As New ButtonData
        ClearButton(Button)
        Button.ButtonLabel = Label
        Button.FileName = FileName
        Button.MustBeRunning = FormatProcessListForStorage(MustBeRunning)
        Button.MustNotBeRunning = FormatProcessListForStorage(MustNotBeRunning)
        Return Button
    End Function

    ''' <summary>
    ''' ButtonNumber is set before Show, because the tests read the text boxes as soon as Show
    ''' returns and expect them to hold that button.
    ''' </summary>
    Private Shared Function OpenSetup(ByVal BtnNr As Byte) As frmSetupApp
        Dim Setup As New frmSetupApp
        Setup.ButtonNumber = BtnNr
        Setup.Show()
        Return Setup
    End Function

    ''' <summary>
    ''' Polls IsRunning up to 50 times, 100 ms apart, about five seconds in all, and returns True as
    ''' soon as its answer equals Running. When waiting for a start, objProcess is left holding the
    ''' process found.
    ''' </summary>
    Private Shared Function WaitForRunning(ByVal Running As Boolean, ByRef objProcess As Process) As Boolean
        For n As Integer = 1 To 50
            If IsRunning(Sleeper, "", objProcess) = Running Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub DataFileRoundTripsAllFieldsOfTwentyButtons()
        InitializeProgramInfo(2)
        ' The folder is made because CreateButtonsDataFile writes into it and does not make it.
        IO.Directory.CreateDirectory(MyDataPath)
        Assert.True(CreateButtonsDataFile(ButtonFileName))
        ' A fresh file loads as blank buttons with empty process lists: each empty list is written
        ' as "", Split of "" gives one blank line, and FormatProcessListForStorage drops it.
        Assert.True(LoadButtonData())
        For n As Integer = 0 To 19
            Assert.Equal("", Buttons(n).ButtonLabel)
            Assert.Empty(Buttons(n).MustBeRunning)
        Next

        For n As Integer = 0 To 19
            ' The blank line between first and second must not come back as an entry, and odd n
            ' gives True, so both StartMinimized values pass through CStr and IsTrue.
            Buttons(n) = NewButton("Label " & n, "/bin/prog" & n, "first" & n & vbNewLine & vbNewLine & "second", "other" & n)
            Buttons(n).WorkingDirectory = "/dir" & n
            Buttons(n).Parameters = "-n " & n
            Buttons(n).StartMinimized = (n Mod 2 = 1)
        Next
        ' Clone copies each record, but the copies share the List objects with Buttons. They stay
        ' intact because ClearButton gives each button new lists instead of emptying the old ones.
        Dim Expected() As ButtonData = CType(Buttons.Clone(), ButtonData())
        Assert.True(SaveButtonData())
        For n As Integer = 0 To 19
            ClearButton(Buttons(n))
        Next

        ' Every field was cleared in memory, so anything that matches now came from the file.
        Assert.True(LoadButtonData())
        For n As Integer = 0 To 19
            Assert.Equal(Expected(n).ButtonLabel, Buttons(n).ButtonLabel)
            Assert.Equal(Expected(n).FileName, Buttons(n).FileName)
            Assert.Equal(Expected(n).WorkingDirectory, Buttons(n).WorkingDirectory)
            Assert.Equal(Expected(n).Parameters, Buttons(n).Parameters)
            Assert.Equal(Expected(n).StartMinimized, Buttons(n).StartMinimized)
            Assert.Equal({"first" & n, "second"}, Buttons(n).MustBeRunning)
            Assert.Equal({"other" & n}, Buttons(n).MustNotBeRunning)
        Next

        ' A value column of another name is read as itself, in a table with no ParameterValue
        Dim ds As New Data.DataSet, Value As String = ""
        ds.Tables.Add("T").Columns.AddRange({New Data.DataColumn("Name"), New Data.DataColumn("Value")})
        ds.Tables("T").Rows.Add("a", "1")
        Assert.True(GetDataSetValue(ds, "T", "Name", "a", "Value", Value, "default"))
        Assert.Equal("1", Value)
    End Sub

    <Fact>
    Public Sub LoadingAMissingDataFileFails()
        InitializeProgramInfo(2)
        ' Deleted if an earlier test left it, so loading must fail and ErrMsg, passed ByRef,
        ' carries the message back.
        If IO.File.Exists(ButtonFileName) Then IO.File.Delete(ButtonFileName)
        Dim ErrMsg As String = ""

        Assert.False(LoadButtonData(ErrMsg))
        Assert.Contains("not found", ErrMsg)
    End Sub

    <Fact>
    Public Sub SetupSavesAndClearsAButton()
        Buttons(3) = NewButton("Old", "/bin/old")
        Dim Setup As frmSetupApp = OpenSetup(3)
        Assert.Equal("Old", Setup.txtButtonLabel.Text)

        Setup.txtButtonLabel.Text = "Sleeper"
        Setup.txtFileName.Text = Sleeper
        Setup.txtParameters.Text = "300"
        Setup.txtMustNotBeRunning.Text = "a" & vbNewLine & vbNewLine & "b"
        ' Save writes the form back into Buttons(3), dropping the blank middle line of the
        ' forbidden list.
        Setup.btnSave.PerformClick()
        Assert.Equal("Sleeper", Buttons(3).ButtonLabel)
        Assert.Equal(Sleeper, Buttons(3).FileName)
        Assert.Equal("300", Buttons(3).Parameters)
        Assert.Equal({"a", "b"}, Buttons(3).MustNotBeRunning)

        Setup = OpenSetup(3)
        ' Clearing the form and saving it must leave button 3 empty, with MustNotBeRunning an
        ' empty list rather than Nothing.
        Setup.btnClear.PerformClick()
        Setup.btnSave.PerformClick()
        Assert.Equal("", Buttons(3).ButtonLabel)
        Assert.Equal("", Buttons(3).FileName)
        Assert.Empty(Buttons(3).MustNotBeRunning)
    End Sub

    <Fact>
    Public Sub SetupCopiesAndMovesAButtonOnlyToAChosenTarget()
        ' Every button starts empty, so a copy or move to a wrong place shows as a label that is
        ' not blank.
        For n As Integer = 0 To 19
            ClearButton(Buttons(n))
        Next
        Buttons(4) = NewButton("Copied", "/bin/copied", "x")

        Dim Setup As frmSetupApp = OpenSetup(4)
        ' No target is chosen yet, so Copy and Move must change nothing.
        Setup.btnCopy.PerformClick()
        Setup.btnMove.PerformClick()
        For n As Integer = 0 To 19
            If n <> 4 Then Assert.Equal("", Buttons(n).ButtonLabel)
        Next
        Assert.Equal("Copied", Buttons(4).ButtonLabel)

        Setup.btnNewButton06.PerformClick()
        Setup.btnCopy.PerformClick()
        Assert.Equal("Copied", Buttons(6).ButtonLabel)
        ' After button 6's label and needed process are edited and saved, button 4 must still read
        ' Copied and {"x"}.
        Setup = OpenSetup(6)
        Setup.txtButtonLabel.Text = "Changed"
        Setup.txtMustBeRunning.Text = "y"
        Setup.btnSave.PerformClick()
        Assert.Equal("Copied", Buttons(4).ButtonLabel)
        Assert.Equal({"x"}, Buttons(4).MustBeRunning)

        Setup = OpenSetup(6)
        ' Button 15 becomes the target; Move gives it button 6's data and empties button 6.
        Setup.btnNewButton15.PerformClick()
        Setup.btnMove.PerformClick()
        Assert.Equal("Changed", Buttons(15).ButtonLabel)
        Assert.Equal({"y"}, Buttons(15).MustBeRunning)
        Assert.Equal("", Buttons(6).ButtonLabel)
        Assert.Equal("", Buttons(6).FileName)
        Assert.Empty(Buttons(6).MustBeRunning)
    End Sub

    <Fact>
    Public Sub CanRunRefusesMissingFileAbsentNeededProcessAndPresentForbiddenOne()
        ' Runs for 30 seconds; Finally ends it even when an assertion fails.
        Dim Running As Process = Process.Start(Sleeper, "30")
        Try
            Buttons(0) = NewButton("Missing", "/no/such/program")
            ' Buttons 1 to 3 point at /bin/sh, which exists, so only their process rules decide.
            ' Button 3 needs the running copy and forbids a name nothing uses, so it alone can
            ' run.
            Buttons(1) = NewButton("Needs", "/bin/sh", "acp_absent_process")
            Buttons(2) = NewButton("Forbids", "/bin/sh", "", "acpsleeper")
            Buttons(3) = NewButton("Fine", "/bin/sh", "acpsleeper", "acp_absent_process")
            Assert.True(WaitForRunning(True, Nothing))

            Assert.False(CanRun(0))
            Assert.False(CanRun(1))
            Assert.False(CanRun(2))
            Assert.True(CanRun(3))
        Finally
            Running.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub TickColoursUnusedRunningMissingAndReadyButtons()
        ' The buttons are set after the panel opens, so the tick sees these values and not those
        ' read at start.
        Dim Panel As frmAppControlPanel = PanelTests.OpenPanel()
        Dim Running As Process = Process.Start(Sleeper, "30")
        Try
            For n As Integer = 0 To 19
                ClearButton(Buttons(n))
            Next
            Buttons(1) = NewButton("Running", Sleeper)
            Buttons(2) = NewButton("Missing", "/no/such/program")
            Buttons(3) = NewButton("Ready", "/bin/sh")
            Assert.True(WaitForRunning(True, Nothing))

            ' OnTick is protected, so reflection runs one tick now instead of waiting for the
            ' interval. Button 0 is unused, 1 runs, 2 has no file and 3 can start.
            GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Panel.tmrMain, {EventArgs.Empty})
            Assert.Equal(Color.LightGray, Panel.btnApp00.BackColor)
            Assert.Equal(Color.LightGreen, Panel.btnApp01.BackColor)
            Assert.Equal(Color.Pink, Panel.btnApp02.BackColor)
            Assert.Equal(Color.WhiteSmoke, Panel.btnApp03.BackColor)
        Finally
            Running.Kill()
            Panel.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LeftClickStartsTheProgramAndASecondClickEndsIt()
        Dim Panel As frmAppControlPanel = PanelTests.OpenPanel()
        Buttons(5) = NewButton("Sleeper", Sleeper)
        Buttons(5).Parameters = "300"
        ' btnApp_MouseUp is private and is called directly, with btnApp05 as sender and a single
        ' left click at 5, 5.
        Dim Click As MethodInfo = GetType(frmAppControlPanel).GetMethod("btnApp_MouseUp", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Dim objProcess As Process = Nothing

        Click.Invoke(Panel, {Panel.btnApp05, LeftClick})
        Assert.True(WaitForRunning(True, objProcess))
        Assert.Equal(IO.Path.GetFileName(Sleeper), objProcess.ProcessName)

        ' A second left click on a button whose program runs ends it; the wait lasts until no
        ' acpsleeper process is left.
        Click.Invoke(Panel, {Panel.btnApp05, LeftClick})
        Assert.True(WaitForRunning(False, objProcess))
        Panel.Close()
    End Sub

End Class
