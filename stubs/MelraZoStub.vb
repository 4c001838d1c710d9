' Stand-in for the MelraZo company-registry SOAP service, which cannot be had here. It answers
' MelraZoService's calls from the registry in companies.xml, behind HTTP Basic authentication.
Public Class MelraZoStub

    Private ReadOnly listener As New HttpListener

    Private ReadOnly registry As New XmlDocument

    Private ReadOnly expectedAuthorization As String

    Private Shared ReadOnly BasicDataElements() As String = {"regCode", "name", "street", "postCode", "city", "legalStreet", "legalPostCode", "legalCity", "phones", "faxes", "web", "emails", "legalForm", "shareCapital", "shareCapitalCur", "regTime", "regPlace", "activities", "status"}

    Private Shared ReadOnly ContactDataElements() As String = {"street", "postCode", "city", "phones", "faxes", "web", "emails"}

    ''' <summary>
    ''' Usage: MelraZoStub PORT USER PASSWORD; serves companies.xml beside the program until the
    ''' process is ended.
    ''' </summary>
    Public Shared Sub Main(ByVal args() As String)
        Dim registryPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "companies.xml")
        Dim stub As New MelraZoStub(CInt(args(0)), args(1), args(2), registryPath)
        stub.Start()
        Console.WriteLine("MelraZo stand-in serving " & registryPath & " on http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub New(ByVal port As Integer, ByVal user As String, ByVal password As String, ByVal registryPath As String)
        registry.Load(registryPath)
        expectedAuthorization = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(user & ":" & password))
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Prefixes.Add("http://localhost:" & port & "/")
    End Sub

    Public Sub Start()
        listener.Start()
        Dim serving As New Threading.Thread(AddressOf Serve)
        serving.IsBackground = True
        serving.Start()
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Private Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                ' The listener was closed by Stop.
                Return
            End Try
            Try
                Answer(context)
            Catch ex As Exception
                ' A request that cannot be read ends that request only; the server goes on.
                Console.Error.WriteLine(ex.Message)
                context.Response.Abort()
            End Try
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim response As HttpListenerResponse = context.Response
        If context.Request.Headers("Authorization") <> expectedAuthorization Then
            response.StatusCode = 401
            response.AddHeader("WWW-Authenticate", "Basic realm=""MelraZo""")
            response.Close()
            Return
        End If
        Dim request As New XmlDocument
        request.Load(context.Request.InputStream)
        Dim operation As XmlElement = CType(request.DocumentElement.Item("Body", "http://schemas.xmlsoap.org/soap/envelope/").FirstChild, XmlElement)
        Dim body As String
        Try
            body = "<m:" & operation.LocalName & "Response xmlns:m=""urn:MelraZo"">" & Result(operation) & "</m:" & operation.LocalName & "Response>"
        Catch ex As ArgumentException
            response.StatusCode = 500
            body = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & Security.SecurityElement.Escape(ex.Message) & "</faultstring><detail /></soap:Fault>"
        End Try
        Dim envelope() As Byte = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""UTF-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & body & "</soap:Body></soap:Envelope>")
        response.ContentType = "text/xml; charset=utf-8"
        response.ContentLength64 = envelope.Length
        response.OutputStream.Write(envelope, 0, envelope.Length)
        response.Close()
    End Sub

    ''' <summary>
    ''' The elements of the operation's response; an unknown operation or regCode throws
    ''' ArgumentException, which Answer turns into a SOAP Fault.
    ''' </summary>
    Private Function Result(ByVal operation As XmlElement) As String
        Select Case operation.LocalName
            Case "findCompanies"
                Dim items As New Text.StringBuilder
                Dim count As Integer = CInt(Parameter(operation, "count"))
                For Each company As XmlElement In registry.DocumentElement.SelectNodes("company")
                    If count <= 0 Then Exit For
                    If company.Item("name").InnerText.IndexOf(Parameter(operation, "name"), StringComparison.OrdinalIgnoreCase) >= 0 Then
                        items.Append("<item>" & Copy(company, "regCode", "regCode") & Copy(company, "name", "name") & "</item>")
                        count -= 1
                    End If
                Next
                Return "<companies>" & items.ToString() & "</companies>"
            Case "isRegCodeValid"
                Return "<isValid>" & If(Find(Parameter(operation, "regCode")) Is Nothing, "false", "true") & "</isValid>"
            Case "getName"
                Return Copy(Company(operation), "name", "name")
            Case "getRegistryName"
                Return Copy(Company(operation), "registryName", "name")
            Case "getVATNo"
                Return Copy(Company(operation), "vatNo", "vatNo")
            Case "getBasicData"
                Return Data(Company(operation), BasicDataElements, BasicDataElements)
            Case "getContactData"
                Return Data(Company(operation), ContactDataElements, ContactDataElements)
            Case "getLegalPostAddress"
                Return Data(Company(operation), {"legalStreet", "legalPostCode", "legalCity"}, {"street", "postCode", "city"})
        End Select
        Throw New ArgumentException("unknown operation " & operation.LocalName)
    End Function

    Private Shared Function Parameter(ByVal operation As XmlElement, ByVal name As String) As String
        Dim element As XmlElement = operation.Item(name)
        Return If(element Is Nothing, "", element.InnerText)
    End Function

    Private Function Find(ByVal regCode As String) As XmlElement
        For Each company As XmlElement In registry.DocumentElement.SelectNodes("company")
            If company.Item("regCode").InnerText = regCode Then Return company
        Next
        Return Nothing
    End Function

    Private Function Company(ByVal operation As XmlElement) As XmlElement
        Dim found As XmlElement = Find(Parameter(operation, "regCode"))
        If found Is Nothing Then Throw New ArgumentException("unknown regCode " & Parameter(operation, "regCode"))
        Return found
    End Function

    Private Shared Function Copy(ByVal company As XmlElement, ByVal fromName As String, ByVal toName As String) As String
        Return "<" & toName & ">" & company.Item(fromName).InnerXml & "</" & toName & ">"
    End Function

    Private Shared Function Data(ByVal company As XmlElement, ByVal fromNames() As String, ByVal toNames() As String) As String
        Dim elements As String = ""
        For i As Integer = 0 To fromNames.Length - 1
            elements &= Copy(company, fromNames(i), toNames(i))
        Next
        Return "<data>" & elements & "</data>"
    End Function
End Class
