''' <summary>
''' Wraps one blocking HTTP exchange: the caller's already-encoded form string goes out as UTF-8
''' bytes, and the response stream is read to its end and closed before the text is returned.
''' </summary>
Friend Class CommonProcedures

    Public Shared Function SendPostRequest(ByVal url As String, ByVal postData As String, ByVal proxyCredentials As NetworkCredential) As String
        'Posts postData to url through the default web proxy and returns the response body
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        If proxyCredentials IsNot Nothing AndAlso request.Proxy IsNot Nothing Then
            request.Proxy.Credentials = proxyCredentials
        End If

        Dim data As Byte() = Text.Encoding.UTF8.GetBytes(postData)
        request.ContentLength = data.Length
        Using requestStream As Stream = request.GetRequestStream()
            requestStream.Write(data, 0, data.Length)
        End Using

        Using response As WebResponse = request.GetResponse()
            Using reader As New StreamReader(response.GetResponseStream())
                Return reader.ReadToEnd()
            End Using
        End Using
    End Function

End Class
