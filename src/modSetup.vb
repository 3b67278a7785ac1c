Option Compare Text
Option Explicit On

''' <summary>
''' The settings and the list of applications that dlgSetup edits. dlgSetup and App are from
''' another version of the program: nothing in this one opens them.
''' </summary>
Module modSetup

    ' -- Settings shown by dlgSetup
    Public SettingsGroup As String = "Default"
    Public AlwaysOnTop As Boolean = False, CheckVersion As Boolean = False
    Public MaxAppsPerRow As Integer = 10, DisplaySize As Integer = 1

    Private propApps As List(Of App) = Nothing

    ''' <summary>
    ''' Read from AppsFile, one App line each, the first time it is used.
    ''' </summary>
    Public Property Apps() As List(Of App)
        Get
            If IsNothing(propApps) Then
                Dim FileText As String = ""
                propApps = New List(Of App)
                If ReadTextFile(AppsFile, FileText) Then
                    For Each AppLine As String In Split(FileText, vbNewLine)
                        If AppLine <> "" Then propApps.Add(New App(AppLine))
                    Next
                End If
            End If
            Return propApps
        End Get
        Set(ByVal value As List(Of App))
            propApps = value
        End Set
    End Property

    Public ReadOnly Property AppsFile() As String
        ' ----- The applications file in the data folder
        Get
            Return MyDataPath & "Apps.txt"
        End Get
    End Property

    Friend Function GetAppByName(ByVal AppList As List(Of App), ByVal Name As String) As App
        ' ----- The application with this target name, or Nothing
        Dim Index As Integer = GetAppIndexByName(AppList, Name)

        If Index < 0 Then Return Nothing
        Return AppList(Index)

    End Function
    Friend Function GetAppIndexByName(ByVal AppList As List(Of App), ByVal Name As String) As Integer
        ' ----- Index of the application with this target name, or -1
        For n As Integer = 0 To AppList.Count - 1
            If AppList(n).TargetName = Name Then Return n
        Next

        Return -1

    End Function
    Friend Function SaveAppsFile(ByVal FileName As String, ByVal AppList As List(Of App), Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Write one line per application
        Dim Lines As New List(Of String)

        For Each SavedApp As App In AppList
            Lines.Add(SavedApp.ToString)
        Next

        Return WriteTextFile(FileName, Join(Lines.ToArray, vbNewLine), True, ErrMsg)

    End Function

End Module
