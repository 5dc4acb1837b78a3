' Loads the lookup lists and default values for the death-record form and handles the linked
' province and city pickers, name-field clean-up and death-cause selection. Every query opens the
' shared cnConnection and closes it again, so the connection must be closed before any of these
' methods runs. Choosing a province reloads that section's city list. The shared cmbCityList
' picker is placed over one of three city boxes, and its Tag records which box it serves.
' subCitySelect then stores province and city-code tags and reselects the province, which runs the
' province handler and selects the city by its code.
Imports System.Data.OleDb

Partial Public Class frmDeathRecord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every combo item in one pass and sorts each row into a list by ComboNameCode, then
    ''' binds each list to its combo box.
    ''' </summary>
    Private Sub subLoadComboItem()
        ' The ORDER BY keeps rows grouped by list and, within a list, in ComboItemCode order, so
        ' each combo shows its items in code order.
        Dim strSQL As String = "SELECT * FROM tblComboItems ORDER BY ComboNameCode, ComboItemCode"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)

        Dim tblGender As ArrayList = New ArrayList
        Dim tblNationality As ArrayList = New ArrayList
        Dim tblLivingType As ArrayList = New ArrayList
        Dim tblDeathType As ArrayList = New ArrayList
        Dim tblDeathPlaceType As ArrayList = New ArrayList
        Dim tblDiagnoseSource As ArrayList = New ArrayList
        Dim tblRegistererType As ArrayList = New ArrayList
        Dim tblIdentity As ArrayList = New ArrayList

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        While drdReader.Read
            ' Rows whose ComboNameCode is not one of the listed values, including 2, go into no
            ' list. For example, a row with ComboNameCode 5 is added to the death-type list.
            Select Case drdReader("ComboNameCode")
                Case 1 : tblGender.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 3 : tblNationality.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 4 : tblLivingType.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 5 : tblDeathType.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 6 : tblDeathPlaceType.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 7 : tblDiagnoseSource.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 8 : tblRegistererType.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
                Case 9 : tblIdentity.Add(New clsMemberArray(drdReader("ComboItemCode"), drdReader("ComboItem")))
            End Select
        End While
        drdReader.Close()
        cnConnection.Close()

        ' Each combo binds to the list's clsMemberArray objects, showing LastItem and returning
        ' FirstItem as SelectedValue; btnDeathCause_1 and btnDeathCause_2 later pass
        ' cmbGender.SelectedValue to the cause dialog.
        cmbGender.DataSource = tblGender
        cmbGender.DisplayMember = "LastItem"
        cmbGender.ValueMember = "FirstItem"
        ' SelectedIndex -1 leaves a combo blank so the user must choose, while nationality, death
        ' type and identity start on their first item.
        cmbGender.SelectedIndex = -1

        cmbNationality.DataSource = tblNationality
        cmbNationality.DisplayMember = "LastItem"
        cmbNationality.ValueMember = "FirstItem"
        cmbNationality.SelectedIndex = 0

        cmbLivingType.DataSource = tblLivingType
        cmbLivingType.DisplayMember = "LastItem"
        cmbLivingType.ValueMember = "FirstItem"
        cmbLivingType.SelectedIndex = -1

        cmbDeathType.DataSource = tblDeathType
        cmbDeathType.DisplayMember = "LastItem"
        cmbDeathType.ValueMember = "FirstItem"
        cmbDeathType.SelectedIndex = 0

        cmbDeathPlaceType.DataSource = tblDeathPlaceType
        cmbDeathPlaceType.DisplayMember = "LastItem"
        cmbDeathPlaceType.ValueMember = "FirstItem"
        cmbDeathPlaceType.SelectedIndex = -1

        cmbDiagnoseSource.DataSource = tblDiagnoseSource
        cmbDiagnoseSource.DisplayMember = "LastItem"
        cmbDiagnoseSource.ValueMember = "FirstItem"
        cmbDiagnoseSource.SelectedIndex = -1

        cmbRegistererType.DataSource = tblRegistererType
        cmbRegistererType.DisplayMember = "LastItem"
        cmbRegistererType.ValueMember = "FirstItem"
        cmbRegistererType.SelectedIndex = -1

        cmbIdentity.DataSource = tblIdentity
        cmbIdentity.DisplayMember = "LastItem"
        cmbIdentity.ValueMember = "FirstItem"
        cmbIdentity.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Resets the register date and the from/to dates to today and restores the age boxes' colours
    ''' for a new record.
    ''' </summary>
    Private Sub subNewDate()

        ' Each date control keeps today's date in Tag and starts its spinner at 0; the text box
        ' shows today through udfDateFarsi.
        nudRegisterDateUpDown.Tag = Today()
        nudRegisterDateUpDown.Value = 0

        txtRegisterDate.Tag = Today()
        txtRegisterDate.Text = udfDateFarsi(Today())

        nudFromDateUpDown.Tag = Today()
        nudFromDateUpDown.Value = 0

        txtFromDate.Tag = Today()
        txtFromDate.Text = udfDateFarsi(Today())

        nudToDateUpDown.Tag = Today()
        nudToDateUpDown.Value = 0

        txtToDate.Tag = Today()
        txtToDate.Text = udfDateFarsi(Today())


        txtFromDate.BackColor = Color.Empty
        txtToDate.BackColor = Color.Empty
        ' The death-cause buttons stop only when nudAgeYear is HotPink, so this Yellow state does
        ' not block them.
        nudAgeDay.BackColor = Color.Yellow
        nudAgeMounth.BackColor = Color.Yellow
        nudAgeYear.BackColor = Color.Yellow


    End Sub

    ''' <summary>
    ''' Fills the university, health network and hospital labels and the default province from the
    ''' joined network and region tables.
    ''' </summary>
    Private Sub subLoadRegion()
        Dim strSQL As String = "SELECT * FROM tblHealthNetwork " & _
                               " INNER JOIN tblRegion ON tblHealthNetwork.HealthNetwork = tblRegion.HealthNetwork"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        ' Each row overwrites the same labels, so with several rows the last one read wins; with
        ' no rows the labels keep their previous values.
        While drdReader.Read
            ' HealthNetwork is the join column and exists in both tables, which is why it is read
            ' under its table-qualified name; University is read the same way.
            lblUniversity.Text = drdReader("tblHealthNetwork.University")
            lblUniversity.Tag = drdReader("UniversityCode")

            lblHealthNetwork.Text = drdReader("tblHealthNetwork.HealthNetwork")
            lblHealthNetwork.Tag = drdReader("HealthNetworkCode")

            lblHospital.Text = drdReader("Hospital")

            lblDefaultProvince.Tag = drdReader("Province")


        End While
        drdReader.Close()
        cnConnection.Close()

        ' When no hospital name was loaded, the hospital label and its caption are disabled.
        If lblHospital.Text = "" Then
            lblHospital.Enabled = False
            lblHospitalCaption.Enabled = False
        End If
    End Sub

    Private Sub subLoadProvinceName()
        ' DISTINCT is needed because tblAreaProvince can hold more than one row per province;
        ' subCitySelect looks it up by City.
        Dim strSQL As String = "SELECT DISTINCT Province FROM tblAreaProvince ORDER BY Province"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        While drdReader.Read
            ' The same province list fills the identity, living and death province combos.
            cmbProvinceIdentity.Items.Add(drdReader("Province"))
            cmbProvinceLive.Items.Add(drdReader("Province"))
            cmbProvinceDeath.Items.Add(drdReader("Province"))

        End While
        drdReader.Close()

        cnConnection.Close()
    End Sub

    ''' <summary>
    ''' Fills the shared cmbCityList picker with every city, with no province filter, so a city can
    ''' be chosen before its province is known.
    ''' </summary>
    Private Sub subLoadCityName()
        Dim strSQL As String = "SELECT City FROM tblAreaCity ORDER BY City"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        While drdReader.Read
            cmbCityList.Items.Add(drdReader("City"))
        End While
        drdReader.Close()


        cnConnection.Close()
    End Sub

    Private Sub nudDeathCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then

        End If
    End Sub

    Private Sub nudDeathCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub nudDeathCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the identity city list for the selected province. A city code already stored in
    ''' cmbCityIdentity.Tag is used to select that city; without one, the list drops open to prompt
    ''' the user.
    ''' </summary>
    Private Sub cmbProvinceIdentity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvinceIdentity.SelectedIndexChanged

        Dim strSQL As String = "SELECT City FROM tblAreaCity WHERE Province = ? ORDER BY City"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)
        ' OleDb parameters are positional and match the ? placeholders in order, so the name given
        ' here does not matter. An empty selection becomes "", which returns no cities.
        cmdCommand.Parameters.AddWithValue("@Province", Convert.ToString(cmbProvinceIdentity.SelectedItem))

        ' The list is cleared first so cities from the previous province do not stay mixed in.
        cmbCityIdentity.Items.Clear()

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        While drdReader.Read
            cmbCityIdentity.Items.Add(drdReader("City"))
        End While
        drdReader.Close()
        cnConnection.Close()

        ' udfCityByCode opens cnConnection itself, so it must run only after the reader and
        ' connection above are closed.
        If cmbCityIdentity.Tag <> "" Then
            cmbCityIdentity.SelectedItem = udfCityByCode(cmbCityIdentity.Tag)
        Else
            ' The list drops open only when it has cities and lblGUIDCode holds text.
            If cmbCityIdentity.Items.Count <> 0 AndAlso lblGUIDCode.Text <> "" Then cmbCityIdentity.DroppedDown = True
        End If

    End Sub

    Private Sub cmbProvinceLive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvinceLive.SelectedIndexChanged

        Dim strSQL As String = "SELECT City FROM tblAreaCity WHERE Province = ? ORDER BY City"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)
        cmdCommand.Parameters.AddWithValue("@Province", Convert.ToString(cmbProvinceLive.SelectedItem))

        cmbCityLive.Items.Clear()

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        While drdReader.Read
            cmbCityLive.Items.Add(drdReader("City"))
        End While
        drdReader.Close()
        cnConnection.Close()

        ' Unlike the identity handler, this one sets Text rather than SelectedItem, so the city
        ' name is shown even if it is not in the rebuilt list.
        If cmbCityLive.Tag <> "" Then
            cmbCityLive.Text = udfCityByCode(cmbCityLive.Tag)
        Else
            If cmbCityLive.Items.Count <> 0 AndAlso lblGUIDCode.Text <> "" Then cmbCityLive.DroppedDown = True
        End If

    End Sub

    Private Sub cmbProvinceDeath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvinceDeath.SelectedIndexChanged

        Dim strSQL As String = "SELECT City FROM tblAreaCity WHERE Province = ? ORDER BY City"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)
        cmdCommand.Parameters.AddWithValue("@Province", Convert.ToString(cmbProvinceDeath.SelectedItem))

        cmbCityDeath.Items.Clear()

        cnConnection.Open()
        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        While drdReader.Read
            cmbCityDeath.Items.Add(drdReader("City"))
        End While
        drdReader.Close()
        cnConnection.Close()
        If cmbCityDeath.Tag <> "" Then
            cmbCityDeath.Text = udfCityByCode(cmbCityDeath.Tag)
        Else
            If cmbCityDeath.Items.Count <> 0 AndAlso lblGUIDCode.Text <> "" Then cmbCityDeath.DroppedDown = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the City for a tblAreaCity Code. ExecuteScalar gives the first column of the first
    ''' row, or Nothing when no row matches.
    ''' </summary>
    Private Function udfCityByCode(ByVal objCode As Object) As Object
        Dim cmdCommand As OleDbCommand = New OleDbCommand("SELECT City FROM tblAreaCity WHERE Code = ?", cnConnection)
        cmdCommand.Parameters.AddWithValue("@Code", Convert.ToString(objCode))

        cnConnection.Open()
        Try
            ' The Finally block closes the connection before the value reaches the caller, even if
            ' the query throws.
            Return cmdCommand.ExecuteScalar()
        Finally
            cnConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Shows the shared city picker over the identity city box and marks it with the "Identity" tag
    ''' so subCitySelect knows which section to fill.
    ''' </summary>
    Private Sub btnCityIdentity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCityIdentity.Click
        With cmbCityList
            ' The combo's position is relative to its group box, so the group's position is added.
            ' For example, a group at (10,200) and a combo at (80,25) place the picker at
            ' (90,225).
            .Location = New Point(grpIdentity.Location.X + cmbCityIdentity.Location.X, grpIdentity.Location.Y + cmbCityIdentity.Location.Y)
            .Tag = "Identity"
            .Visible = True
            .DroppedDown = True
            .Select()
        End With
    End Sub

    Private Sub btnCityLive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCityLive.Click
        With cmbCityList
            .Location = New Point(grpLive.Location.X + cmbCityLive.Location.X, grpLive.Location.Y + cmbCityLive.Location.Y)
            .Tag = "Live"
            .Visible = True
            .DroppedDown = True
            .Select()
        End With
    End Sub

    Private Sub btnCityDeath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCityDeath.Click
        With cmbCityList
            .Location = New Point(grpDeath.Location.X + cmbCityDeath.Location.X, grpDeath.Location.Y + cmbCityDeath.Location.Y)
            .Tag = "Death"
            .Visible = True
            .DroppedDown = True
            .Select()
        End With
    End Sub


    ''' <summary>
    ''' Only Enter commits the choice; other keys keep normal combo behaviour.
    ''' </summary>
    Private Sub cmbCityList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCityList.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then subCitySelect()

    End Sub

    ''' <summary>
    ''' Applies the city chosen in cmbCityList to the section named by its Tag: it looks up the
    ''' city's province and code, then reselects the province so the province handler rebuilds the
    ''' city list and selects the city.
    ''' </summary>
    Private Sub subCitySelect()

        Dim strSQL As String = "SELECT Province FROM tblAreaProvince WHERE City = ? ORDER BY Province"
        Dim cmdCommand As OleDbCommand = New OleDbCommand(strSQL, cnConnection)
        cmdCommand.Parameters.AddWithValue("@City", Convert.ToString(cmbCityList.SelectedItem))

        cnConnection.Open()

        Dim drdReader As OleDbDataReader = cmdCommand.ExecuteReader
        ' Each row overwrites the province tag, so a city listed under provinces "A" and "B" ends
        ' with "B"; if no row matches, the tag keeps its previous value.
        While drdReader.Read
            Select Case cmbCityList.Tag
                Case "Identity" : cmbProvinceIdentity.Tag = drdReader("Province")
                Case "Live" : cmbProvinceLive.Tag = drdReader("Province")
                Case "Death" : cmbProvinceDeath.Tag = drdReader("Province")
            End Select
        End While
        drdReader.Close()
        cnConnection.Close()

        Select Case cmbCityList.Tag
            Case "Identity"
                ' The city-code tag must be set before the province is reselected, because the
                ' province handler reads it to choose the city.
                cmbCityIdentity.Tag = udfScalarByText("SELECT Code FROM tblAreaCity WHERE City = ?", cmbCityList.SelectedItem)
                ' Setting -1 first makes the next line change the selection even when the province
                ' is unchanged, so SelectedIndexChanged still fires and the city list is rebuilt.
                cmbProvinceIdentity.SelectedIndex = -1
                cmbProvinceIdentity.SelectedItem = cmbProvinceIdentity.Tag
                cmbCityIdentity.DroppedDown = False
                ' After each section is filled, focus moves on to the next field of that section.
                txtFromDate.Select()
            Case "Live"
                cmbCityLive.Tag = udfScalarByText("SELECT Code FROM tblAreaCity WHERE City = ?", cmbCityList.SelectedItem)
                cmbProvinceLive.SelectedIndex = -1
                cmbProvinceLive.SelectedItem = cmbProvinceLive.Tag
                cmbCityLive.DroppedDown = False
                cmbLivingType.Select()
            Case "Death"
                cmbCityDeath.Tag = udfScalarByText("SELECT Code FROM tblAreaCity WHERE City = ?", cmbCityList.SelectedItem)
                cmbProvinceDeath.SelectedIndex = -1
                cmbProvinceDeath.SelectedItem = cmbProvinceDeath.Tag
                cmbCityDeath.DroppedDown = False
                cmbDeathPlaceType.Select()
        End Select

        ' The picker is hidden and reset so the next button click starts with no city selected.
        cmbCityList.Visible = False
        cmbCityList.SelectedIndex = -1
        cmbCityList.DroppedDown = False

    End Sub


    ''' <summary>
    ''' Each name and text field is passed through udfKBDFa when the user leaves it, and the result
    ''' replaces the field's text.
    ''' </summary>
    Private Sub txtFirstName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave
        txtFirstName.Text = udfKBDFa(txtFirstName.Text)
    End Sub

    Private Sub txtLastName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.Leave
        txtLastName.Text = udfKBDFa(txtLastName.Text)
        ' The father's family name defaults to the deceased's last name only while it is empty;
        ' because this runs after udfKBDFa, it copies the converted text.
        If txtFatherFamily.Text = "" Then
            txtFatherFamily.Text = txtLastName.Text
        End If
    End Sub

    Private Sub txtFatherName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFatherName.Leave
        txtFatherName.Text = udfKBDFa(txtFatherName.Text)
    End Sub

    Private Sub txtFatherFamily_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFatherFamily.Leave
        txtFatherFamily.Text = udfKBDFa(txtFatherFamily.Text)
    End Sub

    Private Sub txtMotherName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMotherName.Leave
        txtMotherName.Text = udfKBDFa(txtMotherName.Text)
    End Sub

    Private Sub txtMotherFamily_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMotherFamily.Leave
        txtMotherFamily.Text = udfKBDFa(txtMotherFamily.Text)
    End Sub

    Private Sub txtDeathCauseDesc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeathCauseDesc.Leave
        txtDeathCauseDesc.Text = udfKBDFa(txtDeathCauseDesc.Text)
    End Sub

    Private Sub txtRegistererName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegistererName.Leave
        txtRegistererName.Text = udfKBDFa(txtRegistererName.Text)
    End Sub

    Private Sub txtRegistererFamily_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegistererFamily.Leave
        txtRegistererFamily.Text = udfKBDFa(txtRegistererFamily.Text)
    End Sub

    Private Sub txtInstituteName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInstituteName.Leave
        txtInstituteName.Text = udfKBDFa(txtInstituteName.Text)
    End Sub

    Private Sub txtBurialAttesterName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBurialAttesterName.Leave
        txtBurialAttesterName.Text = udfKBDFa(txtBurialAttesterName.Text)
    End Sub

    Private Sub txtBurialAttesterFamily_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBurialAttesterFamily.Leave
        txtBurialAttesterFamily.Text = udfKBDFa(txtBurialAttesterFamily.Text)
    End Sub

    ''' <summary>
    ''' Opens the death-cause dialog for the first cause after three checks in order: a gender is
    ''' chosen, the age box is not marked HotPink, and, if pnlAge.Tag is 0, the user confirms with
    ''' Yes. A failed check ends the click without opening the dialog.
    ''' </summary>
    Private Sub btnDeathCause_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathCause_1.Click

        ' The cause dialog receives the gender value, so a gender must be chosen first; the combo
        ' drops open to prompt the user.
        If cmbGender.SelectedIndex = -1 Then
            Call MsgBox("جنس متوفي انتخاب نشده است")
            cmbGender.DroppedDown = True
            Exit Sub
        End If


        If nudAgeYear.BackColor = Color.HotPink Then
            Call MsgBox("سن متوفي معتبر نمي باشد")
            Exit Sub
        End If

        ' Answering No returns focus to the age year box.
        If pnlAge.Tag = 0 Then
            If MsgBox("سن متوفي صفر روزه انتخاب شده است" & Chr(13) & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                nudAgeYear.Select()
                Exit Sub
            End If
        End If


        Dim frmTmp As frmDeathCause = New frmDeathCause
        With frmTmp
            .Activate()
            ' The dialog's cut, delete, edit, new and paste toolbar buttons and the condition
            ' button are hidden, so it is used only to pick an item.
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
            ' Gender, age and the slot number in btnSelect.Tag are passed through the dialog's Tag
            ' properties; here the slot is 1.
            .lblGender.Tag = cmbGender.SelectedValue
            .lblAge.Tag = pnlAge.Tag
            .btnSelect.Tag = 1
            .ShowDialog()

            ' Only OK copies the result: the item tag goes to the button, the item text and the
            ' lsvcICD_Code tag to the label. Cancelling keeps the earlier cause.
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                btnDeathCause_1.Tag = .lblItem.Tag
                lblDeathCause_1.Text = .lblItem.Text
                lblDeathCause_1.Tag = .lsvcICD_Code.Tag
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its values have been read.
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Same checks and dialog as btnDeathCause_1_Click, but it passes slot 2 and fills the second
    ''' cause's button and label.
    ''' </summary>
    Private Sub btnDeathCause_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathCause_2.Click

        If cmbGender.SelectedIndex = -1 Then
            Call MsgBox("جنس متوفي انتخاب نشده است")
            cmbGender.DroppedDown = True
            Exit Sub
        End If


        If nudAgeYear.BackColor = Color.HotPink Then
            Call MsgBox("سن متوفي معتبر نمي باشد")
            Exit Sub
        End If

        If pnlAge.Tag = 0 Then
            If MsgBox("سن متوفي صفر روزه انتخاب شده است" & Chr(13) & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                nudAgeYear.Select()
                Exit Sub
            End If
        End If


        Dim frmTmp As frmDeathCause = New frmDeathCause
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
            .lblGender.Tag = cmbGender.SelectedValue
            .lblAge.Tag = pnlAge.Tag
            .btnSelect.Tag = 2
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                btnDeathCause_2.Tag = .lblItem.Tag
                lblDeathCause_2.Text = .lblItem.Text
                lblDeathCause_2.Tag = .lsvcICD_Code.Tag
            End If
            .Dispose()
        End With

    End Sub

End Class
