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

    ' The fields of one button in the data file, in the order LoadButtonData and WriteButtonsDataFile use
    Private ReadOnly FieldNames() As String = {"ButtonLabel", "FileName", "WorkingDirectory", "Parameters", "StartMinimized", "MustBeRunning", "MustNotBeRunning"}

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
        Dim ds As DataSet = Nothing, Values(6) As String

        If LoadXMLdata(ButtonFileName, ds, , ErrMsg) = False Then Return False

        For n As Integer = 0 To 19
            For f As Integer = 0 To 6
                If GetDataSetValue(ds, "Buttons", "ParameterName", "Button" & Format(n, "00") & "." & FieldNames(f), "ParameterValue", Values(f), , ErrMsg) = False Then Return False
            Next
            Buttons(n).ButtonLabel = Values(0)
            Buttons(n).FileName = Values(1)
            Buttons(n).WorkingDirectory = Values(2)
            Buttons(n).Parameters = Values(3)
            Buttons(n).StartMinimized = IsTrue(Values(4))
            Buttons(n).MustBeRunning = FormatProcessListForStorage(Values(5))
            Buttons(n).MustNotBeRunning = FormatProcessListForStorage(Values(6))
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
        Dim Values() As String

        If AddDataColumn(dt, "ParameterName", False, "", ErrMsg) = False Then Return False
        If AddDataColumn(dt, "ParameterValue", False, "", ErrMsg) = False Then Return False

        For n As Integer = 0 To 19
            Values = {Data(n).ButtonLabel, Data(n).FileName, Data(n).WorkingDirectory, Data(n).Parameters, CStr(Data(n).StartMinimized), _
                      FormatProcessListForDisplay(Data(n).MustBeRunning), FormatProcessListForDisplay(Data(n).MustNotBeRunning)}
            For f As Integer = 0 To 6
                If SetDataSetValue(ds, "Buttons", "ParameterName", "Button" & Format(n, "00") & "." & FieldNames(f), "ParameterValue", Values(f), ErrMsg) = False Then Return False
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
