' Shared helpers for a Windows Forms program. They cover program and company details read from
' assembly attributes and settings, Win32 declarations, number and string conversions, file,
' registry and web access, and form and shutdown routines. InitializeProgramInfo fills the public
' My* fields, and LogException builds its header and log path from MyName, MyVersion,
' MyReleaseDate and MyDataPath, so it needs that call to have run first. Most file, registry and
' web helpers return a Boolean and put the reason for a False result in a ByRef ErrMsg. Option
' Compare Text makes =, Like, Select Case ranges and the default Replace and InStr comparisons
' ignore case unless a call asks for Binary.
Option Compare Text
Option Explicit On

Imports System.Globalization

Module modCommon

#Region "Program Information"
    ' ----- Program Information
    ' -- Public Variables
    Public MyVersion As String = "", MyFullName As String = "", MyName As String = "", MyPath As String = "", MyDataPath As String = "", _
           MyReleaseDate As String = "", MyCopyright As String = "", MyDescription As String = "", MyProductName As String = "", _
           MyTitle As String = ""
    ' -- Company Information variables
    Public MyCompany As String = "", MyAddress() As String = {""}, MyAuthor As String = "", MyWeb As String = "", MyPhone As String = ""

    Public Sub InitializeProgramInfo(Optional ByVal NrDots As Integer = 2)
        ' ----- Initialize variables to program information
        Call InitializeProgramCopyright()
        Call InitializeProgramName()
        MyVersion = GetProgramVersion(NrDots)
        Call InitializeCompanyInformation()
        Exit Sub

    End Sub
    Private Sub InitializeProgramCopyright()
        ' ----- Initialize copyright and release date variables
        Dim DefaultCopy As Date, GetCopyright As String = "", n As Integer
        ' The executable's last-write time gives the fallback year for MyCopyright and the
        ' fallback MyReleaseDate.
        DefaultCopy = FileDateTime(Application.ExecutablePath)
        GetCopyright = My.Application.Info.Copyright

        If GetCopyright = "" Then
            MyCopyright = "Copyright " & Format(DefaultCopy, "yyyy")
        ElseIf GetCopyright Like "Copyright*####*" Then
            MyCopyright = GetCopyright
        ElseIf GetCopyright Like "####*" Then
            MyCopyright = Left(GetCopyright, 4)
        Else
            MyCopyright = "Copyright " & Format(DefaultCopy, "yyyy")
        End If

        Dim strDate As String = ""
        ' A value ending in "(...)" overrides the branches above: the text before the first "("
        ' becomes MyCopyright and the text inside becomes the release date. For "ABC (x)",
        ' MyCopyright is "ABC", and because "x" is not a date MyReleaseDate falls back to the file
        ' date. Without parentheses MyReleaseDate keeps its earlier value, "" on first use.
        If GetCopyright Like "*(*)" Then
            n = InStr(GetCopyright, "(")
            MyCopyright = Trim(Left(GetCopyright, n - 1))
            strDate = Mid(GetCopyright, n + 1)
            strDate = Left(strDate, Len(strDate) - 1)
            If IsDate(strDate) Then
                MyReleaseDate = Format(CDate(strDate), "MMMM dd, yyyy")
            Else
                MyReleaseDate = Format(DefaultCopy, "MMMM dd, yyyy")
            End If
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' MyAddress always holds Address1. Address2 and Address3 widen the array only when non-empty,
    ''' so an empty Address2 with a set Address3 leaves index 1 as Nothing.
    ''' </summary>
    Private Sub InitializeCompanyInformation()
        MyCompany = My.Application.Info.CompanyName
        MyAuthor = My.Settings.Author
        MyPhone = My.Settings.Phone
        MyWeb = My.Settings.WebSite
        ReDim MyAddress(0)
        MyAddress(0) = My.Settings.Address1
        If My.Settings.Address2 <> "" Then
            ReDim Preserve MyAddress(1)
            MyAddress(1) = My.Settings.Address2
        End If
        If My.Settings.Address3 <> "" Then
            ReDim Preserve MyAddress(2)
            MyAddress(2) = My.Settings.Address3
        End If
        Exit Sub

    End Sub
    Private Sub InitializeProgramName()
        ' ----- Initialize program name, path, file description, product name, title
        MyName = My.Application.Info.AssemblyName
        MyFullName = Application.ExecutablePath
        ' Both path fields end in a backslash, so callers append file names directly. MyDataPath
        ' is AppData\<Trademark>\<AssemblyName>\, the folder LogException writes to.
        MyPath = My.Application.Info.DirectoryPath & "\"
        MyDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & _
                     My.Application.Info.Trademark & "\" & MyName & "\"
        MyDescription = My.Application.Info.Description
        MyProductName = My.Application.Info.ProductName
        MyTitle = My.Application.Info.Title

    End Sub
#End Region

