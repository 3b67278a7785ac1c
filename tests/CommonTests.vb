''' <summary>
''' Helpers in modCommon that no screen reaches.
''' </summary>
Public Class CommonTests

    <Fact>
    Public Sub GetTimeFromStringAddsSpelledOutUnits()
        Dim Zero As Date = Date.FromOADate(0)
        Assert.Equal(Zero.AddDays(2).AddHours(3), GetTimeFromString("2D3H"))
        Assert.Equal(Zero.AddHours(2).AddSeconds(30), GetTimeFromString("2 hours 30 seconds"))
    End Sub

    <Fact>
    Public Sub WebSiteIsAvailableAnswersEveryCheckOfTheSameSite()
        Dim Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Free.Start()
        Dim URL As String = "http://localhost:" & CType(Free.LocalEndpoint, Net.IPEndPoint).Port & "/"
        Free.Stop()
        Dim Server As New Net.HttpListener
        Server.Prefixes.Add(URL)
        Server.Start()
        ' Answers each request with one byte, until the test run ends
        Dim Answer As New Threading.Thread(Sub()
                                               Do
                                                   Server.GetContext().Response.Close({65}, False)
                                               Loop
                                           End Sub)
        Answer.IsBackground = True
        Answer.Start()

        ' Three checks, one more than the two connections kept open to one host
        For n As Integer = 1 To 3
            Assert.True(WebSiteIsAvailable(URL))
        Next
    End Sub

End Class
