' Exports one year's death records in one of three ways chosen on the form: an XML file shaped as
' InfoPath form data, a plain DataSet XML file, or an upload of one certificate per unsent record
' to a web service. On load the form fills the region labels from tblRegion and preselects the
' first report type and the current year. btnOK_Click checks the choice and calls one report
' routine. Each routine clears and refills the shared dsDeathRecord through
' mduDataBase.cnConnection, filtering DeathDate by the chosen year, then writes a file or sends
' records. The web-service path first asks for the health network's password, and after each
' certificate the service accepts it updates that record in tblDeath so it isn't selected again.
Imports System.IO

Public Class frmReport
    ''' <summary>
    ''' Shared by all three report routines. Each one clears the tables before filling, so Tables(0)
    ''' is always the "tblDeath" table that routine just loaded.
    ''' </summary>
    Dim dsDeathRecord As New DataSet

    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The labels are filled first because the file names and udfPassHealthNetwork read them
        ' later.
        subLoadRegion()
        ' Index 0 is preselected, so a report type is chosen from the start.
        cmbReportType.SelectedIndex = 0
        ' The year item is matched against the first four characters of
        ' Calender.udfDateFarsi(Today), so the combo's items are expected to be four-character
        ' year strings in the same calendar; the LIKE filters below use the same text as a prefix.
        cmbReportYear.SelectedItem = Mid(Calender.udfDateFarsi(Today), 1, 4)
    End Sub

    ''' <summary>
    ''' Copies the region names from tblRegion into the three labels. Every row read overwrites the
    ''' labels, so with several rows the last one wins, and with none the labels keep their
    ''' design-time text. The connection is opened and closed here, so it must be closed on entry.
    ''' </summary>
    Private Sub subLoadRegion()
        Dim strSQLRegion As String = "SELECT * FROM tblRegion"
        Dim cmdSQLRegion As New System.Data.OleDb.OleDbCommand(strSQLRegion, mduDataBase.cnConnection)
        mduDataBase.cnConnection.Open()
        Dim rdrRegion As System.Data.OleDb.OleDbDataReader = cmdSQLRegion.ExecuteReader()
        Do While rdrRegion.Read
            lblUniversityName.Text = rdrRegion("University")
            lblHealthNetworkName.Text = rdrRegion("HealthNetwork")
            lblHospitalName.Text = rdrRegion("Hospital")
        Loop
        rdrRegion.Close()
        mduDataBase.cnConnection.Close()

        ' An empty hospital name hides the hospital label together with Label5.
        If lblHospitalName.Text = "" Then
            lblHospitalName.Visible = False
            Label5.Visible = False
        End If
    End Sub

#Region "Report & Site"

    ''' <summary>
    ''' Builds the InfoPath-style file. It runs a joined query that replaces lookup codes with their
    ''' texts, writes the rows as XML into a folder the user picks, then edits that XML as plain
    ''' text. It returns early with a message when no row matches the year or the dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub subInfoPathReportData()
        Dim strSQLReport As String = ""
        dsDeathRecord.Tables.Clear() : Dim da As System.Data.OleDb.OleDbDataAdapter

        ' The name joins the year and the two region names, e.g. a year item "1392" gives
        ' "DeathReportInfoPath_1392 _ <university> _ <network>.xml".
        Dim myFileAddress As String = "DeathReportInfoPath_" & cmbReportYear.SelectedItem & " _ " & lblUniversityName.Text & " _ " & lblHealthNetworkName.Text & ".xml"
        ' A "/" from the year or the region names would be read as a folder separator, so it is replaced
        ' with "-".
        myFileAddress = Replace(myFileAddress, "/", "-")

        ' Every INNER JOIN must find a match, so a record with any cause code or combo code that
        ' has no lookup row is left out of this report. tblComboItems holds several lists told
        ' apart by ComboNameCode, and the WHERE clause pins each alias to its own list (_1 to 1,
        ' _3 to 3, and so on). A ComboItemCode that appears in several lists therefore matches
        ' only its own list's row.
        strSQLReport = "SELECT tblDeath.DeathCode, tblDeath.SerialCode, tblDeath.Province, tblDeath.City, tblDeath.RecordDate, " & _
                "tblComboItems_9.ComboItem AS HaveIdentity, tblComboItems_5.ComboItem AS DeathType, " & _
                "tblDeath.FirstName, tblDeath.LastName, tblDeath.FatherName, tblDeath.FatherFamily, tblDeath.MotherName, tblDeath.MotherFamily, " & _
                "tblComboItems_1.ComboItem AS Gender, tblComboItems_3.ComboItem AS Nationality, tblDeath.IdentityCode, tblDeath.NationalCode, " & _
                "tblDeath.ProvinceIdentity, tblDeath.CityIdentity, " & _
                "tblDeath.BirthDate, tblDeath.DeathDate, tblDeath.AgeInDate, tblDeath.AgeInDay, tblDeath.ProvinceLive, tblDeath.CityLive, tblComboItems_4.ComboItem AS LivingType, tblDeath.PostalCode, " & _
                "tblDeath.ProvinceDeath, tblDeath.CityDeath, tblComboItems_6.ComboItem AS DeathPlaceType, " & _
                "tblDeath.DeathCauseCode1, tblDeathGroup_1.ItemCaption AS DeathCause_1, tblDeathGroup_1.ICD_Code AS DeathCauseICD_1, " & _
                "tblDeath.DeathCauseCode2, tblDeathGroup_2.ItemCaption AS DeathCause_2, tblDeathGroup_2.ICD_Code AS DeathCauseICD_2, " & _
                "tblDeath.DeathCauseCode3, tblDeathGroup_3.ItemCaption AS DeathCause_3, tblDeathGroup_3.ICD_Code AS DeathCauseICD_3, " & _
                "tblDeath.DeathCauseCodeM1, tblDeathGroup_M1.ItemCaption AS DeathCause_M1, tblDeathGroup_M1.ICD_Code AS DeathCauseICD_M1, " & _
                "tblDeath.DeathCauseCodeM2, tblDeathGroup_M2.ItemCaption AS DeathCause_M2, tblDeathGroup_M2.ICD_Code AS DeathCauseICD_M2, " & _
                "tblDeath.DeathCauseDesc, " & _
                "tblDeath.RegistererName, tblDeath.RegistererFamily, tblDeath.RegistererCode, tblDeath.InstituteName, " & _
                "tblComboItems_7.ComboItem AS DiagnoseSource, tblComboItems_8.ComboItem AS RegistererType, " & _
                "tblDeath.RegisterDate, tblDeath.BurialAttesterName, tblDeath.BurialAttesterFamily, tblDeath.BurialAttesterCode " & _
                "FROM (((((((((((((tblDeath " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_1 ON tblDeathGroup_1.ItemCode = tblDeath.DeathCauseCode1) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_2 ON tblDeathGroup_2.ItemCode = tblDeath.DeathCauseCode2) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_3 ON tblDeathGroup_3.ItemCode = tblDeath.DeathCauseCode3) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_M1 ON tblDeathGroup_M1.ItemCode = tblDeath.DeathCauseCodeM1) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_M2 ON tblDeathGroup_M2.ItemCode = tblDeath.DeathCauseCodeM2) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_1 ON tblComboItems_1.ComboItemCode = tblDeath.GenderCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_3 ON tblComboItems_3.ComboItemCode = tblDeath.NationalityCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_4 ON tblComboItems_4.ComboItemCode = tblDeath.LivingTypeCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_5 ON tblComboItems_5.ComboItemCode = tblDeath.DeathTypeCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_6 ON tblComboItems_6.ComboItemCode = tblDeath.DeathPlaceTypeCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_7 ON tblComboItems_7.ComboItemCode = tblDeath.DiagnoseSourceCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_8 ON tblComboItems_8.ComboItemCode = tblDeath.RegistererTypeCode) " & _
                    "INNER JOIN tblComboItems AS tblComboItems_9 ON tblComboItems_9.ComboItemCode = tblDeath.HaveIdentityCode) " & _
                "WHERE tblDeath.DeathDate LIKE ? " & _
                "AND tblComboItems_1.ComboNameCode = 1 " & _
                "AND tblComboItems_3.ComboNameCode = 3 " & _
                "AND tblComboItems_4.ComboNameCode = 4 " & _
                "AND tblComboItems_5.ComboNameCode = 5 " & _
                "AND tblComboItems_6.ComboNameCode = 6 " & _
                "AND tblComboItems_7.ComboNameCode = 7 " & _
                "AND tblComboItems_8.ComboNameCode = 8 " & _
                "AND tblComboItems_9.ComboNameCode = 9 " & _
                "ORDER BY RecordDate DESC"

        da = New OleDb.OleDbDataAdapter(strSQLReport, mduDataBase.cnConnection)
        ' OleDb binds parameters by position, so the name only labels the single ?. Appending "%"
        ' makes LIKE match any DeathDate string that starts with the year text, e.g. "1392%".
        da.SelectCommand.Parameters.AddWithValue("@DeathYear", cmbReportYear.SelectedItem & "%")
        da.Fill(dsDeathRecord, "tblDeath")

        ' Tables(0) is the table just filled, because the tables were cleared first.
        If dsDeathRecord.Tables(0).Rows.Count = 0 Then
            MsgBox(".موردي براي گزارش يافت نشد")
            Exit Sub
        End If

        Dim fbdFolderBrowser As New FolderBrowserDialog
        fbdFolderBrowser.Description = "لطفا مسير ذخيره فايل گزارش را انتخاب نماييد"

        ' Cancelling returns without writing anything; otherwise the chosen folder and the file
        ' name are joined with a backslash.
        If fbdFolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            myFileAddress = fbdFolderBrowser.SelectedPath & "\" & myFileAddress
        Else
            Exit Sub
        End If

        ' The DataSet name becomes the XML root element, which the text edits below look for as
        ' "<DeathRecord>" and "</DeathRecord>".
        dsDeathRecord.DataSetName = "DeathRecord"

        Try
            Dim fs As New System.IO.FileStream(myFileAddress, FileMode.Create)
            Dim xw As New Xml.XmlTextWriter(fs, System.Text.Encoding.UTF8)
            ' IgnoreSchema leaves out the inline schema, so the file holds only the root and one
            ' tblDeath element per row, with each column as a child element.
            dsDeathRecord.WriteXml(xw, XmlWriteMode.IgnoreSchema)
            ' Closing the writer also closes the FileStream, which must happen before the file is
            ' read back below.
            xw.Close()

            ' The text edits turn the DataSet XML into InfoPath form data, and their order
            ' matters. Removing "<DeathRecord>" and turning "</DeathRecord>" into "</myFields>"
            ' must happen before every "<" gets the "my:" prefix, and the "<my:/" repair must come
            ' last. For example, "</tblDeath>" becomes "<my:/tblDeath>" and then "</my:tblDeath>".
            ' Values are not touched because the writer escapes "<" inside text as "&lt;".
            My.Computer.FileSystem.WriteAllText(myFileAddress, Replace(My.Computer.FileSystem.ReadAllText(myFileAddress), "<DeathRecord>", ""), False)
            ' Through the two later steps, this new closing tag ends up as "</my:myFields>".
            My.Computer.FileSystem.WriteAllText(myFileAddress, Replace(My.Computer.FileSystem.ReadAllText(myFileAddress), "</DeathRecord>", "</myFields>"), False)
            ' Each step reads and rewrites the whole file with append set to False, so every pass
            ' replaces the previous content.
            My.Computer.FileSystem.WriteAllText(myFileAddress, Replace(My.Computer.FileSystem.ReadAllText(myFileAddress), "<", "<my:"), False)
            My.Computer.FileSystem.WriteAllText(myFileAddress, Replace(My.Computer.FileSystem.ReadAllText(myFileAddress), "<my:/", "</my:"), False)
            ' The text in lblInfopathAddress.Tag, set outside this routine, is placed in front of
            ' the edited content. The file ends with "</my:myFields>" but no longer has an opening
            ' root tag of its own, so any opening element must come from this text.
            My.Computer.FileSystem.WriteAllText(myFileAddress, lblInfopathAddress.Tag & My.Computer.FileSystem.ReadAllText(myFileAddress), False)

            MsgBox(".گزارش تكميل شد")

        Catch ex As Exception
            ' Any failure from creating the file to the last edit lands here. A file already
            ' written stays in the folder as far as it got.
            MsgBox(".تهيه گزارش با مشكل مواجه شد")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the plain export: every tblDeath column of the year's records, with codes left as
    ''' stored. There are no joins, so no record is dropped for a missing lookup. The steps match
    ''' the InfoPath routine up to closing the writer, and the result is ordinary DataSet XML with
    ''' root DeathRecord and one tblDeath element per row, with no text edits afterwards.
    ''' </summary>
    Private Sub subXMLReportData()
        Dim strSQLReport As String = ""
        dsDeathRecord.Tables.Clear() : Dim da As System.Data.OleDb.OleDbDataAdapter

        Dim myFileAddress As String = "DeathReportXML_" & cmbReportYear.SelectedItem & " _ " & lblUniversityName.Text & " _ " & lblHealthNetworkName.Text & ".xml"
        myFileAddress = Replace(myFileAddress, "/", "-")

        strSQLReport = "SELECT * " & _
                "FROM tblDeath " & _
                "WHERE tblDeath.DeathDate  LIKE ? " & _
                "ORDER BY RecordDate DESC"

        da = New OleDb.OleDbDataAdapter(strSQLReport, mduDataBase.cnConnection)
        da.SelectCommand.Parameters.AddWithValue("@DeathYear", cmbReportYear.SelectedItem & "%")
        da.Fill(dsDeathRecord, "tblDeath")

        If dsDeathRecord.Tables(0).Rows.Count = 0 Then
            MsgBox(".موردي براي گزارش يافت نشد")
            Exit Sub
        End If

        Dim fbdFolderBrowser As New FolderBrowserDialog
        fbdFolderBrowser.Description = "لطفا مسير ذخيره فايل گزارش را انتخاب نماييد"

        If fbdFolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            myFileAddress = fbdFolderBrowser.SelectedPath & "\" & myFileAddress
        Else
            Exit Sub
        End If

        dsDeathRecord.DataSetName = "DeathRecord"
        Try

            Dim fs As New System.IO.FileStream(myFileAddress, FileMode.Create)
            Dim xw As New Xml.XmlTextWriter(fs, System.Text.Encoding.UTF8)
            dsDeathRecord.WriteXml(xw, XmlWriteMode.IgnoreSchema)
            xw.Close()

            MsgBox(".گزارش تكميل شد")

        Catch ex As Exception
            MsgBox(".تهيه گزارش با مشكل مواجه شد")
        End Try
    End Sub

#End Region

#Region "WebService"

    ''' <summary>
    ''' Dispatches on the selected item's text, so the combo's items must be exactly "WebService",
    ''' "InfoPath" or "XML"; any other text does nothing. Only the web-service upload is guarded by
    ''' the network password.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not udfCheckItem() Then Exit Sub

        If cmbReportType.SelectedItem = "WebService" Then
            If udfPassHealthNetwork() Then
                subWebServiceReportData()
            End If

        ElseIf cmbReportType.SelectedItem = "InfoPath" Then
            subInfoPathReportData()

        ElseIf cmbReportType.SelectedItem = "XML" Then
            subXMLReportData()

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns True without asking when no health network name is shown. Otherwise it looks up the
    ''' network's code, asks for the password and compares it as a number with udfSetPass(code,
    ''' name). A mismatch, a non-numeric entry or an empty one shows a message and returns False,
    ''' the default value when a Boolean function is exited. Cancel gives an empty string, which
    ''' CDbl rejects.
    ''' </summary>
    Private Function udfPassHealthNetwork() As Boolean
        Dim intHealthNetworkCode As Integer

        If lblHealthNetworkName.Text <> "" Then
            ' Quotes in the name are doubled so the name stays a single SQL string literal.
            intHealthNetworkCode = udfSQLScalar("SELECT HealthNetworkCode FROM tblHealthNetwork WHERE HealthNetwork = '" & Replace(lblHealthNetworkName.Text, "'", "''") & "'", mduDataBase.cnConnection)
            Try
                If CDbl(InputBox("لطفا رمز ورود شهرستان را وارد نماييد")) <> udfSetPass(intHealthNetworkCode, lblHealthNetworkName.Text) Then
                    MsgBox("رمز وارد شده صحيح نمي باشد")
                    Exit Function
                End If
            Catch ex As Exception
                MsgBox("رمز وارد شده صحيح نمي باشد")
                Exit Function
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns False when nothing is selected, and also opens the report-type list and puts focus
    ''' on it.
    ''' </summary>
    Private Function udfCheckItem() As Boolean
        If cmbReportType.SelectedIndex = -1 Then
            MsgBox("لطفا موضوع گزارش را انتخاب نماييد")
            cmbReportType.DroppedDown = True
            cmbReportType.Select()
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' Sends each of the year's unsent records (ChangeFlag '0') to
    ''' EHR_DC.MainService.SaveCertificate as a DeathCertificateVO. Records that fail to convert are
    ''' skipped. Records the service rejects are listed in one message at the end. Accepted records
    ''' are marked as sent in tblDeath along with the IDs the service returned. Progress is shown in
    ''' lblRecordCount and lblRecordSent.
    ''' </summary>
    Private Sub subWebServiceReportData()
        Dim strSQLReport As String = ""
        dsDeathRecord.Tables.Clear() : Dim da As System.Data.OleDb.OleDbDataAdapter

        ' The five tblDeathGroup joins each bring an ICD_Code and a DieReasonEngDesc column, and
        ' the loop reads them by alias-qualified names such as "tblDeathGroup_1.ICD_Code". A
        ' record missing any of its five cause rows is not selected.
        strSQLReport = "SELECT tblDeath.*, tblDeathGroup_1.ICD_Code, tblDeathGroup_1.DieReasonEngDesc, tblDeathGroup_2.ICD_Code, " & _
                "tblDeathGroup_2.DieReasonEngDesc, tblDeathGroup_3.ICD_Code, tblDeathGroup_3.DieReasonEngDesc, " & _
                "tblDeathGroup_M1.ICD_Code, tblDeathGroup_M1.DieReasonEngDesc, tblDeathGroup_M2.ICD_Code, " & _
                "tblDeathGroup_M2.DieReasonEngDesc " & _
                "FROM (((((tblDeath " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_1 ON tblDeath.DeathCauseCode1 = tblDeathGroup_1.ItemCode) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_2 ON tblDeath.DeathCauseCode2 = tblDeathGroup_2.ItemCode) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_3 ON tblDeath.DeathCauseCode3 = tblDeathGroup_3.ItemCode) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_M1 ON tblDeath.DeathCauseCodeM1 = tblDeathGroup_M1.ItemCode) " & _
                    "INNER JOIN tblDeathGroup AS tblDeathGroup_M2 ON tblDeath.DeathCauseCodeM2 = tblDeathGroup_M2.ItemCode) " & _
                "WHERE tblDeath.ChangeFlag = '0' AND tblDeath.DeathDate LIKE ? " & _
                "ORDER BY RecordDate DESC"
        da = New OleDb.OleDbDataAdapter(strSQLReport, mduDataBase.cnConnection)
        da.SelectCommand.Parameters.AddWithValue("@DeathYear", cmbReportYear.SelectedItem & "%")
        da.Fill(dsDeathRecord, "tblDeath")

        If dsDeathRecord.Tables(0).Rows.Count = 0 Then
            MsgBox(".مورد جديدي براي گزارش يافت نشد")
            Exit Sub
        End If

        lblRecordCount.Text = dsDeathRecord.Tables(0).Rows.Count & " ركورد جديد يافت شد"
        ' Tag serves as this run's running count of records that were sent and then updated
        ' locally, starting at 0.
        lblRecordSent.Tag = 0

        ' Besides the listed codes, 3 marks a certificate the service rejected. No summary message
        ' follows for 3 because those records are reported through strError. A later code
        ' overwrites an earlier one, so the summary reflects the last problem seen.
        Dim intResult As Integer = 0 '0 = No Error, 1 = Error in get Data & make File, 2= Send Error
        Dim strError As String = ""

        Try
            ' One certificate object is reused for every row. Its nested objects are replaced at
            ' the top of each pass, so values from the previous record don't carry over into the
            ' parts rebuilt there.
            Dim deathCertificateVo As New EHR_DC.DeathCertificateVO
            Dim serviceEHRProvider As New EHR_DC.MainService
            Dim resultPacket As EHR_DC.ResultVO
            ' Seven slots, 0 to 6. Slots 1 to 5 are refilled for every record, and slot 0 holds an
            ' extra cause only for death type codes 2 and 3. Slot 6 is never set, so it stays
            ' Nothing.
            Dim causes(6) As EHR_DC.CauseVO

            ' The query already limited rows to ChangeFlag '0'; the check inside repeats that test
            ' on the in-memory row.
            For intRow As Integer = 0 To dsDeathRecord.Tables("tblDeath").Rows.Count - 1
                If dsDeathRecord.Tables(0).Rows(intRow).Item("ChangeFlag") = "0" Then

                    deathCertificateVo.msgid = New EHR_DC.messageIdentifierVO
                    deathCertificateVo.person = New EHR_DC.personDemographicVO
                    deathCertificateVo.person.birthDate = New EHR_DC.DO_DATE
                    deathCertificateVo.person.IDIssueArea = New EHR_DC.HighLevelAreaVO
                    deathCertificateVo.person.livingPlaceArea = New EHR_DC.HighLevelAreaVO
                    deathCertificateVo.DeathRegistration = New EHR_DC.DeathRegistrationVO
                    deathCertificateVo.DeathRegistration.BasicDeathDetails = New EHR_DC.BasicDeathDetailsVO
                    deathCertificateVo.DeathRegistration.BasicDeathDetails.DeathDate = New EHR_DC.DO_DATE
                    deathCertificateVo.DeathRegistration.RegistrationArea = New EHR_DC.HighLevelAreaVO
                    deathCertificateVo.DeathRegistration.DeathArea = New EHR_DC.HighLevelAreaVO
                    deathCertificateVo.DeathRegistration.BurialAttesterDetails = New EHR_DC.healthcareProviderVO
                    deathCertificateVo.DeathRegistration.OrganizationRegistrer = New EHR_DC.OrganizationVO
                    deathCertificateVo.DeathRegistration.CertificateIssueDate = New EHR_DC.DO_DATE
                    deathCertificateVo.DeathRegistration.SourceOfNotification = New EHR_DC.DO_CODED_TEXT

                    Try
                        ' Both IDs use the same fixed system identifier text and differ only in
                        ' their type.
                        deathCertificateVo.msgid.systemId = _Identifier("MOHME_IT", "MOHME_IT", "ehr1.behdasht.gov.ir::YOUR-SYSTEM-ID", "system_ID")
                        deathCertificateVo.msgid.healthCareFacility = _Identifier("MOHME_IT", "MOHME_IT", "ehr1.behdasht.gov.ir::YOUR-SYSTEM-ID", "healthcare_Org_ID")

                        ' The IDs from an earlier send go out only when DeathCode contains
                        ' strmduDomainName. Otherwise msgid has no CompositionUID or PatienUID.
                        If InStr(dsDeathRecord.Tables(0).Rows(intRow).Item("DeathCode"), strmduDomainName) <> 0 Then
                            deathCertificateVo.msgid.CompositionUID = dsDeathRecord.Tables(0).Rows(intRow).Item("CompositionUID")
                            deathCertificateVo.msgid.PatienUID = dsDeathRecord.Tables(0).Rows(intRow).Item("DeathCode")
                        End If

                        ' Fields are copied straight from the row. Any failure here, such as a
                        ' value that can't convert to the target type, goes to the inner Catch and
                        ' skips the record.
                        deathCertificateVo.DeathRegistration.CertificateSerialNumber = dsDeathRecord.Tables(0).Rows(intRow).Item("SerialCode")
                        ' RegistrationArea comes from the University, HealthNetwork and Hospital
                        ' columns stored on the record itself, not from the labels on the form.
                        deathCertificateVo.DeathRegistration.RegistrationArea.Province = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("University"), _
                                                                                 dsDeathRecord.Tables(0).Rows(intRow).Item("UniversityCode"), "Death_Local")
                        deathCertificateVo.DeathRegistration.RegistrationArea.City = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("HealthNetwork"), _
                                                                                 dsDeathRecord.Tables(0).Rows(intRow).Item("HealthNetworkCode"), "Death_Local")
                        deathCertificateVo.DeathRegistration.RegistrationArea.District = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("Hospital"), _
                                                                                 dsDeathRecord.Tables(0).Rows(intRow).Item("HospitalCode"), "Death_Local")
                        deathCertificateVo.person.firstName = dsDeathRecord.Tables(0).Rows(intRow).Item("FirstName")
                        deathCertificateVo.person.lastName = dsDeathRecord.Tables(0).Rows(intRow).Item("LastName")
                        deathCertificateVo.person.Mother_FirstName = dsDeathRecord.Tables(0).Rows(intRow).Item("MotherName")
                        deathCertificateVo.person.Mother_LastName = dsDeathRecord.Tables(0).Rows(intRow).Item("MotherFamily")
                        deathCertificateVo.person.Father_FirstName = dsDeathRecord.Tables(0).Rows(intRow).Item("FatherName")
                        deathCertificateVo.person.Father_LastName = dsDeathRecord.Tables(0).Rows(intRow).Item("FatherFamily")
                        ' _CodedText returns Nothing for an empty code, so a field without a code
                        ' is left out of the certificate rather than sent with an empty code.
                        deathCertificateVo.person.gender = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("Gender"), _
                                                                        dsDeathRecord.Tables(0).Rows(intRow).Item("GenderCode"), "ISO 22220")
                        deathCertificateVo.person.nationality = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("Nationality"), _
                                                                        dsDeathRecord.Tables(0).Rows(intRow).Item("NationalityCode"), "ISO 22220")
                        deathCertificateVo.person.IDCardNumber = dsDeathRecord.Tables(0).Rows(intRow).Item("IdentityCode")
                        deathCertificateVo.person.nationalCode = dsDeathRecord.Tables(0).Rows(intRow).Item("NationalCode")
                        deathCertificateVo.person.IDIssueArea.Province = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("ProvinceIdentity"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("ProvinceIdentityCode"), "Death_Local")
                        deathCertificateVo.person.IDIssueArea.City = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("CityIdentity"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("CityIdentityCode"), "Death_Local")
                        ' Each stored date passes through Calender.udfDateEng and then
                        ' udfChangeDateToEng, which packs it into eight characters with the year
                        ' first.
                        deathCertificateVo.person.birthDate.ISOString = udfChangeDateToEng(Calender.udfDateEng(dsDeathRecord.Tables(0).Rows(intRow).Item("BirthDate")))
                        deathCertificateVo.DeathRegistration.BasicDeathDetails.DeathDate.ISOString = udfChangeDateToEng(Calender.udfDateEng(dsDeathRecord.Tables(0).Rows(intRow).Item("DeathDate")))

                        ' BirthDateAcuracy "1" marks the birth date as estimated; any other value
                        ' sends it as accurate.
                        If dsDeathRecord.Tables(0).Rows(intRow).Item("BirthDateAcuracy") = "1" Then
                            deathCertificateVo.person.birthdateAccuracy = _CodedText("Estimated", "EEE", "ISO_13606")
                        Else
                            deathCertificateVo.person.birthdateAccuracy = _CodedText("Accurate", "AAA", "ISO_13606")
                        End If

                        deathCertificateVo.person.livingPlaceArea.Province = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("ProvinceLive"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("ProvinceLiveCode"), "Death_Local")
                        deathCertificateVo.person.livingPlaceArea.City = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("CityLive"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("CityLiveCode"), "Death_Local")

                        deathCertificateVo.person.livingPlaceArea.District = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("DistrictLive"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("DistrictLiveCode"), "Death_Local")
                        deathCertificateVo.person.livingPlaceArea.Town = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("TownLive"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("TownLiveCode"), "Death_Local")
                        deathCertificateVo.person.livingPlaceArea.RuralArea = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("RuralAreaLive"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("RuralAreaLiveCode"), "Death_Local")
                        deathCertificateVo.person.livingPlaceArea.Village = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("VillageLive"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("VillageLiveCode"), "Death_Local")

                        ' This replaces the RuralArea value set from RuralAreaLive just above, so
                        ' the living type is what goes out in that field.
                        deathCertificateVo.person.livingPlaceArea.RuralArea = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("LivingType"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("LivingTypeCode"), "Death_Local")
                        deathCertificateVo.person.postalCode = dsDeathRecord.Tables(0).Rows(intRow).Item("PostalCode")
                        ' The home phone number is kept in the form's Tag and is not placed in the
                        ' certificate.
                        Me.Tag = dsDeathRecord.Tables(0).Rows(intRow).Item("HomeTel")

                        deathCertificateVo.DeathRegistration.DeathArea.Province = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("ProvinceDeath"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("ProvinceDeathCode"), "Death_Local")
                        deathCertificateVo.DeathRegistration.DeathArea.City = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("CityDeath"), _
                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("CityDeathCode"), "Death_Local")

                        deathCertificateVo.DeathRegistration.BasicDeathDetails.DeathLocation = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("DeathPlaceType"), _
                                                                             dsDeathRecord.Tables(0).Rows(intRow).Item("DeathPlaceTypeCode"), "Death_Local")

                        ' Slot 0 is cleared first so an extra cause from the previous record is
                        ' not sent again. Death type code 2 adds a still-birth cause with code
                        ' "901", and code 3 adds a pregnancy-related cause with code "O26.9". Any
                        ' other type leaves the slot empty.
                        causes(0) = Nothing
                        If dsDeathRecord.Tables(0).Rows(intRow).Item("DeathTypeCode") = 2 Then
                            causes(0) = New EHR_DC.CauseVO
                            causes(0).Cause = _CodedText("Still Born", "901", "Death_Local")
                            causes(0).Status = _CodedText("DeathCause_DeathType", "DeathType", "Death_Local")
                        ElseIf dsDeathRecord.Tables(0).Rows(intRow).Item("DeathTypeCode") = 3 Then
                            causes(0) = New EHR_DC.CauseVO
                            causes(0).Cause = _CodedText("Pregnancy-related Condition, unspecified", "O26.9", "Death_Local")
                            causes(0).Status = _CodedText("DeathCause_Preg", "DeathType", "Death_Local")
                        End If

                        ' Slots 1 to 5 pair each joined cause with a status that names its
                        ' position: "1", "2" and "3" for the first three cause fields, and "M1"
                        ' and "M2" for the other two.
                        causes(1) = New EHR_DC.CauseVO
                        causes(1).Cause = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_1.DieReasonEngDesc"), _
                                                                                dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_1.ICD_Code"), "Death_Local")
                        causes(1).Status = _CodedText("DeathCause_1", "1", "Death_Local")

                        causes(2) = New EHR_DC.CauseVO
                        causes(2).Cause = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_2.DieReasonEngDesc"), _
                                                                                dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_2.ICD_Code"), "Death_Local")
                        causes(2).Status = _CodedText("DeathCause_2", "2", "Death_Local")

                        causes(3) = New EHR_DC.CauseVO
                        causes(3).Cause = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_3.DieReasonEngDesc"), _
                                                                                dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_3.ICD_Code"), "Death_Local")
                        causes(3).Status = _CodedText("DeathCause_3", "3", "Death_Local")

                        causes(4) = New EHR_DC.CauseVO
                        causes(4).Cause = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_M1.DieReasonEngDesc"), _
                                                                                dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_M1.ICD_Code"), "Death_Local")
                        causes(4).Status = _CodedText("DeathCause_M1", "M1", "Death_Local")

                        causes(5) = New EHR_DC.CauseVO
                        causes(5).Cause = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_M2.DieReasonEngDesc"), _
                                                                                dsDeathRecord.Tables(0).Rows(intRow).Item("tblDeathGroup_M2.ICD_Code"), "Death_Local")
                        causes(5).Status = _CodedText("DeathCause_M2", "M2", "Death_Local")

                        ' The same array object is assigned for every record; it is refilled
                        ' before each send.
                        deathCertificateVo.DeathRegistration.BasicDeathDetails.Cause = causes

                        deathCertificateVo.DeathRegistration.Comment = dsDeathRecord.Tables(0).Rows(intRow).Item("DeathCauseDesc")

                        ' Doctors and specialists get a med_council identifier and midwives a
                        ' midwife_council one, both carrying RegistererCode. The other listed
                        ' types send a fixed "000000" with type "null", told apart only by the
                        ' issuer text. A type not listed leaves ID unset on this pass's new
                        ' OrganizationVO.
                        Select Case dsDeathRecord.Tables(0).Rows(intRow).Item("RegistererType")
                            Case "پزشك"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("med_council", "med_council", _
                                                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("RegistererCode"), "med_id")
                            Case "پزشك متخصص"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("med_council", "med_council", _
                                                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("RegistererCode"), "med_id")
                            Case "ماما"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("midwife_council", "midwife_council", _
                                                                                                            dsDeathRecord.Tables(0).Rows(intRow).Item("RegistererCode"), "midwife_id")
                            Case "رابط بهداشت"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("", "Volenteer", _
                                                                                                            "000000", "null")
                            Case "ساير كارشناسان شبكه"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("", "Other personel", _
                                                                                                           "000000", "null")
                            Case "دانشجو يا انترن"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("", "Medical Student", _
                                                                                                            "000000", "null")
                            Case "بهورز"
                                deathCertificateVo.DeathRegistration.OrganizationRegistrer.ID = _Identifier("", "Behvarz", _
                                                                                                            "000000", "null")
                        End Select

                        deathCertificateVo.DeathRegistration.SourceOfNotification = _CodedText(dsDeathRecord.Tables(0).Rows(intRow).Item("DiagnoseSource"), _
                                                                                 dsDeathRecord.Tables(0).Rows(intRow).Item("DiagnoseSourceCode"), "Death_Local")

                        deathCertificateVo.DeathRegistration.CertificateIssueDate.ISOString = udfChangeDateToEng(Calender.udfDateEng(dsDeathRecord.Tables(0).Rows(intRow).Item("RegisterDate")))
                        deathCertificateVo.DeathRegistration.OrganizationRegistrer.Name = dsDeathRecord.Tables(0).Rows(intRow).Item("InstituteName")
                        ' Replaces the object created at the top of the pass; the three fields
                        ' below are the only ones set on it.
                        deathCertificateVo.DeathRegistration.BurialAttesterDetails = New EHR_DC.healthcareProviderVO
                        deathCertificateVo.DeathRegistration.BurialAttesterDetails.firstName = dsDeathRecord.Tables(0).Rows(intRow).Item("BurialAttesterName")
                        deathCertificateVo.DeathRegistration.BurialAttesterDetails.lastName = dsDeathRecord.Tables(0).Rows(intRow).Item("BurialAttesterFamily")
                        deathCertificateVo.DeathRegistration.BurialAttesterDetails.identifier = _Identifier("med_council", "med_council", _
                                                                                                    dsDeathRecord.Tables(0).Rows(intRow).Item("BurialAttesterCode"), "med_id")

                    Catch ex As Exception
                        ' The message goes only to the debug output. The user sees the general
                        ' failure message at the end unless a later code replaces 1.
                        Debug.Print(ex.Message)
                        intResult = 1
                        ' A certificate that couldn't be made whole isn't sent; the record stays unsent.
                        Continue For
                    End Try

                    ' The call sits outside the inner Try, so a failure to reach the service falls
                    ' to the outer Catch. That ends the whole loop and sets intResult to 2, while
                    ' records already sent stay marked.
                    resultPacket = serviceEHRProvider.SaveCertificate(deathCertificateVo)

                    ' An empty ErrorMessage counts as acceptance.
                    If resultPacket.ErrorMessage = "" Then
                        'Update SQL Data
                        strSQLReport = "UPDATE tblDeath SET ChangeFlag = '1', " & _
                                        "DeathCode = '" & Replace(Replace(resultPacket.patientUID, strmduDomainName, ""), "'", "''") & "', " & _
                                        "CompositionUID = '" & Replace(Replace(resultPacket.CompositionUID, strmduDomainName, ""), "'", "''") & "' " & _
                                        "WHERE DeathCode = '" & Replace(dsDeathRecord.Tables(0).Rows(intRow).Item("DeathCode").ToString(), "'", "''") & "'"

                        ' The row is found by the DeathCode read before the send. Both returned
                        ' IDs are stored with strmduDomainName removed and quotes doubled. The
                        ' sent counter grows only when this local update succeeds.
                        If udfSQLCommand(strSQLReport, mduDataBase.cnConnection) Then
                            lblRecordSent.Tag += 1
                            lblRecordSent.Text = lblRecordSent.Tag & " ركورد جديد با موفقيت ارسال شد"
                        Else
                            ' When the local update fails, ChangeFlag stays '0' even though the
                            ' service accepted the record, so the record is selected and sent
                            ' again on the next run.
                            MsgBox("به روز رساني اطلاعات با مشكل مواجه شده است")
                        End If
                    Else
                        ' Only the in-memory row is flagged, and tblDeath keeps '0', so the
                        ' rejected record is selected again on the next run. Its DeathCode and the
                        ' service's message are added to strError.
                        dsDeathRecord.Tables(0).Rows(intRow).Item("ChangeFlag") = "1"
                        intResult = 3

                        strError += vbCr & "Err: " & dsDeathRecord.Tables(0).Rows(intRow).Item("DeathCode") & vbCr & _
                        "ErrMsg: " & resultPacket.ErrorMessage & vbCr

                    End If
                End If
            Next

            ' All rejections are shown together once the loop ends.
            If strError <> "" Then MsgBox("ارسال اطلاعات با خطا مواجه شده است" & vbCr & strError)

        Catch ex As Exception
            intResult = 2
        End Try

        If intResult = 0 Then
            ' The count is every record fetched for the year, the same figure shown in
            ' lblRecordCount.
            MsgBox(".تعداد " & dsDeathRecord.Tables(0).Rows.Count & " ركورد بروي سرويس وب با موفقيت ارسال  شد")
        ElseIf intResult = 1 Then
            MsgBox(".تهيه گزارش با مشكل مواجه شد")
        ElseIf intResult = 2 Then
            MsgBox(".ارسال گزارش با مشكل مواجه شد")
        End If
    End Sub

    ''' <summary>
    ''' Wraps a display text, its code and the name of its coding system in one coded-text object.
    ''' An empty code yields Nothing even when value is set, which lets callers leave uncoded fields
    ''' out.
    ''' </summary>
    Private Function _CodedText(ByVal value As String, ByVal code As String, ByVal terminologyId As String) As EHR_DC.DO_CODED_TEXT

        If code = "" Then Return Nothing
        Dim obj As New EHR_DC.DO_CODED_TEXT
        obj.value = value
        obj.coded_string = code
        obj.terminology_id = terminologyId
        Return obj
    End Function

    ''' <summary>
    ''' Fills the four identifier fields exactly as given. No value is checked, so empty assigner
    ''' texts and the "000000" id are sent as they are.
    ''' </summary>
    Private Function _Identifier(ByVal assigner As String, ByVal issuer As String, ByVal id As String, ByVal type As String) As EHR_DC.DO_IDENTIFIER
        Dim obj As New EHR_DC.DO_IDENTIFIER
        obj.assigner = assigner
        obj.issuer = issuer
        obj.id = id
        obj.type = type
        Return obj
    End Function

    ''' <summary>
    ''' Reorders a date made of two fields and a four-character year into eight characters with the
    ''' year first, padding a one-character field with "0". IsNumeric on two-character slices tells
    ''' whether a field has one or two characters. For example, "05/09/2013" gives "2013" &amp; "05"
    ''' &amp; "09". "5/9/2013" fails at "5/", so the first field becomes "05"; then "9/" fails, so
    ''' the year is read from position 5 and "09" is built, giving "20130509" again.
    ''' </summary>
    Private Function udfChangeDateToEng(ByVal strDate As String) As String
        Dim strDateEng As String

        If IsNumeric(Mid(strDate, 1, 2)) Then
            strDateEng = Mid(strDate, 1, 2)
            If IsNumeric(Mid(strDate, 4, 2)) Then
                strDateEng = Mid(strDate, 7, 4) & strDateEng & Mid(strDate, 4, 2)
            Else
                ' Second field has one character: "05/9/2013" reads the year from position 6 and
                ' gives "20130509".
                strDateEng = Mid(strDate, 6, 4) & strDateEng & "0" & Mid(strDate, 4, 1)
            End If
        Else
            ' First field has one character, so every later position shifts left by one.
            strDateEng = "0" & Mid(strDate, 1, 1)
            If IsNumeric(Mid(strDate, 3, 2)) Then
                strDateEng = Mid(strDate, 6, 4) & strDateEng & Mid(strDate, 3, 2)
            Else
                strDateEng = Mid(strDate, 5, 4) & strDateEng & "0" & Mid(strDate, 3, 1)
            End If
        End If

        Return strDateEng
    End Function

    ''' <summary>
    ''' Lays out eight characters as two, two and four, separated by slashes, e.g. "05092013"
    ''' becomes "05/09/2013". It expects the four-character year last, while udfChangeDateToEng
    ''' returns the year first.
    ''' </summary>
    Private Function udfChangeDateToFarsi(ByVal strDateEng As String) As String
        Dim strDateFarsi(4) As String

        strDateFarsi(0) = Mid(strDateEng, 1, 2)
        strDateFarsi(1) = "/"
        strDateFarsi(2) = Mid(strDateEng, 3, 2)
        strDateFarsi(3) = "/"
        strDateFarsi(4) = Mid(strDateEng, 5, 4)

        Return String.Concat(strDateFarsi)
    End Function

#End Region


End Class
