' Defines plain data classes that XmlSerializer maps to XML types in one fixed namespace,
' describing a death registration message: the message identity, the providers involved, coded
' causes, a time value and the registration record. DeathRegistrationVO ties the others together
' by holding OrganizationVO, HighLevelAreaVO, healthcareProviderVO, DO_DATE and
' BasicDeathDetailsVO references. Each property only reads or writes one private field, so null or
' out-of-range values pass through unchecked. The two event-argument classes carry the object
' array returned when an asynchronous save finishes, and their Result property checks for failure
' or cancellation before casting element zero to ResultVO.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EHR_DC
    
    ''' <summary>
    ''' XmlType places this class in the fixed namespace, so changing that namespace stops the
    ''' serializer from matching the XML the service sends or expects. With no XmlElement
    ''' attributes, each public property name is used as the element name, casing included, so
    ''' renaming systemId or PatienUID changes the wire format. DebuggerStepThrough makes the
    ''' debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class messageIdentifierVO
        
        ''' <summary>
        ''' Holds the sending system's identifier as a DO_IDENTIFIER object; it stays Nothing until
        ''' set, and XmlSerializer then omits the element.
        ''' </summary>
        Private systemIdField As DO_IDENTIFIER
        
        Private healthCareFacilityField As DO_IDENTIFIER
        
        ''' <summary>
        ''' Holds the patient's key as a plain string, with no format check, so whatever the caller
        ''' sets is serialized unchanged.
        ''' </summary>
        Private patienUIDField As String
        
        Private compositionUIDField As String
        
        ''' <summary>
        ''' Reuses healthcareProviderVO, so the author of a composition is described with the same
        ''' name, specialty, identifier and role fields as the other providers in this file.
        ''' </summary>
        Private composerField As healthcareProviderVO
        
        Public Property systemId() As DO_IDENTIFIER
            Get
                Return Me.systemIdField
            End Get
            Set
                Me.systemIdField = value
            End Set
        End Property
        
        Public Property healthCareFacility() As DO_IDENTIFIER
            Get
                Return Me.healthCareFacilityField
            End Get
            Set
                Me.healthCareFacilityField = value
            End Set
        End Property
        
        Public Property PatienUID() As String
            Get
                Return Me.patienUIDField
            End Get
            Set
                Me.patienUIDField = value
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
        
        Public Property Composer() As healthcareProviderVO
            Get
                Return Me.composerField
            End Get
            Set
                Me.composerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one person acting in a care or registration role. It is shared by
    ''' messageIdentifierVO.Composer and by the two provider properties of DeathRegistrationVO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class healthcareProviderVO
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' fullName is stored on its own; nothing here builds it from firstName and lastName, so
        ''' callers must keep the three values consistent themselves.
        ''' </summary>
        Private fullNameField As String
        
        Private specialtyField As DO_CODED_TEXT
        
        ''' <summary>
        ''' Identifies the provider with a DO_IDENTIFIER object rather than a string, matching how
        ''' systems and facilities are identified in messageIdentifierVO.
        ''' </summary>
        Private identifierField As DO_IDENTIFIER
        
        ''' <summary>
        ''' Role and specialty are both coded text, so each carries a coded value instead of free
        ''' text.
        ''' </summary>
        Private roleField As DO_CODED_TEXT
        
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
        
        Public Property fullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        Public Property specialty() As DO_CODED_TEXT
            Get
                Return Me.specialtyField
            End Get
            Set
                Me.specialtyField = value
            End Set
        End Property
        
        Public Property identifier() As DO_IDENTIFIER
            Get
                Return Me.identifierField
            End Get
            Set
                Me.identifierField = value
            End Set
        End Property
        
        Public Property role() As DO_CODED_TEXT
            Get
                Return Me.roleField
            End Get
            Set
                Me.roleField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a coded cause with a coded status; both properties are independent and either may be
    ''' left as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class CauseVO
        
        Private causeField As DO_CODED_TEXT
        
        Private statusField As DO_CODED_TEXT
        
        Public Property Cause() As DO_CODED_TEXT
            Get
                Return Me.causeField
            End Get
            Set
                Me.causeField = value
            End Set
        End Property
        
        Public Property Status() As DO_CODED_TEXT
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a time both as one ISO string and as separate integer parts. No code here keeps the
    ''' two forms in step, so setting ISOString does not change day, hour, minute or second, and the
    ''' reverse is also true.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class DO_TIME
        
        Private iSOStringField As String
        
        ''' <summary>
        ''' The integer parts cannot be Nothing. A part the caller never sets reads as 0 and is
        ''' still written to the XML as 0, so an unset hour cannot be told apart from hour zero.
        ''' </summary>
        Private dayField As Integer
        
        Private hourField As Integer
        
        Private minuteField As Integer
        
        Private secondField As Integer
        
        Public Property ISOString() As String
            Get
                Return Me.iSOStringField
            End Get
            Set
                Me.iSOStringField = value
            End Set
        End Property
        
        Public Property day() As Integer
            Get
                Return Me.dayField
            End Get
            Set
                Me.dayField = value
            End Set
        End Property
        
        Public Property hour() As Integer
            Get
                Return Me.hourField
            End Get
            Set
                Me.hourField = value
            End Set
        End Property
        
        Public Property minute() As Integer
            Get
                Return Me.minuteField
            End Get
            Set
                Me.minuteField = value
            End Set
        End Property
        
        Public Property second() As Integer
            Get
                Return Me.secondField
            End Get
            Set
                Me.secondField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Aggregates a single death registration: who notified and who registered it, when the
    ''' certificate was issued, where it was registered and where the death occurred, the
    ''' certificate serial number, a free comment and the core death details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.4927"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://thrita.behdasht.gov.ir/ClinicalClass/")>  _
    Public Class DeathRegistrationVO
        
        ''' <summary>
        ''' Source of the notification as coded text, the same representation used for provider
        ''' roles and causes.
        ''' </summary>
        Private sourceOfNotificationField As DO_CODED_TEXT
        
        ''' <summary>
        ''' The registering organization is kept apart from IndividualRegistrer, so one record can
        ''' name both the body and the person who entered it.
        ''' </summary>
        Private organizationRegistrerField As OrganizationVO
        
        Private certificateIssueDateField As DO_DATE
        
        ''' <summary>
        ''' RegistrationArea and DeathArea share the HighLevelAreaVO type but are separate
        ''' references; setting one does not fill the other.
        ''' </summary>
        Private registrationAreaField As HighLevelAreaVO
        
        Private deathAreaField As HighLevelAreaVO
        
        ''' <summary>
        ''' The individual registrar and the burial attester are both healthcareProviderVO;
        ''' assigning the same instance to both makes later edits through one property visible
        ''' through the other.
        ''' </summary>
        Private individualRegistrerField As healthcareProviderVO
        
        Private burialAttesterDetailsField As healthcareProviderVO
        
        ''' <summary>
        ''' Serial number kept as a string, so leading zeros or mixed characters survive
        ''' serialization unchanged.
        ''' </summary>
        Private certificateSerialNumberField As String
        
        Private commentField As String
        
        ''' <summary>
        ''' Points to the core details of the death, held in BasicDeathDetailsVO rather than
        ''' repeated here.
        ''' </summary>
        Private basicDeathDetailsField As BasicDeathDetailsVO
        
        Public Property SourceOfNotification() As DO_CODED_TEXT
            Get
                Return Me.sourceOfNotificationField
            End Get
            Set
                Me.sourceOfNotificationField = value
            End Set
        End Property
        
        Public Property OrganizationRegistrer() As OrganizationVO
            Get
                Return Me.organizationRegistrerField
            End Get
            Set
                Me.organizationRegistrerField = value
            End Set
        End Property
        
        Public Property CertificateIssueDate() As DO_DATE
            Get
                Return Me.certificateIssueDateField
            End Get
            Set
                Me.certificateIssueDateField = value
            End Set
        End Property
        
        Public Property RegistrationArea() As HighLevelAreaVO
            Get
                Return Me.registrationAreaField
            End Get
            Set
                Me.registrationAreaField = value
            End Set
        End Property
        
        Public Property DeathArea() As HighLevelAreaVO
            Get
                Return Me.deathAreaField
            End Get
            Set
                Me.deathAreaField = value
            End Set
        End Property
        
        Public Property IndividualRegistrer() As healthcareProviderVO
            Get
                Return Me.individualRegistrerField
            End Get
            Set
                Me.individualRegistrerField = value
            End Set
        End Property
        
        Public Property BurialAttesterDetails() As healthcareProviderVO
            Get
                Return Me.burialAttesterDetailsField
            End Get
            Set
                Me.burialAttesterDetailsField = value
            End Set
        End Property
        
        Public Property CertificateSerialNumber() As String
            Get
                Return Me.certificateSerialNumberField
            End Get
            Set
                Me.certificateSerialNumberField = value
            End Set
        End Property
        
        Public Property Comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
        
        Public Property BasicDeathDetails() As BasicDeathDetailsVO
            Get
                Return Me.basicDeathDetailsField
            End Get
            Set
                Me.basicDeathDetailsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous SaveCertificate call to its completion handler, along
    ''' with the error, cancellation flag and user state passed to the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveCertificateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the raw result array exactly as handed to the constructor; Result reads only its
        ''' first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, so outside code only receives these objects
        ''' in handlers and never builds them itself.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ResultVO
            Get
                ' RaiseExceptionIfNecessary throws if the call failed, wrapping the stored error
                ' in a TargetInvocationException, or throws InvalidOperationException if the call
                ' was cancelled, so a broken call never yields a value.
                Me.RaiseExceptionIfNecessary
                ' The reply object is expected at index 0; CType turns a Nothing element into a
                ' Nothing ResultVO and throws InvalidCastException if the element is of another
                ' type.
                Return CType(Me.results(0),ResultVO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as SaveCertificateCompletedEventArgs, carrying the ResultVO of the asynchronous
    ''' SaveCertificateCompress call instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveCertificateCompressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result after a failed or cancelled call throws instead of returning, so handlers
        ''' should check Error and Cancelled first when they must not throw.
        ''' </summary>
        Public ReadOnly Property Result() As ResultVO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResultVO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for handlers that receive SaveCertificateCompletedEventArgs; sender is typed
    ''' Object and may be any raising object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub SaveCertificateCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCertificateCompletedEventArgs)
    
    ''' <summary>
    ''' Signature for handlers that receive SaveCertificateCompressCompletedEventArgs, keeping the
    ''' compressed save's results separate from the plain save's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4927")>  _
    Public Delegate Sub SaveCertificateCompressCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCertificateCompressCompletedEventArgs)
    
End Namespace
