''' <summary>
''' Starts the stand-in MelraZo server of stubs/ on a free loopback port for the tests.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Url As String

    Private ReadOnly server As MelraZoStub

    Public Sub New()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        server = New MelraZoStub(port, "demo", "secret", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "companies.xml"))
        server.Start()
        Url = "http://127.0.0.1:" & port & "/soap.php?name=MelraZo&ver=Lit"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
    End Sub
End Class

''' <summary>
''' xUnit builds one StandIn for the whole class, passes it to the constructor for every test, and
''' disposes it after the last one, so all tests share one server.
''' </summary>
Public Class MelraZoServiceTests
    Implements IClassFixture(Of StandIn)

    Private ReadOnly standIn As StandIn

    Public Sub New(ByVal standIn As StandIn)
        Me.standIn = standIn
    End Sub

    ''' <summary>Sets Url, UserName and Password, then calls Init, as a COM client does.</summary>
    Private Function SignedIn(Optional ByVal password As String = "secret") As MelraZoService
        Dim service As New MelraZoService
        service.Url = standIn.Url
        service.UserName = "demo"
        service.Password = password
        service.Init()
        Return service
    End Function

    Private Shared Sub AssertRefused(ByVal serviceCall As Action)
        Dim refused As WebException = Assert.Throws(Of WebException)(serviceCall)
        Assert.Equal(HttpStatusCode.Unauthorized, CType(refused.Response, HttpWebResponse).StatusCode)
    End Sub

    <Fact>
    Public Sub SignInIsAnsweredOnlyWithTheRightPassword()
        Assert.True(SignedIn().isRegCodeValid("10000017"))
        ' The call is wrapped in a lambda so that Assert.Throws runs it and catches the
        ' WebException for the wrong password.
        AssertRefused(Sub() SignedIn("wrong").isRegCodeValid("10000017"))
    End Sub

    <Fact>
    Public Sub FindCompaniesListsEachMatch()
        Assert.Equal("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<companies><company>" & vbCrLf &
                     "<regCode>10000017</regCode><name>Nordwood Timber OÜ</name>" & vbCrLf & "</company><company>" & vbCrLf &
                     "<regCode>10000023</regCode><name>Nordwood Fish AS</name>" & vbCrLf & "</company></companies>",
                     SignedIn().findCompanies("NORDWOOD", 10).xml)
    End Sub

    <Fact>
    Public Sub GetNameGivesTheName()
        Assert.Equal("Nordwood Timber OÜ", SignedIn().getName("10000017"))
    End Sub

    <Fact>
    Public Sub GetRegistryNameGivesTheRegistry()
        Assert.Equal("Non-profit Associations and Foundations Register", SignedIn().getRegistryName("80000039"))
    End Sub

    <Fact>
    Public Sub GetBasicDataGivesEveryGroup()
        Dim data As CompanyBasicDataType = SignedIn().getBasicData("10000017")
        Assert.Equal({"10000017", "Sawmill 4", "Harbour 12-3", "+372 600 0017", "OÜ", "EUR", "1998-03-02", "Sawmilling and planing of wood", "Registered"},
                     {data.regCode, data.street, data.legalStreet, data.phones, data.legalForm, data.shareCapitalCur, data.regTime, data.activities, data.status})
        Assert.Equal(2500, data.shareCapital)
    End Sub

    <Fact>
    Public Sub GetContactDataGivesTheContacts()
        Dim data As CompanyContactDataType = SignedIn().getContactData("10000023")
        Assert.Equal({"Pier 1", "80010", "Pärnu", "+372 440 0023", "www.nordwood-fish.example", "sales@nordwood-fish.example"},
                     {data.street, data.postCode, data.city, data.phones, data.web, data.emails})
    End Sub

    <Fact>
    Public Sub GetLegalPostAddressGivesTheLegalAddress()
        Dim address As CompanyPostAddressType = SignedIn().getLegalPostAddress("10000017")
        Assert.Equal({"Harbour 12-3", "10115", "Tallinn"}, {address.street, address.postCode, address.city})
    End Sub

    <Fact>
    Public Sub IsRegCodeValidIsTrueOnlyForARegisteredCode()
        Assert.True(SignedIn().isRegCodeValid("80000039"))
        ' An unknown code is answered with false rather than a fault, unlike getBasicData in
        ' AnUnknownRegCodeIsAFault.
        Assert.False(SignedIn().isRegCodeValid("99999999"))
    End Sub

    <Fact>
    Public Sub GetVATNoGivesTheVATNumber()
        Assert.Equal("EE100000232", SignedIn().getVATNo("10000023"))
    End Sub

    <Fact>
    Public Sub CredentialsAreAnsweredOnlyAfterInitAndForItsUrl()
        Dim withoutInit As New MelraZoService
        withoutInit.Url = standIn.Url
        withoutInit.UserName = "demo"
        withoutInit.Password = "secret"
        ' The properties hold the right credentials, yet the test expects the call to be refused
        ' while Init has not run.
        AssertRefused(Sub() withoutInit.getName("10000017"))
        Dim changedUrl As MelraZoService = SignedIn()
        changedUrl.Url = standIn.Url.Replace("127.0.0.1", "localhost")
        AssertRefused(Sub() changedUrl.getName("10000017"))
    End Sub

    <Fact>
    Public Sub FindCompaniesWithNoMatchGivesAnEmptyList()
        ' An empty result keeps the declaration and CRLF, the same shape ArrayTests expects when
        ' Any is Nothing.
        Assert.Equal("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<companies></companies>", SignedIn().findCompanies("no such company", 10).xml)
    End Sub

    <Fact>
    Public Sub AnUnknownRegCodeIsAFault()
        Dim fault As SoapException = Assert.Throws(Of SoapException)(Sub() SignedIn().getBasicData("99999999"))
        Assert.Contains("99999999", fault.Message)
    End Sub
End Class
