' Starts the site with stubs/start.sh for the tests, and stops it after them.
<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

Public Class Site
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", ".."))
    Private ReadOnly Server As Process = Process.Start(New ProcessStartInfo("bash", "stubs/start.sh") With {.WorkingDirectory = Root})

    Public Sub New()
        ' Building, and the first request's compiling of the markup, take a while.
        Dim deadline As Date = Now.AddMinutes(5)
        Do Until Now > deadline OrElse Server.HasExited
            Try
                If New Browser().Open("Default.aspx?tabid=1").Contains("txtCompanyName") Then Return
            Catch exc As AggregateException
            End Try
            Threading.Thread.Sleep(2000)
        Loop
        Dispose()
        Throw New TimeoutException("The site did not start; its logs are in .run/")
    End Sub

    ' The one message that the loopback SMTP server kept with this address in its To header, or Nothing.
    Public Shared Function MailTo(ByVal address As String) As String
        Return Directory.GetFiles(Path.Combine(Root, "mail", "new")).Select(AddressOf File.ReadAllText).SingleOrDefault(Function(m) m.Contains(vbLf & "To: " & address))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill(True)
    End Sub
End Class

' Drives the site by HTTP as a browser does, keeping its cookies.
Public Class Browser
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer}) With {.BaseAddress = New Uri("http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080") & "/")}
    Public Html As String
    Public Url As Uri

    Public Sub New()
        ' A browser's name: the site writes its client scripts, the focus among them, only for one.
        Client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/5.0 (X11; Linux x86_64) Chrome/120.0")
    End Sub

    Public Function Open(ByVal path As String) As String
        Return Take(Client.GetAsync(path).Result)
    End Function

    ' Posts the page's form back: its hidden fields, then the names and values given in pairs.
    Public Function Post(ByVal ParamArray fields As String()) As String
        Dim values As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""")
            values(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            values(fields(i)) = fields(i + 1)
        Next
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(Html, "<form [^>]*action=""([^""]*)""").Groups(1).Value)
        Return Take(Client.PostAsync(New Uri(Url, action), New FormUrlEncodedContent(values)).Result)
    End Function

    Private Function Take(ByVal response As HttpResponseMessage) As String
        Url = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
        Return Html
    End Function
End Class