#Region "Public Enumeration Types"
    ' ----- Enumerations
    Public Enum enumPosition As Byte
        ''' <summary>
        ''' Values run row by row over a 3x3 grid, value = row * 3 + column. For example,
        ''' BOTTOM_CENTER is 2 * 3 + 1 = 7. This numbering differs from the vbWindow* constants
        ''' below, where center is 0.
        ''' </summary>
        POSITION_TOP_LEFT = 0
        POSITION_TOP_CENTER = 1
        POSITION_TOP_RIGHT = 2
        POSITION_CENTER_LEFT = 3
        POSITION_CENTER = 4
        POSITION_CENTER_RIGHT = 5
        POSITION_BOTTOM_LEFT = 6
        POSITION_BOTTOM_CENTER = 7
        POSITION_BOTTOM_RIGHT = 8
    End Enum
#End Region

#Region "Conversion from Visual Basic 6.0"
    ' ----- Items ported from Visual Basic 6.0
    ' -- Constants
    Public Const ABM_NEW As Short = &H0S
    ''' <summary>
    ''' ABM_ values are the dwMessage codes for SHAppBarMessage, from ABM_NEW (0) to
    ''' ABM_WINDOWPOSCHANGED (9).
    ''' </summary>
    Public Const ABM_REMOVE As Short = &H1S
    Public Const ABM_QUERYPOS As Short = &H2S
    Public Const ABM_SETPOS As Short = &H3S
    Public Const ABM_GETSTATE As Short = &H4S
    Public Const ABM_GETTASKBARPOS As Short = &H5S
    Public Const ABM_ACTIVATE As Short = &H6S
    Public Const ABM_GETAUTOHIDEBAR As Short = &H7S
    Public Const ABM_SETAUTOHIDEBAR As Short = &H8S
    Public Const ABM_WINDOWPOSCHANGED As Short = &H9S

    ''' <summary>
    ''' ABS_ values are bit flags in the appbar state, so ABS_BOTH is ABS_AUTOHIDE Or
    ''' ABS_ALWAYSONTOP = 1 Or 2 = 3.
    ''' </summary>
    Public Const ABS_AUTOHIDE As Short = &H1S
    Public Const ABS_ALWAYSONTOP As Short = &H2S
    Public Const ABS_BOTH As Short = &H3S

    ''' <summary>
    ''' SWP_ flags go in wFlags of SetWindowPos, and HWND_TOPMOST and HWND_NOTOPMOST go in
    ''' hWndInsertAfter. With NOMOVE Or NOSIZE the X, Y, cx and cy arguments are ignored.
    ''' </summary>
    Public Const SWP_NOMOVE As Short = &H2S
    Public Const SWP_NOSIZE As Short = &H1S

    Public Const FLAGS As Boolean = True
    Public Const HWND_TOPMOST As Short = -1S
    Public Const HWND_NOTOPMOST As Short = -2S
    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' Colours use the Win32 COLORREF byte order &amp;H00BBGGRR, so vbPaleRed &amp;HC0C0FF has FF
    ''' in the lowest, red, byte. To build a .NET Color they need ColorTranslator.FromWin32, not
    ''' Color.FromArgb on the raw value.
    ''' </summary>
    Public Const vbPaleGray As Integer = &HE0E0E0
    Public Const vbLightGray As Integer = &HC0C0C0
    Public Const vbDarkGray As Integer = &H808080
    Public Const vbPaleRed As Integer = &HC0C0FF
    Public Const vbLightRed As Integer = &H8080FF
    Public Const vbPaleYellow As Integer = &HC0FFFF
    Public Const vbLightYellow As Integer = &H80FFFF
    Public Const vbPaleGreen As Integer = &HC0FFC0
    Public Const vbLightGreen As Integer = &H80FF80
    Public Const vbPaleCyan As Integer = &HFFFFC0
    Public Const vbLightCyan As Integer = &HFFFF80
    Public Const vbPaleBlue As Integer = &HFFC0C0
    Public Const vbLightBlue As Integer = &HFF8080
    Public Const vbPaleMagenta As Integer = &HFFC0FF
    Public Const vbLightMagenta As Integer = &HFF80FF
    Public Const vbWindowNormal As Short = 0
    Public Const vbWindowMinimized As Short = 1
    Public Const vbWindowMaximized As Short = 2
    ''' <summary>
    ''' Window position codes put center at 0 and then go clockwise-ish by name, unlike
    ''' enumPosition.
    ''' </summary>
    Public Const vbWindowCenter As Short = 0
    Public Const vbWindowTopLeft As Short = 1
    Public Const vbWindowTopCenter As Short = 2
    Public Const vbWindowTopRight As Short = 3
    Public Const vbWindowLeftCenter As Short = 4
    Public Const vbWindowRightCenter As Short = 5
    Public Const vbWindowBottomLeft As Short = 6
    Public Const vbWindowBottomCenter As Short = 7
    Public Const vbWindowBottomRight As Short = 8
    Public Const MOUSE_POINTER_DEFAULT As Short = 0
    Public Const MOUSE_POINTER_ARROW As Short = 1
    Public Const MOUSE_POINTER_CROSSHAIR As Short = 2
    Public Const MOUSE_POINTER_IBEAM As Short = 3
    Public Const MOUSE_POINTER_ICON_POINTER As Short = 4
    Public Const MOUSE_POINTER_SIZE_POINTER As Short = 5
    Public Const MOUSE_POINTER_SIZE_NE_SW As Short = 6
    Public Const MOUSE_POINTER_SIZE_N_S As Short = 7
    Public Const MOUSE_POINTER_SIZE_NW_SE As Short = 8
    Public Const MOUSE_POINTER_SIZE_W_E As Short = 9
    Public Const MOUSE_POINTER_UP_ARROW As Short = 10
    Public Const MOUSE_POINTER_HOURGLASS As Short = 11
    Public Const MOUSE_POINTER_NO_DROP As Short = 12
    ''' <summary>
    ''' ExitProgram sets ExitInProgress before closing forms so that closing handlers can tell a
    ''' program exit from a single form closing. CancelUnload's parameter of the same name hides
    ''' AbortProgram inside that function.
    ''' </summary>
    Public AbortProgram As Boolean = False, ExitInProgress As Boolean = False
    ''' <summary>
    ''' Holds 128 entries, indexes 0 to 127, which stay Nothing until InitASCII runs.
    ''' </summary>
    Public ASCII(127) As String
    ' -- Declares
    Public Declare Sub Sleep Lib "Kernel32" (ByVal dwMilliseconds As Integer)
    ''' <summary>
    ''' These are the ANSI "A" entry points. String buffers passed to them must be pre-sized by the
    ''' caller, as GetActiveWindowTitleText does with Space.
    ''' </summary>
    Public Declare Function GetNTuserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Public Declare Function GetFocus Lib "user32.dll" () As Integer
    Public Declare Function SetFocusAPI Lib "user32.dll" Alias "SetFocus" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' pData is passed ByRef so the shell can write results, such as rc for ABM_GETTASKBARPOS, back
    ''' into the structure. cbSize must hold the structure's size before the call.
    ''' </summary>
    Public Declare Function SHAppBarMessage Lib "shell32.dll" (ByVal dwMessage As Integer, ByRef pData As APPBARDATA) As Integer
    Public Declare Function GetForegroundWindow Lib "user32.dll" () As Integer
    Public Declare Function GetWindowTextLength Lib "user32.dll" Alias "GetWindowTextLengthA" (ByVal hwnd As Integer) As Integer
    Public Declare Function GetWindowText Lib "user32.dll" Alias "GetWindowTextA" (ByVal hwnd As Integer, ByVal lpString As String, ByVal nMaxCount As Integer) As Integer
    ' -- Types
    Public Structure APPBARDATA
        ''' <summary>
        ''' Field order must match the Win32 APPBARDATA layout because the structure is marshalled
        ''' as is.
        ''' </summary>
        Dim cbSize As Integer
        Dim hwnd As Integer
        Dim uCallbackMessage As Integer
        Dim uEdge As Integer
        Dim rc As RECT
        Dim lParam As Integer
    End Structure
    ''' <summary>
    ''' By position the four fields are left, top, right and bottom, matching the Win32 RECT.
    ''' </summary>
    Public Structure RECT
        Dim X0 As Integer
        Dim Y0 As Integer
        Dim X1 As Integer
        Dim Y1 As Integer
    End Structure
#End Region

#Region "User-Defined Functions"
    ' ----- Functions
    Friend Function AppData() As String
        ' ----- Get the AppData folder path
        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

    End Function
    ''' <summary>
    ''' GetFocus returns 0 when no window of the calling thread has keyboard focus.
    ''' </summary>
    Friend Function AppHasFocus() As Boolean
        ' ----- Does the application currently have Window focus?
        Return Not (GetFocus() = 0)

    End Function
    ''' <summary>
    ''' Returns True, meaning "cancel the unload", only when AbortProgram is True and the user
    ''' answers No. When AbortProgram is False, Exit Function returns the default False without
    ''' asking.
    ''' </summary>
    Friend Function CancelUnload(ByRef AbortProgram As Boolean) As Boolean
        ' ----- Ask if the program should exit
        Dim tAns As Boolean = False

        If AbortProgram = False Then Exit Function
        If MsgBox("Are you sure you want to exit the program?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm Exit") = MsgBoxResult.No Then tAns = True

        Return tAns

    End Function
    ''' <summary>
    ''' GetProcessesByName takes the name without ".exe". When no process matches, the empty array
    ''' makes Processes(0) throw, and the Catch turns that into False.
    ''' </summary>
    Friend Function CheckForProcess(ByVal ProcessName As String) As Boolean
        ' ----- See if a process name is present
        Dim Processes() As Process  '<-- Process Class

        Try
            Processes = Process.GetProcessesByName(ProcessName)
            Return Not IsNothing(Processes(0))
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Read each time from the current culture, so it follows culture changes made while running,
    ''' for example "." or ",".
    ''' </summary>
    Friend ReadOnly Property DecimalSeparator() As String
        ' ----- Get the decimal separator for the current culture
        Get
            Return CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End Get

    End Property
    ''' <summary>
    ''' Fix truncates toward zero, so the result keeps the sign of X: Frac(-2.75) = -2.75 - (-2) =
    ''' -0.75.
    ''' </summary>
    Friend Function Frac(ByVal X As Single) As Single
        ' ----- Fractional part of a number
        Return X - Fix(X)

    End Function
    Friend Function Frac(ByVal X As Double) As Double
        ' ----- Fractional part of a number
        Return X - Fix(X)

    End Function
    ''' <summary>
    ''' The result is a base-10 string, or "-1" when N is outside 2 to 36, when BaseN is empty, or
    ''' at the first character that is not a digit of base N. For example "1F" in base 16 gives 1,
    ''' then 16 * 1 + 15 = 31, so "31". Under Option Compare Text lowercase letters fall in the "A"
    ''' To "Z" case, and UCase maps them. Input larger than Integer overflows value and throws.
    ''' </summary>
    Friend Function FromBaseN(ByRef BaseN As String, ByRef N As Short) As String
        ' ----- Convert a string in base-N to base-10
        Dim curChar As String, Base10 As String = "-1", value As Integer
        Dim base_N_int_value As Short, startOK As Boolean = False
        Dim digits As String

        If (N < 2) Or (N > 36) Then
            Base10 = "-1"
        Else
            digits = BaseN
            value = 0
            startOK = True
            Do While Len(digits) > 0 And startOK
                ' Get the next character (left to right)
                curChar = Left$(digits, 1)

                ' Convert the character into a base-10 value
                Select Case curChar
                    Case "0" To "9"
                        base_N_int_value = CType(Val(curChar), Short)
                    Case "A" To "Z"
                        base_N_int_value = CType(Asc(UCase(curChar)) - 65 + 10, Short)
                    Case Else
                        ' A character outside the digit ranges is given the value N so that the
                        ' test below rejects it.
                        base_N_int_value = N
                End Select

                If base_N_int_value > (N - 1) Then
                    Base10 = "-1"
                    startOK = False
                Else
                    ' Multiply the previous value by N and add the current value
                    value = (N * value) + base_N_int_value
                    ' Move to the next digit in baseN
                    digits = Mid(digits, 2)
                    ' Str puts a leading space before positive numbers, and Trim removes it.
                    Base10 = Trim(Str(value))
                End If
            Loop
        End If

        Return Base10

    End Function
    Friend Function GetActiveWindowTitleText() As String
        ' ----- Get the title bar text of the active window
        Dim WindowHandle As Integer, lTextLen As Integer, sWindowText As String

        WindowHandle = GetForegroundWindow
        ' One extra character is reserved for the terminating null that GetWindowText writes. It
        ' is cut off again below.
        lTextLen = GetWindowTextLength(WindowHandle) + 1
        sWindowText = Space(lTextLen)
        GetWindowText(WindowHandle, sWindowText, lTextLen)
        sWindowText = Left(sWindowText, lTextLen - 1)

        Return sWindowText

    End Function
    ''' <summary>
    ''' The folder gets a trailing "\" and the URL a trailing "/" before FileName is added to each.
    ''' Only WebException is caught, so the ApplicationException for an existing file and file
    ''' system errors reach the caller rather than ErrMsg.
    ''' </summary>
    Friend Function GetFileFromInternet(ByVal DataURL As String, ByVal FileName As String, ByVal FilePath As String, _
                                        Optional ByVal Overwrite As Boolean = False, Optional ByRef ErrMsg As String = "") As Boolean
        Dim TargetFile As String, SourceFile As String
        Try
            If Not (Right(FilePath, 1) = "\") Then FilePath = FilePath & "\"
            TargetFile = FilePath & FileName
            If Not (Right(DataURL, 1) = "/") Then DataURL = DataURL & "/"
            SourceFile = DataURL & FileName

            If My.Computer.FileSystem.FileExists(TargetFile) Then
                If Overwrite Then
                    My.Computer.FileSystem.DeleteFile(TargetFile)
                Else
                    Throw New ApplicationException("Destination file already exists.")
                End If
            End If
            ' Lets pending UI messages run before DownloadFile blocks the thread until the
            ' download ends.
            Application.DoEvents()

            Dim client As New System.Net.WebClient
            client.DownloadFile(SourceFile, TargetFile)
            Return True
        Catch ex As System.Net.WebException
            ErrMsg = "Error getting file from the web site." & vbNewLine & vbNewLine & "URL = " & DataURL & FileName & vbNewLine & vbNewLine & ex.Message
            Return False
        End Try

    End Function
    Friend Function GetProgramVersion(Optional ByVal NrDots As Integer = 2) As String
        ' ----- Get the program version from the executable file
        Dim MyVersion As String = Application.ProductVersion

        Dim nDot1 As Integer = InStr(MyVersion, ".")
        Dim nDot2 As Integer = InStr(nDot1 + 1, MyVersion, ".")
        Dim nDot3 As Integer = InStr(nDot2 + 1, MyVersion, ".")
        Dim nDot4 As Integer = InStr(nDot3 + 1, MyVersion, ".")
        Select Case NrDots
            Case 0
                If nDot1 = 0 Then Return MyVersion
                Return Left(MyVersion, nDot1 - 1)
            Case 1
                If nDot2 = 0 Then Return MyVersion
                Return Left(MyVersion, nDot2 - 1)
            Case 2
                If nDot3 = 0 Then Return MyVersion
                Return Left(MyVersion, nDot3 - 1)
            Case 3
                If nDot4 = 0 Then Return MyVersion
                Return Left(MyVersion, nDot4 - 1)
            Case Else
                Return MyVersion
        End Select

    End Function
    ''' <summary>
    ''' KeyName must begin with a hive name such as HKEY_CURRENT_USER. A missing key yields Nothing,
    ''' which is replaced by DefaultValue. Failure is only reported when the result equals the
    ''' literal "&lt;not found&gt;", so a caller that passes another default gets True with that
    ''' default.
    ''' </summary>
    Friend Function GetRegistryKeyValue(ByVal KeyName As String, ByVal ValueName As String, ByRef KeyValue As String, _
                                        Optional ByRef DefaultValue As String = "<not found>", Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Leaving out the value name returns the default key value
        Try
            KeyValue = CType(My.Computer.Registry.GetValue(KeyName, ValueName, DefaultValue), String)
            If IsNothing(KeyValue) Then KeyValue = DefaultValue
            If KeyValue = "<not found>" Then
                ErrMsg = "Key """ & KeyName & "\" & ValueName & """ not found."
                Return False
            End If

            ErrMsg = ""
            Return True
        Catch ex As Exception
            KeyValue = ""
            ErrMsg = ex.Message
            Return False
        End Try

    End Function
    Friend Function GetRegistryTime(ByRef Section As String, ByRef Key As String, ByRef DefaultValue As String) As Date
        ' ----- Get a date or time from the registry
        Dim tStr As String
        ' GetSetting reads the per-user Visual Basic settings area under the product name. The
        ' text is trimmed and upper-cased before it is parsed as a date or a duration.
        tStr = Trim(UCase(GetSetting(Application.ProductName, Section, Key, DefaultValue)))
        Return GetTimeFromString(tStr)

    End Function
    Friend Function GetTextFromInternet(ByVal DataURL As String, ByVal FileName As String, ByRef FileText As String, Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- This function will read a site URL that outputs plain text (text/plain), parse the data, and return the text
        Try
            If Not (Right(DataURL, 1) = "/") Then DataURL = DataURL & "/"
            ' The base must end in "/" because Uri resolution replaces the last path segment
            ' otherwise.
            Dim SiteURL As Uri = New System.Uri(DataURL)
            Dim SiteUrl2 As System.Uri = New System.Uri(SiteURL, FileName)
            Dim Client As System.Net.WebClient = New System.Net.WebClient()
            Dim Str As String = Client.DownloadString(SiteUrl2)
            ' CRLF is replaced first so that it becomes one break, not two. Every break then
            ' passes through the Chr(30) placeholder to a single CR, so "a" CRLF "b" LF "c" ends
            ' as "a" CR "b" CR "c".
            Str = Replace(Str, vbCrLf, Chr(30))
            Str = Replace(Str, vbCr, Chr(30))
            Str = Replace(Str, vbLf, Chr(30))
            Str = Replace(Str, Chr(30), vbCr)
            FileText = Str
            Return True
        Catch ex As System.Net.WebException
            ErrMsg = "Error getting file from the FENVEVIK web site." & vbNewLine & vbNewLine & "URL = " & DataURL & FileName & vbNewLine & vbNewLine & ex.Message
            Return False
        End Try

    End Function
    ''' <summary>
    ''' A real date string is parsed directly. Otherwise the text is read as a duration and returned
    ''' as an offset from Date.FromOADate(0), which is also the result for "" or "0". For example
    ''' "1HR30MIN" becomes "1,h|30,n" and adds 1 hour and then 30 minutes to that base.
    ''' </summary>
    Friend Function GetTimeFromString(ByVal TimeString As String) As Date
        ' ----- Convert a date/time defined as yyyy m d h n s into a Date
        Dim TimeStr As String = TimeString, Dt As Short, TimeArray() As String
        Dim x() As String, n As Short

        If IsDate(TimeStr) Then
            Return CDate(TimeStr)
        Else
            If Len(Trim(TimeStr)) = 0 Then
                Return Date.FromOADate(0)
            ElseIf TimeStr = "0" Then
                Return Date.FromOADate(0)
            Else
                ' Units are tagged longest spelling first (YEARS before YEAR before Y), so a short
                ' token does not split a longer one. Each unit becomes "number,interval|". For
                ' example, "2D3H" becomes "2,d|3,h|". The interval letters are the ones DateAdd
                ' accepts. The text is put in capitals and the one-letter units match capitals
                ' only, so they leave the interval letters already put in alone.
                TimeStr = UCase(Replace(TimeStr, " ", ""))
                TimeStr = Replace(TimeStr, "YEARS", ",yyyy|")
                TimeStr = Replace(TimeStr, "YEAR", ",yyyy|")
                TimeStr = Replace(TimeStr, "YR", ",yyyy|")
                TimeStr = Replace(TimeStr, "Y", ",yyyy|", , , CompareMethod.Binary)
                TimeStr = Replace(TimeStr, "MONTHS", ",m|")
                TimeStr = Replace(TimeStr, "MONTH", ",m|")
                TimeStr = Replace(TimeStr, "MON", ",m|")
                TimeStr = Replace(TimeStr, "DAYS", ",d|")
                TimeStr = Replace(TimeStr, "DAY", ",d|")
                TimeStr = Replace(TimeStr, "D", ",d|", , , CompareMethod.Binary)
                TimeStr = Replace(TimeStr, "HOURS", ",h|")
                TimeStr = Replace(TimeStr, "HOUR", ",h|")
                TimeStr = Replace(TimeStr, "HRS", ",h|")
                TimeStr = Replace(TimeStr, "HR", ",h|")
                TimeStr = Replace(TimeStr, "H", ",h|", , , CompareMethod.Binary)
                TimeStr = Replace(TimeStr, "MINUTES", ",n|")
                TimeStr = Replace(TimeStr, "MINUTE", ",n|")
                TimeStr = Replace(TimeStr, "MINS", ",n|")
                TimeStr = Replace(TimeStr, "MIN", ",n|")
                TimeStr = Replace(TimeStr, "M", ",n|", , , CompareMethod.Binary)
                TimeStr = Replace(TimeStr, "SECONDS", ",s|")
                TimeStr = Replace(TimeStr, "SECOND", ",s|")
                TimeStr = Replace(TimeStr, "SECS", ",s|")
                TimeStr = Replace(TimeStr, "SEC", ",s|")
                TimeStr = Replace(TimeStr, "S", ",s|", , , CompareMethod.Binary)
                ' Trailing bars are stripped so Split gives no empty last element. A number
                ' without a unit leaves no comma in its element, so x(1) is out of range and the
                ' call throws.
                While Right$(TimeStr, 1) = "|"
                    TimeStr = Left(TimeStr, Len(TimeStr) - 1)
                End While
                TimeArray = Split(TimeStr, "|")
                ' Units are added in the order they appear, so months are applied before any days
                ' that follow them in the text.
                Dt = CType(UBound(TimeArray), Short)
                GetTimeFromString = Date.FromOADate(0)
                For n = 0 To Dt
                    x = Split(TimeArray(n), ",")
                    GetTimeFromString = DateAdd(x(1), Val(x(0)), GetTimeFromString)
                Next
            End If
        End If

    End Function
    ''' <summary>
    ''' "&amp;H1F" and "1FH" both give 31, and anything else is read as decimal by Val, which stops
    ''' at the first invalid character, so "12abc" gives 12. A result outside the Short range throws
    ''' on conversion.
    ''' </summary>
    Friend Function HexValue(ByVal ValueStr As String) As Short
        ' ----- Get a string indicating a hex value and convert it to the value
        If UCase(Left(ValueStr, 2)) = "&H" Then
            Return CType(Val(ValueStr), Short)
        ElseIf UCase(Right$(ValueStr, 1)) = "H" Then
            Return CType(Val("&h" & Left(ValueStr, Len(ValueStr) - 1)), Short)
        Else
            Return CType(Val(ValueStr), Short)
        End If

    End Function
    Friend Function IsLowerCase(ByRef xChar As String) As Boolean
        ' ----- Is the character 'xChar' a lower case letter?
        Dim C As String = Left(xChar, 1)
        If C >= "a" And C <= "z" Then Return True

        Return False

    End Function
    Friend Function IsOpenForm(ByVal strForm As String) As Boolean
        ' ----- See if a form is currently open (alternative to FormIsLoaded)
        ' ----- Get all Forms that are Open in the Application.OpenForms collection
        For Each frm In Application.OpenForms
            ' Compares each open form's Name property, not its caption text. Under Option Compare
            ' Text the match ignores case.
            If frm.Name = strForm Then
                Return True
            End If
        Next

        Return False

    End Function
    Friend Function IsTrue(ByRef Xstr As String) As Boolean
        ' ----- Is the string semantically true?
        Dim tStr As String
        ' Upper-casing makes "yes", "Yes" and "YES" equal. "-1" is accepted because it is the
        ' numeric value of True in Visual Basic. Any other text, including "", is False.
        tStr = UCase(Xstr)
        If tStr = "T" Then
            Return True
        ElseIf tStr = "TRUE" Then
            Return True
        ElseIf tStr = "Y" Then
            Return True
        ElseIf tStr = "YES" Then
            Return True
        ElseIf tStr = "ON" Then
            Return True
        ElseIf tStr = "1" Then
            Return True
        ElseIf tStr = "-1" Then
            Return True
        Else
            Return False
        End If

    End Function
    Friend Function IsUpperCase(ByRef xChar As String) As Boolean
        ' ----- Is the character 'xChar' an upper case letter?
        Dim C As String = Left(xChar, 1)
        If C >= "A" And C <= "Z" Then Return True

        Return False

    End Function
    ''' <summary>
    ''' Reads the text Point.ToString produces, for example "{X=10,Y=20}". The braces are removed
    ''' and the text is split into "X=10" and "Y=20", giving Point(10, 20). Items must begin with
    ''' "X=" or "Y=" with no leading space, and if either item is missing both coordinates are 0.
    ''' </summary>
    Friend Function LocationFromString(ByVal LocationStr As String) As Point
        ' ----- Convert a string representing X & Y coordinates into a Point object
        Dim Pt As Point
        Dim XY() As String, tStr As String, addedX As Boolean = False, addedY As Boolean = False
        Dim n As Integer

        tStr = LocationStr
        tStr = Replace(tStr, "{", "")
        tStr = Replace(tStr, "}", "")
        XY = Split(tStr, ",")

        For n = 0 To UBound(XY)
            If XY(n) Like "X=*" Then
                XY(n) = Replace(XY(n), "X=", "")
                Pt.X = CType(Val(XY(n)), Integer)
                addedX = True
            ElseIf XY(n) Like "Y=*" Then
                XY(n) = Replace(XY(n), "Y=", "")
                Pt.Y = CType(Val(XY(n)), Integer)
                addedY = True
            End If
        Next

        If Not (addedX And addedY) Then
            Pt.X = 0
            Pt.Y = 0
        End If

        Return Pt

    End Function
    Friend Function ReadTextFile(ByVal FileName As String, ByRef FileText As String, Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Read the text in a text file
        Dim xFile As System.IO.StreamReader = Nothing
        Try
            ' A missing file returns False with a message rather than an exception. The reader is
            ' closed on both the success and the error path.
            If My.Computer.FileSystem.FileExists(FileName) Then
                xFile = New System.IO.StreamReader(FileName)
                FileText = xFile.ReadToEnd()
                xFile.Close()
                ErrMsg = ""
                Return True
            End If

            ErrMsg = "File not found:  " & FileName
            Return False
        Catch ex As Exception
            ErrMsg = ex.Message
            If Not IsNothing(xFile) Then xFile.Close()
            Return False
        End Try

    End Function
    Friend Function SetRegistryKeyValue(ByVal KeyName As String, ByVal ValueName As String, ByVal KeyValue As String, Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Leaving out the value name sets the values for the default key value
        Try
            ' The value is stored as a string value, and SetValue creates the key when it does not
            ' exist.
            My.Computer.Registry.SetValue(KeyName, ValueName, KeyValue)
            Return True
        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Repeated Mod and integer division build the digits right to left. For example, "255" in base
    ''' 16 gives 255 Mod 16 = 15, "F", then 15 Mod 16 = 15, "F", so "FF". Zero gives "" because the
    ''' loop never runs. Negative input or a base outside 2 to 36 returns "&lt;error&gt;".
    ''' </summary>
    Friend Function ToBaseN(ByRef Base10 As String, ByRef N As Short) As String
        ' ----- Convert a number in base-10 to base-N
        Dim baseN As String = "", base_N_digit As Short, temp As String
        Dim negative As Boolean = (Val(Base10) < 0), temp_value As Integer

        If N < 2 Or N > 36 Then Return "<error>"
        If negative Then Return "<error>"
        temp_value = CType(Val(Base10), Integer)
        Do While temp_value > 0
            ' Get the next digit
            base_N_digit = CType(temp_value Mod N, Short)

            ' Convert the next digit into a character
            Select Case base_N_digit
                ' Remainders 10 to 35 map to "A" to "Z" by offset from Asc("A").
                Case 0 To 9
                    ' This is a digit
                    temp = Chr(Asc("0") + base_N_digit)
                Case Else
                    ' This is a letter
                    temp = Chr(Asc("A") + base_N_digit - 10)
            End Select

            ' Add the digit character to the result
            baseN = temp & baseN

            ' Integer divide by the desired base
            temp_value \= N
        Loop

        Return baseN

    End Function
    ''' <summary>
    ''' Any response counts as available unless it reports ContentLength 0. An unknown length of -1
    ''' still returns True. HTTP errors arrive as exceptions and return False.
    ''' </summary>
    Friend Function WebSiteIsAvailable(ByVal WebURL As String, Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- See if a given website is available (sites such as Google typically don't return a zero-length buffer)
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(WebURL)
            Using response As System.Net.WebResponse = request.GetResponse
                If response.ContentLength = 0 Then
                    ErrMsg = "Website returned zero bytes."
                    Return False
                End If
            End Using

            Return True
        Catch ex As Exception
            ErrMsg = ex.Message
            Return False
        End Try

    End Function
    Friend Function WriteTextFile(ByVal FileName As String, ByVal FileText As String, _
                                  Optional ByVal CreateDirectory As Boolean = False, Optional ByRef ErrMsg As String = "") As Boolean
        ' ----- Write text to a text file
        Dim xFile As System.IO.StreamWriter = Nothing
        ' FileName must contain a backslash. With none, y is 0 and Left is called with length -1,
        ' which throws before the Try blocks.
        Dim y As Integer = InStrRev(FileName, "\")
        Dim FilePath As String = Left(FileName, y - 1), DirOK As Boolean = True

        ' When the folder is missing and CreateDirectory is False, DirOK stays True. The write
        ' below still runs, and its exception message replaces this one.
        If Not System.IO.Directory.Exists(FilePath) Then
            If CreateDirectory Then
                Try
                    System.IO.Directory.CreateDirectory(FilePath)
                Catch ex As Exception
                    ErrMsg = "Error creating directory:  " & ex.Message
                    ' Clearing DirOK skips the write, and the function reaches the final Return
                    ' False.
                    WriteTextFile = False : DirOK = False
                End Try
            Else
                ErrMsg = "Directory """ & FilePath & """ cannot be found."
            End If
        End If

        If DirOK Then
            Try
                ' StreamWriter replaces any existing file.
                xFile = New System.IO.StreamWriter(FileName)
                xFile.Write(FileText)
                xFile.Close()
                ErrMsg = ""
                Return True
            Catch ex As Exception
                ErrMsg = ex.Message
                If Not IsNothing(xFile) Then xFile.Close()
                Return False
            End Try
        End If

        Return False

    End Function
#End Region

#Region "User-Defined Subroutines"
    ' ----- Subroutines
    Public Sub CenterForm(ByRef frm As Form)
        ' ----- Center a form
        Dim myX As Integer, myY As Integer

        ' ----- Position of form
        myX = CInt((Screen.PrimaryScreen.Bounds.Width - frm.Width) / 2)
        ' Negative offsets, from a form larger than the primary screen, are clamped so the title
        ' bar stays on screen. A 1920-wide screen and an 800-wide form give (1920 - 800) / 2 =
        ' 560.
        If myX < 0 Then myX = 0
        myY = CInt((Screen.PrimaryScreen.Bounds.Height - frm.Height) / 2)
        If myY < 0 Then myY = 0
        frm.DesktopLocation = New Point(myX, myY)

    End Sub
    Public Sub ExitProgram(Optional ByVal SaveSettings As Boolean = False)
        ' ----- Exit the program
        ExitInProgress = True
        ' Each open form is asked once, from the last opened. One that stays open, as a form that
        ' cancels its closing does, is ended by End below.
        For n As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Application.OpenForms(n).Close()
        Next
        ' Settings are saved after the forms close, so values written by their closing handlers
        ' are included. End then stops the process at once.
        If SaveSettings Then My.Settings.Save()
        End

    End Sub
    Public Sub InitASCII()
        ' ----- Fill the table of the 128 ASCII characters
        For n As Integer = 0 To 127
            ' Chr(n) gives the character with code n, so ASCII(65) is "A".
            ASCII(n) = Chr(n)
        Next

    End Sub
    ''' <summary>
    ''' Appends one entry to "&lt;MyName&gt; Error Log.txt" in MyDataPath and creates the folder
    ''' first if needed. The dash and equals rules match the header's length. TargetSite may be
    ''' Nothing, hence ?. before ToString. File errors here are not caught.
    ''' </summary>
    Public Sub LogException(ByVal ex As Exception, Optional ByVal DisplayError As Boolean = True)
        ' ----- Log exception in a text file
        Dim tStr As String, strLine As Integer

        tStr = MyName & " v" & MyVersion & " (" & MyReleaseDate & ") -- " & Format(Now(), "yyyy-MM-dd HH:mm:ss (zzz)")
        strLine = tStr.Length
        tStr = tStr & vbCrLf & StrDup(strLine, "-") & vbCrLf & _
                        "Source:  " & ex.Source & vbCrLf & _
                        "Method:  " & ex.TargetSite?.ToString & vbCrLf & _
                        "Type:  " & ex.GetType().ToString & vbCrLf & vbCrLf & _
                        "Message:  " & ex.Message & vbCrLf & vbCrLf & _
                        "StackTrace" & vbCrLf & "----------" & vbCrLf & ex.StackTrace & vbCrLf & vbCrLf & _
                        StrDup(strLine, "=") & vbCrLf & vbCrLf & vbCrLf

        If Not My.Computer.FileSystem.DirectoryExists(MyDataPath) Then My.Computer.FileSystem.CreateDirectory(MyDataPath)
        My.Computer.FileSystem.WriteAllText(MyDataPath & MyName & " Error Log.txt", tStr, True)

        If DisplayError Then
            MsgBox(tStr, MsgBoxStyle.Information, "ERROR")
        End If

    End Sub
    ''' <summary>
    ''' SleepTime is in seconds, so 0.25 sleeps 250 ms. The calling thread, including its UI, is
    ''' blocked for that time.
    ''' </summary>
    Public Sub SuspendProgram(ByRef SleepTime As Double)
        ' ----- Sleep the program for a specified time
        Sleep(CInt(1000 * SleepTime))

    End Sub
    Public Sub TimeDelay(ByRef dt As Single, Optional ByRef EventsOK As Boolean = True)
        ' ----- Subroutine to impose a time delay
        Dim StopTime As Double, CurrTime As Double, tDate As Double

        tDate = Today.ToOADate
        CurrTime = DateAndTime.Timer
        ' If midnight passed between reading Today and Timer, both are read again so the date and
        ' the seconds belong to the same day.
        If Date.FromOADate(tDate).CompareTo(Today) <> 0 Then
            tDate = Today.ToOADate
            CurrTime = DateAndTime.Timer
        End If

        ' The stop time is in OADate days: today plus (seconds since midnight + dt) / 86400. With
        ' Timer at 86399 and dt 2 it lands 1 second into the next day, so the wait still ends
        ' correctly across midnight.
        StopTime = tDate + (CurrTime + dt) / 86400.0#

        ' This is a busy wait. With EventsOK True, DoEvents keeps the UI responsive and may run
        ' other handlers during the delay. With False the UI stays frozen.
        While Date.FromOADate(Today.ToOADate + DateAndTime.Timer / 86400.0#) < Date.FromOADate(StopTime)
            ' ----- Let other processes run
            If EventsOK Then Application.DoEvents()
        End While

    End Sub
#End Region

End Module
