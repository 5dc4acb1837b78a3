' Lets the user build the criteria for searching history records, or pick the columns used to find
' repeated records, then turns those choices into SQL text. Each criterion lives in a label: its
' Text, or for list-backed items its Tag, feeds udfSearchFilter, which joins the filled ones into
' a condition string. The checkboxes feed udfSearchRepeat, which returns a comma-separated column
' list. The label click handlers move one shared text box, txtInputText, over the clicked label to
' edit it. btnRepeat_Click switches between search and repeat mode by changing captions and
' shifting the layout.
Partial Public Class frmHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles between search mode and repeat mode. The current mode is known only from the
    ''' button's caption, and each branch is the exact mirror of the other.
    ''' </summary>
    Private Sub btnRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepeat.Click
        ' The comparison is against the literal caption set in the other branch, so changing
        ' either caption string without the other leaves the toggle stuck in one branch.
        If btnRepeat.Text = "انتخاب جستجو   >>" Then
            btnRepeat.Text = "<<   انتخاب تكراري"
            btnSearch.Text = "يافتن تكراري"
            ' Entering repeat mode narrows each editor and criterion label by 18 pixels.
            ' txtInputText is narrowed too, because it is laid over these labels when they are
            ' edited and should keep matching their width.
            txtInputText.Width = txtInputText.Width - 18
            cmbProvince.Width = cmbProvince.Width - 18
            cmbCity.Width = cmbCity.Width - 18
            cmbComboItem.Width = cmbComboItem.Width - 18
            lblDeathCode.Width = lblDeathCode.Width - 18
            lblSerialCode.Width = lblSerialCode.Width - 18
            lblIdentityCode.Width = lblIdentityCode.Width - 18
            lblNationalCode.Width = lblNationalCode.Width - 18
            lblHaveIdentity.Width = lblHaveIdentity.Width - 18
            lblDeathType.Width = lblDeathType.Width - 18
            lblFirstName.Width = lblFirstName.Width - 18
            lblLastName.Width = lblLastName.Width - 18
            lblFatherFamily.Width = lblFatherFamily.Width - 18
            lblMotherFamily.Width = lblMotherFamily.Width - 18
            lblGender.Width = lblGender.Width - 18
            lblNationality.Width = lblNationality.Width - 18
            ' The "From" labels of the range criteria are shifted 18 pixels left rather than
            ' narrowed, so their width stays the same while their position changes.
            lblRecordFrom.Location = New Point(lblRecordFrom.Location.X - 18, lblRecordFrom.Location.Y)
            lblBirthFrom.Location = New Point(lblBirthFrom.Location.X - 18, lblBirthFrom.Location.Y)
            lblAgeFrom.Location = New Point(lblAgeFrom.Location.X - 18, lblAgeFrom.Location.Y)
            lblDeathFrom.Location = New Point(lblDeathFrom.Location.X - 18, lblDeathFrom.Location.Y)
            lblRegisterFrom.Location = New Point(lblRegisterFrom.Location.X - 18, lblRegisterFrom.Location.Y)
            lblProvince.Width = lblProvince.Width - 18
            lblCity.Width = lblCity.Width - 18
            lblProvinceIdentity.Width = lblProvinceIdentity.Width - 18
            lblCityIdentity.Width = lblCityIdentity.Width - 18
            lblProvinceLive.Width = lblProvinceLive.Width - 18
            lblCityLive.Width = lblCityLive.Width - 18
            lblProvinceDeath.Width = lblProvinceDeath.Width - 18
            lblCityDeath.Width = lblCityDeath.Width - 18
            lblLivePlace.Width = lblLivePlace.Width - 18
            lblDeathPlace.Width = lblDeathPlace.Width - 18
            lblDeathCauseCode1.Width = lblDeathCauseCode1.Width - 18
            lblDeathCauseICD1.Width = lblDeathCauseICD1.Width - 18
            lblRegistererType.Width = lblRegistererType.Width - 18
            lblDiagnoseSource.Width = lblDiagnoseSource.Width - 18
            lblRegistererFamily.Width = lblRegistererFamily.Width - 18
            lblRegistererCode.Width = lblRegistererCode.Width - 18
            lblInstituteName.Width = lblInstituteName.Width - 18
            lblBurialAttesterFamily.Width = lblBurialAttesterFamily.Width - 18
            lblBurialAttesterCode.Width = lblBurialAttesterCode.Width - 18
        Else
            ' Restores every width and position changed above by the same 18 pixels. A control
            ' added to one branch must be added to the other with the opposite sign, or repeated
            ' toggling makes it drift by 18 pixels each time.
            btnRepeat.Text = "انتخاب جستجو   >>"
            btnSearch.Text = "جستجو"
            txtInputText.Width = txtInputText.Width + 18
            cmbProvince.Width = cmbProvince.Width + 18
            cmbCity.Width = cmbCity.Width + 18
            cmbComboItem.Width = cmbComboItem.Width + 18
            lblDeathCode.Width = lblDeathCode.Width + 18
            lblSerialCode.Width = lblSerialCode.Width + 18
            lblIdentityCode.Width = lblIdentityCode.Width + 18
            lblNationalCode.Width = lblNationalCode.Width + 18
            lblHaveIdentity.Width = lblHaveIdentity.Width + 18
            lblDeathType.Width = lblDeathType.Width + 18
            lblFirstName.Width = lblFirstName.Width + 18
            lblLastName.Width = lblLastName.Width + 18
            lblFatherFamily.Width = lblFatherFamily.Width + 18
            lblMotherFamily.Width = lblMotherFamily.Width + 18
            lblGender.Width = lblGender.Width + 18
            lblNationality.Width = lblNationality.Width + 18
            lblRecordFrom.Location = New Point(lblRecordFrom.Location.X + 18, lblRecordFrom.Location.Y)
            lblBirthFrom.Location = New Point(lblBirthFrom.Location.X + 18, lblBirthFrom.Location.Y)
            lblAgeFrom.Location = New Point(lblAgeFrom.Location.X + 18, lblAgeFrom.Location.Y)
            lblDeathFrom.Location = New Point(lblDeathFrom.Location.X + 18, lblDeathFrom.Location.Y)
            lblRegisterFrom.Location = New Point(lblRegisterFrom.Location.X + 18, lblRegisterFrom.Location.Y)
            lblProvince.Width = lblProvince.Width + 18
            lblCity.Width = lblCity.Width + 18
            lblProvinceIdentity.Width = lblProvinceIdentity.Width + 18
            lblCityIdentity.Width = lblCityIdentity.Width + 18
            lblProvinceLive.Width = lblProvinceLive.Width + 18
            lblCityLive.Width = lblCityLive.Width + 18
            lblProvinceDeath.Width = lblProvinceDeath.Width + 18
            lblCityDeath.Width = lblCityDeath.Width + 18
            lblLivePlace.Width = lblLivePlace.Width + 18
            lblDeathPlace.Width = lblDeathPlace.Width + 18
            lblDeathCauseCode1.Width = lblDeathCauseCode1.Width + 18
            lblDeathCauseICD1.Width = lblDeathCauseICD1.Width + 18
            lblRegistererType.Width = lblRegistererType.Width + 18
            lblDiagnoseSource.Width = lblDiagnoseSource.Width + 18
            lblRegistererFamily.Width = lblRegistererFamily.Width + 18
            lblRegistererCode.Width = lblRegistererCode.Width + 18
            lblInstituteName.Width = lblInstituteName.Width + 18
            lblBurialAttesterFamily.Width = lblBurialAttesterFamily.Width + 18
            lblBurialAttesterCode.Width = lblBurialAttesterCode.Width + 18
        End If
    End Sub

    ''' <summary>
    ''' Builds a SQL condition from every filled criterion label, in a fixed order, and joins the
    ''' pieces with AND. A label with empty Text adds nothing. If no label is filled and both
    ''' tri-state checkboxes are indeterminate, the result is the empty string.
    ''' </summary>
    Private Function udfSearchFilter() As String

        Dim strResult As String = ""

        If lblDeathCode.Text <> "" Then
            ' Numeric codes go through udfNumericLiteral. For example, " 0042" becomes 42
            ' unquoted, while "12a" becomes the quoted literal '12a'.
            strResult += "DeathCode = " + udfNumericLiteral(lblDeathCode.Text) + " AND "
        End If
        If lblSerialCode.Text <> "" Then
            ' Free-text codes are compared as string literals. Each single quote is doubled so
            ' that a quote in the value stays inside the literal.
            strResult += "SerialCode = '" + lblSerialCode.Text.Replace("'", "''") + "' AND "
        End If
        If lblIdentityCode.Text <> "" Then
            strResult += "IdentityCode = " + udfNumericLiteral(lblIdentityCode.Text) + " AND "
        End If
        If lblNationalCode.Text <> "" Then
            strResult += "NationalCode = '" + lblNationalCode.Text.Replace("'", "''") + "' AND "
        End If
        If lblHaveIdentity.Text <> "" Then
            ' For these list-backed criteria, Text only signals that a value was chosen. The value
            ' written is the label's Tag, the item code, inserted as-is without quotes or escaping
            ' and compared with the column that holds the code.
            strResult &= "HaveIdentityCode = " & lblHaveIdentity.Tag & " AND "
        End If
        If lblDeathType.Text <> "" Then
            strResult &= "DeathTypeCode = " & lblDeathType.Tag & " AND "
        End If
        If lblFirstName.Text <> "" Then
            ' Name fields match anywhere in the column through LIKE '%...%'. The text is first
            ' passed through mduDataBase.udfKBDFa, then quote-escaped, so escaping is applied to
            ' the converted text.
            strResult += "FirstName LIKE '%" + mduDataBase.udfKBDFa(lblFirstName.Text).Replace("'", "''") + "%' AND "
        End If
        If lblLastName.Text <> "" Then
            strResult += "LastName LIKE '%" + mduDataBase.udfKBDFa(lblLastName.Text).Replace("'", "''") + "%' AND "
        End If
        If lblFatherFamily.Text <> "" Then
            strResult += "FatherFamily LIKE '%" + mduDataBase.udfKBDFa(lblFatherFamily.Text).Replace("'", "''") + "%' AND "
        End If
        If lblMotherFamily.Text <> "" Then
            strResult += "MotherFamily LIKE '%" + mduDataBase.udfKBDFa(lblMotherFamily.Text).Replace("'", "''") + "%' AND "
        End If
        If lblGender.Text <> "" Then
            strResult &= "GenderCode = " & lblGender.Tag & " AND "
        End If
        If lblNationality.Text <> "" Then
            strResult &= "NationalityCode = " & lblNationality.Tag & " AND "
        End If
        If lblRecordFrom.Text <> "" Then
            ' Each range has independent From and To bounds. Either one can be given alone, giving
            ' an open-ended range. The bounds are compared as quoted literals, exactly as typed in
            ' the label.
            strResult += "RecordDate >= '" + lblRecordFrom.Text.Replace("'", "''") + "' AND "
        End If
        If lblRecordTo.Text <> "" Then
            strResult += "RecordDate <= '" + lblRecordTo.Text.Replace("'", "''") + "' AND "
        End If
        If lblBirthFrom.Text <> "" Then
            strResult += "BirthDate >= '" + lblBirthFrom.Text.Replace("'", "''") + "' AND "
        End If
        If lblBirthTo.Text <> "" Then
            strResult += "BirthDate <= '" + lblBirthTo.Text.Replace("'", "''") + "' AND "
        End If
        If lblAgeFrom.Text <> "" Then
            strResult += "AgeInDate >= '" + lblAgeFrom.Text.Replace("'", "''") + "' AND "
        End If
        If lblAgeTo.Text <> "" Then
            strResult += "AgeInDate <= '" + lblAgeTo.Text.Replace("'", "''") + "' AND "
        End If
        If lblDeathFrom.Text <> "" Then
            strResult += "DeathDate >= '" + lblDeathFrom.Text.Replace("'", "''") + "' AND "
        End If
        If lblDeathTo.Text <> "" Then
            strResult += "DeathDate <= '" + lblDeathTo.Text.Replace("'", "''") + "' AND "
        End If
        If lblRegisterFrom.Text <> "" Then
            strResult += "RegisterDate >= '" + lblRegisterFrom.Text.Replace("'", "''") + "' AND "
        End If
        If lblRegisterTo.Text <> "" Then
            strResult += "RegisterDate <= '" + lblRegisterTo.Text.Replace("'", "''") + "' AND "
        End If
        If lblProvince.Text <> "" Then
            strResult += "University = '" + lblProvince.Text.Replace("'", "''") + "' AND "
        End If
        If lblCity.Text <> "" Then
            strResult += "HealthNetwork = '" + lblCity.Text.Replace("'", "''") + "' AND "
        End If
        If lblProvinceIdentity.Text <> "" Then
            strResult += "ProvinceIdentity = '" + lblProvinceIdentity.Text.Replace("'", "''") + "' AND "
        End If
        If lblCityIdentity.Text <> "" Then
            strResult += "CityIdentity = '" + lblCityIdentity.Text.Replace("'", "''") + "' AND "
        End If
        If lblProvinceLive.Text <> "" Then
            strResult += "ProvinceLive = '" + lblProvinceLive.Text.Replace("'", "''") + "' AND "
        End If
        If lblCityLive.Text <> "" Then
            strResult += "CityLive = '" + lblCityLive.Text.Replace("'", "''") + "' AND "
        End If
        If lblProvinceDeath.Text <> "" Then
            strResult += "ProvinceDeath = '" + lblProvinceDeath.Text.Replace("'", "''") + "' AND "
        End If
        If lblCityDeath.Text <> "" Then
            strResult += "CityDeath = '" + lblCityDeath.Text.Replace("'", "''") + "' AND "
        End If
        If lblLivePlace.Text <> "" Then
            strResult &= "LivingTypeCode = " & lblLivePlace.Tag & " AND "
        End If
        If lblDeathPlace.Text <> "" Then
            strResult &= "DeathPlaceTypeCode = " & lblDeathPlace.Tag & " AND "
        End If
        If lblDeathCauseCode1.Text <> "" Then
            strResult += "DeathCauseCode1 = " + udfNumericLiteral(lblDeathCauseCode1.Text) + " AND "
        End If
        If lblDeathCauseICD1.Text <> "" Then
            ' This condition is qualified with tblDeathGroup_1, so it only resolves in a query
            ' that defines that table or alias.
            strResult += "tblDeathGroup_1.ICD_Code = '" + lblDeathCauseICD1.Text.Replace("'", "''") + "' AND "
        End If
        ' The checkbox is read as three states. Checked requires IsGarbage = 1, Unchecked requires
        ' 0, and Indeterminate adds no condition at all.
        If chbGarbageCode1.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "tblDeathGroup_1.IsGarbage = 1 AND "
        ElseIf chbGarbageCode1.CheckState = Windows.Forms.CheckState.Unchecked Then
            strResult += "tblDeathGroup_1.IsGarbage = 0 AND "
        End If
        If lblRegistererType.Text <> "" Then
            strResult &= "RegistererTypeCode = " & lblRegistererType.Tag & " AND "
        End If
        If lblDiagnoseSource.Text <> "" Then
            strResult &= "DiagnoseSourceCode = " & lblDiagnoseSource.Tag & " AND "
        End If
        If lblRegistererFamily.Text <> "" Then
            strResult += "RegistererFamily = '" + mduDataBase.udfKBDFa(lblRegistererFamily.Text).Replace("'", "''") + "' AND "
        End If
        If lblRegistererCode.Text <> "" Then
            strResult &= "RegistererCode = " & lblRegistererCode.Text & " AND "
        End If
        If lblInstituteName.Text <> "" Then
            strResult += "InstituteName = '" + mduDataBase.udfKBDFa(lblInstituteName.Text).Replace("'", "''") + "' AND "
        End If
        If lblBurialAttesterFamily.Text <> "" Then
            strResult += "BurialAttesterFamily = '" + mduDataBase.udfKBDFa(lblBurialAttesterFamily.Text).Replace("'", "''") + "' AND "
        End If
        If lblBurialAttesterCode.Text <> "" Then
            strResult &= "BurialAttesterCode = " & lblBurialAttesterCode.Text & " AND "
        End If
        ' Control is the last condition, so it is appended with a trailing space only and no AND.
        ' Indeterminate again means no condition.
        If chbControl.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "Control = 1 "
        ElseIf chbControl.CheckState = Windows.Forms.CheckState.Unchecked Then
            strResult += "Control = 0 "
        End If

        ' TrimEnd takes the characters 'A', 'N', 'D' and space as a set, not as a suffix. It
        ' removes the whole trailing run of them and stops at the first other character. For
        ' example, "DeathCode = 5 AND " becomes "DeathCode = 5", and "Control = 0 " becomes
        ' "Control = 0".
        Return strResult.TrimEnd("AND ".ToCharArray)

    End Function

    ''' <summary>
    ''' Turns user text into a SQL literal. Text that parses as a number is emitted bare in
    ''' invariant form; anything else becomes a quoted string.
    ''' </summary>
    Private Shared Function udfNumericLiteral(ByVal strValue As String) As String
        Dim decValue As Decimal
        ' NumberStyles.Float accepts surrounding spaces, a sign, a decimal point and an exponent,
        ' but not group separators. So "1e3" parses to 1000, while "1,000" fails and falls through
        ' to the quoted form.
        If Decimal.TryParse(strValue.Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, decValue) Then
            ' Formatting with the invariant culture keeps '.' as the decimal separator whatever
            ' the machine's culture is. Decimal keeps trailing zeros, so "1.50" stays 1.50.
            Return decValue.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        ' Input that does not parse is still emitted, as a quoted string with each single quote
        ' doubled, rather than being rejected.
        Return "'" + strValue.Replace("'", "''") + "'"
    End Function

    ''' <summary>
    ''' Builds a comma-separated list of column names from the repeat-mode checkboxes, in a fixed
    ''' order. Only checkboxes in the Checked state count; Indeterminate and Unchecked both leave
    ''' the column out.
    ''' </summary>
    Private Function udfSearchRepeat() As String

        Dim strResult As String = ""

        If chbDeathCode1.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "DeathCode, "
        End If
        If chbSerialCode.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "SerialCode, "
        End If
        If chbIdentityCode.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "IdentityCode, "
        End If
        If chbNationalCode.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "NationalCode, "
        End If
        If chbHaveIdentity.CheckState = Windows.Forms.CheckState.Checked Then
            ' Several list-backed items are named here as HaveIdentity, DeathType, Gender and so
            ' on, unlike the *Code columns that udfSearchFilter compares. Renaming a column means
            ' updating both methods.
            strResult += "HaveIdentity, "
        End If
        If chbDeathType.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "DeathType, "
        End If
        If chbFirstName.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "FirstName, "
        End If
        If chbLastName.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "LastName, "
        End If
        If chbFatherFamily.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "FatherFamily, "
        End If
        If chbMotherFamily.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "MotherFamily, "
        End If
        If chbGender.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "Gender, "
        End If
        If chbNationality.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "Nationality, "
        End If
        ' Each range has only one checkbox, its From box, and it contributes the whole date or age
        ' column.
        If chbRecordFrom.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "RecordDate, "
        End If
        If chbBirthFrom.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "BirthDate, "
        End If
        If chbAgeFrom.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "AgeInDate, "
        End If
        If chbDeathFrom.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "DeathDate, "
        End If
        If chbRegisterFrom.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "RegisterDate, "
        End If
        If chbProvince.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "University, "
        End If
        If chbCity.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "HealthNetwork, "
        End If
        If chbProvinceIdentity.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "ProvinceIdentity, "
        End If
        If chbCityIdentity.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "CityIdentity, "
        End If
        If chbProvinceLive.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "ProvinceLive, "
        End If
        If chbCityLive.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "CityLive, "
        End If
        If chbProvinceDeath.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "ProvinceDeath, "
        End If
        If chbCityDeath.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "CityDeath, "
        End If
        If chbLivePlace.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "LivingType, "
        End If
        If chbDeathPlace.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "DeathPlaceType, "
        End If
        If chbDeathCauseCode1.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "DeathCauseCode1, "
        End If
        If chbDeathCauseICD1.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "tblDeathGroup_1.ICD_Code, "
        End If
        If chbRegistererType.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "RegistererType, "
        End If
        If chbDiagnoseSource.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "DiagnoseSource, "
        End If
        If chbRegistererFamily.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "RegistererFamily, "
        End If
        If chbRegistererCode.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "RegistererCode, "
        End If
        If chbInstituteName.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "InstituteName, "
        End If
        If chbBurialAttesterFamily.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "BurialAttesterFamily, "
        End If
        If chbBurialAttesterCode.CheckState = Windows.Forms.CheckState.Checked Then
            strResult += "BurialAttesterCode, "
        End If
        ' TrimEnd removes the trailing run of commas and spaces. For example, "DeathCode,
        ' SerialCode, " becomes "DeathCode, SerialCode".
        If strResult <> "" Then
            strResult = strResult.TrimEnd(", ".ToCharArray)
        Else
            ' With no column checked, the user is told so here and the empty string is still
            ' returned. Callers must check for "" themselves instead of relying on an exception.
            MsgBox("موردي براي جستجو انتخاب نشده است")
        End If

        Return strResult

    End Function

    ''' <summary>
    ''' Opens the shared editor over this label, preloaded with the label's current text. The
    ''' remaining handlers follow the same pattern for their own labels.
    ''' </summary>
    Private Sub lblDeathCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDeathCode.Click
        ' The label's Location is relative to its panel. Adding the panel's Location converts it
        ' to the coordinates of the panel's container, where the editor is placed.
        txtInputText.Location = New Point(pnlCode.Location.X + lblDeathCode.Location.X, pnlCode.Location.Y + lblDeathCode.Location.Y)
        ' Tag records which label the editor is currently serving, by the label's name as a
        ' string.
        txtInputText.Tag = "lblDeathCode"
        txtInputText.Text = lblDeathCode.Text
        txtInputText.Visible = True
        ' Select gives the editor focus so the user can type straight away.
        txtInputText.Select()
    End Sub
    Private Sub lblSerialCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialCode.Click
        txtInputText.Location = New Point(pnlCode.Location.X + lblSerialCode.Location.X, pnlCode.Location.Y + lblSerialCode.Location.Y)
        txtInputText.Tag = "lblSerialCode"
        txtInputText.Text = lblSerialCode.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub
    Private Sub lblIdentityCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIdentityCode.Click
        txtInputText.Location = New Point(pnlCode.Location.X + lblIdentityCode.Location.X, pnlCode.Location.Y + lblIdentityCode.Location.Y)
        txtInputText.Tag = "lblIdentityCode"
        txtInputText.Text = lblIdentityCode.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub
    Private Sub lblNationalCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNationalCode.Click
        txtInputText.Location = New Point(pnlCode.Location.X + lblNationalCode.Location.X, pnlCode.Location.Y + lblNationalCode.Location.Y)
        txtInputText.Tag = "lblNationalCode"
        txtInputText.Text = lblNationalCode.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub
    ''' <summary>
    ''' The name labels sit in pnlName rather than pnlCode, so that panel's offset is used for
    ''' positioning instead.
    ''' </summary>
    Private Sub lblFirstName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFirstName.Click
        txtInputText.Location = New Point(pnlName.Location.X + lblFirstName.Location.X, pnlName.Location.Y + lblFirstName.Location.Y)
        txtInputText.Tag = "lblFirstName"
        txtInputText.Text = lblFirstName.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub
    Private Sub lblLastName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLastName.Click
        txtInputText.Location = New Point(pnlName.Location.X + lblLastName.Location.X, pnlName.Location.Y + lblLastName.Location.Y)
        txtInputText.Tag = "lblLastName"
        txtInputText.Text = lblLastName.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub
    Private Sub lblFatherFamily_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFatherFamily.Click
        txtInputText.Location = New Point(pnlName.Location.X + lblFatherFamily.Location.X, pnlName.Location.Y + lblFatherFamily.Location.Y)
        txtInputText.Tag = "lblFatherFamily"
        txtInputText.Text = lblFatherFamily.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub
    Private Sub lblMotherFamily_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMotherFamily.Click
        txtInputText.Location = New Point(pnlName.Location.X + lblMotherFamily.Location.X, pnlName.Location.Y + lblMotherFamily.Location.Y)
        txtInputText.Tag = "lblMotherFamily"
        txtInputText.Text = lblMotherFamily.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

End Class
