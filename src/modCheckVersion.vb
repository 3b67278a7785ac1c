Option Compare Text

Imports System.IO
Imports System.Net
Module modCheckVersion

    Public Function CheckForNewVersion(ByVal MyInfo As ProgramInformation, ByVal ReportNoNewVersion As Boolean, Optional ByRef ErrMsg As String = "") As Boolean
        Try
            ' --- If no internet connection, leave without error.
            If Not My.Computer.Network.IsAvailable Then Return True


            Dim strBaseURL As String = MyInfo.Website & "/downloads/" & MyInfo.Name & "/"
            Dim strVerTxtName As String = MyInfo.Name & ".txt"
            Dim strVerTxtURL As String = strBaseURL & strVerTxtName
            Dim strVerTxtPath As String = MyInfo.DataPath & strVerTxtName

            Dim strZipName As String = $"{MyInfo.Name}Setup.exe"
            Dim strZipURL As String = strBaseURL & strZipName
            Dim strZipPath As String = MyInfo.DataPath & strZipName

            ' --- Force TLS to avoid WinHTTP error 12175.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' --- Download version text file from the Web to a local file --- 
            ' --- Make sure it exists before accessing it.
            If URLExists(strVerTxtURL) Then
                ' --- The TRUE argument FORCES overwrite if .txt file exists locally. 
                My.Computer.Network.DownloadFile(strVerTxtURL, strVerTxtPath, "", "", False, 5000, True)
            Else
                Return True
            End If

            ' --- Now, read it.
            Dim Ln() As String = System.IO.File.ReadAllLines(strVerTxtPath)

            ' --- Validate the contents of the version txt file on the Web.
            If Not IsValidVersionNr(Ln(0)) Then Throw New ApplicationException("Invalid version file!")

            ' --- Compare the current and latest versions.
            If VersionToInteger(Ln(0)) > VersionToInteger(MyInfo.Version) Then
                If MsgBox("A new version of " & MyInfo.Name & " is available." & vbNewLine &
                          vbNewLine &
                          "v" & MyInfo.Version & " is currently installed." & vbNewLine & Ln(0) & " is available." & vbNewLine & vbNewLine &
                          "Do you want to download & install the new version?",
                          MsgBoxStyle.Question Or MsgBoxStyle.YesNo,
                          "NEW VERSION AVAILABLE!") = MsgBoxResult.Yes Then
                    ' --- Now, download the setup file, overwriting any existing copy.
                    My.Computer.Network.DownloadFile(strZipURL, strZipPath, "", "", True, 5000, True)
                    ' --- Execute the new setup file and end this instance of the application.
                    Process.Start(strZipPath)
                    End
                End If
            Else
                If ReportNoNewVersion Then
                    MsgBox("Your software is up to date." & vbNewLine &
                           vbNewLine &
                           "No new version of " & MyInfo.Name & " is available.",
                           MsgBoxStyle.Information, "UP TO DATE!")
                End If
            End If
            Return True
        Catch ex As Exception
            ErrMsg = "There was an error checking for updates!  Please try again later." & vbNewLine & vbNewLine & "ERROR:  " & ex.Message
            Return False
        End Try
    End Function

    Public Function IsValidVersionNr(ByVal _version As String) As Boolean
        Dim Vers As String = _version

        ' --- First, look for a "v" in front, left over from the version identifiers used before formal release.
        If Vers Like "v*" Then Vers = Replace(Vers, "v", "")
        Dim arr() As String = Split(Vers, ".")
        If arr.Length <> 3 Then Return False
        For i As Integer = 1 To Vers.Length
            Select Case Mid(Vers, i, 1)

                Case "0" To "9"
                    ' --- It's ok, so keep checking.

                Case "."
                    ' --- I can hardcode the character, after the preliminary test.
                    ' --- It's ok, so keep checking.

                Case Else
                    ' --- If you get this far, then the version number is INVALID.
                    Return False
            End Select
        Next
        Return True

    End Function

    Public Function URLExists(ByVal url As String) As Boolean
        Dim request As WebRequest = WebRequest.Create(url)
        request.Method = "HEAD"
        Try
            Using response As HttpWebResponse = request.GetResponse
                If response.StatusCode.ToString = "OK" Then Return True
                Return False
            End Using
        Catch
            Return False
        End Try
    End Function

    Private Function VersionToInteger(ByVal VerStr As String) As Integer
        ' --- ASSUMPTION:  valid version number.
        '     - Must consist of three subnumbers.
        ' --- Remove occurrences of "v" in front.
        Dim vwOnly As String = Replace(VerStr, "v", "", 1, 1)
        Dim subA() As String = Split(vwOnly, ".")

        ReDim Preserve subA(2) ' --- Just to be sure. $:-)
        Return 100000 * CInt(subA(0)) +
                   1000 * CInt(subA(1)) +
                          CInt(subA(2))

    End Function

End Module
