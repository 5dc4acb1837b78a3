''' <summary>
''' frmDeathRecord: registering, editing and deleting a death record.
''' </summary>
Public Class DeathRecordTests

    ''' <summary>
    ''' Each test gets its own TestDb, so a record saved by one test is not counted by another.
    ''' </summary>
    Private ReadOnly db As New TestDb

    Public Sub New()
        ' The region row is read when the form opens; SaveStoresTheRecordWithTheCodesShown checks
        ' that its university and network appear on the form's labels.
        db.Execute("INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES ('تهران', 'ري', '')")
    End Sub

    Friend Shared Function Open() As frmDeathRecord
        ' Show raises the form's Load before the caller sets any field.
        Dim frm As New frmDeathRecord
        frm.Show()
        Return frm
    End Function

    ''' <summary>Fills a man of Rey, urban, who died in Rey of cause 201, as a user does.</summary>
    Friend Shared Sub Fill(ByVal frm As frmDeathRecord, ByVal dlg As Dialogs, Optional ByVal serial As String = "123456789")
        ' Each field is set the way a user would enter it. A test can pass an empty serial to
        ' store a record that has none.
        With frm
            .txtDeathSerialCode.Text = serial
            .txtFirstName.Text = "علي"
            .txtLastName.Text = "احمدي"
            .txtFatherName.Text = "حسن"
            .txtFatherFamily.Text = "احمدي"
            .txtMotherName.Text = "مريم"
            .txtMotherFamily.Text = "رضايي"
            .cmbGender.SelectedIndex = 0
            .txtIdentityCode.Text = "1234"
            .cmbCityIdentity.SelectedItem = "ري"
            .txtFromDate.Text = "1340/01/01"
            ' Leaving the birth date field follows typing it, so that the form deals with the date
            ' before the later fields are set.
            LeaveField(.txtFromDate)
            .cmbCityLive.SelectedItem = "ري"
            .cmbLivingType.SelectedIndex = 0
            .cmbDistrictLive.SelectedItem = "مركزي"
            .txtPostalCode.Text = "1234567890"
            .cmbCityDeath.SelectedItem = "ري"
            .cmbDeathPlaceType.SelectedIndex = 0
            .txtRegistererName.Text = "رضا"
            .txtRegistererFamily.Text = "كريمي"
            .txtInstituteName.Text = "بيمارستان هفت تير"
            .cmbRegistererType.SelectedIndex = 0
            .cmbDiagnoseSource.SelectedIndex = 0
            ' The cause is picked last, with its picker answer queued before the click that opens
            ' the picker modally.
            dlg.Use(Ui.PickCause(2, 201))
            .btnDeathCause_1.PerformClick()
        End With
    End Sub

    Friend Shared Function Save(ByVal frm As frmDeathRecord, ByVal dlg As Dialogs) As String
        ' OK is queued for the message box that the save shows, and its text is returned, so a
        ' success and each validation failure are read the same way.
        dlg.Reply("OK")
        frm.btnSave.PerformClick()
        Return dlg.Messages.Last
    End Function

    <Fact>
    Public Sub SaveStoresTheRecordWithTheCodesShown()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            Assert.Equal("تهران", frm.lblUniversity.Text)
            Assert.Equal("ري", frm.lblHealthNetwork.Text)
            Fill(frm, dlg)
            ' The record's code is read before saving, because a successful save clears the form,
            ' as the last assertion shows.
            Dim code As String = frm.lblGUIDCode.Text
            Assert.Equal("دخيره اطلاعات انجام شد", Save(frm, dlg))
            Dim row As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeath").Single
            Assert.Equal(code, row("DeathCode"))
            Assert.Equal("123456789", row("SerialCode"))
            ' The place codes nest, each level adding two digits to its parent: university 23,
            ' network 2302, district 230201, town 23020101.
            Assert.Equal("23", row("UniversityCode"))
            Assert.Equal("2302", row("HealthNetworkCode"))
            Assert.Equal("مرد", row("Gender"))
            Assert.Equal("1", row("GenderCode"))
            Assert.Equal("داراي شناسنامه", row("HaveIdentity"))
            Assert.Equal("0", row("DeathTypeCode"))
            Assert.Equal("1340/01/01", row("BirthDate"))
            Assert.Equal({"23", "2302", "23", "2302", "23", "2302"}, {row("ProvinceIdentityCode"), row("CityIdentityCode"), row("ProvinceLiveCode"), row("CityLiveCode"), row("ProvinceDeathCode"), row("CityDeathCode")})
            Assert.Equal({"مركزي", "230201", "ري", "23020101"}, {row("DistrictLive"), row("DistrictLiveCode"), row("TownLive"), row("TownLiveCode")})
            Assert.Equal(201L, row("DeathCauseCode1"))
            ' A new record is stored with Control 0; DeleteMarksTheRecordDeleted checks that
            ' deleting sets it to 1.
            Assert.Equal(0L, row("Control"))
            Assert.Equal("", frm.txtFirstName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TwoRecordsInOneRunKeepTheirOwnPlaceCodes()
        ' A second record is entered in the same form instance, so place codes left over from the
        ' first record would show up as wrong codes in the second.
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            Fill(frm, dlg)
            Save(frm, dlg)
            Fill(frm, dlg, "987654321")
            ' The province is chosen before the city, so that Kashan is among the cities offered.
            frm.cmbProvinceDeath.SelectedItem = "اصفهان"
            frm.cmbCityDeath.SelectedItem = "كاشان"
            ' Living type 1 is filled by district, rural area and village instead of a town, and
            ' TownLive is stored as an empty string.
            frm.cmbLivingType.SelectedIndex = 1
            frm.cmbDistrictLive.SelectedItem = "كهريزك"
            frm.cmbRuralAreaLive.SelectedItem = "غني آباد"
            frm.cmbVillageLive.SelectedItem = "قلعه نو"
            Assert.Equal("دخيره اطلاعات انجام شد", Save(frm, dlg))
        End Using
        Dim second As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeath WHERE SerialCode = '987654321'").Single
        Assert.Equal({"10", "1002"}, {second("ProvinceDeathCode"), second("CityDeathCode")})
        Assert.Equal({"كهريزك", "230202", "غني آباد", "23020202", "قلعه نو"}, {second("DistrictLive"), second("DistrictLiveCode"), second("RuralAreaLive"), second("RuralAreaLiveCode"), second("VillageLive")})
        Assert.Equal("", second("TownLive"))
        ' The first record keeps its own death-city code, 2302, after the second one is saved with
        ' 1002.
        Assert.Equal("2302", db.Scalar("SELECT CityDeathCode FROM tblDeath WHERE SerialCode = '123456789'"))
    End Sub

    ''' <summary>Picks the record through "سوابق" (frmHistory) for editing.</summary>
    Friend Shared Sub PickFromHistory(ByVal frm As frmDeathRecord, ByVal dlg As Dialogs, ByVal deathCode As String)
        dlg.Use(Of frmHistory)(Sub(h)
                                   ' The row is found by its DeathCode rather than by its position
                                   ' in the grid, since the history may list other records.
                                   Dim row As DataGridViewRow = h.grdDeath.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("DeathCode").Value) = deathCode)
                                   h.grdDeath.CurrentCell = row.Cells("FirstName")
                                   h.btnEdit.PerformClick()
                               End Sub)
        frm.btnHistory.PerformClick()
    End Sub

    <Fact>
    Public Sub EditedRecordComesBackWholeAndIsSavedUnchangedButForTheEdit()
        Dim code As String
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            ' The record is saved with an empty serial; after reloading, the test checks that the
            ' serial field neither holds a digit other than zero nor raises the 9-digit warning.
            Fill(frm, dlg, "")
            ' No birth certificate, an approximate age, a rural residence and no postal code.
            frm.cmbIdentity.SelectedIndex = 1
            frm.txtFirstName.Text = "علي"
            frm.txtLastName.Text = "احمدي"
            frm.txtPostalCode.Text = ""
            ' Age index 1 enters the age instead of a birth date; 70 years, 0 months and 0 days
            ' are stored as AgeInDate "070/00/00", with BirthDateAcuracy "1".
            frm.cmbAge.SelectedIndex = 1
            frm.nudAgeYear.Value = 70
            frm.nudAgeMounth.Value = 0
            frm.nudAgeDay.Value = 0
            LeaveField(frm.nudAgeYear)
            frm.cmbLivingType.SelectedIndex = 1
            frm.cmbDistrictLive.SelectedItem = "كهريزك"
            frm.cmbRuralAreaLive.SelectedItem = "غني آباد"
            frm.cmbVillageLive.SelectedItem = "قلعه نو"
            dlg.Use(Ui.PickCause(2, 201))
            frm.btnDeathCause_1.PerformClick()
            code = frm.lblGUIDCode.Text
            Assert.Equal("دخيره اطلاعات انجام شد", Save(frm, dlg))
        End Using
        Dim before As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeath").Single
        Assert.Equal("1", before("BirthDateAcuracy"))
        Assert.Equal("070/00/00", before("AgeInDate"))

        ' A new form instance is used for the reload, so everything shown must come from the
        ' stored row and not from the first form.
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            PickFromHistory(frm, dlg, code)
            Assert.Equal(code, frm.lblGUIDCode.Text)
            Assert.Equal("فاقد شناسنامه", frm.cmbIdentity.Text)
            Assert.Equal("علي", frm.txtFirstName.Text)
            Assert.Equal(1, frm.cmbAge.SelectedIndex)
            ' The birth date worked out from the age is shown exactly as it was stored.
            Assert.Equal(before("BirthDate"), frm.txtFromDate.Text)
            Assert.Equal(70D, frm.nudAgeYear.Value)
            Assert.Equal({"ري", "كهريزك", "غني آباد", "قلعه نو"}, {frm.cmbCityLive.Text, frm.cmbDistrictLive.Text, frm.cmbRuralAreaLive.Text, frm.cmbVillageLive.Text})
            Assert.Equal("سكته قلبي حاد", frm.lblDeathCause_1.Text)
            Assert.Equal("", udfMaskString(frm.txtDeathSerialCode.Text).Replace("0", ""))
            Assert.Equal("", udfMaskString(frm.txtPostalCode.Text).Replace("0", ""))
            LeaveField(frm.txtDeathSerialCode)
            Assert.DoesNotContain("شماره سريال گواهي فوت بايد 9 رقم باشد", dlg.Messages)

            frm.btnSave.PerformClick()
            frm.txtFirstName.Text = "محمد"
            ' Yes answers the first dialog of this save, and the OK queued by Save answers the
            ' next one.
            dlg.Reply("Yes")
            Assert.Equal("دخيره اطلاعات انجام شد", Save(frm, dlg))
        End Using
        Dim after As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeath").Single
        Assert.Equal("محمد", after("FirstName"))
        ' Every column other than FirstName must match, compared with Equals, so a Long coming
        ' back as a String fails as well. Single also fails if the edit had added a second row.
        For Each column As String In before.Keys.Where(Function(k) k <> "FirstName")
            Assert.True(Equals(before(column), after(column)), column & ": " & CStr(before(column)) & " <> " & CStr(after(column)))
        Next
    End Sub

    <Fact>
    Public Sub FailedSaveOfAnEditKeepsTheStoredRecord()
        ' AddDeath returns the new record's code, and its stored first name is checked unchanged
        ' at the end.
        Dim code As String = db.AddDeath()
        ' The database refuses new rows, as a full disk would.
        db.Execute("CREATE TRIGGER refuse BEFORE INSERT ON tblDeath BEGIN SELECT RAISE(ABORT, 'refused'); END")
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            PickFromHistory(frm, dlg, code)
            frm.btnSave.PerformClick()
            frm.txtFirstName.Text = "محمد"
            dlg.Reply("Yes")
            Assert.Equal("دخيره اطلاعات با مشكل مواجه شد", Save(frm, dlg))
        End Using
        ' The edit's insert was refused, yet the stored row still has its old first name, so a
        ' failed edit leaves the earlier record in place.
        Assert.Equal("علي", db.Scalar("SELECT FirstName FROM tblDeath WHERE DeathCode = ?", code))
    End Sub

    <Fact>
    Public Sub TypedDatesAreKeptAndFlagged()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            ' The last day of a leap year, a day before the new year.
            frm.txtToDate.Text = "1399/12/30"
            LeaveField(frm.txtToDate)
            ' The typed date is kept as typed, not changed into another date.
            Assert.Equal("1399/12/30", frm.txtToDate.Text)
            ' Registered before the death.
            frm.txtRegisterDate.Text = "1399/12/01"
            LeaveField(frm.txtRegisterDate)
            ' A registration date before the death date is kept, but its field is flagged HotPink.
            Assert.Equal(Color.HotPink, frm.txtRegisterDate.BackColor)
            ' Died after today.
            frm.txtToDate.Text = Calender.udfDateFarsi(Today.AddDays(3))
            LeaveField(frm.txtToDate)
            Assert.Equal(Color.HotPink, frm.txtToDate.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteMarksTheRecordDeleted()
        Dim code As String = db.AddDeath()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            PickFromHistory(frm, dlg, code)
            ' Yes confirms the deletion; afterwards the row is still there but has Control 1, and
            ' the form is cleared.
            dlg.Reply("Yes")
            frm.btnDelete.PerformClick()
            Assert.Equal("", frm.txtFirstName.Text)
        End Using
        Assert.Equal(1L, db.Scalar("SELECT Control FROM tblDeath WHERE DeathCode = ?", code))
    End Sub

    <Fact>
    Public Sub MissingFieldShowsItsMessageAndSavesNothing()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            Fill(frm, dlg)
            ' Index -1 clears the place of death, so the save stops at that field's message and
            ' stores nothing.
            frm.cmbDeathPlaceType.SelectedIndex = -1
            Assert.Equal("محل فوت انتخاب نشده است", Save(frm, dlg))
        End Using
        Assert.Equal(0L, db.Scalar("SELECT Count(*) FROM tblDeath"))
    End Sub

    <Fact>
    Public Sub DuplicateSerialIsCaught()
        ' A record already stored with the same serial makes the save report a duplicate; the
        ' count stays at that one row.
        db.AddDeath("SerialCode", "123456789")
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            Fill(frm, dlg)
            Assert.Equal("شماره سريال گواهي فوت وارد شده تكراري است.", Save(frm, dlg))
        End Using
        Assert.Equal(1L, db.Scalar("SELECT Count(*) FROM tblDeath"))
    End Sub

    <Fact>
    Public Sub CityQuickPickSelectsTheCity()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            ' The same quick-pick list serves both city fields. Choosing a city with Enter also
            ' sets the province that the city belongs to.
            frm.btnCityDeath.PerformClick()
            frm.cmbCityList.SelectedItem = "كاشان"
            PressKey(frm.cmbCityList, ChrW(Keys.Enter))
            Assert.Equal("اصفهان", frm.cmbProvinceDeath.SelectedItem)
            Assert.Equal("كاشان", frm.cmbCityDeath.Text)
            frm.btnCityLive.PerformClick()
            frm.cmbCityList.SelectedItem = "شميرانات"
            PressKey(frm.cmbCityList, ChrW(Keys.Enter))
            Assert.Equal("شميرانات", frm.cmbCityLive.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub NewRecordClearsAWrongNationalCode()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            Fill(frm, dlg)
            frm.txtNationalCode.Text = "1111111111"
            ' Leaving the field with an invalid national code shows a message, answered with OK,
            ' and flags the field HotPink.
            dlg.Reply("OK")
            LeaveField(frm.txtNationalCode)
            Assert.Equal(Color.HotPink, frm.txtNationalCode.BackColor)
            ' New clears the flagged field, so the refilled record, which has no national code,
            ' saves normally.
            frm.btnNew.PerformClick()
            Fill(frm, dlg)
            Assert.Equal("دخيره اطلاعات انجام شد", Save(frm, dlg))
        End Using
    End Sub

End Class
