' Stand-in for the web-sales platform's configuration web service (the SOAP server the partner form's
' OCC tab calls through src/ConfigurationService), not the real service. An HttpListener on 127.0.0.1
' answers GET <path>?WSDL and the six operations the form calls, SOAP 1.1 document/literal, from an
' XML data file (contractors, sales channels, points of sale, public keys, accounts) that saves write back.
'
'   mono OccServer.exe <port> [data file]      (default data file: OccData.xml beside the exe)
'   service URL: http://127.0.0.1:<port>/dta7/webservice/mgmt/v7/services/DTAConfigurationServicePort
Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Serves one request at a time on a single thread. Main loads the whole data file into the shared
''' data element once, then loops on GetContext and hands each request to Answer. Answer routes by
''' path and HTTP method and, for a POST, passes the parsed envelope to Execute. Execute accepts the
''' body's first element only when it is in the message namespace and names one of the six entries
''' of Operations. It then matches the header's client name, user name (ignoring case) and password
''' against the Login rows before dispatching, so an unknown operation is refused before any
''' credentials are looked at. Reads answer from the in-memory element, while the two save
''' operations change it and rewrite the whole file. Any exception from Execute becomes a SOAP fault
''' with HTTP status 500: a FaultException keeps its own code, and any other exception is reported
''' as Server. An exception that escapes Answer aborts only that response, and the loop goes on.
''' </summary>
Module Server
    Const ServicePath As String = "/dta7/webservice/mgmt/v7/services/DTAConfigurationServicePort"
    ReadOnly Env As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ' Wrapper elements and their direct children.
    ReadOnly M As XNamespace = "http://www.torvozo.com/dta/management/v7/configurationmsg"
    ' Members of the entities (contractor, sales channel, point of sale, map item).
    ReadOnly D As XNamespace = "http://www.skidata.com/dta/management/v7/configurationdata"
    ' Members of a public key list element.
    ReadOnly C As XNamespace = "http://www.skidata.com/dta/management/v7/commondata"
    ReadOnly H As XNamespace = "http://www.torvozo.com/dta/management/v7/soapheader"
    ReadOnly Operations As String() = {"GetVersion", "GetContractors", "GetContractorSalesChannels", "GetPointOfSalesOfSalesChannel", "SavePointOfSale", "SavePublicKeyList"}

    Private dataPath As String
    Private data As XElement

    ' A request the service refuses: sent back as a SOAP fault with this text.
    Private Class FaultException
        Inherits Exception
        Public ReadOnly Code As String
        Public Sub New(ByVal code As String, ByVal text As String)
            MyBase.New(text)
            Me.Code = code
        End Sub
    End Class

    Function Main(ByVal args As String()) As Integer
        Dim port As Integer
        If args.Length < 1 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: OccServer.exe <port> [data file]")
            Return 2
        End If
        dataPath = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OccData.xml")))
        data = XElement.Load(dataPath)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("OccServer listening on http://127.0.0.1:{0}{1} (data {2})", port, ServicePath, dataPath)
        Console.Out.Flush()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                Try
                    context.Response.Abort()
                Catch
                End Try
            End Try
        Loop
    End Function

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim request As HttpListenerRequest = context.Request
        If Not String.Equals(request.Url.AbsolutePath.TrimEnd("/"c), ServicePath, StringComparison.OrdinalIgnoreCase) Then
            Console.WriteLine("{0} {1}: no service there (404)", request.HttpMethod, request.Url.AbsolutePath)
            Send(context, 404, "text/plain", "No service at " & request.Url.AbsolutePath)
        ElseIf request.HttpMethod = "GET" AndAlso String.Equals(request.Url.Query, "?WSDL", StringComparison.OrdinalIgnoreCase) Then
            Console.WriteLine("GET ?WSDL")
            Send(context, 200, "text/xml; charset=utf-8", Wsdl(request.Url.GetLeftPart(UriPartial.Path)).ToString())
        ElseIf request.HttpMethod <> "POST" Then
            Send(context, 405, "text/plain", "POST a SOAP request, or GET ?WSDL")
        Else
            Dim text As String
            Using reader As New StreamReader(request.InputStream, Encoding.UTF8)
                text = reader.ReadToEnd()
            End Using
            Dim status As Integer = 200
            Dim payload As XElement
            Try
                payload = Execute(XDocument.Parse(text).Root)
            Catch ex As FaultException
                Console.WriteLine("  fault: " & ex.Message)
                status = 500
                payload = New XElement(Env + "Fault", New XElement("faultcode", "soap:" & ex.Code), New XElement("faultstring", ex.Message))
            Catch ex As Exception
                Console.WriteLine("  fault: " & ex.Message)
                status = 500
                payload = New XElement(Env + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
            End Try
            Dim envelope As New XElement(Env + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Env.NamespaceName), New XElement(Env + "Body", payload))
            Send(context, status, "text/xml; charset=utf-8", "<?xml version=""1.0"" encoding=""utf-8""?>" & envelope.ToString(SaveOptions.DisableFormatting))
        End If
    End Sub

    Private Sub Send(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal contentType As String, ByVal body As String)
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
        context.Response.StatusCode = status
        context.Response.ContentType = contentType
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.OutputStream.Close()
    End Sub

    ' Reads the envelope, checks the header's account and runs the operation named by the body's element.
    Private Function Execute(ByVal envelope As XElement) As XElement
        Dim body As XElement = If(envelope Is Nothing, Nothing, envelope.Element(Env + "Body"))
        Dim call_ As XElement = If(body Is Nothing, Nothing, body.Elements().FirstOrDefault())
        If call_ Is Nothing Then Throw New FaultException("Client", "No SOAP body")
        Dim name As String = call_.Name.LocalName
        If name.EndsWith("Request") Then name = name.Substring(0, name.Length - "Request".Length)
        Console.WriteLine(name)
        If call_.Name.Namespace <> M OrElse Not Operations.Contains(name) Then Throw New FaultException("Client", "Unknown operation " & call_.Name.ToString())
        Authenticate(envelope.Element(Env + "Header"))
        Select Case name
            Case "GetVersion" : Return GetVersion()
            Case "GetContractors" : Return GetContractors(call_.Element(M + "SearchCriteria"))
            Case "GetContractorSalesChannels" : Return GetContractorSalesChannels(Value(call_, M + "ContractorId"))
            Case "GetPointOfSalesOfSalesChannel" : Return GetPointOfSalesOfSalesChannel(call_.Element(M + "SearchCriteria"))
            Case "SavePointOfSale" : Return SavePointOfSale(call_.Element(M + "PointOfSale"))
            Case Else : Return SavePublicKeyList(call_.Elements(M + "PublicKeys"))
        End Select
    End Function

    ' The child's text, "" when it is absent. Members of search criteria are matched by local name.
    Private Function Value(ByVal parent As XElement, ByVal name As XName) As String
        Dim e As XElement = If(parent Is Nothing, Nothing, parent.Element(name))
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Function Member(ByVal parent As XElement, ByVal localName As String) As String
        Dim e As XElement = If(parent Is Nothing, Nothing, parent.Elements().FirstOrDefault(Function(x) x.Name.LocalName = localName))
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Function Attr(ByVal e As XElement, ByVal name As String) As String
        Return If(e.Attribute(name) Is Nothing, "", e.Attribute(name).Value)
    End Function

    Private Sub Authenticate(ByVal header As XElement)
        Dim auth As XElement = If(header Is Nothing, Nothing, header.Element(H + "AuthenticationHeader"))
        If auth Is Nothing Then Throw New FaultException("Client", "Authentication header missing")
        Dim client As String = Value(auth, H + "ClientName"), user As String = Value(auth, H + "UserName")
        Dim login As XElement = data.Elements("Login").FirstOrDefault(Function(l) Attr(l, "ClientName") = client AndAlso String.Equals(Attr(l, "UserName"), user, StringComparison.OrdinalIgnoreCase))
        If login Is Nothing Then Throw New FaultException("Client", "Authentication failed: unknown user '" & user & "' for client '" & client & "'")
        If Attr(login, "Password") <> Value(auth, H + "Password") Then Throw New FaultException("Client", "Authentication failed: wrong password for user '" & user & "'")
    End Sub

    Private Function GetVersion() As XElement
        Return New XElement(M + "GetVersionResponse",
                            New XElement(M + "SystemName", Attr(data, "SystemName")),
                            New XElement(M + "ServiceName", Attr(data, "ServiceName")),
                            New XElement(M + "MajorVersion", Attr(data, "MajorVersion")),
                            New XElement(M + "MinorVersion", Attr(data, "MinorVersion")),
                            New XElement(M + "SystemDate", Date.Now))
    End Function

    ' Filters on the criteria's ExternalId (exact), Name (part of it) and Active, each when given.
    Private Function GetContractors(ByVal criteria As XElement) As XElement
        Dim externalId As String = Member(criteria, "ExternalId"), name As String = Member(criteria, "Name"), active As String = Member(criteria, "Active")
        Dim found = data.Elements("Contractor").Where(Function(c) (externalId = "" OrElse Attr(c, "ExternalId") = externalId) AndAlso
                                                          (name = "" OrElse Attr(c, "Name").IndexOf(name, StringComparison.OrdinalIgnoreCase) >= 0) AndAlso
                                                          (active = "" OrElse Attr(c, "Active") = active))
        Console.WriteLine("  ExternalId '{0}': {1} found", externalId, found.Count())
        Return New XElement(M + "GetContractorsResponse", found.Select(Function(c) Client(M + "Contractors", c)))
    End Function

    ' A contractor or sales channel as its Client members (and ExternalId) in the entity namespace.
    Private Function Client(ByVal name As XName, ByVal row As XElement) As XElement
        Dim e As New XElement(name)
        For Each member As String In {"Id", "ShortName", "Name", "Active", "ExternalId"}
            If Attr(row, member) <> "" Then e.Add(New XElement(D + member, Attr(row, member)))
        Next
        Return e
    End Function

    Private Function FindRow(ByVal kind As String, ByVal id As String) As XElement
        Dim row As XElement = data.Elements(kind).FirstOrDefault(Function(r) Attr(r, "Id") = id)
        If row Is Nothing Then Throw New FaultException("Client", kind & " '" & id & "' not found")
        Return row
    End Function

    Private Function GetContractorSalesChannels(ByVal contractorId As String) As XElement
        FindRow("Contractor", contractorId)
        Dim found = data.Elements("SalesChannel").Where(Function(s) Attr(s, "ContractorId") = contractorId)
        Console.WriteLine("  {0}: {1} sales channels", contractorId, found.Count())
        Return New XElement(M + "GetContractorSalesChannelsResponse", found.Select(Function(s) Client(M + "SalesChannels", s)))
    End Function

    ' Filters on the criteria's SalesChannelId (required) and Name (part of it, when given).
    Private Function GetPointOfSalesOfSalesChannel(ByVal criteria As XElement) As XElement
        Dim channelId As String = Member(criteria, "SalesChannelId"), name As String = Member(criteria, "Name")
        FindRow("SalesChannel", channelId)
        Dim found = data.Elements("PointOfSale").Where(Function(p) Attr(p, "SalesChannelId") = channelId AndAlso
                                                           (name = "" OrElse Attr(p, "Name").IndexOf(name, StringComparison.OrdinalIgnoreCase) >= 0))
        Console.WriteLine("  {0}: {1} points of sale", channelId, found.Count())
        Return New XElement(M + "GetPointOfSalesOfSalesChannelResponse", found.Select(Function(p) PointOfSale(p)))
    End Function

    Private Function PointOfSale(ByVal row As XElement) As XElement
        Dim e As New XElement(M + "PointOfSales")
        For Each member As String In {"Id", "SalesChannelId", "Name"}
            If Attr(row, member) <> "" Then e.Add(New XElement(D + member, Attr(row, member)))
        Next
        For Each map As XElement In row.Elements("ContractorPosMap")
            e.Add(New XElement(D + "ContractorPosMap", map.Attributes().Where(Function(a) a.Value <> "").Select(Function(a) New XElement(D + a.Name.LocalName, a.Value))))
        Next
        Return e
    End Function

    ' Without an Id the point of sale is created with a new Id; with one it replaces the stored one.
    Private Function SavePointOfSale(ByVal pos As XElement) As XElement
        If pos Is Nothing Then Throw New FaultException("Client", "PointOfSale missing")
        Dim id As String = Value(pos, D + "Id"), channelId As String = Value(pos, D + "SalesChannelId")
        FindRow("SalesChannel", channelId)
        Dim row As New XElement("PointOfSale", New XAttribute("Id", id), New XAttribute("SalesChannelId", channelId), New XAttribute("Name", Value(pos, D + "Name")))
        For Each map As XElement In pos.Elements(D + "ContractorPosMap")
            Dim contractorId As String = Value(map, D + "ContractorId")
            FindRow("Contractor", contractorId)
            row.Add(New XElement("ContractorPosMap", From member In {"ContractorId", "CashDeskId", "ExternalId", "PrivateKey"}
                                                     Where map.Element(D + member) IsNot Nothing
                                                     Select New XAttribute(member, map.Element(D + member).Value)))
        Next
        If id = "" Then
            id = "POS-" & (data.Elements("PointOfSale").Select(Function(p) Val(Attr(p, "Id").Replace("POS-", ""))).DefaultIfEmpty(0).Max() + 1)
            row.Attribute("Id").Value = id
            data.Add(row)
        Else
            FindRow("PointOfSale", id).ReplaceWith(row)
        End If
        data.Save(dataPath)
        Console.WriteLine("  saved {0} of {1} ({2} map items)", id, channelId, row.Elements().Count())
        Return New XElement(M + "SavePointOfSaleResponse", New XElement(M + "Id", id))
    End Function

    ' Each key is stored under its ExternalId ("RegionId-WorkstationId"), replacing an older one.
    Private Function SavePublicKeyList(ByVal keys As IEnumerable(Of XElement)) As XElement
        For Each key As XElement In keys
            Dim externalId As String = Value(key, C + "ExternalId"), publicKey As String = Value(key, C + "PublicKey")
            If externalId = "" OrElse publicKey = "" Then Throw New FaultException("Client", "A public key needs an ExternalId and a PublicKey")
            Dim row As XElement = data.Elements("PublicKey").FirstOrDefault(Function(k) Attr(k, "ExternalId") = externalId)
            If row Is Nothing Then
                data.Add(New XElement("PublicKey", New XAttribute("ExternalId", externalId), New XAttribute("Value", publicKey)))
            Else
                row.SetAttributeValue("Value", publicKey)
            End If
        Next
        data.Save(dataPath)
        Console.WriteLine("  {0} keys saved", keys.Count())
        Return New XElement(M + "SavePublicKeyListResponse", New XElement(M + "result", "true"))
    End Function

    ' A short description of the service: its operations and address.
    Private Function Wsdl(ByVal address As String) As XElement
        Dim w As XNamespace = "http://schemas.xmlsoap.org/wsdl/", s As XNamespace = "http://schemas.xmlsoap.org/wsdl/soap/"
        Return New XElement(w + "definitions", New XAttribute("name", "DTAConfigurationService"), New XAttribute("targetNamespace", M.NamespaceName),
                            New XElement(w + "portType", New XAttribute("name", "ConfigurationService"),
                                         Operations.Select(Function(o) New XElement(w + "operation", New XAttribute("name", o)))),
                            New XElement(w + "service", New XAttribute("name", "DTAConfigurationService"),
                                         New XElement(w + "port", New XAttribute("name", "DTAConfigurationServicePort"),
                                                      New XElement(s + "address", New XAttribute("location", address)))))
    End Function
End Module
