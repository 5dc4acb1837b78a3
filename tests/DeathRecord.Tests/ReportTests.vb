Imports System.Xml.Linq

''' <summary>
''' frmReport: the XML and InfoPath exports and the sending of records to the certificate service.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly db As New TestDb
    ''' <summary>
    ''' VB initialises fields in declaration order, so db already exists, with its folder, when the
    ''' service is given its folder.
    ''' </summary>
    Private ReadOnly service As New CertificateService.Service(IO.Path.Combine(db.Folder, "service"))

    Public Sub New()
        ' The reports need a stored region. The Tehran and Rey names end up in the export file
        ' name checked in Export.
        db.Execute("INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES ('تهران', 'ري', '')")
        service.Start()
        ' The tests' runner does not read the program's app.config, so the setting is given here.
        Global.DeathRecord.My.MySettings.Default("DeathRecord_EHR_DC_MainService") = CertificateService.Service.Address & "Service.asmx"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls Dispose after each test, so every test starts and stops its own service.
        service.Stop()
    End Sub

    ''' <summary>Runs one report type from the OK button with the dialogs answered.</summary>
    Friend Shared Function RunReport(ByVal type As String, ByVal dlg As Dialogs) As frmReport
        Dim frm As New frmReport
        frm.Show()
        frm.cmbReportType.SelectedItem = type
        frm.btnOK.PerformClick()
        ' DoEvents runs pending window messages, so work queued by the click finishes before the
        ' caller asserts.
        Application.DoEvents()
        Return frm
    End Function

    Private Function Export(ByVal type As String) As XDocument
        db.AddDeath("SerialCode", "111111111")
        db.AddDeath("SerialCode", "222222222", "Gender", "زن", "GenderCode", "2", "DeathCauseCodeM1", 801)
        ' This third record died in 1390, outside this year. The exports are expected to leave it
        ' out.
        db.AddDeath("SerialCode", "333333333", "DeathDate", "1390/05/05")
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(db.Folder, "out")).FullName
        Using dlg As New Dialogs
            dlg.Path(folder).Reply("OK")
            Using frm As frmReport = RunReport(type, dlg)
                Assert.Equal(".گزارش تكميل شد", dlg.Messages.Last)
            End Using
        End Using
        Dim file As String = IO.Directory.GetFiles(folder).Single
        ' For "XML" the expected name is "DeathReport" + "XML" + "_" + the year + " _ تهران _
        ' ري.xml".
        Assert.Equal("DeathReport" & type & "_" & Left(Calender.udfDateFarsi(Today), 4) & " _ تهران _ ري.xml", IO.Path.GetFileName(file))
        Return XDocument.Load(file)
    End Function

    <Fact>
    Public Sub XmlExportWritesTheYearsRecords()
        Dim doc As XDocument = Export("XML")
        Dim rows As List(Of XElement) = doc.Root.Elements("tblDeath").ToList
        Assert.Equal({"111111111", "222222222"}, rows.Select(Function(r) CStr(r.Element("SerialCode"))).OrderBy(Function(s) s).ToArray)
    End Sub

    <Fact>
    Public Sub InfoPathExportWritesTheYearsRecordsWithTheirItemTexts()
        Dim doc As XDocument = Export("InfoPath")
        ' The InfoPath elements are in the root's namespace, so every lookup below must carry it.
        Dim my As XNamespace = doc.Root.Name.Namespace
        Assert.Equal("myFields", doc.Root.Name.LocalName)
        Dim woman As XElement = doc.Root.Elements(my + "tblDeath").Single(Function(r) CStr(r.Element(my + "SerialCode")) = "222222222")
        Assert.Equal(2, doc.Root.Elements(my + "tblDeath").Count)
        Assert.Equal("زن", CStr(woman.Element(my + "Gender")))
        ' Cause 801 (the M1 cause set in Export) is expected as O14, and the default cause 201 as
        ' I21.
        Assert.Equal("O14", CStr(woman.Element(my + "DeathCauseICD_M1")))
        Assert.Equal("I21", CStr(woman.Element(my + "DeathCauseICD_1")))
    End Sub

    <Fact>
    Public Sub WebServiceSendsUnsentRecordsAfterTheDistrictPassword()
        ' The death place is set to Kashan of Isfahan, while the registration keeps the default of
        ' Rey of Tehran.
        Dim code As String = db.AddDeath("ProvinceDeath", "اصفهان", "ProvinceDeathCode", "10", "CityDeath", "كاشان", "CityDeathCode", "1002")
        Using dlg As New Dialogs
            ' 2302 is Rey's HealthNetworkCode in AddDeath's defaults. That district's password is
            ' taken from it.
            dlg.Type(CStr(mduDataBase.udfSetPass(2302, "ري"))).Reply("OK")
            RunReport("WebService", dlg).Dispose()
            Assert.StartsWith(".تعداد 1 ركورد", dlg.Messages.Last)
        End Using
        Dim held As XElement = service.Held.Single
        Dim row As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeath").Single
        ' ChangeFlag moves from "0" to "1" once the record is sent (compare
        ' WrongPasswordSendsNothing).
        Assert.Equal("1", row("ChangeFlag"))
        Assert.Equal(CStr(held.Attribute("PatientUID")), "ehr1.behdasht.gov.ir::" & CStr(row("DeathCode")))
        Assert.Equal(CStr(held.Attribute("CompositionUID")), "ehr1.behdasht.gov.ir::" & CStr(row("CompositionUID")))
        ' 123456789 is AddDeath's default SerialCode.
        Assert.Equal("123456789", CStr(held.Attribute("Serial")))
        Assert.Contains("Acute myocardial infarction", held.ToString)
        Assert.Contains("I21", held.ToString)
        ' Registered in Rey, of Tehran; died in Kashan, of Isfahan.
        Dim cc As XNamespace = "http://thrita.behdasht.gov.ir/ClinicalClass/"
        Dim area As Func(Of String, String) = Function(name) CStr(held.Descendants(cc + name).Single.Element(cc + "Province").Element(cc + "value"))
        Assert.Equal({"تهران", "اصفهان"}, {area("RegistrationArea"), area("DeathArea")})
        ' The stored DeathCode is expected to differ from the one AddDeath inserted, and the sent
        ' PatientUID is built from the stored one.
        Assert.NotEqual(code, row("DeathCode"))
    End Sub

    <Fact>
    Public Sub WrongPasswordSendsNothing()
        db.AddDeath()
        Using dlg As New Dialogs
            dlg.Type("1").Reply("OK")
            RunReport("WebService", dlg).Dispose()
            Assert.Equal("رمز وارد شده صحيح نمي باشد", dlg.Messages.Last)
        End Using
        Assert.Empty(service.Held)
        Assert.Equal("0", db.Scalar("SELECT ChangeFlag FROM tblDeath"))
    End Sub

    <Fact>
    Public Sub RecordWhoseSerialTheServiceHoldsStaysUnsent()
        db.AddDeath("SerialCode", "555555555")
        Using dlg As New Dialogs
            dlg.Type(CStr(mduDataBase.udfSetPass(2302, "ري"))).Reply("OK")
            RunReport("WebService", dlg).Dispose()
        End Using
        ' This second record repeats the serial that the service already holds from the first run.
        db.AddDeath("SerialCode", "555555555")
        Using dlg As New Dialogs
            dlg.Type(CStr(mduDataBase.udfSetPass(2302, "ري"))).Reply("OK")
            RunReport("WebService", dlg).Dispose()
            Assert.Contains("ErrMsg: Certificate serial number 555555555 is already registered", dlg.Messages.Last)
        End Using
        Assert.Single(service.Held)
        ' The service keeps only the first record, and the repeated one stays marked unsent.
        Assert.Equal(1L, db.Scalar("SELECT Count(*) FROM tblDeath WHERE ChangeFlag = '0'"))
    End Sub

End Class
