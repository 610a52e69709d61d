' Stand-in for two servers that can't be had here: the product advertising API's ItemLookup
' (http://ecs.amazonaws.jp/onca/xml) and the author's site, which holds newversion.txt. The program
' reaches it as its HTTP proxy (http_proxy=http://127.0.0.1:PORT). Each API request is checked as
' the API checks it (access key, timestamp, HMAC-SHA256 signature over the canonical query), and
' the item is looked up in catalogue.xml and sent back in an ItemLookupResponse.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Xml

Public Class ApiServer
    Private Const ApiNamespace As String = "http://webservices.amazon.com/AWSECommerceService/2011-08-01"
    Private ReadOnly listener As TcpListener
    Private ReadOnly accessKey As String
    Private ReadOnly secretKey As String
    Private ReadOnly folder As String = Path.GetDirectoryName(GetType(ApiServer).Assembly.Location)

    ''' <param name="port">0 takes any free port.</param>
    ''' <param name="accessKey">The one access key ID the API accepts.</param>
    ''' <param name="secretKey">Its secret key.</param>
    Public Sub New(ByVal port As Integer, ByVal accessKey As String, ByVal secretKey As String)
        listener = New TcpListener(IPAddress.Loopback, port)
        Me.accessKey = accessKey
        Me.secretKey = secretKey
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        listener.Start()
        Dim accepting As New Thread(
            Sub()
                Do
                    Dim client As TcpClient = listener.AcceptTcpClient()
                    ThreadPool.QueueUserWorkItem(Sub(state) Serve(client))
                Loop
            End Sub)
        accepting.IsBackground = True
        accepting.Start()
    End Sub

    ' Reads one proxy request ("GET http://host/path?query HTTP/1.1" and its headers) and answers it.
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            Do While reader.ReadLine() <> ""
            Loop
            Dim status As String = "400 Bad Request"
            Dim body As String = ""
            Dim target As String() = If(requestLine, "").Split(" "c)
            Dim uri As Uri = Nothing
            If target.Length = 3 AndAlso target(0) = "GET" AndAlso Uri.TryCreate(target(1), UriKind.Absolute, uri) Then
                body = Answer(uri, status)
            End If
            Dim content As Byte() = Encoding.UTF8.GetBytes(body)
            Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/xml; charset=UTF-8" & vbCrLf & "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(head, 0, head.Length)
            stream.Write(content, 0, content.Length)
        End Using
    End Sub

    Private Function Answer(ByVal uri As Uri, ByRef status As String) As String
        status = "200 OK"
        If uri.AbsolutePath = "/a_mother/newversion.txt" Then Return File.ReadAllText(Path.Combine(folder, "newversion.txt"))
        If uri.AbsolutePath <> "/onca/xml" Then
            status = "404 Not Found"
            Return ""
        End If

        Dim query As New Dictionary(Of String, String)
        For Each pair As String In uri.Query.TrimStart("?"c).Split("&"c)
            Dim parts As String() = pair.Split(New Char() {"="c}, 2)
            If parts.Length = 2 Then query(Uri.UnescapeDataString(parts(0))) = Uri.UnescapeDataString(parts(1))
        Next
        ' Only the presence of Timestamp is checked here; the real Product Advertising API also
        ' refuses a Timestamp too far from the current time.
        If Not query.ContainsKey("AWSAccessKeyId") OrElse query("AWSAccessKeyId") <> accessKey Then
            status = "403 Forbidden"
            Return ErrorResponse("InvalidClientTokenId", "The AWS Access Key Id you provided does not exist in our records.")
        ElseIf Not query.ContainsKey("Timestamp") Then
            status = "400 Bad Request"
            Return ErrorResponse("MissingParameter", "The request must contain the parameter Timestamp.")
        ElseIf Not query.ContainsKey("Signature") OrElse query("Signature") <> Sign(uri.Host, query) Then
            status = "403 Forbidden"
            Return ErrorResponse("SignatureDoesNotMatch", "The request signature we calculated does not match the signature you provided.")
        End If
        ' Operation, ResponseGroup and Version are not read, so every correctly signed request is
        ' answered as an ItemLookup that returns the whole catalogue item; the real API acts on
        ' Operation and shapes the item by ResponseGroup.
        Return ItemLookup(query)
    End Function

    ' HMAC-SHA256 in Base64 over "GET\nhost\n/onca/xml\n" and the parameters but Signature, sorted
    ' by byte order and joined as name=value with "&", each name and value RFC 3986 encoded.
    Private Function Sign(ByVal host As String, ByVal query As Dictionary(Of String, String)) As String
        Dim names As List(Of String) = query.Keys.Where(Function(n) n <> "Signature").ToList()
        names.Sort(StringComparer.Ordinal)
        Dim canonical As String = String.Join("&", names.Select(Function(n) Encode(n) & "=" & Encode(query(n))))
        Dim text As String = "GET" & vbLf & host.ToLowerInvariant() & vbLf & "/onca/xml" & vbLf & canonical
        Using hmac As New HMACSHA256(Encoding.UTF8.GetBytes(secretKey))
            Return Convert.ToBase64String(hmac.ComputeHash(Encoding.UTF8.GetBytes(text)))
        End Using
    End Function

    Private Shared Function Encode(ByVal value As String) As String
        Dim result As New StringBuilder()
        For Each b As Byte In Encoding.UTF8.GetBytes(value)
            Dim c As Char = ChrW(b)
            If Char.IsLetterOrDigit(c) AndAlso b < 128 OrElse "-_.~".Contains(c) Then
                result.Append(c)
            Else
                result.Append("%"c).Append(b.ToString("X2"))
            End If
        Next
        Return result.ToString()
    End Function

    ' The item whose ASIN (IdType ASIN) or EAN (IdType ISBN) is the ItemId, in a response that also
    ' carries the request, or the API's error for an unknown ItemId.
    Private Function ItemLookup(ByVal query As Dictionary(Of String, String)) As String
        Dim response As New XmlDocument()
        Dim root As XmlElement = Add(response, "ItemLookupResponse", Nothing)
        Dim arguments As XmlElement = Add(Add(root, "OperationRequest", Nothing), "Arguments", Nothing)
        For Each name As String In query.Keys.Where(Function(n) n <> "Signature")
            Dim argument As XmlElement = Add(arguments, "Argument", Nothing)
            argument.SetAttribute("Name", name)
            argument.SetAttribute("Value", query(name))
        Next
        Dim items As XmlElement = Add(root, "Items", Nothing)
        Dim request As XmlElement = Add(items, "Request", Nothing)
        Add(request, "IsValid", "True")
        Dim lookup As XmlElement = Add(request, "ItemLookupRequest", Nothing)
        Dim id As String = If(query.ContainsKey("ItemId"), query("ItemId"), "")
        Dim idType As String = If(query.ContainsKey("IdType"), query("IdType"), "ASIN")
        Add(lookup, "IdType", idType)
        Add(lookup, "ItemId", id)

        Dim catalogue As New XmlDocument()
        catalogue.Load(Path.Combine(folder, "catalogue.xml"))
        Dim key As String = If(idType = "ISBN", "EAN", "ASIN")
        Dim item As XmlElement = catalogue.DocumentElement.ChildNodes.OfType(Of XmlElement)().FirstOrDefault(Function(i) i.GetElementsByTagName(key).Cast(Of XmlNode)().Any(Function(n) n.InnerText = id))
        If item Is Nothing Then
            Dim failure As XmlElement = Add(Add(request, "Errors", Nothing), "Error", Nothing)
            Add(failure, "Code", "AWS.InvalidParameterValue")
            Add(failure, "Message", id & " is not a valid value for ItemId. Please change this value and retry your request.")
        Else
            Dim found As XmlNode = items.AppendChild(response.ImportNode(item, True))
            Dim tag As String = If(query.ContainsKey("AssociateTag"), query("AssociateTag"), "")
            Dim detail As XmlElement = response.CreateElement("DetailPageURL", ApiNamespace)
            detail.InnerText = "http://www.amazon.co.jp/dp/" & item("ASIN").InnerText & "?tag=" & tag
            found.InsertAfter(detail, found.FirstChild)
        End If
        Return response.OuterXml
    End Function

    ' The body of the API's error status.
    Private Shared Function ErrorResponse(ByVal code As String, ByVal message As String) As String
        Dim response As New XmlDocument()
        Dim failure As XmlElement = Add(Add(response, "ItemLookupErrorResponse", Nothing), "Error", Nothing)
        Add(failure, "Code", code)
        Add(failure, "Message", message)
        Return response.OuterXml
    End Function

    Private Shared Function Add(ByVal parent As XmlNode, ByVal name As String, ByVal text As String) As XmlElement
        Dim document As XmlDocument = If(TryCast(parent, XmlDocument), parent.OwnerDocument)
        Dim element As XmlElement = document.CreateElement(name, ApiNamespace)
        If text IsNot Nothing Then element.InnerText = text
        parent.AppendChild(element)
        Return element
    End Function

    ''' <summary>ApiStub.exe PORT ACCESSKEYID SECRETKEY: serves until stopped.</summary>
    Public Shared Sub Main(ByVal args As String())
        Dim server As New ApiServer(Integer.Parse(args(0)), args(1), args(2))
        server.Start()
        Console.WriteLine("API stand-in on http://127.0.0.1:" & server.Port & "/ (use it as http_proxy)")
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Class
