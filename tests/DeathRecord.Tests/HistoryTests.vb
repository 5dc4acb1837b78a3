''' <summary>
''' frmHistory: looking records up, finding duplicates, deleting and restoring.
''' </summary>
Public Class HistoryTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own TestDb: a
    ''' fresh database file and working folder, with the program's connection pointed at it.
    ''' </summary>
    Private ReadOnly db As New TestDb
    ''' <summary>
    ''' This is the first four characters of the Persian date, which is the current year. The tests
    ''' use it to build dates that fall inside this year.
    ''' </summary>
    Private ReadOnly year As String = Left(Calender.udfDateFarsi(Today), 4)

    ''' <summary>Opens the form as frmDeathRecord's "سوابق" does.</summary>
    Private Shared Function Open() As frmHistory
        Dim frm As New frmHistory
        ' Show raises the form's Load. TodaysRecordsShowOnOpen depends on the grid being filled at
        ' that point.
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Returns each grid row's DeathCode as text, in grid order. Callers sort the codes whenever
    ''' the row order is not under test.
    ''' </summary>
    Private Shared Function Shown(ByVal frm As frmHistory) As String()
        Return frm.grdDeath.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DeathCode").Value)).ToArray
    End Function

    ''' <summary>Types a criterion into the label's editor.</summary>
    Private Shared Sub Criterion(ByVal frm As frmHistory, ByVal label As Label, ByVal text As String)
        ' The criterion labels share the one txtInputText editor. The click chooses which
        ' criterion the text goes to, and leaving the field commits it.
        ClickOn(label)
        frm.txtInputText.Text = text
        LeaveField(frm.txtInputText)
    End Sub

    ''' <summary>Runs one search on a fresh form and returns the records found.</summary>
    Private Shared Function Search(ByVal criteria As Action(Of frmHistory)) As String()
        ' Each search gets a new form, and the Using block disposes it afterwards. Criteria from
        ' one search therefore never reach the next. The sort lets assertions compare sets of
        ' records rather than grid order.
        Using frm As frmHistory = Open()
            criteria(frm)
            frm.btnSearch.PerformClick()
            Return Shown(frm).OrderBy(Function(c) c).ToArray
        End Using
    End Function

    ''' <summary>
    ''' Sorts the expected codes the same way Search sorts its results, so Assert.Equal compares
    ''' like with like.
    ''' </summary>
    Private Shared Function Sorted(ParamArray codes() As String) As String()
        Return codes.OrderBy(Function(c) c).ToArray
    End Function

    ''' <summary>Clicks a cell of the record's row.</summary>
    Private Shared Sub Choose(ByVal frm As frmHistory, ByVal code As String)
        ' First throws if the code is not in the grid. The test then fails here rather than
        ' clicking the wrong row.
        Dim row As DataGridViewRow = frm.grdDeath.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("DeathCode").Value) = code)
        frm.grdDeath.CurrentCell = row.Cells("FirstName")
        ' Setting CurrentCell alone does not raise CellClick. The protected OnCellClick is invoked
        ' by reflection so the form reacts as it would to a user's click.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.grdDeath, {New DataGridViewCellEventArgs(row.Cells("FirstName").ColumnIndex, row.Index)})
    End Sub

    <Fact>
    Public Sub TodaysRecordsShowOnOpen()
        ' AddDeath dates RecordDate today, so this record matches what the form lists on opening.
        Dim today As String = db.AddDeath()
        ' Control 1 is the deleted mark (see DeleteFromTheRecordFormsHistoryMarksTheRecord). This
        ' record is expected to be left out even though it was recorded today.
        Dim deleted As String = db.AddDeath("Control", 1)
        Using frm As frmHistory = Open()
            Assert.Equal({today}, Shown(frm))
        End Using
    End Sub

    <Fact>
    Public Sub SearchFindsExactlyTheMatchingRecords()
        ' Of the three records, ali keeps the defaults: registerer 12345, cause 201, a man who
        ' died on this year's 01/10.
        Dim ali As String = db.AddDeath("FirstName", "علي", "RegistererCode", 12345, "DeathCauseCode1", 201)
        Dim zahra As String = db.AddDeath("FirstName", "زهرا", "Gender", "زن", "GenderCode", "2", "DeathDate", year & "/05/05", "RegistererCode", 777, "DeathCauseCode1", 101)
        Dim aliReza As String = db.AddDeath("FirstName", "علي رضا", "DeathDate", "1390/01/01", "RegistererCode", 777, "DeathCauseCode1", 202)

        ' "علي" finds both "علي" and "علي رضا" but not "زهرا". The test therefore expects a
        ' partial match, not an exact one.
        Assert.Equal(Sorted(ali, aliReza), Search(Sub(f) Criterion(f, f.lblFirstName, "علي")))
        ' Only zahra's Gender differs from the default, so combo index 1 must be the item matching
        ' her gender.
        Assert.Equal({zahra}, Search(Sub(f)
                                         ClickOn(f.lblGender)
                                         f.cmbComboItem.SelectedIndex = 1
                                         LeaveField(f.cmbComboItem)
                                     End Sub))
        ' The range is this year's 05/01 to 12/29. zahra (05/05) falls inside it; ali (01/10) and
        ' aliReza (1390/01/01) fall outside. The date editor is one panel shared by both range
        ' labels.
        Assert.Equal({zahra}, Search(Sub(f)
                                         ClickOn(f.lblDeathFrom)
                                         f.txtDate.Text = year & "/05/01"
                                         LeaveField(f.pnlDate)
                                         ClickOn(f.lblDeathTo)
                                         f.txtDate.Text = year & "/12/29"
                                         LeaveField(f.pnlDate)
                                     End Sub))
        ' zahra and aliReza have registerer 777; ali keeps 12345.
        Assert.Equal(Sorted(zahra, aliReza), Search(Sub(f) Criterion(f, f.lblRegistererCode, "777")))
        Using dlg As New Dialogs
            ' The queued PickCause reply answers the cause dialog that the label click opens,
            ' choosing cause 201. Only ali has it.
            dlg.Use(Ui.PickCause(2, 201))
            Assert.Equal({ali}, Search(Sub(f) ClickOn(f.lblDeathCause1)))
        End Using
        ' The causes are 201, 101 and 202, and only aliReza (202) is expected under this box.
        Assert.Equal({aliReza}, Search(Sub(f) f.chbGarbageCode1.CheckState = CheckState.Checked))
    End Sub

    <Fact>
    Public Sub NewSearchStartsWithoutTheLastCriteria()
        db.AddDeath("LastName", "رضایی", "Gender", "زن", "GenderCode", "2")
        ' Both records are dated today. other differs from the first record in its last name, its
        ' gender and its registerer.
        Dim other As String = db.AddDeath("RegistererCode", 654321)
        Using frm As frmHistory = Open()
            Criterion(frm, frm.lblLastName, "رضایی")
            ClickOn(frm.lblGender)
            frm.cmbComboItem.SelectedIndex = 1
            LeaveField(frm.cmbComboItem)
            frm.btnSearch.PerformClick()
            ' After New, only the registerer criterion is set. If the last name or gender
            ' criterion had survived, other would be filtered out and the grid would be empty.
            frm.btnNew.PerformClick()
            ' The shared combo was last set to index 1 for gender. Opening death type and leaving
            ' the combo untouched must add no filter, or other would not be found.
            ClickOn(frm.lblDeathType)
            LeaveField(frm.cmbComboItem)
            Criterion(frm, frm.lblRegistererCode, "654321")
            frm.btnSearch.PerformClick()
            Assert.Equal({other}, Shown(frm))
        End Using
    End Sub

    ''' <summary>
    ''' btnRepeat switches the form into duplicate mode. The chosen checkbox picks the field that is
    ''' compared.
    ''' </summary>
    Private Shared Function Duplicates(ByVal box As Func(Of frmHistory, CheckBox)) As String()
        Using frm As frmHistory = Open()
            frm.btnRepeat.PerformClick()
            box(frm).CheckState = CheckState.Checked
            frm.btnSearch.PerformClick()
            ' No row may be shown yellow after a duplicate search, whatever rows the grid held
            ' before.
            Assert.DoesNotContain(frm.grdDeath.Rows.Cast(Of DataGridViewRow), Function(r) r.DefaultCellStyle.BackColor = Color.Yellow)
            Return Shown(frm).OrderBy(Function(c) c).ToArray
        End Using
    End Function

    <Fact>
    Public Sub DuplicateModeFindsExactlyTheDuplicates()
        ' A deleted record that sorts first and is no duplicate: its grid row is reused.
        db.AddDeath("NationalCode", "0011111111", "FatherFamily", "آقايي", "University", "آذربايجان", "Control", 1,
                    "DeathCauseCode1", 102, "RegistererFamily", "آقايي", "BurialAttesterFamily", "آقايي")
        ' first and second share NationalCode and FatherName. first and third share FatherFamily.
        ' The deleted record matches none of them.
        Dim first As String = db.AddDeath("NationalCode", "0012345679", "FatherFamily", "احمدي", "FatherName", "حسن")
        Dim second As String = db.AddDeath("NationalCode", "0012345679", "FatherFamily", "كريمي", "FatherName", "حسن")
        Dim third As String = db.AddDeath("NationalCode", "0098765432", "FatherFamily", "احمدي", "FatherName", "محمود", "University", "اصفهان",
                                          "DeathCauseCode1", 101, "RegistererFamily", "رضايي", "BurialAttesterFamily", "رضايي")

        Assert.Equal(Sorted(first, second), Duplicates(Function(f) f.chbNationalCode))
        Assert.Equal(Sorted(first, third), Duplicates(Function(f) f.chbFatherFamily))
        ' The province box groups by University here: first and second have the default Tehran,
        ' third has Isfahan, and the deleted record has Azerbaijan.
        Assert.Equal(Sorted(first, second), Duplicates(Function(f) f.chbProvince))
        ' In each of these fields only first and second share a value. Their cause is 201, while
        ' third has 101 and the deleted record has 102. Their registerer and burial-attester
        ' families are both the default, while third's are different.
        For Each box As Func(Of frmHistory, CheckBox) In {Function(f As frmHistory) f.chbDeathCauseCode1, Function(f As frmHistory) f.chbDeathCauseICD1,
                                                         Function(f As frmHistory) f.chbRegistererFamily, Function(f As frmHistory) f.chbBurialAttesterFamily}
            Assert.Equal(Sorted(first, second), Duplicates(box))
        Next
    End Sub

    <Fact>
    Public Sub OpeningTheCauseCodeKeepsThePickedCause()
        Using dlg As New Dialogs, frm As frmHistory = Open()
            dlg.Use(Ui.PickCause(2, 201))
            ClickOn(frm.lblDeathCause1)
            ' Setting another criterion in between shows that the picked cause survives edits to
            ' other fields.
            Criterion(frm, frm.lblFirstName, "علي")
            Criterion(frm, frm.lblDeathCauseCode1, "201")
            ' Re-entering the same code 201 keeps the ICD code and cause text that the dialog
            ' filled in.
            Assert.Equal({"201", "I21", "سكته قلبي حاد"}, {frm.lblDeathCauseCode1.Text, frm.lblDeathCauseICD1.Text, frm.lblDeathCause1.Text})
            ' A code typed in its place goes without them.
            Criterion(frm, frm.lblDeathCauseCode1, "101")
            Assert.Equal({"101", "", ""}, {frm.lblDeathCauseCode1.Text, frm.lblDeathCauseICD1.Text, frm.lblDeathCause1.Text})
        End Using
    End Sub

    <Fact>
    Public Sub DeleteFromTheRecordFormsHistoryMarksTheRecord()
        Dim code As String = db.AddDeath()
        Using dlg As New Dialogs, frm As frmHistory = Open()
            dlg.Reply("Yes")
            ' The form lists only today's record, so the current row is that record and no Choose
            ' is needed.
            frm.btnDelete.PerformClick()
            Assert.Empty(Shown(frm))
        End Using
        ' The record stays in the table. Delete only sets Control to 1, which reads back as an
        ' Int64.
        Assert.Equal(1L, db.Scalar("SELECT Control FROM tblDeath WHERE DeathCode = ?", code))
    End Sub

    <Fact>
    Public Sub DeletedItemsViewRestoresAndRemovesOnlyDeletedRecords()
        Dim live As String = db.AddDeath()
        Dim restored As String = db.AddDeath("Control", 1)
        Dim removed As String = db.AddDeath("Control", 1)
        ' StartMain queues the date answer, and the menu then opens frmHistory in its
        ' deleted-items mode.
        Using dlg As New Dialogs, main As frmMain = MainFormTests.StartMain(dlg)
            dlg.Use(Of frmHistory)(Sub(f)
                                       ' Only the two Control 1 records are listed; live is not.
                                       Assert.Equal(Sorted(restored, removed), Shown(f).OrderBy(Function(c) c).ToArray)
                                       ' The replies are queued in the order the dialogs appear:
                                       ' confirm the restore, acknowledge the refusal of the
                                       ' second delete, confirm the third delete.
                                       dlg.Reply("Yes").Reply("OK").Reply("Yes")
                                       Choose(f, restored)
                                       f.btnRepare.PerformClick()
                                       ' Choose would throw if the restored row had left the grid,
                                       ' so the test expects the row to stay. Deleting it now,
                                       ' while it is live, is the refused delete.
                                       Choose(f, restored)
                                       f.btnDelete.PerformClick()
                                       Choose(f, removed)
                                       f.btnDelete.PerformClick()
                                       f.Close()
                                   End Sub)
            main.mnuDeletedItem.PerformClick()
            Assert.Contains("امكان حذف در اين بخش وجود ندارد", dlg.Messages)
        End Using
        ' Restoring set Control back to 0. The removed record is gone from the table entirely,
        ' leaving two rows.
        Assert.Equal(Sorted(live, restored), db.Rows("SELECT DeathCode FROM tblDeath WHERE Control = 0").Select(Function(r) CStr(r("DeathCode"))).OrderBy(Function(c) c).ToArray)
        Assert.Equal(2L, db.Scalar("SELECT Count(*) FROM tblDeath"))
    End Sub

End Class
