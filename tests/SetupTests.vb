''' <summary>
''' dlgSetup, from another version of the program.
''' </summary>
Public Class SetupTests

    <Fact>
    Public Sub SaveApplicationKeepsParametersAndWorkingDirectoryApart()
        InitializeProgramInfo(2)
        If IO.File.Exists(AppsFile) Then IO.File.Delete(AppsFile)
        Dim Setup As New dlgSetup

        Setup.Show()
        Setup.txtFileName.Text = "/bin/sh"
        Setup.txtParameters.Text = "-c exit"
        Setup.txtWorkingDirectory.Text = "/tmp"
        Setup.btnSaveApplication.PerformClick()
        Setup.Close()

        Dim Saved As New App(IO.File.ReadAllLines(AppsFile)(0))
        Assert.Equal("-c exit", Saved.Parameters)
        Assert.Equal("/tmp", Saved.WorkingDirectory)
    End Sub

End Class
