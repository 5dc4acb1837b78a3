' Loads one stored death record into the form and keeps the form's fields consistent with each
' other while the user edits. When the user leaves the serial code box, a matching record can be
' offered; accepting it puts the record's key in lblGUIDCode, switches btnSave.Tag to "EDIT" and
' calls subDeathHistory. That method fills the controls in an order that survives the change
' handlers further down, because those handlers enable, disable, blank or reset fields and picked
' death causes. Control Tags hold the hidden codes behind the visible captions. The lookups share
' cnConnection and open and close it around each call.
Imports System.Data.OleDb


Partial Public Class frmDeathRecord
    Inherits System.Windows.Forms.Form

#Region "&Sub"

    'Load DeathHistory
    Private Sub subDeathHistory()

        ' Holds the record read from the database, so no reader stays open on the shared
        ' connection while controls are set.
        Dim dsDeath As New DataSet

        ' Each of the five cause codes is joined to its own alias of tblDeathGroup. Because every
        ' join is INNER, a record whose cause code has no matching ItemCode returns no row at all.
        ' The loop then never runs and the controls keep their earlier values.
        Dim comHistoryDeath As New OleDbDataAdapter("SELECT tblDeath.*, tblDeathGroup_1.ItemCaption, tblDeathGroup_2.ItemCaption, tblDeathGroup_3.ItemCaption, tblDeathGroup_M1.ItemCaption, tblDeathGroup_M2.ItemCaption FROM (((((tblDeath " & _
                                                " INNER JOIN tblDeathGroup AS tblDeathGroup_1 ON tblDeathGroup_1.ItemCode = tblDeath.DeathCauseCode1) " & _
                                                " INNER JOIN tblDeathGroup AS tblDeathGroup_2 ON tblDeathGroup_2.ItemCode = tblDeath.DeathCauseCode2) " & _
                                                " INNER JOIN tblDeathGroup AS tblDeathGroup_3 ON tblDeathGroup_3.ItemCode = tblDeath.DeathCauseCode3) " & _
                                                " INNER JOIN tblDeathGroup AS tblDeathGroup_M1 ON tblDeathGroup_M1.ItemCode = tblDeath.DeathCauseCodeM1) " & _
                                                " INNER JOIN tblDeathGroup AS tblDeathGroup_M2 ON tblDeathGroup_M2.ItemCode = tblDeath.DeathCauseCodeM2) " & _
                                                " WHERE DeathCode = ?", cnConnection)
        ' OleDb binds parameters by position, so this value fills the single ? placeholder
        ' whatever name it is given.
        comHistoryDeath.SelectCommand.Parameters.AddWithValue("@DeathCode", lblGUIDCode.Text)


        ' The row is read into memory first: setting the controls raises handlers that open the
        ' shared connection themselves. Each column is assigned directly, so every field read here
        ' must be non-null. If more than one row matches, the last row read stays on the form.
        comHistoryDeath.Fill(dsDeath, "tblDeath")
        For Each RstDeath As DataRow In dsDeath.Tables("tblDeath").Rows

            ' Identity and death type are set before the names because their change handlers can
            ' blank or overwrite txtFirstName and txtLastName. Setting a combo's Text can raise
            ' SelectedIndexChanged.
            cmbIdentity.Text = RstDeath("HaveIdentity")
            cmbIdentity.Tag = RstDeath("HaveIdentityCode")

            cmbDeathType.Text = RstDeath("DeathType")
            cmbDeathType.Tag = RstDeath("DeathTypeCode")

            lblUniversity.Text = RstDeath("University")
            lblUniversity.Tag = RstDeath("UniversityCode")

            lblHealthNetwork.Text = RstDeath("HealthNetwork")
            lblHealthNetwork.Tag = RstDeath("HealthNetworkCode")

            lblRecordDate.Text = RstDeath("RecordDate")

            txtFirstName.Text = RstDeath("FirstName")
            txtLastName.Text = RstDeath("LastName")
            txtFatherName.Text = RstDeath("FatherName")
            txtFatherFamily.Text = RstDeath("FatherFamily")

            txtMotherName.Text = RstDeath("MotherName")
            txtMotherFamily.Text = RstDeath("MotherFamily")

            ' Gender is set before the cause codes below because its change handler resets causes
            ' 1, 2, 3 and M2 to 0.
            cmbGender.Text = RstDeath("Gender")
            cmbGender.Tag = RstDeath("GenderCode")

            cmbNationality.Text = RstDeath("Nationality")
            cmbNationality.Tag = RstDeath("NationalityCode")

            txtIdentityCode.Text = RstDeath("IdentityCode")
            txtNationalCode.Text = udfUnmaskString(RstDeath("NationalCode"))

            cmbCityIdentity.Tag = RstDeath("CityIdentityCode")
            cmbProvinceIdentity.Tag = RstDeath("ProvinceIdentityCode")

            ' The age is worked out in exact mode below, before the birth date is set; the record's
            ' own mode waits in the Tag.
            cmbAge.SelectedIndex = 0
            cmbAge.Tag = RstDeath("BirthDateAcuracy")

            ' Changing the birth date text also runs txtFromDate_TextChanged, which clears the
            ' same causes. This is another reason the cause codes come later in the loop.
            txtFromDate.Text = RstDeath("BirthDate")

            txtToDate.Text = RstDeath("DeathDate")

            pnlAge.Text = RstDeath("AgeInDate")
            pnlAge.Tag = RstDeath("AgeInDay")

            cmbCityLive.Tag = RstDeath("CityLiveCode")
            cmbProvinceLive.Tag = RstDeath("ProvinceLiveCode")
            ' The area loaders reselect these names from the Tags once their lists are loaded.
            cmbDistrictLive.Tag = RstDeath("DistrictLive")
            cmbTownLive.Tag = RstDeath("TownLive")
            cmbRuralAreaLive.Tag = RstDeath("RuralAreaLive")
            cmbVillageLive.Tag = RstDeath("VillageLive")
            Me.cmbLivingType.Text = RstDeath("LivingType")
            Me.cmbLivingType.Tag = RstDeath("LivingTypeCode")

            txtPostalCode.Text = udfUnmaskString(RstDeath("PostalCode"))
            txtHomeTel.Text = udfUnmaskString(RstDeath("HomeTel"))

            cmbCityDeath.Tag = RstDeath("CityDeathCode")
            cmbProvinceDeath.Tag = RstDeath("ProvinceDeathCode")
            cmbDeathPlaceType.Text = RstDeath("DeathPlaceType")
            cmbDeathPlaceType.Tag = RstDeath("DeathPlaceTypeCode")

            ' Written only after gender and birth date, so the reset handlers have already fired
            ' and don't wipe these codes.
            btnDeathCause_1.Tag = RstDeath("DeathCauseCode1")
            btnDeathCause_2.Tag = RstDeath("DeathCauseCode2")
            btnDeathCause_3.Tag = RstDeath("DeathCauseCode3")
            btnDeathCause_M1.Tag = RstDeath("DeathCauseCodeM1")
            btnDeathCause_M2.Tag = RstDeath("DeathCauseCodeM2")


            ' The five caption columns share the name ItemCaption, so they are read here by their
            ' alias-qualified names.
            Me.lblDeathCause_1.Text = RstDeath("tblDeathGroup_1.ItemCaption")
            Me.lblDeathCause_2.Text = RstDeath("tblDeathGroup_2.ItemCaption")
            Me.lblDeathCause_3.Text = RstDeath("tblDeathGroup_3.ItemCaption")
            Me.lblDeathCause_M1.Text = RstDeath("tblDeathGroup_M1.ItemCaption")
            Me.lblDeathCause_M2.Text = RstDeath("tblDeathGroup_M2.ItemCaption")

            txtDeathCauseDesc.Text = RstDeath("DeathCauseDesc")

            txtRegistererName.Text = RstDeath("RegistererName")
            txtRegistererFamily.Text = RstDeath("RegistererFamily")
            txtInstituteName.Text = RstDeath("InstituteName")

            cmbDiagnoseSource.Text = RstDeath("DiagnoseSource")
            cmbDiagnoseSource.Tag = RstDeath("DiagnoseSourceCode")

            cmbRegistererType.Text = RstDeath("RegistererType")
            cmbRegistererType.Tag = RstDeath("RegistererTypeCode")

            txtRegistererCode.Text = RstDeath("RegistererCode")
            txtRegisterDate.Text = RstDeath("RegisterDate")

            txtBurialAttesterName.Text = RstDeath("BurialAttesterName")
            txtBurialAttesterFamily.Text = RstDeath("BurialAttesterFamily")
            txtBurialAttesterCode.Text = RstDeath("BurialAttesterCode")

            lblChangeFlag.Tag = RstDeath("ChangeFlag")
            Me.txtDeathSerialCode.Text = udfUnmaskString(RstDeath("SerialCode"))

        Next

        ' Names are looked up after the loop, when every area code is already in its Tag.
        ' Assigning SelectedItem picks the matching name in each combo's list.
        cmbCityIdentity.SelectedItem = udfSQLScalar("SELECT City FROM tblAreaCity WHERE Code = '" & cmbCityIdentity.Tag & "'", cnConnection)
        cmbProvinceIdentity.SelectedItem = udfSQLScalar("SELECT Province FROM tblAreaProvince WHERE Code = '" & cmbProvinceIdentity.Tag & "'", cnConnection)

        cmbCityLive.SelectedItem = udfSQLScalar("SELECT City FROM tblAreaCity WHERE Code = '" & cmbCityLive.Tag & "'", cnConnection)
        cmbProvinceLive.SelectedItem = udfSQLScalar("SELECT Province FROM tblAreaProvince WHERE Code = '" & cmbProvinceLive.Tag & "'", cnConnection)

        cmbCityDeath.SelectedItem = udfSQLScalar("SELECT City FROM tblAreaCity WHERE Code = '" & cmbCityDeath.Tag & "'", cnConnection)
        cmbProvinceDeath.SelectedItem = udfSQLScalar("SELECT Province FROM tblAreaProvince WHERE Code = '" & cmbProvinceDeath.Tag & "'", cnConnection)


        'Convert Date
        nudFromDateUpDown.Tag = Calender.udfDateEng(txtFromDate.Text)
        txtFromDate.Tag = nudFromDateUpDown.Tag
        nudFromDateUpDown.Value = 0

        nudToDateUpDown.Tag = Calender.udfDateEng(txtToDate.Text)
        txtToDate.Tag = nudToDateUpDown.Tag
        nudToDateUpDown.Value = 0

        nudRegisterDateUpDown.Tag = Calender.udfDateEng(txtRegisterDate.Text)
        txtRegisterDate.Tag = nudRegisterDateUpDown.Tag
        nudRegisterDateUpDown.Value = 0

        ' Runs only after all three dates are converted into their Tags. An approximate age then
        ' gets back its mode and the age stored with it.
        Dim objAge() As Object = {pnlAge.Text, pnlAge.Tag}
        subCalcAge()
        ' For any other accuracy value the freshly computed exact age replaces the stored one.
        If cmbAge.Tag = "1" Then
            cmbAge.SelectedIndex = 1
            pnlAge.Text = objAge(0)
            pnlAge.Tag = objAge(1)
        End If

    End Sub


    ''' <summary>
    ''' Enforces the rules between death type, gender and identity. It decides whether the first
    ''' name is typed or filled automatically. It shows the M1 and M2 cause slots only for types 1
    ''' and 2.
    ''' </summary>
    Private Sub cmbDeathType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDeathType.SelectedIndexChanged
        ' Type 3 needs gender index 1. Any other gender is replaced after the message, which in
        ' turn runs cmbGender's handler and clears the chosen causes.
        If cmbDeathType.SelectedIndex = 3 Then
            If cmbGender.SelectedIndex <> 1 Then
                MsgBox("جنس مرد يا نا مشخص براي نوع متوفي 'زن باردار' نمي تواند انتخاب شود")
                cmbGender.SelectedIndex = 1
            End If

            ' pnlAge.Tag holds the age in days, as loaded from AgeInDay or set to 0 by the
            ' identity handler. subSetAgeColor also runs unconditionally at the end of this
            ' method.
            If Me.pnlAge.Tag < 3653 Then
                subSetAgeColor()
            End If
            Me.txtFirstName.Enabled = True
            Me.txtFirstName.Text = ""
            Me.txtLastName.Text = ""
        ElseIf cmbDeathType.SelectedIndex = 2 Then
            ' Type 2 is refused while identity index 0 is selected. Resetting to type 0 raises
            ' this handler again, and that second run takes the last branch.
            If cmbIdentity.SelectedIndex = 0 Then
                MsgBox("متوفي داراي شناسنامه نمي تواند مرده زايي باشد")
                Me.cmbDeathType.SelectedIndex = 0
                Exit Sub
            Else
                Me.txtFirstName.Enabled = False
                ' Mid from position 5 drops the first four characters of the item text. For
                ' example, an item "abcdName" gives "<Name>" as the locked first name.
                Me.txtFirstName.Text = "<" & Mid(Me.cmbDeathType.SelectedItem.ToString(), 5) & ">"
            End If
        ElseIf (cmbDeathType.SelectedIndex = 1 AndAlso Me.cmbIdentity.Text <> "<مجهول الهويه>") Then
            Me.txtFirstName.Enabled = False
            Me.txtFirstName.Text = "<" & Mid(Me.cmbDeathType.SelectedItem.ToString(), 5) & ">"
        ElseIf cmbIdentity.Text <> "<مجهول الهويه>" Then
            Me.txtFirstName.Enabled = True
            Me.txtFirstName.Text = ""
            Me.txtLastName.Text = ""
        End If

        ' Hidden M1 and M2 slots have their captions cleared and their codes set to 0, so a type
        ' change can't leave stale codes behind.
        If cmbDeathType.SelectedIndex = 1 OrElse cmbDeathType.SelectedIndex = 2 Then
            lblDeathCause_M2.Visible = True
            lblDeathCause_M1.Visible = True
            btnDeathCause_M2.Visible = True
            btnDeathCause_M1.Visible = True
        Else
            lblDeathCause_M2.Visible = False
            lblDeathCause_M1.Visible = False

            lblDeathCause_M2.Text = ""
            lblDeathCause_M1.Text = ""
            lblDeathCause_M2.Tag = 0
            lblDeathCause_M1.Tag = 0

            btnDeathCause_M2.Visible = False
            btnDeathCause_M1.Visible = False
            btnDeathCause_M2.Tag = 0
            btnDeathCause_M1.Tag = 0
        End If
        Call subSetAgeColor()
    End Sub


    ''' <summary>
    ''' Index 2 turns the form into an unknown-identity entry. Index 1 allows names but not identity
    ''' codes. Any other index, including -1, unlocks everything.
    ''' </summary>
    Private Sub cmbIdentity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIdentity.SelectedIndexChanged
        If cmbIdentity.SelectedIndex = 2 Then
            ' Unknown identity: the age in days is zeroed, and the birth date is copied from the
            ' death date and converted like the other dates. The copy also fires the birth date
            ' handler, which clears the causes.
            Me.pnlAge.Tag = 0
            Me.txtFromDate.Text = Me.txtToDate.Text
            nudFromDateUpDown.Tag = Calender.udfDateEng(txtFromDate.Text)
            txtFromDate.Tag = nudFromDateUpDown.Tag
            nudFromDateUpDown.Value = 0

            Me.txtFirstName.Text = "<مجهول الهويه>"
            Me.txtLastName.Text = "<مجهول الهويه>"

            Me.txtFatherName.Text = ""
            Me.txtFatherFamily.Text = ""
            Me.txtMotherName.Text = ""
            Me.txtMotherFamily.Text = ""
            Me.txtIdentityCode.Text = ""
            Me.txtNationalCode.Text = ""
            Me.txtNationalCode.BackColor = Color.Empty

            Me.txtFirstName.Enabled = False
            Me.txtLastName.Enabled = False

            Me.txtFatherName.Enabled = False
            Me.txtFatherFamily.Enabled = False
            Me.txtMotherName.Enabled = False
            Me.txtMotherFamily.Enabled = False

            Me.txtIdentityCode.Enabled = False
            Me.txtNationalCode.Enabled = False

            Me.cmbProvinceIdentity.SelectedIndex = -1
            Me.cmbCityIdentity.Items.Clear()
            Me.cmbCityIdentity.SelectedIndex = -1
            Me.cmbProvinceIdentity.Enabled = False
            Me.cmbCityIdentity.Enabled = False
            Me.btnCityIdentity.Enabled = False

            Me.cmbProvinceLive.SelectedIndex = -1
            Me.cmbCityLive.Items.Clear()
            Me.cmbCityLive.SelectedIndex = -1

            Me.cmbLivingType.SelectedIndex = -1

            Me.cmbProvinceLive.Enabled = False
            Me.cmbCityLive.Enabled = False
            Me.btnCityLive.Enabled = False

            Me.cmbLivingType.Enabled = False
            Me.cmbDistrictLive.Enabled = False
            Me.txtPostalCode.Enabled = False
            Me.txtHomeTel.Enabled = False

            Me.pnlFromDate.Enabled = False
            ' Approximate-age mode is forced, and the three age spinners are highlighted for
            ' entry.
            Me.cmbAge.SelectedIndex = 1

            Me.nudAgeDay.BackColor = Color.Yellow
            Me.nudAgeMounth.BackColor = Color.Yellow
            Me.nudAgeYear.BackColor = Color.Yellow

        ElseIf cmbIdentity.SelectedIndex = 1 Then
            ' Names and the father and mother fields stay editable here, but both identity code
            ' boxes are emptied and locked. The identity province is cleared, yet btnCityIdentity
            ' stays enabled.
            Me.txtFirstName.Text = ""
            Me.txtLastName.Text = ""

            Me.txtIdentityCode.Text = ""
            Me.txtNationalCode.Text = ""
            Me.txtNationalCode.BackColor = Color.Empty

            Me.txtFirstName.Enabled = True
            Me.txtLastName.Enabled = True

            Me.txtFatherName.Enabled = True
            Me.txtFatherFamily.Enabled = True
            Me.txtMotherName.Enabled = True
            Me.txtMotherFamily.Enabled = True

            Me.txtIdentityCode.Enabled = False
            Me.txtNationalCode.Enabled = False

            Me.cmbNationality.Enabled = True

            Me.cmbProvinceIdentity.Enabled = False
            Me.cmbProvinceIdentity.SelectedIndex = -1
            Me.cmbCityIdentity.Enabled = False
            Me.btnCityIdentity.Enabled = True

            Me.cmbProvinceLive.Enabled = True
            Me.cmbCityLive.Enabled = True
            Me.btnCityLive.Enabled = True
            Me.pnlFromDate.Enabled = True

            Me.cmbLivingType.Enabled = True
            Me.cmbDistrictLive.Enabled = True

            Me.txtPostalCode.Enabled = True
            Me.txtHomeTel.Enabled = True
        Else
            ' Full-identity path. Every field locked by the other branches is enabled again and
            ' the names are blanked.
            Me.txtFirstName.Text = ""
            Me.txtLastName.Text = ""

            Me.txtFirstName.Enabled = True
            Me.txtLastName.Enabled = True

            Me.txtFatherName.Enabled = True
            Me.txtFatherFamily.Enabled = True
            Me.txtMotherName.Enabled = True
            Me.txtMotherFamily.Enabled = True

            Me.txtIdentityCode.Enabled = True
            Me.txtNationalCode.Enabled = True

            Me.cmbNationality.Enabled = True

            Me.cmbProvinceIdentity.Enabled = True
            Me.cmbCityIdentity.Enabled = True
            Me.btnCityIdentity.Enabled = True

            Me.cmbProvinceLive.Enabled = True
            Me.cmbCityLive.Enabled = True
            Me.btnCityLive.Enabled = True
            Me.pnlFromDate.Enabled = True

            Me.cmbLivingType.Enabled = True
            Me.cmbDistrictLive.Enabled = True

            Me.txtPostalCode.Enabled = True
            Me.txtHomeTel.Enabled = True

            ' A stillbirth death type (index 2) can't be combined with this identity. The identity
            ' is deselected, and Exit Sub stops this pass.
            If Me.cmbDeathType.SelectedIndex = 2 Then
                MsgBox("متوفي داراي شناسنامه نمي تواند مرده زايي باشد")
                Me.cmbIdentity.SelectedIndex = -1
                Exit Sub
            End If

        End If
    End Sub


    ''' <summary>
    ''' Confirms the choice at index 6. It then shows either the town combo (index 0) or the rural
    ''' area and village combos (any other index), and loads their lists only in "SAVE" mode.
    ''' </summary>
    Private Sub cmbLivingType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLivingType.SelectedIndexChanged
        ' Answering No clears the selection, which re-enters this handler with index -1. The list
        ' is then reopened so the user picks again.
        If (Me.cmbLivingType.SelectedIndex = 6) Then
            If MsgBox("متوفي داراي نشاني است" & Chr(13) & "آيا مطمئن هستيد", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.cmbLivingType.SelectedIndex = -1
                Me.cmbLivingType.DroppedDown = True
            End If
        End If

        ' Index -1 hides every sub-area control, whether it comes from a cleared form or from the
        ' rejected confirmation above.
        If (Me.cmbLivingType.SelectedIndex = -1) Then
            Me.cmbTownLive.Visible = False
            Me.cmbRuralAreaLive.Visible = False
            Me.cmbVillageLive.Visible = False
            Me.lblRuralUrbanName.Visible = False
            Me.lblVillageName.Visible = False
        ElseIf (Me.cmbLivingType.SelectedIndex = 0) Then
            Me.lblRuralUrbanName.Text = "نام شهر :"
            Me.lblVillageName.Visible = False
            Me.lblRuralUrbanName.Visible = True
            Me.cmbTownLive.Visible = True
            Me.cmbRuralAreaLive.Visible = False
            Me.cmbVillageLive.Visible = False
            ' In "EDIT" mode the lists aren't reloaded here.
            If Me.btnSave.Tag = "SAVE" Then subLoadTownName()
        Else
            Me.lblRuralUrbanName.Text = "نام دهستان :"
            Me.lblVillageName.Visible = True
            Me.lblRuralUrbanName.Visible = True
            Me.cmbTownLive.Visible = False
            Me.cmbRuralAreaLive.Visible = True
            Me.cmbVillageLive.Visible = True

            If Me.btnSave.Tag = "SAVE" Then subLoadRuralAreaName()
        End If
    End Sub


    ''' <summary>
    ''' Repeats the pregnant-woman rule from the death type side. Every gender change then discards
    ''' causes 1, 2, 3 and M2, both code and caption, so they must be picked again. M1 is not
    ''' touched here.
    ''' </summary>
    Private Sub cmbGender_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGender.SelectedIndexChanged

        If cmbGender.SelectedIndex <> 1 AndAlso cmbDeathType.SelectedIndex = 3 Then
            MsgBox("جنس مرد يا نا مشخص براي نوع متوفي 'زن باردار' نمي تواند انتخاب شود")
            cmbGender.SelectedIndex = 1
        End If

        ' Forcing gender index 1 above re-enters this handler, so the causes are cleared on that
        ' pass and again here; the outcome is the same.
        btnDeathCause_1.Tag = 0
        Me.lblDeathCause_1.Text = ""
        Me.lblDeathCause_1.Tag = 0

        btnDeathCause_2.Tag = 0
        Me.lblDeathCause_2.Text = ""
        Me.lblDeathCause_2.Tag = 0

        btnDeathCause_3.Tag = 0
        Me.lblDeathCause_3.Text = ""
        Me.lblDeathCause_3.Tag = 0

        btnDeathCause_M2.Tag = 0
        Me.lblDeathCause_M2.Text = ""
        Me.lblDeathCause_M2.Tag = 0
    End Sub


    ''' <summary>
    ''' Any birth date change discards causes 1, 2, 3 and M2. This includes changes made by
    ''' subDeathHistory and by the unknown-identity branch, not only typing.
    ''' </summary>
    Private Sub txtFromDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFromDate.TextChanged
        btnDeathCause_1.Tag = 0
        Me.lblDeathCause_1.Text = ""
        Me.lblDeathCause_1.Tag = 0

        btnDeathCause_2.Tag = 0
        Me.lblDeathCause_2.Text = ""
        Me.lblDeathCause_2.Tag = 0

        btnDeathCause_3.Tag = 0
        Me.lblDeathCause_3.Text = ""
        Me.lblDeathCause_3.Tag = 0

        btnDeathCause_M2.Tag = 0
        Me.lblDeathCause_M2.Text = ""
        Me.lblDeathCause_M2.Tag = 0
    End Sub

    ''' <summary>
    ''' Validated fires after focus leaves and validation passes. The registerer's name is copied
    ''' only into an empty burial attester box, so a name already typed there is kept.
    ''' </summary>
    Private Sub txtRegistererName_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegistererName.Validated
        If txtBurialAttesterName.Text = "" Then
            txtBurialAttesterName.Text = txtRegistererName.Text
        End If
    End Sub


    Private Sub txtRegistererFamily_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegistererFamily.Validated
        If txtBurialAttesterFamily.Text = "" Then
            txtBurialAttesterFamily.Text = txtRegistererFamily.Text
        End If
    End Sub


    ''' <summary>
    ''' Prefills the registerer's name from the newest earlier record with the same code. Empty text
    ''' and 0 are skipped. Non-numeric text fails the numeric comparison and CDbl with a conversion
    ''' error.
    ''' </summary>
    Private Sub txtRegistererCode_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegistererCode.Validated
        If txtRegistererCode.Text <> "" AndAlso txtRegistererCode.Text <> 0 Then
            ' The Tag is used as a scratch holder. The name is fetched only when a family was
            ' found, so a code with no earlier record leaves both boxes as they are.
            txtRegistererFamily.Tag = udfScalarByCode("SELECT RegistererFamily FROM tblDeath WHERE RegistererCode = ? ORDER BY RecordDate DESC", CDbl(txtRegistererCode.Text))
            If txtRegistererFamily.Tag <> "" Then
                txtRegistererFamily.Text = txtRegistererFamily.Tag
                txtRegistererName.Text = udfScalarByCode("SELECT RegistererName FROM tblDeath WHERE RegistererCode = ? ORDER BY RecordDate DESC", CDbl(txtRegistererCode.Text))
            End If
        End If
    End Sub


    Private Sub txtBurialAttesterCode_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBurialAttesterCode.Validated
        ' Same lookup as for the registerer, applied to the burial attester's code, family and
        ' name.
        If txtBurialAttesterCode.Text <> "" AndAlso txtBurialAttesterCode.Text <> 0 Then
            txtBurialAttesterFamily.Tag = udfScalarByCode("SELECT BurialAttesterFamily FROM tblDeath WHERE BurialAttesterCode = ? ORDER BY RecordDate DESC", CDbl(txtBurialAttesterCode.Text))
            If txtBurialAttesterFamily.Tag <> "" Then
                txtBurialAttesterFamily.Text = txtBurialAttesterFamily.Tag
                txtBurialAttesterName.Text = udfScalarByCode("SELECT BurialAttesterName FROM tblDeath WHERE BurialAttesterCode = ? ORDER BY RecordDate DESC", CDbl(txtBurialAttesterCode.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs one parameterized single-value query against cnConnection. It returns "" when there is
    ''' no row or the value is DBNull, and otherwise the value as text.
    ''' </summary>
    Private Function udfScalarByCode(ByVal strSQL As String, ByVal dblCode As Double) As String
        Dim comLookup As New OleDbCommand(strSQL, cnConnection)
        comLookup.Parameters.AddWithValue("@Code", dblCode)
        ' The connection is opened here, so it must be closed when this is called. Opening an
        ' already open OleDbConnection throws. Finally closes it even when the query fails.
        cnConnection.Open()
        Try
            Dim objResult As Object = comLookup.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches. With ORDER BY RecordDate DESC, the
            ' first row is the most recent record.
            If objResult Is Nothing OrElse IsDBNull(objResult) Then Return ""
            Return objResult.ToString()
        Finally
            cnConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Registerer types above index 2 have no code, so the code box and its label are hidden. Any
    ''' hidden value stays in the box.
    ''' </summary>
    Private Sub cmbRegistererType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRegistererType.SelectedIndexChanged
        If cmbRegistererType.SelectedIndex > 2 Then
            txtRegistererCode.Visible = False
            lblRegistererCode.Visible = False
        Else
            txtRegistererCode.Visible = True
            lblRegistererCode.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the serial code when focus leaves the box. Outside "EDIT" mode it also offers to open
    ''' an existing record with the same serial.
    ''' </summary>
    Private Sub txtDeathSerialCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeathSerialCode.Leave
        ' The text of three spaces and a dash is passed over untouched. Otherwise a number below
        ' 100000000 has at most eight digits, so the message appears and focus returns to the box.
        If Me.txtDeathSerialCode.Text <> "   -" AndAlso udfMaskString(Me.txtDeathSerialCode.Text) < 100000000 Then
            MsgBox("شماره سريال گواهي فوت بايد 9 رقم باشد")
            Me.txtDeathSerialCode.Select()
        ElseIf Me.txtDeathSerialCode.Text <> "   -" AndAlso Not btnSave.Tag = "EDIT" Then
            ' Dashes are removed before matching the stored SerialCode. A non-empty result in
            ' lblGUIDCode.Tag means a record already uses this serial.
            lblGUIDCode.Tag = udfSQLScalar("SELECT DeathCode FROM tblDeath WHERE SerialCode = '" & Replace(txtDeathSerialCode.Text, "-", "") & "'", cnConnection)
            If lblGUIDCode.Tag <> "" Then
                If MsgBox("شماره سريال گواهي فوت وارد شده تكراري است." & Chr(13) & "آيا گواهي ثبت شده با همين سريال بارگزاري شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' lblGUIDCode.Text is the key subDeathHistory queries with, so it is set
                    ' before the "EDIT" mode switch and the load.
                    lblGUIDCode.Text = lblGUIDCode.Tag
                    btnSave.Tag = "EDIT"
                    subDeathHistory()
                Else
                    lblGUIDCode.Tag = ""
                End If
            End If
        End If
    End Sub


#End Region
End Class
