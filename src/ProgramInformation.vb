Option Compare Text

Public Class ProgramInformation
    ''' <summary>
    ''' Default contact details, kept unless the constructor receives a non-Nothing replacement for
    ''' each one.
    ''' </summary>
    Private propAuthor As String = "Sample Author, N0CALL"
    Private propAddress() As String = {"100 Main Street", "Anytown, ST  00000-0000"}
    Private propCommonDataPath As String
    Private propCopyright As String
    Private propDataPath As String
    Private propPhone As String = "(555)555-0100"
    Private propRegistryKey As String = ""
    Private propReleaseDate As String = ""
    Private propVersion As String = ""
    Private propWebsite As String = "https://author.example"

    ''' <summary>
    ''' NrDots is set before GetProgramVersion runs, so the version is trimmed once here, and later
    ''' changes to NrDots do not alter Version. An empty string still counts as non-Nothing and
    ''' replaces the default. The auto-property initializers such as Name and Trademark have already
    ''' run by the time this body runs, so InitializePaths can read them.
    ''' </summary>
    Sub New(Optional ByVal N As Integer = 2, Optional ByVal MyAuthor As String = Nothing, Optional ByVal MyAddress As String() = Nothing, Optional MyPhone As String = Nothing, Optional MyWebsite As String = Nothing)
        Me.NrDots = N
        propVersion = GetProgramVersion(Me.NrDots)
        If Not IsNothing(MyAuthor) Then propAuthor = MyAuthor
        If Not IsNothing(MyAddress) Then propAddress = MyAddress
        If Not IsNothing(MyPhone) Then propPhone = MyPhone
        If Not IsNothing(MyWebsite) Then propWebsite = MyWebsite
        InitializePaths()
        InitializeProgramCopyright()
    End Sub

    Public ReadOnly Property Address() As String()
        Get
            Return propAddress
        End Get
    End Property

    Public ReadOnly Property Author() As String
        Get
            Return propAuthor
        End Get
    End Property

    Public ReadOnly Property CommonDataPath As String
        Get
            Return propCommonDataPath
        End Get
    End Property

    ''' <summary>
    ''' Like the other initialized read-only properties, this is read once when the object is built
    ''' and then stays fixed.
    ''' </summary>
    Public ReadOnly Property Company() As String = My.Application.Info.CompanyName

    Public ReadOnly Property Copyright() As String
        Get
            Return propCopyright
        End Get
    End Property

    Public ReadOnly Property DataPath As String
        Get
            Return propDataPath
        End Get
    End Property
    Public ReadOnly Property Description() As String = My.Application.Info.Description
    Public ReadOnly Property FullName() As String = Windows.Forms.Application.ExecutablePath

    Public ReadOnly Property Name() As String = My.Application.Info.AssemblyName


    ''' <summary>
    ''' Unlike the cached properties, this reads the assembly's GuidAttribute on every call and
    ''' returns its value in lower case inside braces.
    ''' </summary>
    Public ReadOnly Property GUID As String
        Get
            Dim assembly = System.Reflection.Assembly.GetExecutingAssembly
            Dim attr As System.Runtime.InteropServices.GuidAttribute = DirectCast(Attribute.GetCustomAttribute(assembly, GetType(System.Runtime.InteropServices.GuidAttribute)), System.Runtime.InteropServices.GuidAttribute)
            Return "{" & attr.Value.ToLower & "}"
        End Get
    End Property

    Public ReadOnly Property ExecutablePath() As String = My.Application.Info.DirectoryPath & "\"
    ''' <summary>
    ''' Only read by the constructor, so setting it afterwards does not recompute Version.
    ''' </summary>
    Public Property NrDots As Integer = 2

    Public ReadOnly Property Phone() As String
        Get
            Return propPhone
        End Get
    End Property
    Public ReadOnly Property Process() As Process = Process.GetCurrentProcess
    Public ReadOnly Property ProductName() As String = My.Application.Info.ProductName
    Public ReadOnly Property RegistryKey() As String
        Get
            Return propRegistryKey
        End Get
    End Property
    Public ReadOnly Property ReleaseDate() As String
        Get
            Return propReleaseDate
        End Get
    End Property

    Public ReadOnly Property Title() As String = My.Application.Info.Title
    Public ReadOnly Property Trademark() As String = My.Application.Info.Trademark

    Public ReadOnly Property Version() As String
        Get
            Return propVersion
        End Get
    End Property

    Public ReadOnly Property Website() As String
        Get
            Return propWebsite
        End Get
    End Property

    Private Sub InitializeProgramCopyright()
        Dim MyLegalCopy As String = ""


        ' The file timestamp supplies the fallback year and the fallback release date.
        Dim ExeDate As Date = FileDateTime(Application.ExecutablePath)

        MyLegalCopy = My.Application.Info.Copyright

        If MyLegalCopy = "" Then
            propCopyright = "Copyright " & Format(ExeDate, "yyyy")
        ElseIf MyLegalCopy Like "Copyright*####*" Then
            ' --- ASSUME this contains everything desired for the legal copyright.
            propCopyright = MyLegalCopy
        ElseIf MyLegalCopy Like "####*" Then
            ' --- You will get here if an YEAR EXISTS in the Copryight property of the project. Only delineate the year.
            propCopyright = Microsoft.VisualBasic.Left(MyLegalCopy, 4)
        Else
            propCopyright = "Copyright " & Format(ExeDate, "yyyy")
        End If

        If MyLegalCopy Like "*(*)" Then
            Dim CurrentPosition As Integer = InStr(MyLegalCopy, "(")

            ' --- Extract the actual copyright (if any).
            propCopyright = Trim(Left(MyLegalCopy, CurrentPosition - 1))

            ' --- Extract the temporary release date.
            Dim TmpReleaseDate As String = Mid(MyLegalCopy, CurrentPosition + 1)

            ' --- Remove the final parenthesis.
            TmpReleaseDate = Left(TmpReleaseDate, Len(TmpReleaseDate) - 1)

            ' IsDate and CDate parse by the current culture, so the same text may parse
            ' differently on other machines.
            If IsDate(TmpReleaseDate) Then
                ' --- CONVERT THIS TO PRETTY FORMAT.
                propReleaseDate = Format(CDate(TmpReleaseDate), "MMMM dd, yyyy")
            Else
                ' --- Get release date from EXE file timestamp.
                propReleaseDate = Format(ExeDate, "MMMM dd, yyyy")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty Trademark adds a folder level above Name. With no Trademark and Name "App",
    ''' DataPath is the roaming application data folder plus "\App\", and RegistryKey is
    ''' "Software\App", with no hive and no trailing backslash.
    ''' </summary>
    Private Sub InitializePaths()

        If String.IsNullOrEmpty(Trademark) Then
            propDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Name & "\"
            propCommonDataPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & Name & "\"
            propRegistryKey = "Software\" & Name
        Else
            propDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Trademark & "\" & Name & "\"
            propCommonDataPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & Trademark & "\" & Name & "\"
            propRegistryKey = "Software\" & Trademark & "\" & Name
        End If
    End Sub

    Public Function GetProgramVersion(ByVal NrDots As Integer) As String
        Dim TempVersion As String = Application.ProductVersion
        Dim DotPos1 As Integer = InStr(TempVersion, ".")
        ' Each search starts just past the previous dot.
        Dim DotPos2 As Integer = InStr(DotPos1 + 1, TempVersion, ".")
        Dim DotPos3 As Integer = InStr(DotPos2 + 1, TempVersion, ".")
        Dim DotPos4 As Integer = InStr(DotPos3 + 1, TempVersion, ".")

        Select Case NrDots
            Case 0
                GetProgramVersion = If(DotPos1 = 0, TempVersion, Left(TempVersion, DotPos1 - 1))
            Case 1
                GetProgramVersion = If(DotPos2 = 0, TempVersion, Left(TempVersion, DotPos2 - 1))
            Case 2
                GetProgramVersion = If(DotPos3 = 0, TempVersion, Left(TempVersion, DotPos3 - 1))
            Case 3
                GetProgramVersion = If(DotPos4 = 0, TempVersion, Left(TempVersion, DotPos4 - 1))
            Case Else
                GetProgramVersion = TempVersion
        End Select

    End Function

End Class
