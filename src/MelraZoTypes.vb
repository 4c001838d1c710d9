' Defines the XML message types of the urn:MelraZo service, plus the typed completion arguments
' and handler delegates for its asynchronous calls. Each data class is a plain set of String
' properties, with one Integer, that XmlSerializer maps to child elements. Nothing is validated,
' so values pass through exactly as sent or received. Each completion class holds the raw object
' array of call results together with any error, the cancellation flag and the user state. Its
' Result property first rethrows a stored error or cancellation, and only then casts element 0 to
' the declared type. Each delegate pairs one completion class with a handler that takes a sender
' and that class.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Serializable allows formatter copies of the object, and XmlType puts the type itself in
''' urn:MelraZo. ComVisible with AutoDual exposes a dual COM interface built from the public
''' members, so adding, removing or reordering properties changes the interface that COM clients
''' bind to. DebuggerStepThrough makes the debugger step over these accessors rather than into them.
''' The same attribute set repeats on every data class below, and the same caution applies to each.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:MelraZo"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True)>  _
Public Class CompanyContactDataType
    Inherits Object
    
    ''' <summary>
    ''' Backing field for street, Nothing by default. XmlSerializer omits the element when a String
    ''' member is Nothing and writes an empty element for "". After reading, an absent element
    ''' therefore leaves Nothing, while an empty one yields "".
    ''' </summary>
    Private streetField As String
    
    ''' <summary>
    ''' Unqualified means the elements carry no namespace even though the type itself sits in
    ''' urn:MelraZo. The element name is the property name exactly as written, including its
    ''' casing, because no ElementName is given.
    ''' </summary>
    Private postCodeField As String
    
    ''' <summary>
    ''' City is stored apart from street and postCode, so nothing here keeps the three consistent
    ''' with each other.
    ''' </summary>
    Private cityField As String
    
    ''' <summary>
    ''' Phone data is held as one String, not a collection. If the service packs several numbers
    ''' into it, the caller must split them, because this class neither parses nor checks the
    ''' content.
    ''' </summary>
    Private phonesField As String
    
    ''' <summary>
    ''' Same single-String form as phones. Any list format inside the value is carried through
    ''' unchanged.
    ''' </summary>
    Private faxesField As String
    
    ''' <summary>
    ''' Stored as received, with no URL parsing. A malformed address reaches the caller as-is.
    ''' </summary>
    Private webField As String
    
    ''' <summary>
    ''' Single String like phones and faxes, so several addresses, if present, arrive joined in one
    ''' value.
    ''' </summary>
    Private emailsField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property street() As String
        Get
            ' Returns the stored reference directly. Because strings are immutable, handing it out
            ' cannot let a caller change this object.
            Return Me.streetField
        End Get
        Set
            ' Stores the value with no trimming, length check or format check. Whatever is
            ' assigned here is exactly what gets serialized.
            Me.streetField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property postCode() As String
        Get
            Return Me.postCodeField
        End Get
        Set
            Me.postCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property city() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property phones() As String
        Get
            Return Me.phonesField
        End Get
        Set
            Me.phonesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property faxes() As String
        Get
            Return Me.faxesField
        End Get
        Set
            Me.faxesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property web() As String
        Get
            Return Me.webField
        End Get
        Set
            Me.webField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property emails() As String
        Get
            Return Me.emailsField
        End Get
        Set
            Me.emailsField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:MelraZo"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True)>  _
Public Class CompanyPostAddressType
    Inherits Object
    
    ''' <summary>
    ''' This type repeats the street, postCode and city element names from the contact type. Because
    ''' it is a separate XML type, a value of one cannot be substituted for the other during
    ''' deserialization.
    ''' </summary>
    Private streetField As String
    
    Private postCodeField As String
    
    Private cityField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property street() As String
        Get
            ' Plain pass-through accessor; Nothing when the element was absent.
            Return Me.streetField
        End Get
        Set
            ' No validation. A value set to Nothing is left out of the outgoing XML.
            Me.streetField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property postCode() As String
        Get
            ' The postcode is kept as text, so leading zeros such as "01234" survive the round
            ' trip.
            Return Me.postCodeField
        End Get
        Set
            Me.postCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property city() As String
        Get
            ' Plain pass-through accessor for the city element.
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:MelraZo"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True)>  _
Public Class FaultDetailsType
    Inherits Object
    
    ''' <summary>
    ''' DataType "integer" maps to xs:integer, which has no size limit, so the value is kept as a
    ''' String rather than an Integer. Code that needs a number must parse it: "42" parses to 42,
    ''' but a value above 2,147,483,647 would overflow Integer.Parse.
    ''' </summary>
    Private errorcodeField As String
    
    ''' <summary>
    ''' Held as a String for the same xs:integer reason as errorcode. Parse it before doing any
    ''' arithmetic with it.
    ''' </summary>
    Private line_noField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
    Public Property errorcode() As String
        Get
            ' Returns the text exactly as deserialized, without converting it to a number.
            Return Me.errorcodeField
        End Get
        Set
            Me.errorcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
    Public Property line_no() As String
        Get
            ' Returns the element text unparsed; Nothing if the element was absent.
            Return Me.line_noField
        End Get
        Set
            Me.line_noField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:MelraZo"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True)>  _
