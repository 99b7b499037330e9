Option Compare Text
Imports System.Net
Imports System.Text
Imports System.IO

Module ModHTTP_request

    ''' <summary>
    ''' Sends a GET to url and returns the whole response body, decoded with Encoding.Default (the
    ''' system ANSI code page); any network or HTTP failure is rethrown to the caller rather than
    ''' returned as text.
    ''' </summary>
    Function Get_request(ByVal url As String, Optional ByVal cookies As String = "", Optional ByVal proxy As String = Nothing, Optional ByVal proxyport As Integer = 0, Optional ByVal timeout As Integer = 30000, Optional ByVal login As String = "", Optional ByVal pass As String = "") As String
        Try
            Dim response As HttpWebResponse
            Dim request As HttpWebRequest
            Dim read As StreamReader
            Dim incoming_data As String

            request = WebRequest.Create(url)
            request.Timeout = timeout 'timeout in millisecond
            Dim myCredentials As NetworkCredential
            ' Credentials are attached only when a login is given, so an empty login sends the
            ' request without authentication.
            If login <> "" Then
                myCredentials = New NetworkCredential(login, pass)
                request.Credentials = myCredentials
            End If
            If cookies <> "" Then
                request.CookieContainer = New CookieContainer() 'resets cookies
                ' The cookie string is parsed in Set-Cookie header form and scoped to the root
                ' path of the request's host, so every path on that host receives it; for example
                ' "a=1, b=2" adds two cookies.
                request.CookieContainer.SetCookies(New System.Uri(request.RequestUri, "/"), cookies)
            End If
            ' GetResponse throws a WebException on timeouts and on error status codes, so the body
            ' below is read only for successful responses.
            response = request.GetResponse()
            read = New StreamReader(response.GetResponseStream(), System.Text.Encoding.Default)
            incoming_data = read.ReadToEnd
            read.Close()
            response.Close()

            Return incoming_data
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Posts form-encoded data and returns the body; redirects are followed by hand, re-posting the
    ''' same data, cookies and credentials to each Location, with redirections counting the hops
    ''' still allowed.
    ''' </summary>
    Function Post_request(ByVal url As String, ByVal data As String, Optional ByVal cookies As String = "", Optional ByVal proxy As String = Nothing, Optional ByVal proxyport As Integer = 0, Optional ByVal timeout As Integer = 30000, Optional ByVal login As String = "", Optional ByVal pass As String = "", Optional ByVal redirections As Integer = 50) As String
        Dim incoming_data As String = ""
        Try
            Dim response As HttpWebResponse
            Dim request As HttpWebRequest
            Dim write As StreamWriter
            Dim read As StreamReader

            request = WebRequest.Create(url)
            ' Automatic redirection is turned off so the Location header stays visible below and
            ' the redirect can be replayed as a POST.
            request.AllowAutoRedirect = False 'puisque c'est une fct message, pas de redirection possible

            Dim myCredentials As NetworkCredential
            If login <> "" Then
                myCredentials = New NetworkCredential(login, pass)
                request.Credentials = myCredentials
            End If
            If cookies <> "" Then
                request.CookieContainer = New CookieContainer() 'resets cookies
                request.CookieContainer.SetCookies(New System.Uri(request.RequestUri, "/"), cookies)
            End If
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength counts bytes, not characters, so it is taken from the encoded array
            ' and must be set before GetRequestStream opens the body.
            Dim bytes() As Byte = System.Text.Encoding.Default.GetBytes(data)
            request.ContentLength = bytes.Length
            Using body As Stream = request.GetRequestStream()
                body.Write(bytes, 0, bytes.Length)
            End Using

            'envoie les requêtes en attente
            Application.DoEvents()

            response = request.GetResponse()

            Dim header As String = response.Headers.Item("Location")
            If header <> "" And header <> Nothing Then
                'redirection of the page (a relative location is read from this page's address)
                response.Close()
                ' With the default of 50, the 51st Location in a chain throws; passing 0 makes the
                ' very first redirect throw.
                If redirections = 0 Then Throw New WebException("Trop de redirections: " & url)
                ' The original cookie string is passed on unchanged, so cookies set by
                ' intermediate responses are not carried to the next hop.
                Return Post_request(New System.Uri(request.RequestUri, header).AbsoluteUri, data, cookies, proxy, proxyport, timeout, login, pass, redirections - 1)
            Else
                read = New StreamReader(response.GetResponseStream(), System.Text.Encoding.Default)
                incoming_data = read.ReadToEnd
                read.Close()

                Return incoming_data
            End If
        Catch ex As WebException
            Throw ex
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Downloads url and decodes it as an image with a fixed 30-second timeout; errors are rethrown
    ''' to the caller.
    ''' </summary>
    Function Image_request(ByVal url As String) As Image
        Dim myImage As Image
        Try
            Dim response As HttpWebResponse
            Dim request As HttpWebRequest

            request = WebRequest.Create(url)
            request.Timeout = 30000 'timeout in millisecond
            response = request.GetResponse()
            ' a copy, so the response (and its connection to the server) can be closed
            myImage = New Bitmap(Drawing.Image.FromStream(response.GetResponseStream()))
            response.Close()
        Catch ex As WebException
            Throw ex
        Catch ex As Exception
            Throw ex
        End Try
        Return myImage
    End Function
End Module
