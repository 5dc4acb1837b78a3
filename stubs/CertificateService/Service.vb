' Stand-in for the ministry's death-certificate SOAP service, which can't be had here. It listens on
' http://localhost:8733/DeathCertificate/Service.asmx and answers the SOAP 1.1 SaveCertificate
' operation, the one the program calls, doing the service's work: it keeps each certificate it
' accepts as an XML file in the folder it is given, gives the person and the composition new ids
' prefixed ehr1.behdasht.gov.ir::, keeps the ids a re-sent certificate carries in its msgid, and
' answers an ErrorMessage for a certificate serial number it already holds under other ids.
' Start: mono CertificateService.exe <folder>
Imports System.Net

Public Class Service

    Public Const Address As String = "http://localhost:8733/DeathCertificate/"
    Private Const Domain As String = "ehr1.behdasht.gov.ir::"
    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared ReadOnly Dc As XNamespace = "http://thrita.behdasht.gov.ir/DeathCertificate/"
    Private Shared ReadOnly Cc As XNamespace = "http://thrita.behdasht.gov.ir/ClinicalClass/"

    Private ReadOnly folder As String
    Private ReadOnly listener As New HttpListener

    Public Shared Sub Main(ByVal args() As String)
        Dim svc As New Service(If(args.Length > 0, args(0), "certificates"))
        svc.Start()
        Console.WriteLine("Listening on " & Address & "Service.asmx")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub New(ByVal folder As String)
        Me.folder = folder
        IO.Directory.CreateDirectory(folder)
        listener.Prefixes.Add(Address)
    End Sub

    Public Sub Start()
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        worker.Start()
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Private Sub Listen()
        Do While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim answer As XElement
            Try
                Dim request As XDocument = XDocument.Load(context.Request.InputStream)
                answer = SaveCertificate(request.Descendants(Dc + "DeathCertificate").Single)
            Catch ex As Exception
                context.Response.StatusCode = 500
                answer = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
            End Try
            Dim envelope As New XDocument(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap), New XElement(Soap + "Body", answer)))
            context.Response.ContentType = "text/xml; charset=utf-8"
            Dim body() As Byte = Text.Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' The certificates held, as their stored files: each the sent certificate with the ids it is
    ''' kept under.
    ''' </summary>
    Public Function Held() As List(Of XElement)
        Return IO.Directory.GetFiles(folder, "*.xml").Select(Function(f) XElement.Load(f)).ToList
    End Function

    Private Function SaveCertificate(ByVal certificate As XElement) As XElement
        Dim serial As String = CStr(certificate.Descendants(Cc + "CertificateSerialNumber").FirstOrDefault)
        Dim msgid As XElement = certificate.Element(Cc + "msgid")
        Dim patientUID As String = CStr(msgid?.Element(Cc + "PatienUID"))
        Dim compositionUID As String = CStr(msgid?.Element(Cc + "CompositionUID"))
        Dim result As New XElement(Dc + "SaveCertificateResult")

        SyncLock Me
            Dim same As XElement = Held.FirstOrDefault(Function(c) CStr(c.Attribute("Serial")) = serial)
            If same IsNot Nothing AndAlso (CStr(same.Attribute("PatientUID")) <> patientUID OrElse CStr(same.Attribute("CompositionUID")) <> compositionUID) Then
                result.Add(New XElement(Cc + "ErrorMessage", "Certificate serial number " & serial & " is already registered under " & CStr(same.Attribute("PatientUID"))))
                Return New XElement(Dc + "SaveCertificateResponse", result)
            End If
            If String.IsNullOrEmpty(patientUID) Then patientUID = Domain & Guid.NewGuid.ToString
            If String.IsNullOrEmpty(compositionUID) Then compositionUID = Domain & Guid.NewGuid.ToString
            Dim stored As New XElement("Certificate", New XAttribute("Serial", If(serial, "")), New XAttribute("PatientUID", patientUID), _
                                       New XAttribute("CompositionUID", compositionUID), certificate)
            stored.Save(IO.Path.Combine(folder, compositionUID.Replace(Domain, "") & ".xml"))
        End SyncLock

        result.Add(New XElement(Cc + "CompositionUID", compositionUID), New XElement(Cc + "patientUID", patientUID))
        Return New XElement(Dc + "SaveCertificateResponse", result)
    End Function

End Class
