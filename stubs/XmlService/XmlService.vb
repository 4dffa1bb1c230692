' Stand-in for a delivery controller's XML service, which commands other machines and is not
' rebuilt here. It listens on localhost at the port given on its command line and answers the
' POSTs to /scripts/wpnbr.dll from the accounts and published resources in farm.xml: the
' resources that a logon may use (RequestAppData) and the host and a fresh ticket for one of them
' (RequestAddress). Its hosts are names and loopback addresses of this machine.
Module XmlService
    Private Farm As XElement = XElement.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "farm.xml"))

    Sub Main(ByVal args As String())
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://localhost:" & args(0) & "/")
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("XML service stand-in listening on port " & args(0))
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Dim body As String = ""
            Try
                If context.Request.HttpMethod <> "POST" OrElse context.Request.Url.AbsolutePath.ToLower <> "/scripts/wpnbr.dll" Then
                    context.Response.StatusCode = 404
                Else
                    Dim settings As New Xml.XmlReaderSettings With {.DtdProcessing = Xml.DtdProcessing.Ignore}
                    Dim request As XElement = XElement.Load(Xml.XmlReader.Create(context.Request.InputStream, settings))
                    body = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<!DOCTYPE NFuseProtocol SYSTEM ""NFuse.dtd"">" & vbCrLf &
                        <NFuseProtocol version="5.5"><%= Answer(request) %></NFuseProtocol>.ToString()
                End If
            Catch ex As Exception
                context.Response.StatusCode = 400
                body = ex.Message
            End Try
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(body)
            context.Response.ContentType = "text/xml"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(ByVal request As XElement) As XElement
        If request.<RequestAppData>.Any Then
            Dim resources As IEnumerable(Of XElement) = Allowed(request.<RequestAppData>.<Credentials>.Single)
            If resources Is Nothing Then Return <ResponseAppData><ErrorId>bad-credentials</ErrorId></ResponseAppData>
            Return <ResponseAppData>
                       <%= From r In resources Select
                           <AppData>
                               <InName><%= r.@InName %></InName>
                               <FName><%= r.@FName %></FName>
                               <ClientType>ica30</ClientType>
                               <%= If(r.@Desktop = "true", <ClientType>rdp</ClientType>, Nothing) %>
                           </AppData> %>
                   </ResponseAppData>
        End If
        Dim name As String = request.<RequestAddress>.<Name>.<AppName>.Value
        Dim permitted As IEnumerable(Of XElement) = Allowed(request.<RequestAddress>.<Credentials>.Single)
        If permitted Is Nothing Then Return <ResponseAddress><ErrorId>bad-credentials</ErrorId></ResponseAddress>
        Dim resource As XElement = permitted.FirstOrDefault(Function(r) r.@InName = name)
        If resource Is Nothing Then Return <ResponseAddress><ErrorId>unknown-resource</ErrorId></ResponseAddress>
        Return <ResponseAddress>
                   <ServerAddress addresstype="dot-port"><%= resource.@Host & ":1494" %></ServerAddress>
                   <Ticket><%= Guid.NewGuid().ToString("N").ToUpper %></Ticket>
               </ResponseAddress>
    End Function

    ' The resources that the credentials may use, or Nothing when the logon is refused.
    Private Function Allowed(ByVal credentials As XElement) As IEnumerable(Of XElement)
        If credentials.<AnonymousUser>.Any Then Return From r In Farm.<Resource> Where r.@Anonymous = "true"
        Dim password As String = credentials.<Password>.Value
        If credentials.<Password>.@encoding = "ctx1" Then password = Decode(password)
        Dim account As XElement = (From a In Farm.<Account>
                                   Where String.Equals(a.@UserName, credentials.<UserName>.Value, StringComparison.OrdinalIgnoreCase) AndAlso
                                         String.Equals(a.@Domain, credentials.<Domain>.Value, StringComparison.OrdinalIgnoreCase) AndAlso
                                         a.@Password = password).FirstOrDefault
        If account Is Nothing Then Return Nothing
        Return From r In Farm.<Resource> Where account.@Resources.Split(" "c).Contains(r.@InName)
    End Function

    ' Reverses the protocol's ctx1 encoding: each pair of letters is a byte c, and the text's
    ' UTF-16LE byte is c Xor the previous c Xor &HA5.
    Private Function Decode(ByVal encoded As String) As String
        Dim bytes(encoded.Length \ 2 - 1) As Byte
        Dim prev As Integer = 0
        For i As Integer = 0 To bytes.Length - 1
            Dim c As Integer = (AscW(encoded(2 * i)) - AscW("A"c)) << 4 Or (AscW(encoded(2 * i + 1)) - AscW("A"c))
            bytes(i) = CByte(c Xor prev Xor &HA5)
            prev = c
        Next
        Return Text.Encoding.Unicode.GetString(bytes)
    End Function
End Module
