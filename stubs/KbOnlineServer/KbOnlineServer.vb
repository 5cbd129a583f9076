'Stand-in for the Knowledge-Paks Online server, which can't be had here.
'Serves the login and search addresses that KnowledgePaksSearch posts to,
'from the users and knowledge objects in KbData.xml.
'Start: dotnet run --project stubs/KbOnlineServer -- PORT, then reach it through HTTP_PROXY.
Public Class KbOnlineServer

    Private listener As HttpListener
    Private data As XDocument

    Public Shared Sub Main(ByVal args As String())
        Dim server As New KbOnlineServer
        server.Start(Integer.Parse(args(0)))
        Console.WriteLine("Stand-in Knowledge-Paks Online server on port {0}; Ctrl+C stops it.", args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub Start(ByVal port As Integer)
        Me.data = XDocument.Load(Path.Combine(AppContext.BaseDirectory, "KbData.xml"))
        Me.listener = New HttpListener
        Me.listener.Prefixes.Add("http://+:" & port & "/")
        Me.listener.Start()
        Dim worker As New Threading.Thread(AddressOf Me.Serve)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Public Sub [Stop]()
        Me.listener.Close()
    End Sub

    Private Sub Serve()
        Dim context As HttpListenerContext
        Do
            Try
                context = Me.listener.GetContext()
            Catch ex As Exception
                'The listener was stopped
                Return
            End Try
            Try
                Dim answer As XElement = Nothing
                Dim form As NameValueCollection = ReadForm(context.Request)
                Select Case context.Request.Url.AbsolutePath
                    Case "/ssxml/RenmeBex/getChannels.asp"
                        answer = Me.Login(form)
                    Case "/ssxml/resultsxml.asp"
                        answer = Me.Search(form)
                End Select
                If answer Is Nothing Then
                    context.Response.StatusCode = 404
                Else
                    Dim body As Byte() = Text.Encoding.UTF8.GetBytes(answer.ToString())
                    context.Response.ContentType = "text/xml"
                    context.Response.OutputStream.Write(body, 0, body.Length)
                End If
            Catch ex As Exception
                'A form field is missing or malformed
                context.Response.StatusCode = 400
            End Try
            context.Response.Close()
        Loop
    End Sub

    Private Shared Function ReadForm(ByVal request As HttpListenerRequest) As NameValueCollection
        'Split on & and each pair on its first =, then decode the value
        Dim form As New NameValueCollection
        Using reader As New StreamReader(request.InputStream)
            For Each pair As String In reader.ReadToEnd().Split("&"c)
                Dim i As Integer = pair.IndexOf("="c)
                If i > 0 Then form(pair.Substring(0, i)) = WebUtility.UrlDecode(pair.Substring(i + 1))
            Next
        End Using
        Return form
    End Function

    Private Function Login(ByVal form As NameValueCollection) As XElement
        For Each user As XElement In Me.data.Root.Elements("User")
            If user.@Name = form("username") AndAlso user.@Password = form("password") Then
                Return <XMLSUBMIT><RAC-ID><%= Guid.NewGuid() %></RAC-ID><RAC-CHANNELS><%= user.@Channels %></RAC-CHANNELS></XMLSUBMIT>
            End If
        Next
        Return <XMLSUBMIT><ERROR>Invalid user name or password.</ERROR></XMLSUBMIT>
    End Function

    Private Function Search(ByVal form As NameValueCollection) As XElement
        'Only the channels named in the Authstring are searched
        Dim channels As String() = Regex.Match(form("Authstring"), "SLIC_BITE=(.*?)RACID=").Groups(1).Value.Split(","c)
        Dim words As String() = SplitWords(form("QueryText"))
        Dim hits = (From knObject In Me.data.Root.Elements("KnowledgeObject") _
                    Where channels.Contains(knObject.@Channel) _
                    Let objectWords = SplitWords(knObject.@Title & " " & knObject.@Description) _
                    Let score = CSng(words.Count(Function(w) objectWords.Contains(w)) / words.Length) _
                    Where score > 0 _
                    Order By score Descending, knObject.@Id _
                    Select knObject, score).ToList()
        Dim pageSize As Integer = Integer.Parse(form("numhits"))
        Dim page As Integer = Integer.Parse(form("CurrentPage"))

        Dim results As XElement = <RESULTS><HITS><%= hits.Count %></HITS></RESULTS>
        For Each hit In hits.Skip((page - 1) * pageSize).Take(pageSize)
            results.Add(<KNOBJECT>
                            <KEY DOC-ID=<%= hit.knObject.@Id %> DOC-TYPE=<%= hit.knObject.@Type %>/>
                            <TITLE><%= hit.knObject.@Title %></TITLE>
                            <DESCRIPTION><%= hit.knObject.@Description %></DESCRIPTION>
                            <TAXONOMY_PATH_0><%= hit.knObject.@Taxonomy %></TAXONOMY_PATH_0>
                            <CHANNEL NAME=<%= hit.knObject.@Channel %>/>
                            <SCORE><%= hit.score.ToString(CultureInfo.InvariantCulture) %></SCORE>
                        </KNOBJECT>)
        Next
        Return results
    End Function

    Private Shared Function SplitWords(ByVal text As String) As String()
        Return Regex.Split(text.ToLowerInvariant(), "\W+").Where(Function(w) w.Length > 0).ToArray()
    End Function

End Class
