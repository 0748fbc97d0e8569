''' <summary>
''' The web host as the README starts it, on a free local port, stopped after the tests.
''' </summary>
Public Class WebHost
    Implements IDisposable

    ''' <summary>
    ''' Address of the page on the port picked below; every GET and postback in the tests goes here.
    ''' </summary>
    Public ReadOnly Url As String
    Private ReadOnly host As Process

    Public Sub New()
        ' Binding to port 0 lets the system choose a free loopback port, which is read and
        ' released so the web host can listen on it.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Url = "http://127.0.0.1:" & port & "/WebForm1.aspx"

        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test output folder until a folder holding Samples.sln is found, so the
        ' script path resolves from that root.
        Do Until IO.File.Exists(IO.Path.Combine(root, "Samples.sln"))
            root = IO.Path.GetDirectoryName(root)
        Loop
        ' UseShellExecute must be False for the EnvironmentVariables set on the next line to
        ' apply.
        Dim start As New ProcessStartInfo("bash", "src/serve-web.sh") With {.WorkingDirectory = root, .UseShellExecute = False}
        start.EnvironmentVariables("WEB_PORT") = port.ToString()
        host = Process.Start(start)

        ' The first request builds the page's markup, which takes a while.
        For attempt As Integer = 1 To 240
            ' Any WebException, such as a refused connection while the host starts, means wait 500
            ' ms and retry; 240 tries give about two minutes, after which the constructor returns
            ' without error.
            Try
                Using client As New Net.WebClient()
                    client.DownloadString(Url)
                End Using
                Return
            Catch ex As Net.WebException
                Threading.Thread.Sleep(500)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Sends the default kill signal to the bash process, then waits at most 10 seconds for it
        ' to exit.
        Process.Start("kill", host.Id.ToString()).WaitForExit()
        host.WaitForExit(10000)
    End Sub
End Class

''' <summary>
''' xUnit builds one WebHost for all tests in this class and disposes it after the last one.
''' </summary>
Public Class WebForm1Tests
    Implements IClassFixture(Of WebHost)

    Private ReadOnly host As WebHost

    Public Sub New(host As WebHost)
        Me.host = host
    End Sub

    Private Function GetPage() As String
        Using client As New Net.WebClient()
            Return client.DownloadString(host.Url)
        End Using
    End Function

    ''' <summary>Posts the page's form back with its hidden fields, the given boxes and one button.</summary>
    Private Function Post(button As String, password As String, data As String, encrypted As String) As String
        Dim fields As New Specialized.NameValueCollection()
        ' Copies every hidden input from a fresh GET so the postback carries the page's own state;
        ' the pattern expects the type, name, id and value attributes in that order.
        For Each hidden As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(GetPage(), "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            fields.Add(hidden.Groups(1).Value, hidden.Groups(2).Value)
        Next
        fields.Add("TextBox1", password)
        fields.Add("TextBox2", data)
        fields.Add("TextBox3", encrypted)
        ' The server sees which button was clicked by its name being present; the value is
        ' arbitrary.
        fields.Add(button, "x")
        Using client As New Net.WebClient()
            Return Text.Encoding.UTF8.GetString(client.UploadValues(host.Url, fields))
        End Using
    End Function

    <Fact>
    Public Sub OpensTheForm()
        Dim page As String = GetPage()
        For Each box As String In {"TextBox1", "TextBox2", "TextBox3"}
            Assert.Contains("<input type=""text"" name=""" & box & """", page)
        Next
        Assert.Contains("name=""Button1"" value=""Encrypt""", page)
        Assert.Contains("name=""Button2"" value=""Decrypt""", page)
    End Sub

    <Fact>
    Public Sub EncryptReportsTheErrorAndKeepsTheBoxes()
        Dim page As String = Post("Button1", "secret", "plain data", "")
        ' The reply must open with the error text before any markup; the Decrypt reply in the next
        ' test uses two spaces where this one has " :".
        Assert.Matches("^Error :[1-9][0-9]*<", page)
        Assert.Contains("value=""secret"" name=""TextBox1""", page)
        Assert.Contains("value=""plain data"" name=""TextBox2""", page)
    End Sub

    <Fact>
    Public Sub DecryptReportsTheErrorAndKeepsTheBoxes()
        Dim page As String = Post("Button2", "secret", "", "cipher")
        Assert.Matches("^Error  [1-9][0-9]*<", page)
        Assert.Contains("value=""secret"" name=""TextBox1""", page)
        Assert.Contains("value=""cipher"" name=""TextBox3""", page)
    End Sub
End Class
