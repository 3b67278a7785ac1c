Option Compare Text
Option Explicit On

''' <summary>
''' The data of the twenty panel buttons, the XML file that keeps it, and the process tests that
''' decide each button's colour.
''' </summary>
Module modButtons

    ''' <summary>
    ''' A Structure, so Buttons(a) = Buttons(b) copies the record and later edits of one leave the
    ''' other alone. The process lists are replaced, never changed in place, for the same reason.
    ''' </summary>
    Public Structure ButtonData
        Dim ButtonLabel As String
        Dim FileName As String
        Dim WorkingDirectory As String
        Dim Parameters As String
        Dim StartMinimized As Boolean
        Dim MustBeRunning As List(Of String)
        Dim MustNotBeRunning As List(Of String)
    End Structure

    Public Buttons(19) As ButtonData

    Public ReadOnly Property ButtonFileName() As String
        ' ----- The buttons data file in the data folder
        Get
            Return MyDataPath & "Buttons.xml"
        End Get
    End Property

    Friend Function CanRun(ByVal BtnNr As Byte) As Boolean
        ' ----- Is the program there, and are the processes it needs, or must not meet, as they should be?
        If Not My.Computer.FileSystem.FileExists(Buttons(BtnNr).FileName) Then Return False
        For Each ProcessName As String In Buttons(BtnNr).MustBeRunning
            If Not CheckForProcess(ProcessName) Then Return False
        Next
        For Each ProcessName As String In Buttons(BtnNr).MustNotBeRunning
            If CheckForProcess(ProcessName) Then Return False
        Next

        Return True

    End Function
    Friend Function CreateButtonsDataFile(ByVal FileName As String, Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Write a data file of twenty empty buttons
        Dim EmptyButtons(19) As ButtonData

        For n As Integer = 0 To 19
            ClearButton(EmptyButtons(n))
        Next

        Return WriteButtonsDataFile(FileName, EmptyButtons, ErrMsg)

    End Function
    Friend Function FormatProcessListForDisplay(ByVal ProcessList As List(Of String)) As String
        ' ----- One process name a line
        If IsNothing(ProcessList) Then Return ""
        Return String.Join(vbNewLine, ProcessList)

    End Function
    Friend Function FormatProcessListForStorage(ByVal ProcessText As String) As List(Of String)
        ' ----- A list of the process names in the text, blank lines dropped
        Dim ProcessList As New List(Of String)

        For Each ProcessName As String In Split(Replace(ProcessText, vbCr, ""), vbLf)
            If Trim(ProcessName) <> "" Then ProcessList.Add(Trim(ProcessName))
        Next

        Return ProcessList

    End Function
    ''' <summary>
    ''' The program is looked up by its process name, the file name without its extension, so
    ''' Parameters does not tell two copies of one program apart.
    ''' </summary>
    Friend Function IsRunning(ByVal FileName As String, ByVal Parameters As String, ByRef objProcess As Process) As Boolean
        ' ----- Is the button's program running, and which process is it?
        Dim Processes() As Process = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(FileName))

        If Processes.Length = 0 Then Return False
        objProcess = Processes(0)

        Return True

    End Function
    Friend Function LoadButtonData(Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Read all twenty buttons from the data file
        Dim ds As DataSet = Nothing, Key As String, Value As String = ""

        If LoadXMLdata(ButtonFileName, ds, , ErrMsg) = False Then Return False

        For n As Integer = 0 To 19
            Key = "Button" & Format(n, "00") & "."
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "ButtonLabel", "ParameterValue", Buttons(n).ButtonLabel, , ErrMsg) = False Then Return False
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "FileName", "ParameterValue", Buttons(n).FileName, , ErrMsg) = False Then Return False
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "WorkingDirectory", "ParameterValue", Buttons(n).WorkingDirectory, , ErrMsg) = False Then Return False
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "Parameters", "ParameterValue", Buttons(n).Parameters, , ErrMsg) = False Then Return False
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "StartMinimized", "ParameterValue", Value, , ErrMsg) = False Then Return False
            Buttons(n).StartMinimized = IsTrue(Value)
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "MustBeRunning", "ParameterValue", Value, , ErrMsg) = False Then Return False
            Buttons(n).MustBeRunning = FormatProcessListForStorage(Value)
            If GetDataSetValue(ds, "Buttons", "ParameterName", Key & "MustNotBeRunning", "ParameterValue", Value, , ErrMsg) = False Then Return False
            Buttons(n).MustNotBeRunning = FormatProcessListForStorage(Value)
        Next

        Return True

    End Function
    Friend Function SaveButtonData(Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Write all twenty buttons to the data file
        Return WriteButtonsDataFile(ButtonFileName, Buttons, ErrMsg)

    End Function
    ''' <summary>
    ''' One name/value row a field, named "Button07.FileName" and so on. The process lists are
    ''' kept one name a line, as the setup window shows them.
    ''' </summary>
    Private Function WriteButtonsDataFile(ByVal FileName As String, ByVal Data() As ButtonData, ByRef ErrMsg As String) As Boolean
        ' ----- Build the buttons data set and save it as XML
        Dim ds As New DataSet("ButtonData"), dt As DataTable = ds.Tables.Add("Buttons")
        Dim Key As String, Fields(,) As String

        If AddDataColumn(dt, "ParameterName", False, "", ErrMsg) = False Then Return False
        If AddDataColumn(dt, "ParameterValue", False, "", ErrMsg) = False Then Return False

        For n As Integer = 0 To 19
            Key = "Button" & Format(n, "00") & "."
            Fields = {{"ButtonLabel", Data(n).ButtonLabel}, {"FileName", Data(n).FileName}, _
                      {"WorkingDirectory", Data(n).WorkingDirectory}, {"Parameters", Data(n).Parameters}, _
                      {"StartMinimized", CStr(Data(n).StartMinimized)}, _
                      {"MustBeRunning", FormatProcessListForDisplay(Data(n).MustBeRunning)}, _
                      {"MustNotBeRunning", FormatProcessListForDisplay(Data(n).MustNotBeRunning)}}
            For f As Integer = 0 To 6
                If SetDataSetValue(ds, "Buttons", "ParameterName", Key & Fields(f, 0), "ParameterValue", Fields(f, 1), ErrMsg) = False Then Return False
            Next
        Next

        Return SaveXMLdata(FileName, ds, ErrMsg)

    End Function
    Public Sub ClearButton(ByRef Button As ButtonData)
        ' ----- Empty every field of one button
        Button.ButtonLabel = ""
        Button.FileName = ""
        Button.WorkingDirectory = ""
        Button.Parameters = ""
        Button.StartMinimized = False
        Button.MustBeRunning = New List(Of String)
        Button.MustNotBeRunning = New List(Of String)

    End Sub

End Module