Public Class CompanyIDData
    Inherits Object
    
    ''' <summary>
    ''' regCode and name are the only two members here, a short identification pair that is lighter
    ''' than the basic-data type below.
    ''' </summary>
    Private regCodeField As String
    
    Private nameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property regCode() As String
        Get
            ' Plain accessor. Any formatting of the code, such as leading zeros, is preserved
            ' because it is text.
            Return Me.regCodeField
        End Get
        Set
            Me.regCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property name() As String
        Get
            ' Plain accessor for the name element.
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:MelraZo"),  _
 System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.AutoDual),  _
 System.Runtime.InteropServices.ComVisibleAttribute(True)>  _
Public Class CompanyBasicDataType
    Inherits Object
    
    ''' <summary>
    ''' Gathers identification, two address sets, contact strings, legal details and status into one
    ''' flat object. Each property serializes to its own element, named exactly as the property.
    ''' </summary>
    Private regCodeField As String
    
    Private nameField As String
    
    ''' <summary>
    ''' street, postCode and city form the first address set, and the legal fields below form a
    ''' second one held independently. Nothing links the two sets or copies one into the other.
    ''' </summary>
    Private streetField As String
    
    Private postCodeField As String
    
    Private cityField As String
    
    ''' <summary>
    ''' First of the legal address fields. These are serialized as separate elements from the plain
    ''' street, postCode and city ones, so the two addresses can differ.
    ''' </summary>
    Private legalStreetField As String
    
    Private legalPostCodeField As String
    
    Private legalCityField As String
    
    ''' <summary>
    ''' The contact fields repeat the single-String layout of the contact type, with no splitting.
    ''' </summary>
    Private phonesField As String
    
    Private faxesField As String
    
    Private webField As String
    
    Private emailsField As String
    
    ''' <summary>
    ''' Free text; no set of allowed values is enforced here.
    ''' </summary>
    Private legalFormField As String
    
    ''' <summary>
    ''' A value type, so it is never Nothing and defaults to 0. No companion Specified member
    ''' exists, so XmlSerializer always writes the element; 0 cannot be told apart from an unknown
    ''' amount. Incoming values beyond the Integer range, such as 3000000000, make deserialization
    ''' throw.
    ''' </summary>
    Private shareCapitalField As Integer
    
    ''' <summary>
    ''' Carries the currency that goes with shareCapital. The amount alone says nothing about its
    ''' unit.
    ''' </summary>
    Private shareCapitalCurField As String
    
    ''' <summary>
    ''' Kept as a String rather than a DateTime, so no date parsing happens here. The format is
    ''' whatever the service sends.
    ''' </summary>
    Private regTimeField As String
    
    ''' <summary>
    ''' Plain text, with no lookup or validation.
    ''' </summary>
    Private regPlaceField As String
    
    ''' <summary>
    ''' A single String, so several activities, if sent, arrive together in one value.
    ''' </summary>
    Private activitiesField As String
    
    ''' <summary>
    ''' Free text; no fixed set of statuses is checked here.
    ''' </summary>
    Private statusField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property regCode() As String
        Get
            ' Same plain accessor pattern as in the identification type.
            Return Me.regCodeField
        End Get
        Set
            Me.regCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property street() As String
        Get
            Return Me.streetField
        End Get
        Set
            Me.streetField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property postCode() As String
        Get
            Return Me.postCodeField
        End Get
        Set
            Me.postCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property city() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property legalStreet() As String
        Get
            ' Returns the legal street, independent of the street property.
            Return Me.legalStreetField
        End Get
        Set
            Me.legalStreetField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property legalPostCode() As String
        Get
            Return Me.legalPostCodeField
        End Get
        Set
            Me.legalPostCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property legalCity() As String
        Get
            Return Me.legalCityField
        End Get
        Set
            Me.legalCityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property phones() As String
        Get
            Return Me.phonesField
        End Get
        Set
            Me.phonesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property faxes() As String
        Get
            Return Me.faxesField
        End Get
        Set
            Me.faxesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property web() As String
        Get
            Return Me.webField
        End Get
        Set
            Me.webField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property emails() As String
        Get
            Return Me.emailsField
        End Get
        Set
            Me.emailsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property legalForm() As String
        Get
            Return Me.legalFormField
        End Get
        Set
            Me.legalFormField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property shareCapital() As Integer
        Get
            ' Returns the stored Integer, which is 0 if the element was never set.
            Return Me.shareCapitalField
        End Get
        Set
            ' Accepts any Integer, including negatives; no range is enforced.
            Me.shareCapitalField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property shareCapitalCur() As String
        Get
            Return Me.shareCapitalCurField
        End Get
        Set
            Me.shareCapitalCurField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property regTime() As String
        Get
            ' Returns the registration time text unparsed.
            Return Me.regTimeField
        End Get
        Set
            Me.regTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property regPlace() As String
        Get
            Return Me.regPlaceField
        End Get
        Set
            Me.regPlaceField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property activities() As String
        Get
            Return Me.activitiesField
        End Get
        Set
            Me.activitiesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property status() As String
        Get
            ' Plain accessor for the status element.
            Return Me.statusField
        End Get
        Set
            ' Stores the value without checking it against any list.
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class findCompaniesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Result slots from the completed call. Only index 0 is read, and it holds the return value.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend scope means only code in the same assembly can build these arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps the error, the cancellation flag and the user state that Result
        ' checks before returning.
        MyBase.New(exception, cancelled, userState)
        ' Keeps the caller's array reference without copying it, so later changes to that array
        ' show through Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompanyIDDataArray
        Get
            ' Throws an InvalidOperationException if the call was cancelled, or a
            ' TargetInvocationException wrapping Error if one was recorded. A handler must check
            ' Error or Cancelled first, or catch these.
            Me.RaiseExceptionIfNecessary
            ' A reference cast: Nothing stays Nothing, and an object of any other type throws
            ' InvalidCastException.
            Return CType(Me.results(0),CompanyIDDataArray)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Stores the exception, cancellation flag and user state that RaiseExceptionIfNecessary
        ' checks later.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' CType to String uses Visual Basic conversion, so Nothing gives Nothing and a
            ' non-string value such as 5 becomes "5".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getRegistryNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Same guard-then-convert order as the other String results. The check must come
            ' first, so a failed call never returns stale data.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getBasicDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompanyBasicDataType
        Get
            ' Rethrows before reading results, since after an error or cancellation index 0 may
            ' not hold a usable value.
            Me.RaiseExceptionIfNecessary
            ' A reference cast, so a Nothing result stays Nothing and callers must test it before
            ' reading properties.
            Return CType(Me.results(0),CompanyBasicDataType)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getContactDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompanyContactDataType
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing passes through, and any other type throws InvalidCastException.
            Return CType(Me.results(0),CompanyContactDataType)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getLegalPostAddressCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As CompanyPostAddressType
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast target is the three-field post address type, not the contact type, even
            ' though they share element names.
            Return CType(Me.results(0),CompanyPostAddressType)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class isRegCodeValidCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' CType of Object to Boolean uses Visual Basic conversion, so Nothing in slot 0 yields
            ' False and a string such as "True" yields True.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getVATNoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Uses the same String conversion as the other text results, so Nothing is returned as
            ' Nothing rather than "".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub findCompaniesCompletedEventHandler(ByVal sender As Object, ByVal e As findCompaniesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub getNameCompletedEventHandler(ByVal sender As Object, ByVal e As getNameCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub getRegistryNameCompletedEventHandler(ByVal sender As Object, ByVal e As getRegistryNameCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub getBasicDataCompletedEventHandler(ByVal sender As Object, ByVal e As getBasicDataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub getContactDataCompletedEventHandler(ByVal sender As Object, ByVal e As getContactDataCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub getLegalPostAddressCompletedEventHandler(ByVal sender As Object, ByVal e As getLegalPostAddressCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub isRegCodeValidCompletedEventHandler(ByVal sender As Object, ByVal e As isRegCodeValidCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")>  _
Public Delegate Sub getVATNoCompletedEventHandler(ByVal sender As Object, ByVal e As getVATNoCompletedEventArgs)
