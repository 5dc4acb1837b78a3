<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window: its start, the region registration, passwords, backup, restore, transfer and
''' help.
''' </summary>
Public Class MainFormTests

    ''' <summary>
    ''' Each test gets its own fresh database, as in HistoryTests.
    ''' </summary>
    Private ReadOnly db As New TestDb

    ''' <summary>Starts the main window as the program does, answering the date question.</summary>
    Friend Shared Function StartMain(ByVal dlg As Dialogs) As frmMain
        Dim frm As New frmMain
        ' The Yes is queued before Show because the date question comes up while the window opens.
        ' The test below asserts it is the first message.
        dlg.Reply("Yes")
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub StartShowsPersianDateAndOffersTheLevels()
        Using dlg As New Dialogs
            Using frm As frmMain = StartMain(dlg)
                Assert.StartsWith("آيا تاريخ و زمان نمايش داده شده صحيح مي باشد", dlg.Messages(0))
                Assert.Equal(Calender.udfDateFarsi(Today), frm.lblDate.Text)
                ' A Persian-calendar year in the current era starts with 14, unlike a Gregorian
                ' year, so this confirms udfDateFarsi converted the date.
                Assert.StartsWith("14", frm.lblDate.Text)
                Assert.Equal({"دانشگاه", "مركز شهرستان", "بيمارستان"}, frm.cmbLevel.Items.Cast(Of String).ToArray)
                Assert.True(frm.cmbLevel.Visible)
                Assert.Equal({"<نامشخص>", "اصفهان", "تهران", "_ستاد وزارت بهداشت"}, frm.cmbUniversity.Items.Cast(Of String).ToArray)
            End Using
        End Using
    End Sub

    Private Function Region() As Object()
        ' Single requires tblRegion to hold exactly one row. Its values are compared in the column
        ' order University, HealthNetwork, Hospital.
        Return db.Rows("SELECT * FROM tblRegion").Single.Values.ToArray
    End Function

    <Fact>
    Public Sub RegionIsStoredAndReloadedFixed()
        Using dlg As New Dialogs
            Using frm As frmMain = StartMain(dlg)
                frm.cmbLevel.SelectedItem = "مركز شهرستان"
                ' The OK is queued for the refusal shown when the "<نامشخص>" item is chosen. The
                ' selection then goes back to -1.
                dlg.Reply("OK")
                frm.cmbUniversity.SelectedItem = "<نامشخص>"
                Assert.Equal("مقدار انتخاب شده صحيح نمي باشد", dlg.Messages.Last)
                Assert.Equal(-1, frm.cmbUniversity.SelectedIndex)
                frm.cmbUniversity.SelectedItem = "تهران"
                ' At the county level, the Yes is queued for the confirmation that comes with the
                ' health network choice. After it, the region is stored with an empty Hospital.
                dlg.Reply("Yes")
                frm.cmbHealthNetwork.SelectedItem = "ري"
            End Using
            Assert.Equal(New Object() {"تهران", "ري", ""}, Region())
            ' This second start uses the same Dialogs, and StartMain queues the date answer again.
            ' The stored region is then loaded fixed: the university combo is disabled and the
            ' level combo is hidden.
            Using frm As frmMain = StartMain(dlg)
                Assert.False(frm.cmbUniversity.Enabled)
                Assert.Equal({"تهران", "ري"}, {frm.cmbUniversity.SelectedItem, frm.cmbHealthNetwork.SelectedItem})
                Assert.False(frm.cmbLevel.Visible)
                ' The record form is closed as soon as it appears. The test expects no dialog to
                ' be left without a queued answer on the way.
                dlg.Use(Of frmDeathRecord)(Sub(f) f.Close())
                frm.btnDeathRecord.PerformClick()
                Assert.Equal(0, dlg.Unanswered)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub HospitalRegionIsStored()
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            frm.cmbLevel.SelectedItem = "بيمارستان"
            frm.cmbUniversity.SelectedItem = "تهران"
            frm.cmbHealthNetwork.SelectedItem = "ري"
            ' At the hospital level the confirmation comes only with the hospital choice, one step
            ' later than at the county level.
            dlg.Reply("Yes")
            frm.cmbHospital.SelectedItem = "بيمارستان هفت تير"
            Assert.False(frm.cmbHospital.Enabled)
        End Using
        Assert.Equal(New Object() {"تهران", "ري", "بيمارستان هفت تير"}, Region())
    End Sub

    ''' <summary>Opens a password list from the menu item, answering its question; returns each name with its password.</summary>
    Private Shared Function PasswordList(ByVal dlg As Dialogs, ByVal item As ToolStripMenuItem, ByVal answer As String) As Dictionary(Of String, String)
        ' The list is keyed by the grid's first column and holds the second column's text. A
        ' repeated name would overwrite the earlier entry.
        Dim list As New Dictionary(Of String, String)
        ' Type answers the input box that the menu item opens. The handler reads the grid and then
        ' closes the form, so PerformClick returns.
        dlg.Type(answer).Use(Of frmPassword)(Sub(f)
                                                 For Each row As DataGridViewRow In f.grdPassList.Rows
                                                     list(CStr(row.Cells(0).Value)) = CStr(row.Cells(1).Value)
                                                 Next
                                                 f.Close()
                                             End Sub)
        item.PerformClick()
        Return list
    End Function

    <Fact>
    Public Sub PasswordListsShowThePasswordsTheChecksAccept()
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            ' The university password list is reached from the last university item, with 123123
            ' as its code.
            frm.cmbUniversity.SelectedItem = "_ستاد وزارت بهداشت"
            Dim universities As Dictionary(Of String, String) = PasswordList(dlg, frm.mnuPassUniversity, "123123")
            Assert.Equal({"<نامشخص>", "اصفهان", "تهران"}, universities.Keys.ToArray)
            ' 23 is Tehran's UniversityCode in AddDeath's defaults. The shown password is
            ' udfSetPass of that code and the name.
            Assert.Equal(CStr(udfSetPass(23, "تهران")), universities("تهران"))

            frm.cmbUniversity.SelectedItem = "تهران"
            ' Each level's password opens the next level's list: Tehran's password opens the
            ' districts, and Rey's opens the hospitals.
            Dim districts As Dictionary(Of String, String) = PasswordList(dlg, frm.mnuPassHealthNetwork, universities("تهران"))
            Assert.Equal({"تهران", "ري", "شميرانات"}, districts.Keys.ToArray)

            frm.cmbHealthNetwork.SelectedItem = "ري"
            Dim hospitals As Dictionary(Of String, String) = PasswordList(dlg, frm.mnuPassHospital, districts("ري"))
            Assert.Equal({"بيمارستان هفت تير"}, hospitals.Keys.ToArray)
            Assert.Equal(CStr(udfSetPass(230201, "بيمارستان هفت تير")), hospitals("بيمارستان هفت تير"))
            Assert.Equal(0, dlg.Unanswered)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordAndWrongAccessCodeAreRefused()
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            frm.cmbUniversity.SelectedItem = "_ستاد وزارت بهداشت"
            ' A wrong code at the university level gives the code message. The two wrong passwords
            ' below give the password message once each.
            dlg.Type("123").Reply("OK")
            frm.mnuPassUniversity.PerformClick()
            Assert.Equal("كد وارد شده صحيح نمي باشد", dlg.Messages.Last)
            frm.cmbUniversity.SelectedItem = "تهران"
            dlg.Type("1").Reply("OK")
            frm.mnuPassHealthNetwork.PerformClick()
            frm.cmbHealthNetwork.SelectedItem = "ري"
            dlg.Type("1").Reply("OK")
            frm.mnuPassHospital.PerformClick()
            Assert.Equal(2, dlg.Messages.Where(Function(m) m = "رمز وارد شده صحيح نمي باشد").Count)
            Assert.DoesNotContain(dlg.Messages, Function(m) m = "فرم مشاهده رمز ورود")
        End Using
    End Sub

    <Fact>
    Public Sub BackupIsACopyThatOpensAsADatabase()
        db.AddDeath()
        Dim backup As String = IO.Path.Combine(db.Folder, "backup.mdb")
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            ' Path answers the save dialog with the backup file's location.
            dlg.Path(backup)
            frm.mnuBackupMake.PerformClick()
        End Using
        ' Reading the copy with SQLite shows it is a usable database holding the one record.
        Assert.Equal(1L, TestDb.RowsIn(backup, "SELECT Count(*) AS n FROM tblDeath").Single()("n"))
    End Sub

    <Fact>
    Public Sub ReceivingADistrictsFileAddsItsRecords()
        Dim district As String = TestDb.Create(IO.Path.Combine(db.Folder, "district.mdb"))
        ' The district file holds d1 and d2. The install holds one record of its own.
        TestDb.ExecuteIn(district, "INSERT INTO tblDeath (DeathCode, FirstName) VALUES ('d1', 'زهرا'), ('d2', 'مريم')")
        db.AddDeath()
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            dlg.Path(district)
            frm.mnuRestoreHealthNetwork.PerformClick()
        End Using
        ' Restoring adds both district rows, so 1 + 2 = 3. The district file keeps its own two
        ' rows.
        Assert.Equal(3L, db.Scalar("SELECT Count(*) FROM tblDeath"))
        Assert.Equal("مريم", db.Scalar("SELECT FirstName FROM tblDeath WHERE DeathCode = 'd2'"))
        Assert.Equal(2L, TestDb.RowsIn(district, "SELECT Count(*) AS n FROM tblDeath").Single()("n"))
    End Sub

    ''' <summary>
    ''' Rey's own install: its region registered and two records of this year entered through the
    ''' record form. Returns its database file; the program is left pointed at it.
    ''' </summary>
    Private Function ReysDatabase() As String
        Dim rey As String = TestDb.Create(IO.Path.Combine(db.Folder, "rey.mdb"))
        TestDb.ExecuteIn(rey, "INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES ('تهران', 'ري', '')")
        ' The program is pointed at Rey's file so that the record form saves into it.
        TestDb.Connect(rey)
        Using dlg As New Dialogs, frm As frmDeathRecord = DeathRecordTests.Open()
            DeathRecordTests.Fill(frm, dlg, "111111111")
            DeathRecordTests.Save(frm, dlg)
            DeathRecordTests.Fill(frm, dlg, "222222222")
            frm.txtFirstName.Text = "زهرا"
            DeathRecordTests.Save(frm, dlg)
        End Using
        Return rey
    End Function

    ''' <summary>Kashan's install: its region, two records of its own and one of Rey from an earlier year.</summary>
    Private Sub KashansInstall()
        db.Execute("INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES ('اصفهان', 'كاشان', '')")
        db.AddDeath("University", "اصفهان", "UniversityCode", "10", "HealthNetwork", "كاشان", "HealthNetworkCode", "1002")
        db.AddDeath("University", "اصفهان", "UniversityCode", "10", "HealthNetwork", "كاشان", "HealthNetworkCode", "1002", "FirstName", "سارا")
        ' This Rey record is dated 1400/01/01, outside the current year, so the year-limited
        ' transfer is expected to leave it as it is.
        db.AddDeath("DeathCode", "earlier", "RecordDate", "1400/01/01")
    End Sub

    ''' <summary>
    ''' At Kashan's install, runs the data transfer of frmManageData (the "تهيه فايل گزارش" button)
    ''' for Rey from the file; then finds Kashan's records unchanged and Rey's records of the year as
    ''' they are in Rey's database.
    ''' </summary>
    Private Sub Transfer(ByVal file As String, ByVal rey As String)
        Dim year As String = Left(Calender.udfDateFarsi(Today), 4)
        ' The program is pointed back at Kashan's file, because ReysDatabase left it on Rey's.
        TestDb.Connect(db.File)
        ' Selects everything except Rey's records of this year; LIKE with year & "/%" matches any
        ' RecordDate in the year. This snapshot is taken before the transfer.
        Const others As String = "SELECT * FROM tblDeath WHERE NOT (HealthNetwork = 'ري' AND RecordDate LIKE ?) ORDER BY DeathCode"
        Dim kashans As List(Of Dictionary(Of String, Object)) = db.Rows(others, year & "/%")
        Dim districts As String() = Nothing
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            dlg.Use(Of frmManageData)(Sub(f)
                                          ' Without a file the transfer is refused and the file is asked for.
                                          dlg.Reply("OK").Path(file)
                                          f.btnDataTransfer.PerformClick()
                                          ' The list of districts is read after the file has been
                                          ' chosen, so it holds the districts found in that file.
                                          districts = f.lsbCity.Items.Cast(Of Object).Select(Function(i) CStr(i)).ToArray
                                          dlg.Reply("OK")
                                          ' The second click, made with no district selected, gets
                                          ' the district refusal answered by this OK.
                                          f.btnDataTransfer.PerformClick()
                                          f.lsbCity.SelectedItem = "ري"
                                          ' With Rey selected, the Yes confirms the transfer and
                                          ' the OK acknowledges the success message.
                                          dlg.Reply("Yes").Reply("OK")
                                          f.btnDataTransfer.PerformClick()
                                          f.Close()
                                      End Sub)
            frm.btnReport.PerformClick()
            Assert.Equal({"ري"}, districts)
            Assert.Equal({"فايل داده انتخاب نشده است", "نام شهرستان انتخاب نشده است"}, dlg.Messages.Where(Function(m) m.EndsWith("انتخاب نشده است")).ToArray)
            Assert.Equal("انتقال داده با موفقيت انجام شد", dlg.Messages.Last)
        End Using
        ' Kashan's records and the earlier-year Rey record are expected unchanged, column for
        ' column.
        Assert.Equal(kashans, db.Rows(others, year & "/%"))
        ' Rey's records of the year must equal Rey's database row for row. A second transfer
        ' therefore replaces them rather than adding copies.
        Assert.Equal(TestDb.RowsIn(rey, "SELECT * FROM tblDeath ORDER BY DeathCode"),
                     db.Rows("SELECT * FROM tblDeath WHERE HealthNetwork = 'ري' AND RecordDate LIKE ? ORDER BY DeathCode", year & "/%"))
    End Sub

    <Fact>
    Public Sub AccessTransferBringsAndReplacesTheDistrictsRecordsOfTheYear()
        Dim rey As String = ReysDatabase()
        KashansInstall()
        Transfer(rey, rey)
        ' Rey changes a record and its file is transferred again.
        TestDb.Connect(rey)
        Using dlg As New Dialogs, frm As frmDeathRecord = DeathRecordTests.Open()
            DeathRecordTests.PickFromHistory(frm, dlg, CStr(TestDb.RowsIn(rey, "SELECT DeathCode FROM tblDeath WHERE FirstName = 'زهرا'").Single()("DeathCode")))
            frm.btnSave.PerformClick()
            frm.txtFirstName.Text = "مريم"
            dlg.Reply("Yes")
            DeathRecordTests.Save(frm, dlg)
        End Using
        Transfer(rey, rey)
        ' After the second transfer, exactly one Rey record has the new name, so the old copy was
        ' replaced.
        Assert.Equal(1L, db.Scalar("SELECT Count(*) FROM tblDeath WHERE FirstName = 'مريم' AND HealthNetwork = 'ري'"))
    End Sub

    <Fact>
    Public Sub XmlReportTransferBringsTheDistrictsRecordsOfTheYear()
        Dim rey As String = ReysDatabase()
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(db.Folder, "out")).FullName
        Using dlg As New Dialogs
            ' Path answers the folder dialog and OK acknowledges the completion message. The
            ' report is written from Rey's install, which ReysDatabase left connected.
            dlg.Path(folder).Reply("OK")
            ReportTests.RunReport("XML", dlg).Dispose()
        End Using
        KashansInstall()
        Transfer(IO.Directory.GetFiles(folder).Single, rey)
        ' Again: the records brought the first time are replaced.
        Transfer(IO.Directory.GetFiles(folder).Single, rey)
    End Sub

    <Fact>
    Public Sub HelpShowsTheIntroductionAndTheUse()
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            ' One OK is queued for each of the two help messages.
            dlg.Reply("OK").Reply("OK")
            frm.mnuIntroduction.PerformClick()
            Assert.Contains("سيستم ثبت علل مرگ", dlg.Messages.Last)
            Assert.Contains("نسخه 900106", dlg.Messages.Last)
            frm.mnuHelpStrip.PerformClick()
            Assert.Contains("مشاهده سوابق", dlg.Messages.Last)
        End Using
    End Sub

    <Fact>
    Public Sub BaseDataShowsTheHealthNetworks()
        Using dlg As New Dialogs, frm As frmMain = StartMain(dlg)
            Dim networks As String() = Nothing
            dlg.Use(Of frmBaseDataInfo)(Sub(f)
                                            networks = f.grdHealthNetwork.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("HealthNetwork").Value)).ToArray
                                            f.Close()
                                        End Sub)
            frm.mnuBaseInfo.PerformClick()
            Assert.Equal({"<نامشخص>", "اصفهان", "كاشان", "تهران", "ري", "شميرانات"}, networks)
        End Using
    End Sub

End Class
