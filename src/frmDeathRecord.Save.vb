' Handles the death-record form's cause-of-death pickers and its save button. Each picker button
' opens a frmDeathCause dialog with its editing tools hidden. It passes a gender, an age in days
' and a slot number to the dialog through control Tags, and on OK copies the chosen item back into
' its own button and label Tags. The save handler validates the form, reads every field (those
' Tags included) into one positional parameter list, and replaces the tblDeath row keyed by
' lblGUIDCode.Text in a single transaction on the shared cnConnection. A successful save resets
' the form through subNewDeath.
Partial Public Class frmDeathRecord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the picker for the third cause only once gender and age are usable, because both are
    ''' handed to the picker through lblGender.Tag and lblAge.Tag.
    ''' </summary>
    Private Sub btnDeathCause_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathCause_3.Click
        ' SelectedIndex -1 means no gender is chosen; the list is dropped open so the user can
        ' pick one at once.
        If cmbGender.SelectedIndex = -1 Then
            MsgBox("جنس متوفي انتخاب نشده است")
            cmbGender.DroppedDown = True
            Exit Sub
        End If
        ' The age control's HotPink back color is the marker this check relies on for an invalid
        ' age, so the picker is not opened with a bad age.
        If nudAgeYear.BackColor = Color.HotPink Then
            MsgBox("سن متوفي معتبر نمي باشد")
            Exit Sub
        End If
        ' pnlAge.Tag is the age later saved to AgeInDay; zero is allowed but must be confirmed,
        ' and answering No returns focus to the year field.
        If pnlAge.Tag = 0 Then
            If MsgBox("سن متوفي صفر روزه انتخاب شده است" & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                nudAgeYear.Select()
                Exit Sub
            End If
        End If
        Dim frmTmp As New frmDeathCause
        With frmTmp
            .Activate()
            ' Hiding the cut, delete, edit, new and paste tools and the condition button leaves
            ' the dialog usable for selection only.
            .tlbCutGroup.Visible = False
            .tlbCutItem.Visible = False
            .tlbDeleteGroup.Visible = False
            .tlbDeleteItem.Visible = False
            .tlbEditGroup.Visible = False
            .tlbEditItem.Visible = False
            .tlbNewGroup.Visible = False
            .tlbNewItem.Visible = False
            .tlbPasteGroup.Visible = False
            .tlbPasteItem.Visible = False
            .btnEditCondition.Visible = False
            .lblGender.Tag = cmbGender.SelectedValue
            .lblAge.Tag = pnlAge.Tag
            ' Slot number handed to the picker: 3 here, 4 and 5 in the M1 and M2 handlers.
            .btnSelect.Tag = 3
            .ShowDialog()
            ' Cancel keeps the earlier choice; on OK, lblItem.Tag stored on btnDeathCause_3
            ' becomes DeathCauseCode3 at save, while the ICD code Tag kept on the label is not
            ' written by btnSave_Click.
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                btnDeathCause_3.Tag = .lblItem.Tag
                lblDeathCause_3.Text = .lblItem.Text
                lblDeathCause_3.Tag = .lsvcICD_Code.Tag
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' after its results have been read.
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Unlike the third-cause handler, no gender or age check runs, because the picker gets fixed
    ''' values instead of the form's.
    ''' </summary>
    Private Sub btnDeathCause_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathCause_M1.Click
        Dim frmTmp As New frmDeathCause
        With frmTmp
            .Activate()
            .tlbCutGroup.Visible = False
            .tlbCutItem.Visible = False
            .tlbDeleteGroup.Visible = False
            .tlbDeleteItem.Visible = False
            .tlbEditGroup.Visible = False
            .tlbEditItem.Visible = False
            .tlbNewGroup.Visible = False
            .tlbNewItem.Visible = False
            .tlbPasteGroup.Visible = False
            .tlbPasteItem.Visible = False
            .btnEditCondition.Visible = False
            ' Gender 2 and age 10957 days (30 × 365.25 = 10957.5, rounded down) are fixed rather
            ' than read from the form, and the dialog's Tag is set to "P"; the result lands in
            ' btnDeathCause_M1.Tag, which is saved as DeathCauseCodeM1.
            .lblGender.Tag = 2 'GenderCode
            .lblAge.Tag = 10957  '30 year
            .btnSelect.Tag = 4
            .Tag = "P"
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                btnDeathCause_M1.Tag = .lblItem.Tag
                lblDeathCause_M1.Text = .lblItem.Text
                lblDeathCause_M1.Tag = .lsvcICD_Code.Tag
            End If
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Same as the M1 handler except for slot 5 and its target fields, whose button Tag is saved as
    ''' DeathCauseCodeM2.
    ''' </summary>
    Private Sub btnDeathCause_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathCause_M2.Click
        Dim frmTmp As New frmDeathCause
        With frmTmp
            .Activate()
            .tlbCutGroup.Visible = False
            .tlbCutItem.Visible = False
            .tlbDeleteGroup.Visible = False
            .tlbDeleteItem.Visible = False
            .tlbEditGroup.Visible = False
            .tlbEditItem.Visible = False
            .tlbNewGroup.Visible = False
            .tlbNewItem.Visible = False
            .tlbPasteGroup.Visible = False
            .tlbPasteItem.Visible = False
            .btnEditCondition.Visible = False
            .lblGender.Tag = 2 'GenderCode
            .lblAge.Tag = 10957  '30 year
            .btnSelect.Tag = 5
            .Tag = "P"
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                btnDeathCause_M2.Tag = .lblItem.Tag
                lblDeathCause_M2.Text = .lblItem.Text
                lblDeathCause_M2.Tag = .lsvcICD_Code.Tag
            End If
            .Dispose()
        End With
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When the button shows the edit caption, the first click only switches it to the save
        ' caption and re-enables the inputs; saving takes another click.
        If btnSave.Text = "اصلاح" Then
            btnSave.Text = "ذخيره"
            subEnableItems()
            Exit Sub
        End If
        ' A Tag of "EDIT" marks a record loaded for change, so overwriting it must be confirmed
        ' first.
        If btnSave.Tag = "EDIT" Then
            If MsgBox("شما در حال اصلاح اطلاعات ثبت شده قبلي هستيد" & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' A False result from udfCheckItem stops the save before the connection is opened.
        If udfCheckItem() = False Then Exit Sub
        'Get Geo Name
        Call subFillGeoName()
        Dim cmd As OleDb.OleDbCommand
        Dim strSQLVar As String
        cnConnection.Open()
        ' Saving replaces the record: any row with this DeathCode is removed first, so saving the
        ' same record twice leaves one row. The delete and the insert are one transaction, and
        ' closing the connection before the commit rolls it back, so a failed insert keeps the row.
        Dim trnSave As OleDb.OleDbTransaction = cnConnection.BeginTransaction
        Dim cmdDelete As New OleDb.OleDbCommand("DELETE FROM tblDeath WHERE DeathCode = '" & lblGUIDCode.Text & "'", cnConnection, trnSave)
        ' The 72 data columns take positional ? markers, and ChangeFlag, Control and
        ' CompositionUID are always written as '0'.
        strSQLVar = "INSERT INTO tblDeath (DeathCode, SerialCode, University, UniversityCode, HealthNetwork, HealthNetworkCode, RecordDate, " & _
                                "HaveIdentity, HaveIdentityCode, DeathType, DeathTypeCode, FirstName, LastName, " & _
                                "FatherName, FatherFamily, MotherName, MotherFamily, Gender, GenderCode, " & _
                                "Nationality, NationalityCode, IdentityCode, NationalCode, ProvinceIdentity, ProvinceIdentityCode, " & _
                                "CityIdentity, CityIdentityCode, BirthDate, BirthDateAcuracy, DeathDate, AgeInDate, AgeInDay, " & _
                                "ProvinceLive, ProvinceLiveCode, CityLive, CityLiveCode, DistrictLive, DistrictLiveCode, " & _
                                "TownLive, TownLiveCode, RuralAreaLive, RuralAreaLiveCode, VillageLive, VillageLiveCode, LivingType, LivingTypeCode, " & _
                                "PostalCode, HomeTel, ProvinceDeath, ProvinceDeathCode, CityDeath, CityDeathCode, " & _
                                "DeathPlaceType, DeathPlaceTypeCode, DeathCauseCode1, DeathCauseCode2, DeathCauseCode3, DeathCauseCodeM1, DeathCauseCodeM2, DeathCauseDesc, " & _
                                "RegistererName, RegistererFamily, InstituteName, DiagnoseSource, DiagnoseSourceCode, " & _
                                "RegistererType, RegistererTypeCode, RegistererCode, RegisterDate, BurialAttesterName, BurialAttesterFamily, BurialAttesterCode, ChangeFlag, Control, CompositionUID) VALUES (" & _
                                "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
                                "'0', '0', '0')"
        cmd = New OleDb.OleDbCommand(strSQLVar, cnConnection, trnSave)
        ' OleDb binds ? markers by position, not by name, so this array must list values in
        ' exactly the column order above: 72 entries for 72 markers. A new column needs its marker
        ' and its value at the same position. BirthDateAcuracy stores cmbAge.SelectedIndex, so
        ' reordering that list changes the saved codes. HomeTel loses its parentheses before
        ' masking, e.g. "(12)345" becomes "12345".
        Dim arrValues() As Object = {lblGUIDCode.Text, udfMaskString(txtDeathSerialCode.Text), lblUniversity.Text, lblUniversity.Tag, lblHealthNetwork.Text, lblHealthNetwork.Tag, lblRecordDate.Text, _
                                cmbIdentity.Text, cmbIdentity.SelectedValue, cmbDeathType.Text, cmbDeathType.SelectedValue, _
                                txtFirstName.Text, txtLastName.Text, txtFatherName.Text, txtFatherFamily.Text, _
                                txtMotherName.Text, txtMotherFamily.Text, cmbGender.Text, cmbGender.SelectedValue, _
                                cmbNationality.Text, cmbNationality.SelectedValue, udfMaskString(txtIdentityCode.Text), _
                                udfMaskString(txtNationalCode.Text), cmbProvinceIdentity.SelectedItem, _
                                cmbProvinceIdentity.Tag, cmbCityIdentity.SelectedItem, cmbCityIdentity.Tag, _
                                txtFromDate.Text, cmbAge.SelectedIndex, txtToDate.Text, pnlAge.Text, pnlAge.Tag, _
                                cmbProvinceLive.SelectedItem, cmbProvinceLive.Tag, cmbCityLive.SelectedItem, cmbCityLive.Tag, _
                                cmbDistrictLive.SelectedItem, cmbDistrictLive.Tag, _
                                cmbTownLive.SelectedItem, cmbTownLive.Tag, cmbRuralAreaLive.SelectedItem, cmbRuralAreaLive.Tag, _
                                cmbVillageLive.SelectedItem, cmbVillageLive.Tag, cmbLivingType.Text, cmbLivingType.SelectedValue, _
                                udfMaskString(txtPostalCode.Text), udfMaskString(Replace(Replace(txtHomeTel.Text, "(", ""), ")", "")), cmbProvinceDeath.SelectedItem, cmbProvinceDeath.Tag, cmbCityDeath.SelectedItem, cmbCityDeath.Tag, _
                                cmbDeathPlaceType.Text, cmbDeathPlaceType.SelectedValue, btnDeathCause_1.Tag, btnDeathCause_2.Tag, btnDeathCause_3.Tag, btnDeathCause_M1.Tag, btnDeathCause_M2.Tag, txtDeathCauseDesc.Text, _
                                txtRegistererName.Text, txtRegistererFamily.Text, txtInstituteName.Text, cmbDiagnoseSource.Text, cmbDiagnoseSource.SelectedValue, _
                                cmbRegistererType.Text, cmbRegistererType.SelectedValue, udfMaskString(txtRegistererCode.Text), txtRegisterDate.Text, _
                                txtBurialAttesterName.Text, txtBurialAttesterFamily.Text, udfMaskString(txtBurialAttesterCode.Text)}
        ' Each value is concatenated onto "", so every parameter is sent as a string and a Nothing
        ' Tag or selection becomes an empty string.
        For Each objValue As Object In arrValues
            cmd.Parameters.AddWithValue("?", "" & objValue)
        Next
        Try
            ' The delete runs first so the insert never meets an existing row for the same
            ' DeathCode; for a new record it simply deletes nothing.
            cmdDelete.ExecuteNonQuery()
            cmd.ExecuteNonQuery()
            trnSave.Commit()
            cnConnection.Close()
            MsgBox("دخيره اطلاعات انجام شد")
            ' The form is cleared for the next record only after success; on failure the fields
            ' keep their values so the user can retry.
            subNewDeath()
        Catch
            cnConnection.Close()
            MsgBox("دخيره اطلاعات با مشكل مواجه شد")
        End Try
    End Sub

End Class
