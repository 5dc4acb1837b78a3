''' <summary>
''' frmDeathCause and frmDeathCondition: picking a cause of death for a record, and editing a
''' cause's conditions from the main menu.
''' </summary>
Public Class CauseTests

    ''' <summary>
    ''' Each test gets its own TestDb, and the constructor adds one tblRegion row before any form is
    ''' opened, so the record form has a university and health network to show.
    ''' </summary>
    Private ReadOnly db As New TestDb

    Public Sub New()
        db.Execute("INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES ('تهران', 'ري', '')")
    End Sub

    ''' <summary>A record form filled for a man born 1340 (or a woman), ready to pick causes.</summary>
    Private Shared Function RecordForm(ByVal dlg As Dialogs, Optional ByVal gender As Integer = 0) As frmDeathRecord
        ' The form is shown before it is filled, and Fill already picks cause 201 for slot 1
        ' through the queued dialog answers.
        Dim frm As New frmDeathRecord
        frm.Show()
        DeathRecordTests.Fill(frm, dlg)
        ' Fill sets gender index 0 itself, so this line comes after Fill or gender 1 (a woman)
        ' would be overwritten.
        frm.cmbGender.SelectedIndex = gender
        Return frm
    End Function

    <Fact>
    Public Sub PickedCauseGoesBackToTheRecordsSlot()
        Using dlg As New Dialogs, frm As frmDeathRecord = RecordForm(dlg)
            ' The picker answer is queued before the click, because the click opens frmDeathCause
            ' modally and only returns once the Dialogs timer has answered it.
            dlg.Use(Ui.PickCause(1, 101))
            frm.btnDeathCause_2.PerformClick()
            ' A picked cause is split three ways: its code as a Long in the button's Tag, its
            ' caption in the label's text and its ICD code in the label's Tag.
            Assert.Equal(101L, frm.btnDeathCause_2.Tag)
            Assert.Equal("سل ريوي", frm.lblDeathCause_2.Text)
            Assert.Equal("A15", frm.lblDeathCause_2.Tag)
            ' The mother's causes come from the maternal root.
            frm.cmbDeathType.SelectedIndex = 1
            dlg.Use(Ui.PickCause(0, 801))
            frm.btnDeathCause_M1.PerformClick()
            Assert.Equal("پره اكلامپسي", frm.lblDeathCause_M1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SearchFindsCausesByPartOfTheCaption()
        ' The search form is opened on its own, without a record form; the Dialogs instance is
        ' still there so that any stray dialog is closed instead of blocking.
        Using dlg As New Dialogs, frm As New frmDeathCause
            frm.Show()
            frm.txtSearchItem.Text = "سرطان"
            frm.btnSearch.PerformClick()
            ' The captions are collected after the search so that the test can check both sides:
            ' two captions containing the searched word are listed, and one without it is not.
            Dim found As String() = frm.lsvItems.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
            Assert.Contains("سرطان پروستات", found)
            Assert.Contains("سرطان پستان", found)
            Assert.DoesNotContain("سل ريوي", found)
        End Using
    End Sub

    ''' <summary>Tries a cause in slot 1; returns whether it was taken.</summary>
    Private Shared Function TryCause(ByVal frm As frmDeathRecord, ByVal dlg As Dialogs, ByVal group As Integer, ByVal cause As Integer, ByVal answer As String) As Boolean
        ' Two answers are queued in order: first the picker, then the message box that its Select
        ' button raises. If Select does not close the picker with OK, Cancel closes it so the test
        ' goes on.
        dlg.Use(Of frmDeathCause)(Sub(f)
                                      Ui.SelectCause(f, group, cause)
                                      f.btnSelect.PerformClick()
                                      If f.DialogResult <> DialogResult.OK Then f.btnCancel.PerformClick()
                                  End Sub).Reply(answer)
        ' The Tag is reset to 0 first, so a cause taken by an earlier call can't make this call
        ' look accepted.
        frm.btnDeathCause_1.Tag = 0
        frm.btnDeathCause_1.PerformClick()
        ' The result compares the button's Tag with the tried code; for example, a refused 301
        ' leaves the Tag at 0, and 0 = 301 gives False.
        Return frm.btnDeathCause_1.Tag = cause
    End Function

    <Fact>
    Public Sub ImpossibleCauseIsRefused()
        Using dlg As New Dialogs, frm As frmDeathRecord = RecordForm(dlg, 1)
            ' Prostate cancer for a woman.
            Assert.False(TryCause(frm, dlg, 3, 301, "OK"))
            Assert.Equal("اين گزينه با توجه به جنس و سن بيمار غير ممكن است.", dlg.Messages.Last)
            ' Senility under forty years.
            frm.txtFromDate.Text = "1390/01/01"
            ' The new birth date is followed by leaving the field, as everywhere in these tests,
            ' before the age-based check is tried.
            LeaveField(frm.txtFromDate)
            Assert.False(TryCause(frm, dlg, 4, 402, "OK"))
            Assert.Equal("اين گزينه با توجه به جنس و سن بيمار غير ممكن است.", dlg.Messages.Last)
        End Using
    End Sub

    <Fact>
    Public Sub ImprobableCauseIsTakenOnYes()
        Using dlg As New Dialogs, frm As frmDeathRecord = RecordForm(dlg)
            ' Breast cancer for a man.
            Assert.True(TryCause(frm, dlg, 3, 302, "Yes"))
            Assert.StartsWith("اين گزينه با توجه به جنس و سن بيمار غير محمتل است.", dlg.Messages.Last)
            ' Answering No to the same warning leaves the Tag at the 0 that TryCause set, so the
            ' second try is reported as not taken.
            Assert.False(TryCause(frm, dlg, 3, 302, "No"))
        End Using
    End Sub

    <Fact>
    Public Sub GarbageCauseAsFirstCauseIsWarned()
        Using dlg As New Dialogs, frm As frmDeathRecord = RecordForm(dlg)
            ' Cause 202 in group 2 is only warned about in the first slot; answering Yes still
            ' keeps it.
            Assert.True(TryCause(frm, dlg, 2, 202, "Yes"))
            Assert.StartsWith("مقدار انتخاب شده كد پوچ مي باشد", dlg.Messages.Last)
        End Using
    End Sub

    ''' <summary>
    ''' Opens "شرايط انتخاب كد" from the main menu and edits cause 201's conditions; returns whether
    ''' the cause list still offers a cause to select once the editor is closed.
    ''' </summary>
    Private Shared Function EditCondition(ByVal dlg As Dialogs, ByVal edit As Action(Of frmDeathCondition)) As Boolean
        ' The flag is read inside the picker callback, after the condition editor has closed but
        ' before Cancel closes the picker.
        Dim selectable As Boolean
        Using main As frmMain = MainFormTests.StartMain(dlg)
            ' The queue order matches the order in which the dialogs open: the menu item opens
            ' frmDeathCause, its Edit Condition button then opens frmDeathCondition, which takes
            ' the second answer, edit.
            dlg.Use(Of frmDeathCause)(Sub(f)
                                          Ui.SelectCause(f, 2, 201)
                                          f.btnEditCondition.PerformClick()
                                          selectable = f.btnSelect.Enabled
                                          f.btnCancel.PerformClick()
                                      End Sub).Use(edit)
            main.mnuDeathCondition.PerformClick()
        End Using
        Return selectable
    End Function

    ''' <summary>Adds a row to the condition grid, its ages in years.</summary>
    Private Shared Sub AddRow(ByVal f As frmDeathCondition, ByVal gender As String, ByVal minAge As String, ByVal maxAge As String, ByVal likelihood As String)
        ' Rows.Add returns the new row's index; columns 1 to 6 hold gender, minimum age, its unit,
        ' maximum age, its unit and likelihood, and column 0 is left unset.
        Dim row As Integer = f.grdCondition.Rows.Add()
        f.grdCondition.Item(1, row).Value = gender
        f.grdCondition.Item(2, row).Value = minAge
        f.grdCondition.Item(3, row).Value = "سال"
        f.grdCondition.Item(4, row).Value = maxAge
        f.grdCondition.Item(5, row).Value = "سال"
        f.grdCondition.Item(6, row).Value = likelihood
    End Sub

    <Fact>
    Public Sub ConditionsAreSavedAndShownAsSaved()
        Using dlg As New Dialogs
            Assert.False(EditCondition(dlg, Sub(f)
                                                f.txtItem.Text = "انفاركتوس حاد قلبي"
                                                f.txtICD_Code.Text = "I21.9"
                                                AddRow(f, "زن", "9", "10", "غير ممكن")
                                                f.btnSave.PerformClick()
                                            End Sub))
            Assert.Equal({"انفاركتوس حاد قلبي", "I21.9"}, db.Rows("SELECT ItemCaption, ICD_Code FROM tblDeathGroup WHERE ItemCode = 201").Single.Values.ToArray)
            Dim rule As Dictionary(Of String, Object) = db.Rows("SELECT * FROM tblDeathCondition WHERE DeathCode = 201").Single
            ' The worked mapping in storage: the gender shown as "زن" is stored as GenderId 2, the
            ' ages as Doubles 9.0 and 10.0, each "سال" unit as "Y", and "غير ممكن" as PerhapsType
            ' 0.
            Assert.Equal({2L, 9.0, "Y", 10.0, "Y", 0L}, {rule("GenderId"), rule("MinAge"), rule("MinUnit"), rule("MaxAge"), rule("MaxUnit"), rule("PerhapsType")})

            Dim shown As Object() = Nothing
            EditCondition(dlg, Sub(f)
                                   ' On reopening, the stored rule is read back into grid row 0.
                                   ' The ages come back as Doubles rather than the typed text.
                                   shown = Enumerable.Range(1, 6).Select(Function(c) f.grdCondition.Item(c, 0).Value).ToArray
                                   shown = shown.Concat({f.txtItem.Text, f.txtICD_Code.Text, f.grdCondition.Rows.Count}).ToArray
                                   f.btnSave.PerformClick()
                               End Sub)
            Assert.Equal(New Object() {"زن", 9.0, "سال", 10.0, "سال", "غير ممكن", "انفاركتوس حاد قلبي", "I21.9", 2}, shown)
            ' Saving again what was shown leaves GenderId at 2, so the way a row is loaded and
            ' saved back keeps its gender.
            Assert.Equal(2L, db.Scalar("SELECT GenderId FROM tblDeathCondition WHERE DeathCode = 201"))
        End Using
    End Sub

    <Fact>
    Public Sub EveryConditionRowIsCheckedBeforeSaving()
        Using dlg As New Dialogs
            EditCondition(dlg, Sub(f)
                                   ' Ages compared as numbers.
                                   AddRow(f, "مرد", "10", "9", "غير محتمل")
                                   ' Each refused save raises a message box; OK is queued for it
                                   ' before the click.
                                   dlg.Reply("OK")
                                   f.btnSave.PerformClick()
                                   ' A second row without its gender.
                                   f.grdCondition.Item(4, 0).Value = "20"
                                   ' Row 0's maximum is raised to 20 first, so only the second
                                   ' row, which has no gender, is left to be refused.
                                   AddRow(f, Nothing, "1", "2", "غير ممكن")
                                   dlg.Reply("OK")
                                   f.btnSave.PerformClick()
                                   f.btnCancel.PerformClick()
                               End Sub)
            Assert.Equal({"سن هاي وارد شده با يكديگر تناسب ندارند", "جنس انتخاب نشده است"}, dlg.Messages.Skip(dlg.Messages.Count - 2).ToArray)
        End Using
        ' The database is checked after the dialogs are disposed: neither refused save stored a
        ' row for cause 201.
        Assert.Equal(0L, db.Scalar("SELECT Count(*) FROM tblDeathCondition WHERE DeathCode = 201"))
    End Sub

    <Fact>
    Public Sub RefusedSaveKeepsTheOldConditions()
        Using dlg As New Dialogs
            EditCondition(dlg, Sub(f)
                                   ' This first edit stores a rule for women that the refused save
                                   ' below must not remove.
                                   AddRow(f, "زن", "9", "10", "غير ممكن")
                                   f.btnSave.PerformClick()
                               End Sub)
            ' The database refuses new rows, as a full disk would.
            db.Execute("CREATE TRIGGER refuse BEFORE INSERT ON tblDeathCondition BEGIN SELECT RAISE(ABORT, 'refused'); END")
            EditCondition(dlg, Sub(f)
                                   AddRow(f, "مرد", "50", "60", "غير محتمل")
                                   dlg.Reply("OK")
                                   f.btnSave.PerformClick()
                                   f.btnCancel.PerformClick()
                               End Sub)
            Assert.Equal("ذخيره اطلاعات با مشكل مواجه شد", dlg.Messages.Last)
        End Using
        ' The failed insert of the new rule for men still leaves exactly the old rule in place,
        ' with its GenderId of 2.
        Assert.Equal(2L, db.Rows("SELECT GenderId FROM tblDeathCondition WHERE DeathCode = 201").Single()("GenderId"))
    End Sub

End Class
