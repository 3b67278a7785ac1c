' Holds the launch settings for one program: its target path, parameters, working directory,
' minimize flag, and lists of names that must or must not be running. The constructor accepts
' either separate values or one pipe-delimited string, which ParseAppString splits. ToString
' writes the same field order, so its output can be passed back to the constructor. After the
' fields are set, the constructor derives a display name and an icon bitmap from the target file.
Option Compare Text

Imports System.IO

Public Class App
    Public Property IconImage As Bitmap = Nothing
    Public Property MustBeRunning As List(Of String) = New List(Of String)
    Public Property MustNotBeRunning As List(Of String) = New List(Of String)
    Public Property TargetName As String = ""
    Public Property Parameters As String = ""
    Public Property RunMinimized As Boolean = False
    Public Property Target As String = ""
    Public Property WorkingDirectory As String = ""


    Public Sub New(_target As String, Optional _directory As String = "", Optional _parameters As String = "", Optional _minimize As Boolean = False, Optional _mustberunning As List(Of String) = Nothing, Optional _mustnotberunning As List(Of String) = Nothing)

        ' A target that contains "|" is treated as a serialized string, and the other arguments
        ' are ignored.
        If InStr(_target, "|") = 0 Then
            Target = _target
            WorkingDirectory = _directory
            Parameters = _parameters
            RunMinimized = _minimize
            If IsNothing(_mustberunning) Then MustBeRunning = New List(Of String) Else MustBeRunning = _mustberunning
            If IsNothing(_mustnotberunning) Then MustNotBeRunning = New List(Of String) Else MustNotBeRunning = _mustnotberunning
        Else
            ParseAppString(_target)
        End If
        TargetName = Path.GetFileNameWithoutExtension(Target)
        ' ExtractAssociatedIcon throws when Target does not name an existing file. The icon is
        ' disposed once it has been copied to a bitmap.
        Dim ico As Icon = Drawing.Icon.ExtractAssociatedIcon(Target)
        IconImage = ico.ToBitmap()
        ico.Dispose()
    End Sub

    Private Sub ParseAppString(_appstr As String)
        Dim tmp() As String = Split(_appstr, "|")
        Target = tmp(0)
        If tmp.Length > 1 Then Parameters = tmp(1)
        If tmp.Length > 2 Then WorkingDirectory = tmp(2)
        ' TryParse leaves RunMinimized False for any text other than a valid Boolean.
        If tmp.Length > 3 Then Boolean.TryParse(tmp(3), RunMinimized)
        If tmp.Length > 4 Then MustBeRunning = StringToList(tmp(4), "~")
        If tmp.Length > 5 Then MustNotBeRunning = StringToList(tmp(5), "~")
    End Sub

    Function StringToList(_str As String, _delim As String) As List(Of String)
        Dim _list As List(Of String) = New List(Of String)
        For Each tmp As String In Split(_str, _delim)
            ' Blank entries are skipped, so "a~~b" yields two names and an empty field yields an
            ' empty list.
            If Not String.IsNullOrWhiteSpace(tmp) Then _list.Add(tmp)
        Next
        Return _list
    End Function

    ''' <summary>
    ''' For example, "c:\x.exe||c:\|True|a~b|" has six fields and parses back into the same values.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim tmp As List(Of String) = New List(Of String)
        tmp.Add(Target)
        tmp.Add(Parameters)
        tmp.Add(WorkingDirectory)
        tmp.Add(RunMinimized.ToString)
        tmp.Add(Join(MustBeRunning.ToArray, "~"))
        tmp.Add(Join(MustNotBeRunning.ToArray, "~"))
        Return Join(tmp.ToArray, "|")
    End Function
End Class
