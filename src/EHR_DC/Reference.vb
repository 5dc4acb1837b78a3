Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EHR_DC
    
    ''' <summary>
    ''' SOAP client for the certificate service; the endpoint is read from application settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MainServiceSoap", [Namespace]:="http://thrita.behdasht.gov.ir/DeathCertificate/")>  _
    Public Class MainService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for SaveCertificateAsync. It stays Nothing until the first
        ''' asynchronous call creates it, and that one delegate then serves every later call.
        ''' </summary>
        Private SaveCertificateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same role as the field above, for SaveCertificateCompressAsync.
        ''' </summary>
        Private SaveCertificateCompressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credential setting came from the constructor's localhost check. Any
        ''' assignment through the shadowed UseDefaultCredentials property makes it True, and the
        ''' Url setter reads it to decide whether it may switch credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Only a localhost URL on port 1024 or higher turns on default Windows credentials here,
        ''' and that choice is recorded as not explicit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The URL is assigned through the shadowed Url property, so its setter runs. When the
            ' base URL is still Nothing or empty, the setter's local-host test is False and only
            ' the URL is stored. The setting is read once here, so an instance keeps its URL if
            ' the setting changes later.
            Me.Url = My.MySettings.Default.DeathRecord_EHR_DC_MainService
            ' A configured value that is not an absolute URI makes IsLocalFileSystemWebService
            ' throw UriFormatException here, so construction fails. Example: host localhost on
            ' port 8080 takes this branch, while the same host on port 80 takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the explicit flag to True as a side
                ' effect, which the next line undoes.
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above. With the two lines swapped the flag would
                ' stay True, and a later move to a remote URL would keep the Windows credentials
                ' on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL nothing turns credentials on, and marking the state explicit
                ' stops the Url setter from ever clearing them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only when the client is used through a MainService
        ''' reference. Code holding it as a SoapHttpClientProtocol sets the base Url directly and
        ''' skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Moving from a local to a non-local URL drops credentials the constructor turned
                ' on, so they are not sent to the remote host; an explicit choice is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Trace: the client is built on localhost port 8080 (credentials on, flag
                    ' False), then Url is set to a remote host. The old URL is local, the flag is
                    ' False and the new URL is not local, so credentials go off. Writing MyBase
                    ' directly keeps the flag False, and setting Url back to localhost later does
                    ' not turn them on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the credential check, which tests the old URL before the new one
                ' replaces it. Because AndAlso short-circuits, the new value is parsed as a URI
                ' only when the old URL is local and the flag is False.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Shadows caveat as Url: only assignments made through a MainService reference update
        ''' the explicit flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Marks the choice as explicit so later Url changes leave it unchanged.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnSaveCertificateOperationCompleted only if a handler is attached when the
        ''' call finishes, so attach it before calling SaveCertificateAsync.
        ''' </summary>
        Public Event SaveCertificateCompleted As SaveCertificateCompletedEventHandler
        
        ''' <summary>
        ''' Counterpart for SaveCertificateCompressAsync, raised from
        ''' OnSaveCertificateCompressOperationCompleted under the same condition.
        ''' </summary>
        Public Event SaveCertificateCompressCompleted As SaveCertificateCompressCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the reply arrives; the wrapped literal response holds one element, the
        ''' ResultVO.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://thrita.behdasht.gov.ir/DeathCertificate/SaveCertificate", RequestNamespace:="http://thrita.behdasht.gov.ir/DeathCertificate/", ResponseNamespace:="http://thrita.behdasht.gov.ir/DeathCertificate/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCertificate(ByVal DeathCertificate As DeathCertificateVO) As ResultVO
            ' results(0) is the return value; a SOAP fault surfaces as a SoapException instead.
            Dim results() As Object = Me.Invoke("SaveCertificate", New Object() {DeathCertificate})
            ' If results(0) is Nothing, CType passes Nothing on, so a caller can get Nothing as
            ' well as a ResultVO.
            Return CType(results(0),ResultVO)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers get no state object to tell simultaneous calls
        ''' apart.
        ''' </summary>
        Public Overloads Sub SaveCertificateAsync(ByVal DeathCertificate As DeathCertificateVO)
            Me.SaveCertificateAsync(DeathCertificate, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged as the completion event's UserState, and it is the value
        ''' CancelAsync takes to name this call.
        ''' </summary>
        Public Overloads Sub SaveCertificateAsync(ByVal DeathCertificate As DeathCertificateVO, ByVal userState As Object)
            ' The completion delegate is created once and reused for every call.
            If (Me.SaveCertificateOperationCompleted Is Nothing) Then
                Me.SaveCertificateOperationCompleted = AddressOf Me.OnSaveCertificateOperationCompleted
            End If
            ' Returns at once; the reply arrives through OnSaveCertificateOperationCompleted.
            Me.InvokeAsync("SaveCertificate", New Object() {DeathCertificate}, Me.SaveCertificateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the argument InvokeAsync hands to its callback. The cast below assumes it is an
        ''' InvokeCompletedEventArgs and throws InvalidCastException otherwise.
        ''' </summary>
        Private Sub OnSaveCertificateOperationCompleted(ByVal arg As Object)
            ' With no handler attached the result, including any error, is discarded.
            If (Not (Me.SaveCertificateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as received. A failed or
                ' cancelled call still raises the event, so the handler must check Error and
                ' Cancelled itself.
                RaiseEvent SaveCertificateCompleted(Me, New SaveCertificateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same operation shape, but the payload travels as one base64 element rather than a
        ''' structured certificate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://thrita.behdasht.gov.ir/DeathCertificate/SaveCertificateCompress", RequestNamespace:="http://thrita.behdasht.gov.ir/DeathCertificate/", ResponseNamespace:="http://thrita.behdasht.gov.ir/DeathCertificate/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCertificateCompress(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal data() As Byte) As ResultVO
            ' The bytes go out as given, base64-encoded by the serializer. Nothing in this method
            ' compresses them, so the caller must supply the payload already in the form the
            ' service expects.
            Dim results() As Object = Me.Invoke("SaveCertificateCompress", New Object() {data})
            ' Same unwrapping as SaveCertificate: the single result element is cast to ResultVO,
            ' and Nothing passes through.
            Return CType(results(0),ResultVO)
        End Function
        
        ''' <summary>
        ''' Like the one-argument SaveCertificateAsync, this passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveCertificateCompressAsync(ByVal data() As Byte)
            Me.SaveCertificateCompressAsync(data, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors SaveCertificateAsync. It builds and caches its own completion delegate, then
        ''' returns while the call runs.
        ''' </summary>
        Public Overloads Sub SaveCertificateCompressAsync(ByVal data() As Byte, ByVal userState As Object)
            If (Me.SaveCertificateCompressOperationCompleted Is Nothing) Then
                Me.SaveCertificateCompressOperationCompleted = AddressOf Me.OnSaveCertificateCompressOperationCompleted
            End If
            Me.InvokeAsync("SaveCertificateCompress", New Object() {data}, Me.SaveCertificateCompressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completed call to SaveCertificateCompressCompleted on the same terms as
        ''' OnSaveCertificateOperationCompleted, discarding it when no handler is attached.
        ''' </summary>
        Private Sub OnSaveCertificateCompressOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCertificateCompressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCertificateCompressCompleted(Me, New SaveCertificateCompressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending call started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Both async methods pass their userState to InvokeAsync, so either kind of pending
            ' call can be named here. Its completion handler then forwards the Cancelled flag.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Null or empty gives False; otherwise the string must be an absolute URI or the Uri
        ''' constructor throws. The host match ignores case.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string throws UriFormatException, which propagates to the
            ' constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port comes from the URI, or from the scheme's default when none is written. So an
            ' http localhost URL with no port gives 80 and is not treated as local; 1024 is the
            ' lowest port that qualifies.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other host returns False, including a numeric loopback address, since only the
            ' host name is compared.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Element names come from property names with their case kept, so renaming a property changes
    ''' what the service receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class DeathCertificateVO
        
        ''' <summary>
        ''' The serializer writes person, DeathRegistration and msgid as child elements in
        ''' declaration order. A property left Nothing is omitted from the XML rather than sent
        ''' empty.
        ''' </summary>
        Private personField As personDemographicVO
        
        ''' <summary>
        ''' Holds a DeathRegistrationVO reference. This class does not check that it is set before
        ''' the certificate is sent.
        ''' </summary>
        Private deathRegistrationField As DeathRegistrationVO
        
        Private msgidField As messageIdentifierVO
        
        ''' <summary>
        ''' Setters store the reference as given, so changes made through that object after
        ''' assignment still show up in the serialized request.
        ''' </summary>
        Public Property person() As personDemographicVO
            Get
                Return Me.personField
            End Get
            Set
                Me.personField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DeathRegistration is capitalized while person and msgid are not. Each becomes the exact
        ''' element name, and XML names are case-sensitive.
        ''' </summary>
        Public Property DeathRegistration() As DeathRegistrationVO
            Get
                Return Me.deathRegistrationField
            End Get
            Set
                Me.deathRegistrationField = value
            End Set
        End Property
        
        Public Property msgid() As messageIdentifierVO
            Get
                Return Me.msgidField
            End Get
            Set
                Me.msgidField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Serialized as three string elements named after the properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class DO_CODED_TEXT
        
        ''' <summary>
        ''' All three strings are optional to this class, and Nothing in any of them leaves its
        ''' element out when serialized.
        ''' </summary>
        Private valueField As String
        
        Private terminology_idField As String
        
        Private coded_stringField As String
        
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside this setter, value is the setter's parameter, which hides the property of
                ' the same name. So this stores the incoming string and does not call the property
                ' again.
                Me.valueField = value
            End Set
        End Property
        
        Public Property terminology_id() As String
            Get
                Return Me.terminology_idField
            End Get
            Set
                Me.terminology_idField = value
            End Set
        End Property
        
        Public Property coded_string() As String
            Get
                Return Me.coded_stringField
            End Get
            Set
                Me.coded_stringField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply from both save operations; a field is Nothing when the service omits its element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class ResultVO
        
        ''' <summary>
        ''' Filled from the reply by the serializer. Nothing in this class relates ErrorMessage to
        ''' the two identifiers, so a caller reads all three and decides what a reply means.
        ''' </summary>
        Private errorMessageField As String
        
        Private compositionUIDField As String
        
        Private patientUIDField As String
        
        ''' <summary>
        ''' Reply elements are matched by exact name: ErrorMessage and CompositionUID are
        ''' capitalized but patientUID is not. A reply using other casing leaves the field Nothing.
        ''' </summary>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property CompositionUID() As String
            Get
                Return Me.compositionUIDField
            End Get
            Set
                Me.compositionUIDField = value
            End Set
        End Property
        
        Public Property patientUID() As String
            Get
                Return Me.patientUIDField
            End Get
            Set
                Me.patientUIDField = value
            End Set
        End Property
    End Class
End Namespace

Namespace EHR_DC

    ''' <summary>
    ''' The deceased person: names, parents, identity papers, birth and living place.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class personDemographicVO
        
        ''' <summary>
        ''' Every member is optional to this class. Strings and nested objects alike start as
        ''' Nothing and are omitted from the request until set.
        ''' </summary>
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private father_FirstNameField As String
        
        Private father_LastNameField As String
        
        Private mother_FirstNameField As String
        
        Private mother_LastNameField As String
        
        ''' <summary>
        ''' Gender, nationality and birth-date accuracy are coded texts rather than plain strings,
        ''' so each one carries value, terminology_id and coded_string.
        ''' </summary>
        Private genderField As DO_CODED_TEXT
        
        Private nationalityField As DO_CODED_TEXT
        
        Private iDCardNumberField As String
        
        ''' <summary>
        ''' Kept as a string, so leading zeros survive and no length or format is enforced here.
        ''' </summary>
        Private nationalCodeField As String
        
        ''' <summary>
        ''' IDIssueArea and livingPlaceArea share the HighLevelAreaVO type but are separate
        ''' references. Assigning one object to both sends the same place twice.
        ''' </summary>
        Private iDIssueAreaField As HighLevelAreaVO
        
        ''' <summary>
        ''' The birth date travels only as DO_DATE's ISOString text. No DateTime conversion or
        ''' validation happens on this path.
        ''' </summary>
        Private birthDateField As DO_DATE
        
        Private birthdateAccuracyField As DO_CODED_TEXT
        
        Private livingPlaceAreaField As HighLevelAreaVO
        
        Private postalCodeField As String
        
        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property Father_FirstName() As String
            Get
                Return Me.father_FirstNameField
            End Get
            Set
                Me.father_FirstNameField = value
            End Set
        End Property
        
        Public Property Father_LastName() As String
            Get
                Return Me.father_LastNameField
            End Get
            Set
                Me.father_LastNameField = value
            End Set
        End Property
        
        Public Property Mother_FirstName() As String
            Get
                Return Me.mother_FirstNameField
            End Get
            Set
                Me.mother_FirstNameField = value
            End Set
        End Property
        
        Public Property Mother_LastName() As String
            Get
                Return Me.mother_LastNameField
            End Get
            Set
                Me.mother_LastNameField = value
            End Set
        End Property
        
        Public Property gender() As DO_CODED_TEXT
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
            End Set
        End Property
        
        Public Property nationality() As DO_CODED_TEXT
            Get
                Return Me.nationalityField
            End Get
            Set
                Me.nationalityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is IDCardNumber, taken from the public property; the private field's
        ''' different casing has no effect on the XML.
        ''' </summary>
        Public Property IDCardNumber() As String
            Get
                Return Me.iDCardNumberField
            End Get
            Set
                Me.iDCardNumberField = value
            End Set
        End Property
        
        Public Property nationalCode() As String
            Get
                Return Me.nationalCodeField
            End Get
            Set
                Me.nationalCodeField = value
            End Set
        End Property
        
        Public Property IDIssueArea() As HighLevelAreaVO
            Get
                Return Me.iDIssueAreaField
            End Get
            Set
                Me.iDIssueAreaField = value
            End Set
        End Property
        
        Public Property birthDate() As DO_DATE
            Get
                Return Me.birthDateField
            End Get
            Set
                Me.birthDateField = value
            End Set
        End Property
        
        Public Property birthdateAccuracy() As DO_CODED_TEXT
            Get
                Return Me.birthdateAccuracyField
            End Get
            Set
                Me.birthdateAccuracyField = value
            End Set
        End Property
        
        Public Property livingPlaceArea() As HighLevelAreaVO
            Get
                Return Me.livingPlaceAreaField
            End Get
            Set
                Me.livingPlaceAreaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the identifiers above, this is a plain string and is sent without normalization.
        ''' </summary>
        Public Property postalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An identifier with the body that assigned it, the one that issued it and its type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class DO_IDENTIFIER
        
        ''' <summary>
        ''' Four independent strings. The class neither requires id to be set nor ties type to any
        ''' list of values.
        ''' </summary>
        Private assignerField As String
        
        Private issuerField As String
        
        Private idField As String
        
        Private typeField As String
        
        Public Property assigner() As String
            Get
                Return Me.assignerField
            End Get
            Set
                Me.assignerField = value
            End Set
        End Property
        
        Public Property issuer() As String
            Get
                Return Me.issuerField
            End Get
            Set
                Me.issuerField = value
            End Set
        End Property
        
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The organization that registers the death.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class OrganizationVO
        
        ''' <summary>
        ''' The ID element nests a full DO_IDENTIFIER, while Name is a plain string element beside
        ''' it.
        ''' </summary>
        Private iDField As DO_IDENTIFIER
        
        Private nameField As String
        
        ''' <summary>
        ''' Property ID and field iDField differ in case and suffix. VB names are case-insensitive,
        ''' so the suffix is what keeps them distinct.
        ''' </summary>
        Public Property ID() As DO_IDENTIFIER
            Get
                Return Me.iDField
            End Get
            Set
                Me.iDField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A date sent as its ISO text, for example 20130512.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class DO_DATE
        
        ''' <summary>
        ''' The text is stored and sent exactly as assigned. Nothing here parses it, pads it or
        ''' checks that it forms a real date.
        ''' </summary>
        Private iSOStringField As String
        
        Public Property ISOString() As String
            Get
                Return Me.iSOStringField
            End Get
            Set
                Me.iSOStringField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A place from province down to village, each level a coded text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class HighLevelAreaVO
        
        ''' <summary>
        ''' No rule ties the levels together: any subset may be set, and a city need not lie in the
        ''' province given. Levels left Nothing are omitted from the XML.
        ''' </summary>
        Private provinceField As DO_CODED_TEXT
        
        Private cityField As DO_CODED_TEXT
        
        Private districtField As DO_CODED_TEXT
        
        Private townField As DO_CODED_TEXT
        
        Private ruralAreaField As DO_CODED_TEXT
        
        Private villageField As DO_CODED_TEXT
        
        Public Property Province() As DO_CODED_TEXT
            Get
                Return Me.provinceField
            End Get
            Set
                Me.provinceField = value
            End Set
        End Property
        
        Public Property City() As DO_CODED_TEXT
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property District() As DO_CODED_TEXT
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property
        
        Public Property Town() As DO_CODED_TEXT
            Get
                Return Me.townField
            End Get
            Set
                Me.townField = value
            End Set
        End Property
        
        Public Property RuralArea() As DO_CODED_TEXT
            Get
                Return Me.ruralAreaField
            End Get
            Set
                Me.ruralAreaField = value
            End Set
        End Property
        
        Public Property Village() As DO_CODED_TEXT
            Get
                Return Me.villageField
            End Get
            Set
                Me.villageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' When and where the death happened and its causes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class BasicDeathDetailsVO
        
        ''' <summary>
        ''' Like the birth date, the death date is only text held in a DO_DATE.
        ''' </summary>
        Private deathDateField As DO_DATE
        
        Private deathLocationField As DO_CODED_TEXT
        
        ''' <summary>
        ''' An array of CauseVO with no fixed length. Nothing omits the element, while an empty
        ''' array is written as an empty Cause element.
        ''' </summary>
        Private causeField As CauseVO()
        
        Public Property DeathDate() As DO_DATE
            Get
                Return Me.deathDateField
            End Get
            Set
                Me.deathDateField = value
            End Set
        End Property
        
        Public Property DeathLocation() As DO_CODED_TEXT
            Get
                Return Me.deathLocationField
            End Get
            Set
                Me.deathLocationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Get returns the stored array itself, so changing its items changes what will be
        ''' serialized. Set likewise keeps the caller's array rather than a copy.
        ''' </summary>
        Public Property Cause() As CauseVO()
            Get
                Return Me.causeField
            End Get
            Set
                Me.causeField = value
            End Set
        End Property
    End Class
End Namespace
