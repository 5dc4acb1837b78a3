' Validates, resets and navigates death records on this form, using the OleDb connection shared
' through cnConnection. udfCheckItem walks the fields in a fixed order and stops at the first
' problem, showing a message and focusing the control. It returns True only when every check
' passes and an underlying cause has already been chosen, and it queries tblDeath through
' udfScalarByText for duplicate serial and national codes. btnSave.Tag ("SAVE" or "EDIT") and
' btnSave.Text decide which duplicate checks run and whether subEnableItems locks the input
' groups. subNewDeath clears the form into save mode with a fresh GUID, btnHistory_Click loads a
' chosen record in edit mode, and btnDelete_Click flags the current record and starts a new one.
Imports System.Data.OleDb

Partial Public Class frmDeathRecord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False, the Boolean default, on every path except the one at the end that reaches
    ''' Return True, so a caller can only proceed after all checks succeed in one pass.
    ''' </summary>
    Private Function udfCheckItem() As Boolean
        Select Case True
            ' An empty case: a serial left as the bare mask "   -", or any record in edit mode,
            ' skips the duplicate-serial lookup and falls through to the field checks.
            Case (txtDeathSerialCode.Text = "   -") OrElse (btnSave.Tag = "EDIT")
            ' The dashes are stripped before the lookup, so the serial is compared in the same
            ' undashed form as the other tblDeath searches. Any DeathCode found means the serial
            ' is taken, and the function exits with False.
            Case udfScalarByText("SELECT DeathCode FROM tblDeath WHERE SerialCode = ?", Replace(txtDeathSerialCode.Text, "-", "")) <> ""
                MsgBox("شماره سريال گواهي فوت وارد شده تكراري است.")
                txtDeathSerialCode.Select()
                Exit Function
        End Select

        ' Only the first true case runs, so the user is shown one missing field at a time, in this
        ' top-to-bottom order. The nested Case Else blocks carry the check on to the next group of
        ' fields.
        Select Case True
            Case cmbIdentity.SelectedIndex = -1
                MsgBox("وضعيت شناسنامه انتخاب نشده است")
                cmbIdentity.Select()
                cmbIdentity.DroppedDown = True
            Case cmbDeathType.SelectedIndex = -1
                MsgBox("نوع متوفي انتخاب نشده است")
                cmbDeathType.Select()
                cmbDeathType.DroppedDown = True
            ' The name checks apply only when the identity combo does not show the bracketed
            ' identity text, which also appears in the national-code and living-area checks below.
            Case (txtFirstName.Text = "") AndAlso (cmbIdentity.Text <> "<مجهول الهويه>")
                MsgBox("نام متوفي انتخاب نشده است")
                txtFirstName.Select()
            Case (txtLastName.Text = "") AndAlso (cmbIdentity.Text <> "<مجهول الهويه>")
                MsgBox("نام خانوادگي متوفي انتخاب نشده است")
                txtLastName.Select()
            Case cmbGender.SelectedIndex = -1
                MsgBox("جنس متوفي انتخاب نشده است")
                cmbGender.Select()
                cmbGender.DroppedDown = True
            Case cmbNationality.SelectedIndex = -1
                MsgBox("مليت متوفي انتخاب نشده است")
                cmbNationality.Select()
                cmbNationality.DroppedDown = True
            ' HotPink on the national code box is the marker for an invalid code. That colour is
            ' also set below when a duplicate is found, and subNewDeath resets it to Color.Empty.
            Case txtNationalCode.BackColor = Color.HotPink
                MsgBox("شماره ملي متوفي صحيح نمي باشد")
            Case Else
                Select Case True
                    ' For the bracketed identity text, the national code is blanked instead of
                    ' checked. A national code still at its empty mask skips the duplicate lookup.
                    Case cmbIdentity.Text = "<مجهول الهويه>"
                        txtNationalCode.Text = ""
                    Case txtNationalCode.Text = "   -      -"
                    ' The duplicate national-code check runs only for new records. In edit mode,
                    ' the record's own stored code would otherwise match itself.
                    Case btnSave.Tag = "SAVE"
                        If udfScalarByText("SELECT DeathCode FROM tblDeath WHERE NationalCode = ?", Replace(txtNationalCode.Text, "-", "")) <> "" Then
                            MsgBox("شماره ملي متوفي وارد شده تكراري است.")
                            txtNationalCode.BackColor = Color.HotPink
                            Exit Function
                        End If
                End Select

                Select Case True
                    ' Residence province and city are required unless cmbIdentity is at index 2.
                    ' Living area is keyed on the bracketed text instead of the index.
                    Case (cmbIdentity.SelectedIndex <> 2) AndAlso (cmbProvinceLive.SelectedIndex = -1)
                        MsgBox("نام استان محل سكونت متوفي انتخاب نشده است")
                        cmbProvinceLive.Select()
                        cmbProvinceLive.DroppedDown = True
                    Case (cmbIdentity.SelectedIndex <> 2) AndAlso (cmbCityLive.SelectedIndex = -1)
                        MsgBox("نام شهرستان محل سكونت متوفي انتخاب نشده است")
                        cmbCityLive.Select()
                        cmbCityLive.DroppedDown = True
                    Case (cmbLivingType.SelectedIndex = -1) AndAlso (cmbIdentity.Text <> "<مجهول الهويه>")
                        MsgBox("منطقه سكونت انتخاب نشده است")
                        cmbLivingType.Select()
                        cmbLivingType.DroppedDown = True
                    Case Else
                        ' Only one of the two residence sub-areas is kept, chosen by living type.
                        ' Index 0 clears the rural area, and any other index clears the town; this
                        ' includes -1, which can reach here when the bracketed identity text is
                        ' shown. Tag 0 replaces any code that subFillGeoName stored earlier.
                        If cmbLivingType.SelectedIndex = 0 Then
                            cmbRuralAreaLive.SelectedIndex = -1
                            cmbRuralAreaLive.Tag = 0
                        Else
                            cmbTownLive.SelectedIndex = -1
                            cmbTownLive.Tag = 0
                        End If

                        Select Case True
                            Case cmbProvinceDeath.SelectedIndex = -1
                                MsgBox("نام استان محل فوت انتخاب نشده است")
                                cmbProvinceDeath.Select()
                                cmbProvinceDeath.DroppedDown = True
                            Case cmbCityDeath.SelectedIndex = -1
                                MsgBox("نام شهرستان محل فوت انتخاب نشده است")
                                cmbCityDeath.Select()
                                cmbCityDeath.DroppedDown = True
                            Case cmbDeathPlaceType.SelectedIndex = -1
                                MsgBox("محل فوت انتخاب نشده است")
                                cmbDeathPlaceType.Select()
                                cmbDeathPlaceType.DroppedDown = True
                            Case cmbRegistererType.SelectedIndex = -1
                                MsgBox("صادر كننده انتخاب نشده است")
                                cmbRegistererType.Select()
                                cmbRegistererType.DroppedDown = True
                            Case Else
                                ' A register date left as the bare mask "    /  /" is stored as
                                ' "". This happens before the checks below, so the text changes
                                ' even if a later check fails.
                                If txtRegisterDate.Text = "    /  /" Then txtRegisterDate.Text = ""

                                Select Case True
                                    Case cmbDiagnoseSource.SelectedIndex = -1
                                        MsgBox("منبع تشخيص انتخاب نشده است")
                                        cmbDiagnoseSource.Select()
                                        cmbDiagnoseSource.DroppedDown = True
                                    ' HotPink on the year box marks an age that does not fit the
                                    ' death type. pnlAge.Tag holds the age compared here. The
                                    ' message is picked per type: type 3 needs at least 3653, type
                                    ' 2 needs exactly 0, type 1 needs 1 to 7, and type 0 needs at
                                    ' least 8. For example, type 1 with a Tag of 9 gets the type-1
                                    ' message; a case that matches none of these gets the general
                                    ' message.
                                    Case nudAgeYear.BackColor = Color.HotPink
                                        Select Case True
                                            Case cmbDeathType.SelectedIndex = 3 AndAlso pnlAge.Tag < 3653
                                                MsgBox("سن وارد شده براي 'زن باردار' اشتباه است")
                                            Case cmbDeathType.SelectedIndex = 2 AndAlso pnlAge.Tag <> 0
                                                MsgBox("سن وارد شده براي 'مرده زايي' اشتباه است")
                                            Case cmbDeathType.SelectedIndex = 1 AndAlso (pnlAge.Tag < 1 OrElse pnlAge.Tag > 7)
                                                MsgBox("سن وارد شده براي 'زير يك هفته' اشتباه است")
                                            Case cmbDeathType.SelectedIndex = 0 AndAlso pnlAge.Tag < 8
                                                MsgBox("سن وارد شده براي 'بالاي يك هفته' اشتباه است")
                                            Case Else
                                                MsgBox("سن وارد شده اشتباه است")
                                        End Select
                                        nudAgeYear.Select()
                                    Case Else
                                        ' Yellow marks an age that is allowed but unlikely. The
                                        ' user may confirm it and go on, or answer No to return to
                                        ' the year box. Death type 2 never gets this question.
                                        If (nudAgeYear.BackColor = Color.Yellow) AndAlso (cmbDeathType.SelectedIndex <> 2) Then
                                            If MsgBox("سن وارد شده غير محتمل است" & vbCr & "آيا مطمئن هستيد", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                                nudAgeYear.Select()
                                                Exit Function
                                            End If
                                        End If

                                        ' A Tag of 0 on the first cause button means no underlying
                                        ' cause is chosen yet; subNewDeath sets it that way.
                                        If btnDeathCause_1.Tag = 0 Then
                                            MsgBox("علت زمينه اي فوت انتخاب نشده است")

                                            ' Opens the cause picker with its editing toolbar and
                                            ' condition button hidden, so it can only be used to
                                            ' select. The picker receives the selected gender
                                            ' value and the age through label Tags.
                                            With New frmDeathCause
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

                                                .lblGender.Tag = cmbGender.SelectedValue
                                                .lblAge.Tag = pnlAge.Tag

                                                .ShowDialog()
                                                ' On OK, the picked item's Tag, text and ICD code
                                                ' Tag are copied to the first cause controls. The
                                                ' function still returns False, so the user has to
                                                ' save again for the validation to pass.
                                                If .DialogResult = Windows.Forms.DialogResult.OK Then
                                                    btnDeathCause_1.Tag = .lblItem.Tag
                                                    lblDeathCause_1.Text = .lblItem.Text
                                                    lblDeathCause_1.Tag = .lsvcICD_Code.Tag
                                                End If
                                                .Dispose()
                                            End With
                                        Else
                                            Return True
                                        End If
                                End Select
                        End Select
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Returns the first value the query finds for the single parameter, or "" when there is no
    ''' row or the value is DBNull. The shared connection must be closed on entry, since opening an
    ''' already open OleDbConnection throws. Finally closes it even when the query fails.
    ''' </summary>
    Private Function udfScalarByText(ByVal sqlText As String, ByVal value As String) As String
        Dim cmd As New OleDbCommand(sqlText, cnConnection)
        cmd.Parameters.AddWithValue("?", value)
        cnConnection.Open()
        Try
            Dim result As Object = cmd.ExecuteScalar
            If result Is Nothing OrElse IsDBNull(result) Then Return ""
            Return result.ToString
        Finally
            cnConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Looks up the code for each place name shown in the identity, residence and death-place
    ''' combos and stores it in that combo's Tag. Every lookup shares one open connection, so
    ''' cnConnection must be closed on entry. ExecuteScalar gives Nothing when no name matches, and
    ''' that Nothing becomes the Tag.
    ''' </summary>
    Private Sub subFillGeoName()
        cnConnection.Open()
        Dim cmd As New OleDbCommand("SELECT Code FROM tblAreaProvince WHERE Province = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbProvinceIdentity.Text)
        cmbProvinceIdentity.Tag = cmd.ExecuteScalar
        cmd = New OleDbCommand("SELECT Code FROM tblAreaCity WHERE City = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbCityIdentity.Text)
        cmbCityIdentity.Tag = cmd.ExecuteScalar

        cmd = New OleDbCommand("SELECT Code FROM tblAreaProvince WHERE Province = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbProvinceLive.Text)
        cmbProvinceLive.Tag = cmd.ExecuteScalar
        cmd = New OleDbCommand("SELECT Code FROM tblAreaCity WHERE City = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbCityLive.Text)
        cmbCityLive.Tag = cmd.ExecuteScalar
        cmd = New OleDbCommand("SELECT Code FROM tblAreaDistrict WHERE District = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbDistrictLive.Text)
        cmbDistrictLive.Tag = cmd.ExecuteScalar
        cmd = New OleDbCommand("SELECT Code FROM tblAreaTown WHERE Town = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbTownLive.Text)
        cmbTownLive.Tag = cmd.ExecuteScalar
        cmd = New OleDbCommand("SELECT Code FROM tblAreaRural WHERE RuralArea = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbRuralAreaLive.Text)
        cmbRuralAreaLive.Tag = cmd.ExecuteScalar
        ' The village gets no lookup; its Tag is always set to 0.
        cmbVillageLive.Tag = 0

        cmd = New OleDbCommand("SELECT Code FROM tblAreaProvince WHERE Province = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbProvinceDeath.Text)
        cmbProvinceDeath.Tag = cmd.ExecuteScalar
        cmd = New OleDbCommand("SELECT Code FROM tblAreaCity WHERE City = ?", cnConnection)
        cmd.Parameters.AddWithValue("?", cmbCityDeath.Text)
        cmbCityDeath.Tag = cmd.ExecuteScalar
        cnConnection.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        subNewDeath()
    End Sub

    ''' <summary>
    ''' Puts the form back into save mode with every field cleared and a new GUID. The order
    ''' matters: the save caption must be set before subEnableItems runs so the groups are enabled.
    ''' The default province is applied after the combos are cleared to -1, so that setting is kept.
    ''' </summary>
    Private Sub subNewDeath()
        lblGUIDCode.Text = ""
        btnSave.Text = "ذخيره"
        ' The place Tags hold the last record's codes and pending names; a new record starts
        ' without them.
        For Each cmbPlace As ComboBox In {cmbProvinceIdentity, cmbCityIdentity, cmbProvinceLive, cmbCityLive, cmbDistrictLive, cmbTownLive, cmbRuralAreaLive, cmbVillageLive, cmbProvinceDeath, cmbCityDeath}
            cmbPlace.Tag = ""
        Next
        ' Clears any HotPink invalid marker left on the national code by the previous record.
        txtNationalCode.BackColor = Color.Empty

        subEnableItems()
        subLoadRegion()
        lblRecordDate.Text = udfDateFarsi(Today)

        txtDeathSerialCode.Text = ""
        cmbDeathType.SelectedIndex = 0
        cmbIdentity.SelectedIndex = 0
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtFatherName.Text = ""
        txtFatherFamily.Text = ""
        txtMotherName.Text = ""
        txtMotherFamily.Text = ""
        cmbGender.SelectedIndex = -1
        cmbNationality.SelectedIndex = 0
        txtIdentityCode.Text = ""
        txtNationalCode.Text = ""
        cmbProvinceIdentity.SelectedIndex = -1
        cmbCityIdentity.SelectedIndex = -1
        cmbAge.SelectedIndex = 0
        pnlBirthDateAge.Enabled = False
        ' Resets the age in pnlAge.Tag to 0. udfCheckItem compares this value against each death
        ' type.
        pnlAge.Tag = 0
        nudAgeDay.Value = 0
        nudAgeMounth.Value = 0
        nudAgeYear.Value = 0
        cmbProvinceLive.SelectedIndex = -1
        cmbCityLive.SelectedIndex = -1
        cmbDistrictLive.SelectedIndex = -1
        cmbLivingType.SelectedIndex = -1
        cmbTownLive.SelectedIndex = -1
        cmbRuralAreaLive.SelectedIndex = -1
        cmbVillageLive.SelectedIndex = -1
        txtPostalCode.Text = ""
        txtHomeTel.Text = ""
        cmbProvinceDeath.SelectedIndex = -1
        cmbCityDeath.SelectedIndex = -1
        cmbDeathPlaceType.SelectedIndex = -1
        ' Each cause button Tag goes back to 0, meaning not chosen. udfCheckItem requires the
        ' first one to be nonzero before it returns True.
        btnDeathCause_1.Tag = 0
        lblDeathCause_1.Tag = ""
        lblDeathCause_1.Text = ""
        btnDeathCause_2.Tag = 0
        lblDeathCause_2.Tag = ""
        lblDeathCause_2.Text = ""
        btnDeathCause_3.Tag = 0
        lblDeathCause_3.Tag = ""
        lblDeathCause_3.Text = ""
        btnDeathCause_M2.Tag = 0
        lblDeathCause_M2.Tag = ""
        lblDeathCause_M2.Text = ""
        txtDeathCauseDesc.Text = ""
        txtRegistererName.Text = ""
        txtRegistererFamily.Text = ""
        txtInstituteName.Text = ""
        cmbDiagnoseSource.SelectedIndex = -1
        cmbRegistererType.SelectedIndex = -1
        txtRegistererCode.Text = ""
        txtRegisterDate.Text = ""
        txtBurialAttesterName.Text = ""
        txtBurialAttesterFamily.Text = ""
        txtBurialAttesterCode.Text = ""
        lblChangeFlag.Tag = 0

        ' SAVE makes udfCheckItem run both duplicate lookups again.
        btnSave.Tag = "SAVE"

        subNewDate()

        ' The register date is cleared again after subNewDate, so a new record always starts with
        ' it blank.
        txtRegisterDate.Text = ""

        subEnableItems()
        subSelectDefaultProvince()

        ' A fresh GUID identifies the new record. btnDelete_Click uses lblGUIDCode to find the row
        ' to flag.
        lblGUIDCode.Text = Guid.NewGuid.ToString
        txtDeathSerialCode.Select()
    End Sub

    ''' <summary>
    ''' Selects the item held in lblDefaultProvince.Tag in all three province combos.
    ''' </summary>
    Private Sub subSelectDefaultProvince()
        cmbProvinceIdentity.SelectedItem = lblDefaultProvince.Tag
        cmbProvinceLive.SelectedItem = lblDefaultProvince.Tag
        cmbProvinceDeath.SelectedItem = lblDefaultProvince.Tag
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MsgBox("شما در حال حذف اطلاعات ثبت شده هستيد" & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' A delete sets Control to '1' on the row with the current GUID; the row itself is not
        ' removed. The form is then reset to a new record.
        Dim sqlText As String = "UPDATE tblDeath SET Control = '1' WHERE DeathCode = '" & lblGUIDCode.Text & "'"
        udfSQLCommand(sqlText, cnConnection)
        subNewDeath()
    End Sub

    ''' <summary>
    ''' Loads a record picked in the history dialog. The picked GUID comes back in the dialog's Tag,
    ''' and the form switches to edit mode with the edit caption. Setting that caption before
    ''' subEnableItems is what locks the input groups.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        With New frmHistory
            .Activate()
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                If .grdDeath.CurrentRow.Index <> -1 Then
                    lblGUIDCode.Text = .Tag
                    btnSave.Tag = "EDIT"
                    btnSave.Text = "اصلاح"

                    subDeathHistory()
                    subEnableItems()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' btnSave.Text is the switch: the edit caption disables every input group. Any other caption
    ''' enables them all and sets the caption back to the save text.
    ''' </summary>
    Private Sub subEnableItems()
        If btnSave.Text = "اصلاح" Then
            grpCause.Enabled = False
            grpDate.Enabled = False
            grpDeath.Enabled = False
            grpGeneral.Enabled = False
            grpId.Enabled = False
            grpIdentity.Enabled = False
            grpBurialAttester.Enabled = False
            grpLive.Enabled = False
            grpRegisterer.Enabled = False
        Else
            grpCause.Enabled = True
            grpDate.Enabled = True
            grpDeath.Enabled = True
            grpGeneral.Enabled = True
            grpId.Enabled = True
            grpIdentity.Enabled = True
            grpBurialAttester.Enabled = True
            grpLive.Enabled = True
            grpRegisterer.Enabled = True
            btnSave.Text = "ذخيره"
        End If
    End Sub

End Class
