' Handles the date and age inputs of a death record form and sets the form up when it loads. Each
' of the register, from and to dates is held twice: the text box shows it through udfDateFarsi
' while its Tag holds the Date value, and a paired up-down keeps a base date in its Tag and a day
' offset in its Value, so stepping the up-down rewrites the box as base plus offset. Leaving a box
' validates the typed text, makes it the new base and resets the offset to 0. The age in days
' between the from and to dates lives in pnlAge.Tag: subCalcAge splits it into the year, month and
' day fields, the age Leave handlers go the other way to derive the from date, and subSetAgeColor
' and subCheckLicenceDate colour fields that break their rules.
Partial Public Class frmDeathRecord
    Inherits System.Windows.Forms.Form

#Region "Date Section"

    Private Sub nudRegisterDateUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudRegisterDateUpDown.ValueChanged
        ' The shown date is always rebuilt from the base in the up-down's Tag, so a base date with
        ' Value 3 shows three days later; a new base only takes effect cleanly once Value is reset
        ' to 0.
        txtRegisterDate.Tag = DateAdd(DateInterval.Day, nudRegisterDateUpDown.Value, nudRegisterDateUpDown.Tag)
        txtRegisterDate.Text = udfDateFarsi(txtRegisterDate.Tag)
        ' The register date is checked against the to date after every change.
        Call subCheckLicenceDate()
    End Sub

    Private Sub txtRegisterDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegisterDate.KeyPress
        ' Enter turns a purely numeric entry into a date through udfNumberToDate; any other text
        ' is left for Leave to validate.
        If e.KeyChar = Chr(13) AndAlso txtRegisterDate.Text <> "" Then
            If IsNumeric(txtRegisterDate.Text) Then
                txtRegisterDate.Text = udfNumberToDate(txtRegisterDate.Text)
            End If
        End If
    End Sub

    Private Sub txtRegisterDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegisterDate.Leave
        If txtRegisterDate.Text <> "" Then 'not empty
            ' Apostrophes become spaces before validation and conversion.
            txtRegisterDate.Text = Replace(txtRegisterDate.Text, "'", " ")
            If udfValidDateFarsi(txtRegisterDate.Text) Then 'valid
                txtRegisterDate.Tag = udfDateEng(txtRegisterDate.Text)
                nudRegisterDateUpDown.Tag = txtRegisterDate.Tag
                ' The new date becomes the base and the offset is reset. ValueChanged fires only
                ' if the offset was not already 0, so otherwise its work is done here.
                If nudRegisterDateUpDown.Value = 0 Then nudRegisterDateUpDown_ValueChanged(sender, e)
                nudRegisterDateUpDown.Value = 0
            Else
                ' Invalid input silently reverts to the last accepted date kept in Tag, with no
                ' message, unlike the from and to boxes.
                txtRegisterDate.Text = udfDateFarsi(txtRegisterDate.Tag)
            End If
        End If
    End Sub

    Private Sub btnDate_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Sets the register date to today and makes it the new base with a zero offset.
        txtRegisterDate.Text = udfDateFarsi(Today)
        txtRegisterDate.Tag = Today
        nudRegisterDateUpDown.Tag = txtRegisterDate.Tag
        nudRegisterDateUpDown.Value = 0
    End Sub

    Private Sub nudFromDateUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFromDateUpDown.ValueChanged
        txtFromDate.Tag = DateAdd(DateInterval.Day, nudFromDateUpDown.Value, nudFromDateUpDown.Tag)
        txtFromDate.Text = udfDateFarsi(txtFromDate.Tag)
        ' Any change to the from date changes the age, so the age fields are recomputed.
        Call subCalcAge()
    End Sub

    Private Sub nudFromDateUpDown_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudFromDateUpDown.KeyPress
        ' Enter recomputes the age only while the from box has text.
        If e.KeyChar = Chr(13) AndAlso txtFromDate.Text <> "" Then
            Call subCalcAge()
        End If
    End Sub

    Private Sub txtFromDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromDate.KeyPress
        If e.KeyChar = Chr(13) AndAlso txtFromDate.Text <> "" Then
            If IsNumeric(txtFromDate.Text) Then
                txtFromDate.Text = udfNumberToDate(txtFromDate.Text)
            End If
            Call subCalcAge()
        End If
    End Sub

    Private Sub txtFromDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFromDate.Leave
        If txtFromDate.Text <> "" Then
            txtFromDate.Text = Replace(txtFromDate.Text, "'", " ")
            If udfValidDateFarsi(txtFromDate.Text) Then 'valid
                ' Converting to Date and back rewrites the typed text in a standard form before it
                ' becomes the base.
                txtFromDate.Text = udfDateFarsi(udfDateEng(txtFromDate.Text))
                nudFromDateUpDown.Tag = udfDateEng(txtFromDate.Text)
                txtFromDate.Tag = nudFromDateUpDown.Tag
                ' If Value was already 0 no ValueChanged fires, but the subCalcAge call at the end
                ' still refreshes the age.
                nudFromDateUpDown.Value = 0
            Else
                ' On invalid input focus returns to the box and the handler exits before
                ' subCalcAge, so the age keeps its previous value.
                MsgBox(".تاريخ وارد شده اشتباه است")
                txtFromDate.Select()
                Exit Sub
            End If
        End If
        Call subCalcAge()
    End Sub

    Private Sub nudToDateUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudToDateUpDown.ValueChanged
        txtToDate.Tag = DateAdd(DateInterval.Day, nudToDateUpDown.Value, nudToDateUpDown.Tag)
        txtToDate.Text = udfDateFarsi(txtToDate.Tag)
        ' Tag is compared late-bound with Today; a to date after today is painted HotPink.
        If txtToDate.Tag > Today Then
            txtToDate.BackColor = Color.HotPink
        Else
            txtToDate.BackColor = Color.Empty
        End If
        Call subCalcAge()
        ' The register date must not precede this date, so it is rechecked here as well as in its
        ' own handler.
        Call subCheckLicenceDate()
    End Sub

    Private Sub nudToDateUpDown_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudToDateUpDown.KeyPress
        If e.KeyChar = Chr(13) AndAlso txtToDate.Text <> "" Then
            Call subCalcAge()
        End If
    End Sub

    Private Sub txtToDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtToDate.KeyPress
        If e.KeyChar = Chr(13) AndAlso txtToDate.Text <> "" Then
            If IsNumeric(txtToDate.Text) Then
                txtToDate.Text = udfNumberToDate(txtToDate.Text)
            End If
            Call subCalcAge()
        End If
    End Sub

    Private Sub txtToDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtToDate.Leave
        If txtToDate.Text <> "" Then
            txtToDate.Text = Replace(txtToDate.Text, "'", " ")
            If udfValidDateFarsi(txtToDate.Text) Then
                txtToDate.Text = udfDateFarsi(udfDateEng(txtToDate.Text))
                nudToDateUpDown.Tag = udfDateEng(txtToDate.Text)
                txtToDate.Tag = nudToDateUpDown.Tag
                ' ValueChanged flags a future date; it fires only if the offset was not already 0.
                If nudToDateUpDown.Value = 0 Then nudToDateUpDown_ValueChanged(sender, e)
                nudToDateUpDown.Value = 0
            Else
                MsgBox(".تاريخ وارد شده اشتباه است")
                txtToDate.Select()
                Exit Sub
            End If
        End If
        Call subCalcAge()
    End Sub

    Private Sub subAgeToBirthDate()
        ' Converts the typed age to days with fixed month and year lengths; 1 year, 2 months and 3
        ' days gives 365.24219 + 60.84 + 3 = 429.08219 days.
        pnlAge.Tag = nudAgeYear.Value * 365.24219 + nudAgeMounth.Value * 30.42 + nudAgeDay.Value
        ' The typed age is the age text too, in the yyy/mm/dd form of subCalcAge.
        pnlAge.Text = Format(nudAgeYear.Value, "000") & "/" & Format(nudAgeMounth.Value, "00") & "/" & Format(nudAgeDay.Value, "00")
        ' Rebases the from up-down on the from text the caller has just written, so later stepping
        ' starts from the derived birth date.
        nudFromDateUpDown.Tag = udfDateEng(txtFromDate.Text)
        txtFromDate.Tag = nudFromDateUpDown.Tag
        nudFromDateUpDown.Value = 0
    End Sub

    Private Sub nudAgeDay_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAgeDay.Leave
        pnlAge.Tag = nudAgeYear.Value * 365.24219 + nudAgeMounth.Value * 30.42 + nudAgeDay.Value
        ' The from date is the to date minus the age in days, so txtToDate.Tag must already hold a
        ' date.
        txtFromDate.Text = udfDateFarsi(DateAdd(DateInterval.Day, -pnlAge.Tag, txtToDate.Tag))
        nudFromDateUpDown.Tag = udfDateEng(txtFromDate.Text)
        txtFromDate.Tag = nudFromDateUpDown.Tag
        nudFromDateUpDown.Value = 0
        ' subAgeToBirthDate repeats the day count and rebase and also writes the age text shown in
        ' pnlAge.
        Call subAgeToBirthDate()
        Call subSetAgeColor()
    End Sub

    Private Sub nudAgeMounth_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAgeMounth.Leave
        pnlAge.Tag = nudAgeYear.Value * 365.24219 + nudAgeMounth.Value * 30.42 + nudAgeDay.Value
        txtFromDate.Text = udfDateFarsi(DateAdd(DateInterval.Day, -pnlAge.Tag, txtToDate.Tag))
        nudFromDateUpDown.Tag = udfDateEng(txtFromDate.Text)
        txtFromDate.Tag = nudFromDateUpDown.Tag
        nudFromDateUpDown.Value = 0
        Call subAgeToBirthDate()
        Call subSetAgeColor()
    End Sub

    Private Sub nudAgeYear_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAgeYear.Leave
        pnlAge.Tag = nudAgeYear.Value * 365.24219 + nudAgeMounth.Value * 30.42 + nudAgeDay.Value
        txtFromDate.Text = udfDateFarsi(DateAdd(DateInterval.Day, -pnlAge.Tag, txtToDate.Tag))
        nudFromDateUpDown.Tag = udfDateEng(txtFromDate.Text)
        txtFromDate.Tag = nudFromDateUpDown.Tag
        nudFromDateUpDown.Value = 0
        Call subAgeToBirthDate()
        Call subSetAgeColor()
    End Sub

    Private Sub nudAgeYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudAgeYear.KeyPress
        ' Enter moves from year to month and from month to day; the day field's own handler does
        ' nothing.
        If e.KeyChar = Chr(13) Then
            nudAgeMounth.Select()
        End If
    End Sub

    Private Sub nudAgeMounth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudAgeMounth.KeyPress
        If e.KeyChar = Chr(13) Then
            nudAgeDay.Select()
        End If
    End Sub

    Private Sub nudAgeDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudAgeDay.KeyPress
    End Sub

    Private Sub subCalcAge()
        ' With identity index 2 the from date is forced to the to date and the age to 0, skipping
        ' the split into fields.
        If cmbIdentity.SelectedIndex = 2 Then
            txtFromDate.Text = txtToDate.Text
            pnlAge.Tag = 0
            Call subSetAgeColor()
            Exit Sub
        End If
        ' An empty from date switches cmbAge to index 1 and leaves pnlAge.Tag at whatever it held
        ' before.
        If txtFromDate.Text = "" Then
            cmbAge.SelectedIndex = 1
        Else
            cmbAge.SelectedIndex = 0
            ' DateDiff counts whole days and is negative when the from date is after the to date.
            pnlAge.Tag = DateDiff(DateInterval.Day, udfDateEng(txtFromDate.Text), udfDateEng(txtToDate.Text))
        End If
        Call subSetAgeColor()
        ' A negative age shows a marker text and zeroes all three fields.
        If pnlAge.Tag < 0 Then
            pnlAge.Text = "-000/00/00"
            nudAgeDay.Value = 0
            nudAgeMounth.Value = 0
            nudAgeYear.Value = 0
            Exit Sub
        End If
        ' Anything above 73048 days is clamped to 200 years, and Tag is set to 99999 so
        ' subSetAgeColor later flags it as out of range.
        If pnlAge.Tag > 73048 Then
            pnlAge.Text = "200/00/00"
            pnlAge.Tag = 99999
            nudAgeDay.Value = 0
            nudAgeMounth.Value = 0
            nudAgeYear.Value = 200
            Exit Sub
        End If

        Dim intY As Integer = 0
        ' Fixed-point split with a year of 365.24218 days scaled by 100000; the +1 counts both end
        ' days, so 400 days gives 401 * 100000 = 40100000 \ 36524218 = 1 year.
        intY = ((pnlAge.Tag + 1) * 100000) \ 36524218
        nudAgeYear.Value = intY
        ' Years are zero-padded to three digits, months and days to two.
        If intY < 10 Then
            pnlAge.Text = "00" & intY
        ElseIf intY < 100 Then
            pnlAge.Text = "0" & intY
        Else
            pnlAge.Text = intY
        End If

        ' The remainder divided by a 30.43684-day month: 40100000 Mod 36524218 = 3575782, and
        ' 3575782 \ 3043684 = 1 month.
        intY = (((pnlAge.Tag + 1) * 100000) Mod 36524218) \ 3043684
        nudAgeMounth.Value = (intY)
        If intY < 10 Then
            pnlAge.Text &= "/0" & intY
        Else
            pnlAge.Text &= "/" & intY
        End If
        ' Under one month the days are taken without the +1, so 5 days shows as 000/00/05;
        ' otherwise 400 days leaves 3575782 Mod 3043684 = 532098, giving 5 days and 001/01/05.
        If pnlAge.Text = "000/00" Then
            intY = (((((pnlAge.Tag * 100000) Mod 36524218) Mod 3043684)) \ 100000)
            nudAgeDay.Value = (intY)
            If intY < 10 Then
                pnlAge.Text &= "/0" & intY
            Else
                pnlAge.Text &= "/" & intY
            End If
        Else
            intY = (((((pnlAge.Tag + 1) * 100000) Mod 36524218) Mod 3043684)) \ 100000
            nudAgeDay.Value = (intY)
            If intY < 10 Then
                pnlAge.Text &= "/0" & intY
            Else
                pnlAge.Text &= "/" & intY
            End If
        End If
    End Sub

