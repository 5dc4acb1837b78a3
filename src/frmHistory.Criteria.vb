' Search criteria on this form are edited in place. Clicking a label moves one shared editor over
' that label: a text box, one of three drop-down lists, or the date panel. The click also stores
' the label's name or a list code in the editor's Tag and shows the editor. When the editor moves
' or loses focus, its Leave/Move handler hides it and copies the value back to the label that Tag
' names. Each editor serves many labels, so every click must set Tag before the editor is shown.
' Coded lists are filled from tblComboItems over the shared OleDb connection, and each selected
' value is kept in the label's own Tag.
Imports System.Data.OleDb

Partial Public Class frmHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label locations are relative to their panel, so the panel offset is added to place the
    ''' editor over the label. For a panel at (10, 200) and a label at (120, 8), the editor goes to
    ''' (130, 208). Location is set before Tag on purpose. Moving the editor raises Move, which runs
    ''' txtInputText_Leave_Move with the previous Tag and commits any pending edit to the previous
    ''' label. Setting Tag first would write the old text into this label instead.
    ''' </summary>
    Private Sub lblAgeFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAgeFrom.Click
        txtInputText.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblAgeFrom.Location.X, pnlSelectDate.Location.Y + lblAgeFrom.Location.Y)
        txtInputText.Tag = "lblAgeFrom"
        ' An empty age label starts the editor at the fixed "000/00/00" shape. The commit handler
        ' copies text back without checking it, so an untouched placeholder becomes the label's
        ' text.
        If lblAgeFrom.Text = "" Then
            txtInputText.Text = "000/00/00"
        Else
            txtInputText.Text = lblAgeFrom.Text
        End If
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' This works the same as lblAgeFrom_Click. Only the Tag differs, and the Tag alone sends the
    ''' commit to lblAgeTo.
    ''' </summary>
    Private Sub lblAgeTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAgeTo.Click
        txtInputText.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblAgeTo.Location.X, pnlSelectDate.Location.Y + lblAgeTo.Location.Y)
        txtInputText.Tag = "lblAgeTo"
        If lblAgeTo.Text = "" Then
            txtInputText.Text = "000/00/00"
        Else
            txtInputText.Text = lblAgeTo.Text
        End If
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' The editor starts with the label's current code, with no placeholder. Leaving it unchanged
    ''' writes the same text back, so the commit handler does not clear the ICD and cause labels.
    ''' </summary>
    Private Sub lblDeathCauseCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathCauseCode1.Click
        txtInputText.Location = New System.Drawing.Point(pnlCouse.Location.X + lblDeathCauseCode1.Location.X, pnlCouse.Location.Y + lblDeathCauseCode1.Location.Y)
        txtInputText.Tag = "lblDeathCauseCode1"
        txtInputText.Text = lblDeathCauseCode1.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' The ICD label can also be edited directly. Its commit touches neither the code label nor the
    ''' cause label.
    ''' </summary>
    Private Sub lblDeathCauseICD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathCauseICD1.Click
        txtInputText.Location = New System.Drawing.Point(pnlCouse.Location.X + lblDeathCauseICD1.Location.X, pnlCouse.Location.Y + lblDeathCauseICD1.Location.Y)
        txtInputText.Tag = "lblDeathCauseICD1"
        txtInputText.Text = lblDeathCauseICD1.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' This handler and the next two place the editor using pnlCertify's offset, because their
    ''' labels sit on that panel.
    ''' </summary>
    Private Sub lblRegistererFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegistererFamily.Click
        txtInputText.Location = New System.Drawing.Point(pnlCertify.Location.X + lblRegistererFamily.Location.X, pnlCertify.Location.Y + lblRegistererFamily.Location.Y)
        txtInputText.Tag = "lblRegistererFamily"
        txtInputText.Text = lblRegistererFamily.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' The text is committed back to lblRegistererCode as typed. Nothing here checks it against a
    ''' list.
    ''' </summary>
    Private Sub lblRegistererCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegistererCode.Click
        txtInputText.Location = New System.Drawing.Point(pnlCertify.Location.X + lblRegistererCode.Location.X, pnlCertify.Location.Y + lblRegistererCode.Location.Y)
        txtInputText.Tag = "lblRegistererCode"
        txtInputText.Text = lblRegistererCode.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' Like the other free-text fields, this commits as typed. An emptied editor clears the label.
    ''' </summary>
    Private Sub lblInstituteName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInstituteName.Click
        txtInputText.Location = New System.Drawing.Point(pnlCertify.Location.X + lblInstituteName.Location.X, pnlCertify.Location.Y + lblInstituteName.Location.Y)
        txtInputText.Tag = "lblInstituteName"
        txtInputText.Text = lblInstituteName.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' This handler and the next one use pnlCertificate's offset, the panel holding the burial
    ''' attester labels.
    ''' </summary>
    Private Sub lblBurialAttesterFamily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBurialAttesterFamily.Click
        txtInputText.Location = New System.Drawing.Point(pnlCertificate.Location.X + lblBurialAttesterFamily.Location.X, pnlCertificate.Location.Y + lblBurialAttesterFamily.Location.Y)
        txtInputText.Tag = "lblBurialAttesterFamily"
        txtInputText.Text = lblBurialAttesterFamily.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' This handler uses the same place-select-commit pattern as the other burial attester field.
    ''' </summary>
    Private Sub lblBurialAttesterCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBurialAttesterCode.Click
        txtInputText.Location = New System.Drawing.Point(pnlCertificate.Location.X + lblBurialAttesterCode.Location.X, pnlCertificate.Location.Y + lblBurialAttesterCode.Location.Y)
        txtInputText.Tag = "lblBurialAttesterCode"
        txtInputText.Text = lblBurialAttesterCode.Text
        txtInputText.Visible = True
        txtInputText.Select()
    End Sub

    ''' <summary>
    ''' The handler covers both Move and Leave. Leave commits when focus goes elsewhere. Move
    ''' commits when a click on another label moves the editor, since clicking a label may not take
    ''' focus away from the text box. The same value can be committed twice, first on Leave and then
    ''' on the next Move. That is harmless, because it writes the same text again.
    ''' </summary>
    Private Sub txtInputText_Leave_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInputText.Move, txtInputText.Leave
        ' The editor is hidden before the value is routed, so it disappears even when Tag matches
        ' no case.
        txtInputText.Visible = False
        ' Tag is compared as a string to each label name. A Tag that matches no case writes
        ' nothing. Unlike the drop-down handlers, this one has no empty-text check, so an emptied
        ' editor clears the target label.
        Select Case txtInputText.Tag
            Case "lblDeathCode"
                lblDeathCode.Text = txtInputText.Text
            Case "lblSerialCode"
                lblSerialCode.Text = txtInputText.Text
            Case "lblIdentityCode"
                lblIdentityCode.Text = txtInputText.Text
            Case "lblNationalCode"
                lblNationalCode.Text = txtInputText.Text
            Case "lblFirstName"
                lblFirstName.Text = txtInputText.Text
            Case "lblLastName"
                lblLastName.Text = txtInputText.Text
            Case "lblFatherFamily"
                lblFatherFamily.Text = txtInputText.Text
            Case "lblMotherFamily"
                lblMotherFamily.Text = txtInputText.Text
            Case "lblAgeFrom"
                lblAgeFrom.Text = txtInputText.Text
            Case "lblAgeTo"
                lblAgeTo.Text = txtInputText.Text
            Case "lblDeathCauseCode1"
                ' A changed code no longer has the ICD and cause picked with the old one.
                If txtInputText.Text <> lblDeathCauseCode1.Text Then
                    lblDeathCauseICD1.Text = ""
                    lblDeathCause1.Text = ""
                End If
                ' The label is overwritten only after the comparison above, because the comparison
                ' needs the old code. Swapping the two steps would make the codes always equal,
                ' and the ICD and cause would never be cleared.
                lblDeathCauseCode1.Text = txtInputText.Text
            Case "lblDeathCauseICD1"
                lblDeathCauseICD1.Text = txtInputText.Text
            Case "lblRegistererFamily"
                lblRegistererFamily.Text = txtInputText.Text
            Case "lblRegistererCode"
                lblRegistererCode.Text = txtInputText.Text
            Case "lblInstituteName"
                lblInstituteName.Text = txtInputText.Text
            Case "lblBurialAttesterFamily"
                lblBurialAttesterFamily.Text = txtInputText.Text
            Case "lblBurialAttesterCode"
                lblBurialAttesterCode.Text = txtInputText.Text
        End Select
    End Sub

    ''' <summary>
    ''' The four province labels share cmbProvince. The Location change raises Move before Tag is
    ''' reassigned, so any pending pick is committed to the previous province label.
    ''' </summary>
    Private Sub lblProvince_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProvince.Click
        cmbProvince.Location = New System.Drawing.Point(pnlPlace.Location.X + lblProvince.Location.X, pnlPlace.Location.Y + lblProvince.Location.Y)
        cmbProvince.Tag = "lblProvince"
        ' Clearing the selection opens the list with nothing chosen. An earlier pick is not shown
        ' as if it were this label's value.
        cmbProvince.SelectedIndex = -1
        cmbProvince.Visible = True
        cmbProvince.Select()
        ' The list is dropped down only after the combo is visible and focused, so one click both
        ' shows and opens it.
        cmbProvince.DroppedDown = True
    End Sub

    Private Sub lblProvinceIdentity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProvinceIdentity.Click
        cmbProvince.Location = New System.Drawing.Point(pnlPlace.Location.X + lblProvinceIdentity.Location.X, pnlPlace.Location.Y + lblProvinceIdentity.Location.Y)
        cmbProvince.Tag = "lblProvinceIdentity"
        cmbProvince.SelectedIndex = -1
        cmbProvince.Visible = True
        cmbProvince.Select()
        cmbProvince.DroppedDown = True
    End Sub

    Private Sub lblProvinceLive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProvinceLive.Click
        cmbProvince.Location = New System.Drawing.Point(pnlPlace.Location.X + lblProvinceLive.Location.X, pnlPlace.Location.Y + lblProvinceLive.Location.Y)
        cmbProvince.Tag = "lblProvinceLive"
        cmbProvince.SelectedIndex = -1
        cmbProvince.Visible = True
        cmbProvince.Select()
        cmbProvince.DroppedDown = True
    End Sub

    Private Sub lblProvinceDeath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProvinceDeath.Click
        cmbProvince.Location = New System.Drawing.Point(pnlPlace.Location.X + lblProvinceDeath.Location.X, pnlPlace.Location.Y + lblProvinceDeath.Location.Y)
        cmbProvince.Tag = "lblProvinceDeath"
        cmbProvince.SelectedIndex = -1
        cmbProvince.Visible = True
        cmbProvince.Select()
        cmbProvince.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Like the text box handler, this commits on Leave and again when a later click moves the
    ''' combo.
    ''' </summary>
    Private Sub cmbProvince_Leave_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvince.Move, cmbProvince.Leave
        cmbProvince.Visible = False
        ' Empty text is skipped, so a province label can be set or changed here but never cleared.
        ' A Move right after SelectedIndex = -1 leaves the label untouched.
        If cmbProvince.Text <> "" Then
            Select Case cmbProvince.Tag
                Case "lblProvince"
                    lblProvince.Text = cmbProvince.Text
                Case "lblProvinceIdentity"
                    lblProvinceIdentity.Text = cmbProvince.Text
                Case "lblProvinceLive"
                    lblProvinceLive.Text = cmbProvince.Text
                Case "lblProvinceDeath"
                    lblProvinceDeath.Text = cmbProvince.Text
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The four city labels share cmbCity in the same way. Picking a province here does not change
    ''' cmbCity's items.
    ''' </summary>
    Private Sub lblCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCity.Click
        cmbCity.Location = New System.Drawing.Point(pnlPlace.Location.X + lblCity.Location.X, pnlPlace.Location.Y + lblCity.Location.Y)
        cmbCity.Tag = "lblCity"
        cmbCity.SelectedIndex = -1
        cmbCity.Visible = True
        cmbCity.Select()
        cmbCity.DroppedDown = True
    End Sub

    Private Sub lblCityIdentity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCityIdentity.Click
        cmbCity.Location = New System.Drawing.Point(pnlPlace.Location.X + lblCityIdentity.Location.X, pnlPlace.Location.Y + lblCityIdentity.Location.Y)
        cmbCity.Tag = "lblCityIdentity"
        cmbCity.SelectedIndex = -1
        cmbCity.Visible = True
        cmbCity.Select()
        cmbCity.DroppedDown = True
    End Sub

    Private Sub lblCityLive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCityLive.Click
        cmbCity.Location = New System.Drawing.Point(pnlPlace.Location.X + lblCityLive.Location.X, pnlPlace.Location.Y + lblCityLive.Location.Y)
        cmbCity.Tag = "lblCityLive"
        cmbCity.SelectedIndex = -1
        cmbCity.Visible = True
        cmbCity.Select()
        cmbCity.DroppedDown = True
    End Sub

    Private Sub lblCityDeath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCityDeath.Click
        cmbCity.Location = New System.Drawing.Point(pnlPlace.Location.X + lblCityDeath.Location.X, pnlPlace.Location.Y + lblCityDeath.Location.Y)
        cmbCity.Tag = "lblCityDeath"
        cmbCity.SelectedIndex = -1
        cmbCity.Visible = True
        cmbCity.Select()
        cmbCity.DroppedDown = True
    End Sub

    Private Sub cmbCity_Leave_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCity.Move, cmbCity.Leave
        cmbCity.Visible = False
        ' As with provinces, empty text leaves the city label unchanged.
        If cmbCity.Text <> "" Then
            Select Case cmbCity.Tag
                Case "lblCity"
                    lblCity.Text = cmbCity.Text
                Case "lblCityIdentity"
                    lblCityIdentity.Text = cmbCity.Text
                Case "lblCityLive"
                    lblCityLive.Text = cmbCity.Text
                Case "lblCityDeath"
                    lblCityDeath.Text = cmbCity.Text
            End Select
        End If
    End Sub

    ''' <summary>
    ''' For coded lists, Tag holds a numeric list code instead of a label name. The same code picks
    ''' the rows in subLoadComboItem and routes the commit in cmbComboItem_Leave_Move.
    ''' </summary>
    Private Sub lblHaveIdentity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHaveIdentity.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlCode.Location.X + lblHaveIdentity.Location.X, pnlCode.Location.Y + lblHaveIdentity.Location.Y)
        ' Tag must be set before subLoadComboItem runs, because the query reads its parameter from
        ' Tag.
        cmbComboItem.Tag = "9"
        ' The list is reloaded on every click, because the one combo shows a different list for
        ' each label.
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' List code "5" both loads this list and sends the pick back to lblDeathType.
    ''' </summary>
    Private Sub lblDeathType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathType.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlCode.Location.X + lblDeathType.Location.X, pnlCode.Location.Y + lblDeathType.Location.Y)
        cmbComboItem.Tag = "5"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Gender and nationality labels sit on pnlName, so this handler and the next use its offset.
    ''' </summary>
    Private Sub lblGender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGender.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlName.Location.X + lblGender.Location.X, pnlName.Location.Y + lblGender.Location.Y)
        cmbComboItem.Tag = "1"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' List code "3" loads the list and routes the pick back to lblNationality.
    ''' </summary>
    Private Sub lblNationality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNationality.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlName.Location.X + lblNationality.Location.X, pnlName.Location.Y + lblNationality.Location.Y)
        cmbComboItem.Tag = "3"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' The live-place and death-place lists are placed using pnlPlace's offset.
    ''' </summary>
    Private Sub lblLivePlace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLivePlace.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlPlace.Location.X + lblLivePlace.Location.X, pnlPlace.Location.Y + lblLivePlace.Location.Y)
        cmbComboItem.Tag = "4"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' List code "6" loads the list and routes the pick back to lblDeathPlace.
    ''' </summary>
    Private Sub lblDeathPlace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathPlace.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlPlace.Location.X + lblDeathPlace.Location.X, pnlPlace.Location.Y + lblDeathPlace.Location.Y)
        cmbComboItem.Tag = "6"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' The registerer-type and diagnosis-source lists are placed using pnlCertify's offset.
    ''' </summary>
    Private Sub lblRegistererType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegistererType.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlCertify.Location.X + lblRegistererType.Location.X, pnlCertify.Location.Y + lblRegistererType.Location.Y)
        cmbComboItem.Tag = "8"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' List code "7" loads the list and routes the pick back to lblDiagnoseSource.
    ''' </summary>
    Private Sub lblDiagnoseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDiagnoseSource.Click
        cmbComboItem.Location = New System.Drawing.Point(pnlCertify.Location.X + lblDiagnoseSource.Location.X, pnlCertify.Location.Y + lblDiagnoseSource.Location.Y)
        cmbComboItem.Tag = "7"
        subLoadComboItem()
        cmbComboItem.SelectedIndex = -1
        cmbComboItem.Visible = True
        cmbComboItem.Select()
        cmbComboItem.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Fills cmbComboItem with the rows of tblComboItems whose ComboNameCode equals the numeric
    ''' Tag, ordered by ComboItemCode. Each row becomes an mduDataBase.clsMemberArray, built from
    ''' the item code and the item text.
    ''' </summary>
    Private Sub subLoadComboItem()
        Dim sqlComboItem As String
        Dim cmdComboItem As OleDbCommand
        Dim drComboItem As OleDbDataReader
        Dim arComboItem As ArrayList
        ' The "?" placeholder is filled by position. OleDb ignores the parameter name added below.
        sqlComboItem = "SELECT * FROM tblComboItems WHERE ComboNameCode = ? ORDER BY ComboItemCode"
        cmdComboItem = New OleDbCommand(sqlComboItem, mduDataBase.cnConnection)
        ' CInt throws if Tag is not numeric, so only the coded-list click handlers, which set a
        ' digit Tag first, should call this.
        cmdComboItem.Parameters.AddWithValue("@ComboNameCode", CInt(cmbComboItem.Tag))
        arComboItem = New ArrayList
        ' The connection is shared, so it must be closed on entry. Opening an already open
        ' connection throws.
        mduDataBase.cnConnection.Open()
        drComboItem = cmdComboItem.ExecuteReader
        Do While drComboItem.Read
            arComboItem.Add(New mduDataBase.clsMemberArray(drComboItem("ComboItemCode"), drComboItem("ComboItem")))
        Loop
        ' The reader is closed before its connection. Items are bound only after both are closed,
        ' so the list does not depend on the connection.
        drComboItem.Close()
        mduDataBase.cnConnection.Close()
        ' Binding uses the member names as given: LastItem is shown and FirstItem becomes
        ' SelectedValue.
        cmbComboItem.DataSource = arComboItem
        cmbComboItem.DisplayMember = "LastItem"
        cmbComboItem.ValueMember = "FirstItem"
        ' Binding a non-empty list selects its first item. Resetting to -1 keeps that item from
        ' looking chosen, and keeps it from being committed if focus leaves at once.
        cmbComboItem.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The pick is committed on Leave and again when a click moves the combo to another coded
    ''' label. In the Move case, the old Tag and old items are still in place when this runs.
    ''' </summary>
    Private Sub cmbComboItem_Leave_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbComboItem.Move, cmbComboItem.Leave
        cmbComboItem.Visible = False
        ' A blank pick leaves the label and its stored value as they were.
        If cmbComboItem.Text <> "" Then
            Select Case cmbComboItem.Tag
                Case "9"
                    lblHaveIdentity.Text = cmbComboItem.Text
                    ' The label's Tag keeps the bound value behind the shown text, so the chosen
                    ' item is kept in two parts: the text shown and its value.
                    lblHaveIdentity.Tag = cmbComboItem.SelectedValue
                Case "5"
                    lblDeathType.Text = cmbComboItem.Text
                    lblDeathType.Tag = cmbComboItem.SelectedValue
                Case "1"
                    lblGender.Text = cmbComboItem.Text
                    lblGender.Tag = cmbComboItem.SelectedValue
                Case "3"
                    lblNationality.Text = cmbComboItem.Text
                    lblNationality.Tag = cmbComboItem.SelectedValue
                Case "4"
                    lblLivePlace.Text = cmbComboItem.Text
                    lblLivePlace.Tag = cmbComboItem.SelectedValue
                Case "6"
                    lblDeathPlace.Text = cmbComboItem.Text
                    lblDeathPlace.Tag = cmbComboItem.SelectedValue
                Case "8"
                    lblRegistererType.Text = cmbComboItem.Text
                    lblRegistererType.Tag = cmbComboItem.SelectedValue
                Case "7"
                    lblDiagnoseSource.Text = cmbComboItem.Text
                    lblDiagnoseSource.Tag = cmbComboItem.SelectedValue
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Date labels open the pnlDate panel instead of a single control. The panel's Tag records
    ''' which label it serves.
    ''' </summary>
    Private Sub lblRecordFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecordFrom.Click
        pnlDate.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblRecordFrom.Location.X, pnlSelectDate.Location.Y + lblRecordFrom.Location.Y)
        pnlDate.Tag = "lblRecordFrom"
        ' subNewDate runs after the panel is placed and tagged, and before it is shown.
        subNewDate()
        pnlDate.Visible = True
        ' Focus goes to txtDate inside the panel, so typing starts there.
        txtDate.Select()
    End Sub

    Private Sub lblBirthFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBirthFrom.Click
        pnlDate.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblBirthFrom.Location.X, pnlSelectDate.Location.Y + lblBirthFrom.Location.Y)
        pnlDate.Tag = "lblBirthFrom"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

    Private Sub lblDeathFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathFrom.Click
        pnlDate.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblDeathFrom.Location.X, pnlSelectDate.Location.Y + lblDeathFrom.Location.Y)
        pnlDate.Tag = "lblDeathFrom"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

    Private Sub lblRegisterFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegisterFrom.Click
        pnlDate.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblRegisterFrom.Location.X, pnlSelectDate.Location.Y + lblRegisterFrom.Location.Y)
        pnlDate.Tag = "lblRegisterFrom"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

    ''' <summary>
    ''' The "To" date handlers have the same shape as the "From" ones. Only the Tag tells the two
    ''' ends of each range apart.
    ''' </summary>
    Private Sub lblRecordTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRecordTo.Click
        pnlDate.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblRecordTo.Location.X, pnlSelectDate.Location.Y + lblRecordTo.Location.Y)
        pnlDate.Tag = "lblRecordTo"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

    ''' <summary>
    ''' The birth range's upper end uses the same panel and pnlSelectDate offset as its lower end.
    ''' </summary>
    Private Sub lblBirthTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBirthTo.Click
        pnlDate.Location = New System.Drawing.Point(pnlSelectDate.Location.X + lblBirthTo.Location.X, pnlSelectDate.Location.Y + lblBirthTo.Location.Y)
        pnlDate.Tag = "lblBirthTo"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

End Class
