Imports System.Reflection

''' <summary>
''' dlgSetup, from another version of the program.
''' </summary>
Public Class SetupTests

    <Fact>
    Public Sub SaveApplicationKeepsParametersAndWorkingDirectoryApart()
        InitializeProgramInfo(2)
        ' No apps file and an empty list, so any line in the file comes from this test.
        If IO.File.Exists(AppsFile) Then IO.File.Delete(AppsFile)
        Apps = New List(Of App)
        Dim Setup As New dlgSetup

        Setup.Show()
        Setup.txtFileName.Text = "/bin/sh"
        Setup.txtParameters.Text = "-c exit"
        Setup.txtWorkingDirectory.Text = "/tmp"
        Setup.btnSaveApplication.PerformClick()
        ' The saved app opened from the list and given another target keeps its one entry
        Setup.lstApps.SelectedIndex = 1
        Setup.txtFileName.Text = "/bin/ls"
        Setup.btnSaveApplication.PerformClick()
        Setup.Close()

        Dim Lines() As String = IO.File.ReadAllLines(AppsFile)
        ' Saving an opened app under another target replaces its entry: one line, with the new
        ' target and the parameters and folder kept in their own fields.
        Assert.Single(Lines)
        Dim Saved As New App(Lines(0))
        Assert.Equal("/bin/ls", Saved.Target)
        Assert.Equal("-c exit", Saved.Parameters)
        Assert.Equal("/tmp", Saved.WorkingDirectory)
    End Sub

    <Fact>
    Public Sub SortModeMovesADroppedAppButNotOntoTheAddNewRow()
        InitializeProgramInfo(2)
        ' The list shows a first row for a new app, then the apps, so row n is Apps(n - 1).
        Apps = New List(Of App) From {New App("/bin/sh"), New App("/bin/ls")}
        Dim Setup As New dlgSetup
        Setup.Show()
        Setup.btnSortApplications.PerformClick()

        ' Row 2, ls, dropped on row 1 puts ls first.
        DragAndDrop(Setup, 2, 1)
        Assert.Equal("ls", Apps(0).TargetName)
        Assert.Equal("sh", Apps(1).TargetName)

        ' Row 0 is the new-app row: dropping on it changes neither count nor order.
        DragAndDrop(Setup, 1, 0)
        Assert.Equal(2, Apps.Count)
        Assert.Equal("ls", Apps(0).TargetName)
        Assert.Equal("sh", Apps(1).TargetName)
        Setup.Close()
    End Sub

    ''' <summary>
    ''' Drops list row DragRow onto row DropRow, with what lstApps_MouseDown keeps for the drag.
    ''' </summary>
    Private Shared Sub DragAndDrop(ByVal Setup As dlgSetup, ByVal DragRow As Integer, ByVal DropRow As Integer)
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' Sets what lstApps_MouseDown would keep, then drops 2 pixels inside the target row, in
        ' screen coordinates, as DragEventArgs uses.
        GetType(dlgSetup).GetField("dragIndex", Flags).SetValue(Setup, DragRow)
        GetType(dlgSetup).GetField("dragItem", Flags).SetValue(Setup, Setup.lstApps.Items(DragRow).ToString)
        Dim Drop As Point = Setup.lstApps.PointToScreen(Setup.lstApps.GetItemRectangle(DropRow).Location + New Size(2, 2))
        GetType(dlgSetup).GetMethod("lstApps_DragDrop", Flags).Invoke(Setup, {Setup.lstApps, New DragEventArgs(Nothing, 0, Drop.X, Drop.Y, DragDropEffects.Move, DragDropEffects.Move)})
    End Sub

End Class