#End Region

    Private Sub subSetAgeColor()
        ' Each death type index has its own age rule; a match paints all three age fields HotPink
        ' and stops. Index 1 with an age outside 1 to 7 days is only flagged when the from and to
        ' texts differ, and otherwise falls through to the general checks.
        If cmbDeathType.SelectedIndex = 3 AndAlso pnlAge.Tag < 3653 Then
            nudAgeDay.BackColor = Color.HotPink
            nudAgeMounth.BackColor = Color.HotPink
            nudAgeYear.BackColor = Color.HotPink
            Exit Sub
        ElseIf cmbDeathType.SelectedIndex = 2 AndAlso pnlAge.Tag <> 0 Then
            nudAgeDay.BackColor = Color.HotPink
            nudAgeMounth.BackColor = Color.HotPink
            nudAgeYear.BackColor = Color.HotPink
            Exit Sub
        ElseIf cmbDeathType.SelectedIndex = 1 AndAlso (pnlAge.Tag < 1 OrElse pnlAge.Tag > 7) Then
            If txtFromDate.Text <> txtToDate.Text Then
                nudAgeDay.BackColor = Color.HotPink
                nudAgeMounth.BackColor = Color.HotPink
                nudAgeYear.BackColor = Color.HotPink
                Exit Sub
            End If
        ElseIf cmbDeathType.SelectedIndex = 0 AndAlso pnlAge.Tag < 8 Then
            nudAgeDay.BackColor = Color.HotPink
            nudAgeMounth.BackColor = Color.HotPink
            nudAgeYear.BackColor = Color.HotPink
            Exit Sub
        End If
        ' Ages below 0 or above 73048 days, including the 99999 clamp value, are always painted
        ' HotPink.
        If pnlAge.Tag < 0 OrElse pnlAge.Tag > 73048 Then
            nudAgeDay.BackColor = Color.HotPink
            nudAgeMounth.BackColor = Color.HotPink
            nudAgeYear.BackColor = Color.HotPink
            Exit Sub
        End If
        ' An age of exactly 0 or above 36525 days is only marked Yellow as a warning, not HotPink.
        If pnlAge.Tag = 0 OrElse pnlAge.Tag > 36525 Then
            nudAgeDay.BackColor = Color.Yellow
            nudAgeMounth.BackColor = Color.Yellow
            nudAgeYear.BackColor = Color.Yellow
            Exit Sub
        End If

        ' No rule matched, so earlier colours are cleared.
        nudAgeDay.BackColor = Color.Empty
        nudAgeMounth.BackColor = Color.Empty
        nudAgeYear.BackColor = Color.Empty

    End Sub

    Private Sub subCheckLicenceDate()
        ' The register date must fall between the to date and today; the Tag values are compared
        ' late-bound as dates.
        If txtRegisterDate.Tag < txtToDate.Tag OrElse txtRegisterDate.Tag > Today Then
            txtRegisterDate.BackColor = Color.HotPink
        Else
            txtRegisterDate.BackColor = Color.Empty
        End If
    End Sub

    Private Sub frmDeathRecord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblRecordDate.Text = udfDateFarsi(Today)
        Call subLoadComboItem()
        Call subNewDate()
        Call subLoadRegion()
        Call subLoadProvinceName()
        ' The default province is looked up by the university label, with apostrophes doubled so
        ' the name fits inside the SQL string literal.
        lblDefaultProvince.Tag = mduDataBase.udfSQLScalar("SELECT Province FROM tblHealthNetwork WHERE University = '" & Replace(lblUniversity.Text, "'", "''") & "'", mduDataBase.cnConnection)
        Call subSelectDefaultProvince()
        ' City names load after the default province has been selected.
        Call subLoadCityName()
        ' Each load of the form gets a fresh GUID.
        lblGUIDCode.Text = Guid.NewGuid().ToString
        cmbAge.SelectedIndex = 0
        ' With no hospital set, both the hospital label and its caption are hidden.
        If lblHospital.Text = "" Then
            lblHospital.Visible = False
            lblHospitalCaption.Visible = False
        End If
        txtDeathSerialCode.Select()
    End Sub

End Class
