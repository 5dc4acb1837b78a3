''' <summary>
''' frmDeathRecord: registering, editing and deleting a death record.
''' </summary>
Public Class DeathRecordTests

    Private ReadOnly db As New TestDb

    Public Sub New()
        db.Execute("INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES ('تهران', 'ري', '')")
    End Sub

    Private Shared Function Open() As frmDeathRecord
        Dim frm As New frmDeathRecord
        frm.Show()
        Return frm
    End Function

    ''' <summary>Fills a man of Rey, urban, who died in Rey of cause 201, as a user does.</summary>
    Friend Shared Sub Fill(ByVal frm As frmDeathRecord, ByVal dlg As Dialogs, Optional ByVal serial As String = "123456789")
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
            dlg.Use(Ui.PickCause(2, 201))
            .btnDeathCause_1.PerformClick()
        End With
    End Sub

    Private Function Save(ByVal frm As frmDeathRecord, ByVal dlg As Dialogs) As String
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
            Dim code As String = frm.lblGUIDCode.Text
            Assert.Equal("دخيره اطلاعات انجام شد", Save(frm, dlg))
            Dim row As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeath").Single
            Assert.Equal(code, row("DeathCode"))
            Assert.Equal("123456789", row("SerialCode"))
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
            Assert.Equal(0L, row("Control"))
            Assert.Equal("", frm.txtFirstName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TwoRecordsInOneRunKeepTheirOwnPlaceCodes()
        Using dlg As New Dialogs, frm As frmDeathRecord = Open()
            Fill(frm, dlg)
            Save(frm, dlg)
            Fill(frm, dlg, "987654321")
            frm.cmbProvinceDeath.SelectedItem = "اصفهان"
            frm.cmbCityDeath.SelectedItem = "كاشان"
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
        Assert.Equal("2302", db.Scalar("SELECT CityDeathCode FROM tblDeath WHERE SerialCode = '123456789'"))
    End Sub

End Class
