' A SOAP client for the urn:MelraZo binding, built on SoapHttpClientProtocol, together with the
' array types that the findCompanies result deserializes into. Callers set UserName and Password
' and then call Init, which stores a Basic credential keyed on Url in Credentials. After that they
' call the public synchronous methods. Each of these passes its operation name and arguments to
' Invoke and casts the first result. Each operation also has asynchronous paths through
' BeginInvoke/EndInvoke and InvokeAsync, and InvokeAsync raises the matching Completed event when
' a handler is attached. A findCompanies result keeps every returned child element in Array.Any,
' and the xml property flattens those elements into a single companies document string.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding name and namespace tie every SoapRpcMethod below to urn:MelraZo. The XmlInclude
''' entries let the serializer recognise the derived array, company id and fault types when they
''' appear in a response. ComVisible with AutoDual exposes the public members to COM clients through
''' a dual interface.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="MelraZoBinding", [Namespace]:="urn:MelraZo"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Runtime.InteropServices.GuidAttribute("1EC6F107-F154-43EC-AD1D-5E6630FC2869"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(Global.ZenteMex.Interop.Array)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(CompanyIDData)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FaultDetailsType))>  _
Public Class MelraZoService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Const ClassId As String = "50F083BB-CC6B-4C5A-B0D3-50C28E058DDD"
    
    Public Const InterfaceId As String = "5407D9F7-C58F-4988-9597-C74C771FF10A"
    
    Public Const EventsId As String = "AF958775-0F03-4D5A-A47F-7CA44672BFB2"
    
    ''' <summary>
    ''' Init reads this value once. Changing it later has no effect on the request credentials until
    ''' Init runs again.
    ''' </summary>
    Private mUserName As String
    
    Private mPwd As String
    
    ''' <summary>
    ''' Each OperationCompleted field caches the delegate for one operation. It stays Nothing until
    ''' the first Async call for that operation creates it, and that same delegate is reused
    ''' afterwards.
    ''' </summary>
    Private findCompaniesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getBasicDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getContactDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getLegalPostAddressOperationCompleted As System.Threading.SendOrPostCallback
    
    Private isRegCodeValidOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getVATNoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getRegistryNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Public Sub New()
        MyBase.New
        ' Init builds its credential entry from Url. Any change to Url must therefore come before
        ' Init, or the stored credential will not match the new address.
        Me.Url = "https://services.krediidiinfo.ee/soap.php?name=MelraZo&ver=Lit"
    End Sub
    
    ''' <summary>
    ''' These events are raised only through the InvokeAsync paths, from the matching
    ''' On...OperationCompleted callback. The handler receives the results, error, cancel flag and
    ''' user state of the finished call.
    ''' </summary>
    Public Event findCompaniesCompleted As findCompaniesCompletedEventHandler
    
    Public Event getNameCompleted As getNameCompletedEventHandler
    
    Public Event getBasicDataCompleted As getBasicDataCompletedEventHandler
    
    Public Event getContactDataCompleted As getContactDataCompletedEventHandler
    
    Public Event getLegalPostAddressCompleted As getLegalPostAddressCompletedEventHandler
    
    Public Event isRegCodeValidCompleted As isRegCodeValidCompletedEventHandler
    
    Public Event getVATNoCompleted As getVATNoCompletedEventHandler
    
    Public Event getRegistryNameCompleted As getRegistryNameCompletedEventHandler
    
    ''' <summary>
    ''' Write-only. The value is kept in mUserName and used only when Init builds the credential.
    ''' </summary>
    Public WriteOnly Property UserName As String
        Set(ByVal value As String)
            mUserName = value
        End Set
    End Property
    
    Public WriteOnly Property Password As String
        Set(ByVal value As String)
            mPwd = value
        End Set
    End Property
    
    ''' <summary>
    ''' Must run after UserName, Password and any change to Url, and before the first call that
    ''' needs authentication. Each run replaces the Credentials set by the previous run.
    ''' </summary>
    Public Sub Init()
        ' Any error in the following steps is skipped and the next step still runs. For example,
        ' if the Uri cannot be built, Credentials still receives a cache that has no entry.
        On Error Resume Next
        Dim credentialsCache As System.Net.CredentialCache = New System.Net.CredentialCache
        ' CredentialCache matches requests by URI prefix and authentication scheme. Only requests
        ' to Url, or to paths below it, that are challenged for Basic authentication get this user
        ' name and password.
        credentialsCache.Add(New Uri(Me.Url), "Basic", New System.Net.NetworkCredential(mUserName, mPwd))
        Me.Credentials = credentialsCache
    End Sub
    
    ''' <summary>
    ''' The call uses RPC style with literal use and sends the SOAPAction urn:#FindCompanies. The
    ''' request and response wrappers are in urn:MelraZo, and the return value is read from the
    ''' companies element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#FindCompanies", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function findCompanies(ByVal name As String, ByVal count As Integer) As <System.Xml.Serialization.XmlElementAttribute("companies")> CompanyIDDataArray
        ' Invoke finds this method by the given name to read its SOAP attributes, so the string
        ' must match the method name exactly. The argument array must follow the parameter order;
        ' for example, findCompanies("abc", 10) sends name then count.
        Dim results() As Object = Me.Invoke("findCompanies", New Object() {name, count})
        ' results(0) holds the deserialized return element. A missing element comes back as
        ' Nothing, and a value of another type makes CType throw.
        Return CType(results(0),CompanyIDDataArray)
    End Function
    
    ''' <summary>
    ''' BeginInvoke starts the request and returns at once. The same IAsyncResult must later be
    ''' passed to EndfindCompanies to get the result.
    ''' </summary>
    Private Function BeginfindCompanies(ByVal name As String, ByVal count As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("findCompanies", New Object() {name, count}, callback, asyncState)
    End Function
    
    Private Function EndfindCompanies(ByVal asyncResult As System.IAsyncResult) As CompanyIDDataArray
        ' EndInvoke blocks until the request finishes. It rethrows any SOAP fault or transport
        ' error from the call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CompanyIDDataArray)
    End Function
    
    Private Overloads Sub findCompaniesAsync(ByVal name As String, ByVal count As Integer)
        ' Delegates with a Nothing user state. Only calls that have a user state can later be
        ' targeted by CancelAsync.
        Me.findCompaniesAsync(name, count, Nothing)
    End Sub
    
    Private Overloads Sub findCompaniesAsync(ByVal name As String, ByVal count As Integer, ByVal userState As Object)
        ' The delegate is created on first use and then reused by every later findCompanies async
        ' call on this instance.
        If (Me.findCompaniesOperationCompleted Is Nothing) Then
            Me.findCompaniesOperationCompleted = AddressOf Me.OnfindCompaniesOperationCompleted
        End If
        ' InvokeAsync sends the request on another thread. It then posts the completion callback
        ' through the synchronization context that was current when the call was made, so handlers
        ' run there.
        Me.InvokeAsync("findCompanies", New Object() {name, count}, Me.findCompaniesOperationCompleted, userState)
    End Sub
    
    Private Sub OnfindCompaniesOperationCompleted(ByVal arg As Object)
        ' findCompaniesCompletedEvent is the hidden delegate field behind the event. When it is
        ' Nothing no handler is attached, and the finished call's result and error are dropped.
        If (Not (Me.findCompaniesCompletedEvent) Is Nothing) Then
            ' The protocol always passes an InvokeCompletedEventArgs to this callback, so the cast
            ' is needed to reach its fields.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on unchanged, so the handler must
            ' check Error and Cancelled before using Results.
            RaiseEvent findCompaniesCompleted(Me, New findCompaniesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The wire shape matches getRegistryName: one regCode element in, and the result read from a
    ''' name element. Only the SOAPAction and the operation name differ.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#GetName", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function getName(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("name")> String
        Dim results() As Object = Me.Invoke("getName", New Object() {regCode})
        ' A response without a name element yields Nothing rather than an empty string.
        Return CType(results(0),String)
    End Function
    
    Private Function BegingetName(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' BegingetName must be paired with EndgetName on the same IAsyncResult.
        Return Me.BeginInvoke("getName", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndgetName(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Private Overloads Sub getNameAsync(ByVal regCode As String)
        Me.getNameAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub getNameAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is created on first use and kept for all later getName async
        ' calls.
        If (Me.getNameOperationCompleted Is Nothing) Then
            Me.getNameOperationCompleted = AddressOf Me.OngetNameOperationCompleted
        End If
        Me.InvokeAsync("getName", New Object() {regCode}, Me.getNameOperationCompleted, userState)
    End Sub
    
    Private Sub OngetNameOperationCompleted(ByVal arg As Object)
        ' No attached handler means the completed getName result is dropped.
        If (Not (Me.getNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getNameCompleted(Me, New getNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The SOAPAction is urn:#GetRegistryName, and the result is again read from the name element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#GetRegistryName", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function getRegistryName(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("name")> String
        Dim results() As Object = Me.Invoke("getRegistryName", New Object() {regCode})
        Return CType(results(0),String)
    End Function
    
    Private Function BegingetRegistryName(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getRegistryName", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndgetRegistryName(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The cast of Nothing to String stays Nothing.
        Return CType(results(0),String)
    End Function
    
    Private Overloads Sub getRegistryNameAsync(ByVal regCode As String)
        Me.getRegistryNameAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub getRegistryNameAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is created once and reused for every getRegistryName async call.
        If (Me.getRegistryNameOperationCompleted Is Nothing) Then
            Me.getRegistryNameOperationCompleted = AddressOf Me.OngetRegistryNameOperationCompleted
        End If
        Me.InvokeAsync("getRegistryName", New Object() {regCode}, Me.getRegistryNameOperationCompleted, userState)
    End Sub
    
    Private Sub OngetRegistryNameOperationCompleted(ByVal arg As Object)
        ' The event is raised only when a handler is attached.
        If (Not (Me.getRegistryNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getRegistryNameCompleted(Me, New getRegistryNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The result comes from a data element and is deserialized as CompanyBasicDataType.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#GetBasicData", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function getBasicData(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("data")> CompanyBasicDataType
        Dim results() As Object = Me.Invoke("getBasicData", New Object() {regCode})
        ' A missing data element gives Nothing, so callers must check for it before reading
        ' fields.
        Return CType(results(0),CompanyBasicDataType)
    End Function
    
    Private Function BegingetBasicData(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getBasicData", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndgetBasicData(ByVal asyncResult As System.IAsyncResult) As CompanyBasicDataType
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CompanyBasicDataType)
    End Function
    
    Private Overloads Sub getBasicDataAsync(ByVal regCode As String)
        Me.getBasicDataAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub getBasicDataAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is cached on first use.
        If (Me.getBasicDataOperationCompleted Is Nothing) Then
            Me.getBasicDataOperationCompleted = AddressOf Me.OngetBasicDataOperationCompleted
        End If
        Me.InvokeAsync("getBasicData", New Object() {regCode}, Me.getBasicDataOperationCompleted, userState)
    End Sub
    
    Private Sub OngetBasicDataOperationCompleted(ByVal arg As Object)
        ' The completion is dropped when no getBasicDataCompleted handler is attached.
        If (Not (Me.getBasicDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getBasicDataCompleted(Me, New getBasicDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This call also reads a data element, but getContactData casts it to CompanyContactDataType.
    ''' The element name alone does not decide the type; the declared return type does.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#GetContactData", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function getContactData(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("data")> CompanyContactDataType
        Dim results() As Object = Me.Invoke("getContactData", New Object() {regCode})
        Return CType(results(0),CompanyContactDataType)
    End Function
    
    Private Function BegingetContactData(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getContactData", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndgetContactData(ByVal asyncResult As System.IAsyncResult) As CompanyContactDataType
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' This cast must match the return type declared on getContactData.
        Return CType(results(0),CompanyContactDataType)
    End Function
    
    Private Overloads Sub getContactDataAsync(ByVal regCode As String)
        Me.getContactDataAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub getContactDataAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is cached on first use.
        If (Me.getContactDataOperationCompleted Is Nothing) Then
            Me.getContactDataOperationCompleted = AddressOf Me.OngetContactDataOperationCompleted
        End If
        Me.InvokeAsync("getContactData", New Object() {regCode}, Me.getContactDataOperationCompleted, userState)
    End Sub
    
    Private Sub OngetContactDataOperationCompleted(ByVal arg As Object)
        ' The event is raised only when a handler is attached.
        If (Not (Me.getContactDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getContactDataCompleted(Me, New getContactDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The result is a data element deserialized as CompanyPostAddressType.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#GetLegalPostAddress", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function getLegalPostAddress(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("data")> CompanyPostAddressType
        Dim results() As Object = Me.Invoke("getLegalPostAddress", New Object() {regCode})
        Return CType(results(0),CompanyPostAddressType)
    End Function
    
    Private Function BegingetLegalPostAddress(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getLegalPostAddress", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndgetLegalPostAddress(ByVal asyncResult As System.IAsyncResult) As CompanyPostAddressType
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' This cast must match the return type declared on getLegalPostAddress.
        Return CType(results(0),CompanyPostAddressType)
    End Function
    
    Private Overloads Sub getLegalPostAddressAsync(ByVal regCode As String)
        Me.getLegalPostAddressAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub getLegalPostAddressAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is cached on first use.
        If (Me.getLegalPostAddressOperationCompleted Is Nothing) Then
            Me.getLegalPostAddressOperationCompleted = AddressOf Me.OngetLegalPostAddressOperationCompleted
        End If
        Me.InvokeAsync("getLegalPostAddress", New Object() {regCode}, Me.getLegalPostAddressOperationCompleted, userState)
    End Sub
    
    Private Sub OngetLegalPostAddressOperationCompleted(ByVal arg As Object)
        ' The completion is dropped when no handler is attached.
        If (Not (Me.getLegalPostAddressCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getLegalPostAddressCompleted(Me, New getLegalPostAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The Boolean is read from the isValid element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#IsRegCodeValid", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function isRegCodeValid(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("isValid")> Boolean
        Dim results() As Object = Me.Invoke("isRegCodeValid", New Object() {regCode})
        ' CType turns Nothing into False for Boolean. A response whose isValid element
        ' deserializes to Nothing therefore reads as False.
        Return CType(results(0),Boolean)
    End Function
    
    Private Function BeginisRegCodeValid(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("isRegCodeValid", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndisRegCodeValid(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same Nothing-to-False conversion applies on the asynchronous path.
        Return CType(results(0),Boolean)
    End Function
    
    Private Overloads Sub isRegCodeValidAsync(ByVal regCode As String)
        Me.isRegCodeValidAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub isRegCodeValidAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is cached on first use.
        If (Me.isRegCodeValidOperationCompleted Is Nothing) Then
            Me.isRegCodeValidOperationCompleted = AddressOf Me.OnisRegCodeValidOperationCompleted
        End If
        Me.InvokeAsync("isRegCodeValid", New Object() {regCode}, Me.isRegCodeValidOperationCompleted, userState)
    End Sub
    
    Private Sub OnisRegCodeValidOperationCompleted(ByVal arg As Object)
        ' The event is raised only when a handler is attached.
        If (Not (Me.isRegCodeValidCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent isRegCodeValidCompleted(Me, New isRegCodeValidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The string result is read from the vatNo element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:#GetVATNo", RequestNamespace:="urn:MelraZo", ResponseNamespace:="urn:MelraZo", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
    Public Function getVATNo(ByVal regCode As String) As <System.Xml.Serialization.XmlElementAttribute("vatNo")> String
        Dim results() As Object = Me.Invoke("getVATNo", New Object() {regCode})
        Return CType(results(0),String)
    End Function
    
    Private Function BegingetVATNo(ByVal regCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getVATNo", New Object() {regCode}, callback, asyncState)
    End Function
    
    Private Function EndgetVATNo(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A missing vatNo element yields Nothing.
        Return CType(results(0),String)
    End Function
    
    Private Overloads Sub getVATNoAsync(ByVal regCode As String)
        Me.getVATNoAsync(regCode, Nothing)
    End Sub
    
    Private Overloads Sub getVATNoAsync(ByVal regCode As String, ByVal userState As Object)
        ' The callback delegate is cached on first use.
        If (Me.getVATNoOperationCompleted Is Nothing) Then
            Me.getVATNoOperationCompleted = AddressOf Me.OngetVATNoOperationCompleted
        End If
        Me.InvokeAsync("getVATNo", New Object() {regCode}, Me.getVATNoOperationCompleted, userState)
    End Sub
    
    Private Sub OngetVATNoOperationCompleted(ByVal arg As Object)
        ' The event is raised only when a handler is attached.
        If (Not (Me.getVATNoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getVATNoCompleted(Me, New getVATNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The base class cancels the pending InvokeAsync call started with this same user state
    ''' object. Its completion then reports Cancelled as True.
    ''' </summary>
    Private Overloads Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
End Class

''' <summary>
''' Declares no members of its own. Its only role is the XML type in urn:MelraZo, so the serializer
''' creates this type for the companies result while every child element lands in the inherited Any.
''' </summary>
<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:MelraZo")>  _
Public Class CompanyIDDataArray
    Inherits Array
End Class

''' <summary>
''' Maps the SOAP-encoding array type. None of its members bind named child elements, so every child
''' element of the array is kept raw in Any.
''' </summary>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.xmlsoap.org/soap/encoding/"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(CompanyIDDataArray))>  _
Public Class Array
    
    ''' <summary>
    ''' These child elements are filled only by deserialization through the Any property. It is
    ''' Nothing when the response array has no children.
    ''' </summary>
    Private anyField() As System.Xml.XmlElement
    
    Private arrayTypeField As String
    
    Private offsetField As String
    
    ''' <summary>
    ''' This flag lives alongside offsetField and decides whether offset is written when the object
    ''' is serialized.
    ''' </summary>
    Private offsetFieldSpecified As Boolean
    
    Private idField As String
    
    Private hrefField As String
    
    Private anyAttrField() As System.Xml.XmlAttribute
    
    ''' <summary>
    ''' XmlAnyElement collects every child element that no other member binds, so each array item
    ''' arrives here as an XmlElement.
    ''' </summary>
    <System.Xml.Serialization.XmlAnyElementAttribute()>  _
    Public Property Any() As System.Xml.XmlElement()
        Get
            Return Me.anyField
        End Get
        Set
            Me.anyField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The string is built fresh on every read, so later changes to Any show up the next time xml
    ''' is read.
    ''' </summary>
    Public ReadOnly Property xml() As String
        Get
            ' The declaration and the opening tag are joined by a CrLf. Nothing separates the
            ' opening tag from the first company.
            xml = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<companies>"
            ' An error while walking the elements jumps to CloseCompanies. The entries built so
            ' far are kept, the closing tag is still added, and no error reaches the caller.
            On Error GoTo CloseCompanies
            ' When Any is Nothing the result is the declaration line followed by
            ' "<companies></companies>".
            If Not Any Is Nothing Then
                Dim node As System.Xml.XmlElement
                For Each node In Any
                    ' Only each element's InnerXml is kept, and its own tag is replaced by
                    ' company. For example, two items with inner "<id>1</id>" and "<id>2</id>"
                    ' give "<companies><company>" CrLf "<id>1</id>" CrLf "</company><company>"
                    ' CrLf "<id>2</id>" CrLf "</company></companies>".
                    xml = xml & "<company>" & vbCrLf & node.InnerXml & vbCrLf & "</company>"
                Next node
            End If
CloseCompanies:
            ' The closing tag is added on both the normal path and the error path, so the root
            ' element is always closed.
            xml = xml & "</companies>"
        End Get
    End Property
    
    ''' <summary>
    ''' As a qualified attribute it is read and written in the SOAP-encoding namespace. The value is
    ''' kept as an unparsed string.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified)>  _
    Public Property arrayType() As String
        Get
            Return Me.arrayTypeField
        End Get
        Set
            Me.arrayTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Qualified)>  _
    Public Property offset() As String
        Get
            Return Me.offsetField
        End Get
        Set
            Me.offsetField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag itself off the wire. By the serializer's Specified naming rule,
    ''' offset is written only when the flag is True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property offsetSpecified() As Boolean
        Get
            Return Me.offsetFieldSpecified
        End Get
        Set
            Me.offsetFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The ID data type marks this as an XML identifier attribute, the form SOAP encoding uses for
    ''' multi-reference values.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The anyURI data type holds a reference such as "#id1" in the SOAP-encoding multi-reference
    ''' style. The string is kept as is and not resolved.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="anyURI")>  _
    Public Property href() As String
        Get
            Return Me.hrefField
        End Get
        Set
            Me.hrefField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlAnyAttribute collects any attribute on the array element that arrayType, offset, id and
    ''' href do not bind.
    ''' </summary>
    <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
    Public Property AnyAttr() As System.Xml.XmlAttribute()
        Get
            Return Me.anyAttrField
        End Get
        Set
            Me.anyAttrField = value
        End Set
    End Property
End Class
