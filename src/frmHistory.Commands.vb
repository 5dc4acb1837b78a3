' Drives a search form over death records. Clicking a date criterion label floats a shared date
' panel over that label, and the panel's Move or Leave event writes the typed date into whichever
' label its Tag names. A modal cause-of-death picker fills the cause, code and ICD labels, and the
' new button resets every criterion. Delete and restore build SQL against tblDeath for the grid's
' current row, keyed by DeathCode, and run it through udfSQLCommand. They change the grid only
' after that call returns True.
Partial Public Class frmHistory
    Inherits System.Windows.Forms.Form

    Private Sub lblDeathTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathTo.Click
        ' The label's Location is treated as relative to pnlSelectDate, so the container's offset
        ' is added. Location is set before Tag on purpose: if the panel actually moves, its Move
        ' handler fires now and saves txtDate into the label named by the old Tag, before the
        ' panel is retargeted.
        pnlDate.Location = New Point(pnlSelectDate.Location.X + lblDeathTo.Location.X, pnlSelectDate.Location.Y + lblDeathTo.Location.Y)
        ' The Tag must match one of the literal Case strings in pnlDate_Leave_Move exactly, or
        ' nothing is written back.
        pnlDate.Tag = "lblDeathTo"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

    Private Sub lblRegisterTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRegisterTo.Click
        ' Same placement and ordering as the death-to label, but targeting lblRegisterTo.
        pnlDate.Location = New Point(pnlSelectDate.Location.X + lblRegisterTo.Location.X, pnlSelectDate.Location.Y + lblRegisterTo.Location.Y)
        pnlDate.Tag = "lblRegisterTo"
        subNewDate()
        pnlDate.Visible = True
        txtDate.Select()
    End Sub

    ''' <summary>
    ''' Handling both Move and Leave means the date is saved when focus leaves the panel and also
    ''' when a click handler repositions it. A Tag of Nothing or an unlisted name hides the panel
    ''' and changes no label; the age labels are never targets.
    ''' </summary>
    Private Sub pnlDate_Leave_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlDate.Move, pnlDate.Leave
        pnlDate.Visible = False
        ' The Object Tag is compared with strings. For example, a Tag of "lblBirthTo" copies
        ' txtDate.Text into lblBirthTo only.
        Select Case pnlDate.Tag
            Case "lblRecordFrom"
                lblRecordFrom.Text = txtDate.Text
            Case "lblBirthFrom"
                lblBirthFrom.Text = txtDate.Text
            Case "lblDeathFrom"
                lblDeathFrom.Text = txtDate.Text
            Case "lblRegisterFrom"
                lblRegisterFrom.Text = txtDate.Text
            Case "lblRecordTo"
                lblRecordTo.Text = txtDate.Text
            Case "lblBirthTo"
                lblBirthTo.Text = txtDate.Text
            Case "lblDeathTo"
                lblDeathTo.Text = txtDate.Text
            Case "lblRegisterTo"
                lblRegisterTo.Text = txtDate.Text
        End Select
    End Sub

    Private Sub lblDeathCause1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDeathCause1.Click
        ' The dialog is made pick-only: every new, edit, cut, paste and delete toolbar button and
        ' btnEditCondition is hidden before ShowDialog.
        Dim frmTmp As New frmDeathCause
        frmTmp.Activate()
        frmTmp.tlbCutGroup.Visible = False
        frmTmp.tlbCutItem.Visible = False
        frmTmp.tlbDeleteGroup.Visible = False
        frmTmp.tlbDeleteItem.Visible = False
        frmTmp.tlbEditGroup.Visible = False
        frmTmp.tlbEditItem.Visible = False
        frmTmp.tlbNewGroup.Visible = False
        frmTmp.tlbNewItem.Visible = False
        frmTmp.tlbPasteGroup.Visible = False
        frmTmp.tlbPasteItem.Visible = False
        frmTmp.btnEditCondition.Visible = False
        frmTmp.ShowDialog()
        ' The three labels are overwritten only on OK, so cancelling keeps the previous choice.
        ' The code and the ICD value come from the Tag properties, not from Text.
        If frmTmp.DialogResult = Windows.Forms.DialogResult.OK Then
            lblDeathCauseCode1.Text = frmTmp.lblItem.Tag
            lblDeathCause1.Text = frmTmp.lblItem.Text
            lblDeathCauseICD1.Text = frmTmp.lsvcICD_Code.Tag
        End If
        ' ShowDialog does not dispose the form when it closes, so it is disposed here after its
        ' values are read.
        frmTmp.Dispose()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        chbDeathCode1.CheckState = CheckState.Unchecked
        chbSerialCode.CheckState = CheckState.Unchecked
        chbIdentityCode.CheckState = CheckState.Unchecked
        chbNationalCode.CheckState = CheckState.Unchecked
        chbHaveIdentity.CheckState = CheckState.Unchecked
        chbDeathType.CheckState = CheckState.Unchecked

        chbFirstName.CheckState = CheckState.Unchecked
        chbLastName.CheckState = CheckState.Unchecked
        chbFatherFamily.CheckState = CheckState.Unchecked
        chbMotherFamily.CheckState = CheckState.Unchecked
        chbGender.CheckState = CheckState.Unchecked
        chbNationality.CheckState = CheckState.Unchecked

        chbRecordFrom.CheckState = CheckState.Unchecked
        chbBirthFrom.CheckState = CheckState.Unchecked
        chbAgeFrom.CheckState = CheckState.Unchecked
        chbDeathFrom.CheckState = CheckState.Unchecked
        chbRegisterFrom.CheckState = CheckState.Unchecked

        chbProvince.CheckState = CheckState.Unchecked
        chbCity.CheckState = CheckState.Unchecked
        chbProvinceIdentity.CheckState = CheckState.Unchecked
        chbCityIdentity.CheckState = CheckState.Unchecked
        chbProvinceLive.CheckState = CheckState.Unchecked
        chbCityLive.CheckState = CheckState.Unchecked
        chbProvinceDeath.CheckState = CheckState.Unchecked
        chbCityDeath.CheckState = CheckState.Unchecked
        chbLivePlace.CheckState = CheckState.Unchecked
        chbDeathPlace.CheckState = CheckState.Unchecked

        chbDeathCauseCode1.CheckState = CheckState.Unchecked
        chbDeathCauseICD1.CheckState = CheckState.Unchecked
        chbRegistererType.CheckState = CheckState.Unchecked
        chbDiagnoseSource.CheckState = CheckState.Unchecked
        chbRegistererFamily.CheckState = CheckState.Unchecked
        chbRegistererCode.CheckState = CheckState.Unchecked
        chbInstituteName.CheckState = CheckState.Unchecked
        chbBurialAttesterFamily.CheckState = CheckState.Unchecked
        chbBurialAttesterCode.CheckState = CheckState.Unchecked
        ' These two boxes are reset to Indeterminate rather than Unchecked, unlike every other
        ' criterion.
        chbGarbageCode1.CheckState = CheckState.Indeterminate
        chbControl.CheckState = CheckState.Indeterminate

        ' Both bounds of each range (record, birth, age, death, register) are emptied along with
        ' the single-value labels.
        lblDeathCode.Text = ""
        lblSerialCode.Text = ""
        lblIdentityCode.Text = ""
        lblNationalCode.Text = ""
        lblHaveIdentity.Text = ""
        lblDeathType.Text = ""

        lblFirstName.Text = ""
        lblLastName.Text = ""
        lblFatherFamily.Text = ""
        lblMotherFamily.Text = ""
        lblGender.Text = ""
        lblNationality.Text = ""

        lblRecordFrom.Text = ""
        lblRecordTo.Text = ""
        lblBirthFrom.Text = ""
        lblBirthTo.Text = ""
        lblAgeFrom.Text = ""
        lblAgeTo.Text = ""
        lblDeathFrom.Text = ""
        lblDeathTo.Text = ""
        lblRegisterFrom.Text = ""
        lblRegisterTo.Text = ""

        lblProvince.Text = ""
        lblCity.Text = ""
        lblProvinceIdentity.Text = ""
        lblCityIdentity.Text = ""
        lblProvinceLive.Text = ""
        lblCityLive.Text = ""
        lblProvinceDeath.Text = ""
        lblCityDeath.Text = ""
        lblLivePlace.Text = ""
        lblDeathPlace.Text = ""

        lblDeathCause1.Text = ""
        lblDeathCauseCode1.Text = ""
        lblDeathCauseICD1.Text = ""

        lblRegistererType.Text = ""
        lblDiagnoseSource.Text = ""
        lblRegistererFamily.Text = ""
        lblRegistererCode.Text = ""
        lblInstituteName.Text = ""
        lblBurialAttesterFamily.Text = ""
        lblBurialAttesterCode.Text = ""
        ' The shared editors are emptied too: the next criterion's click moves them, and their
        ' Move handlers would write the last text back into the cleared label.
        txtInputText.Text = ""
        cmbComboItem.SelectedIndex = -1
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' An empty grid has no current row to take a DeathCode from.
        If grdDeath.RowCount = 0 Then
            MsgBox("موردي براي حذف وجود ندارد")
            Exit Sub
        End If
        Dim strSQL As String = ""
        ' With chbControl hidden, the row is only flagged by setting Control to '1'. With it
        ' shown, only yellow rows are physically deleted and others are refused. Doubling
        ' apostrophes keeps the code inside its quoted literal, so A'1 becomes 'A''1'. A DBNull
        ' code converts to an empty string.
        If chbControl.Visible = False Then
            strSQL = "UPDATE tblDeath SET Control = '1' WHERE DeathCode = '" & Convert.ToString(grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value).Replace("'", "''") & "'"
        ElseIf grdDeath.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow Then
            strSQL = "DELETE FROM tblDeath WHERE DeathCode = '" & Convert.ToString(grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value).Replace("'", "''") & "'"
        Else
            MsgBox("امكان حذف در اين بخش وجود ندارد")
            Exit Sub
        End If
        ' The number shown is the zero-based row index plus one, so the first row reads 1.
        If MsgBox("شما در حال حذف ركورد شماره " & grdDeath.CurrentRow.Index + 1 & " مي باشيد" & ControlChars.Cr & _
           "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Only a True result lets the grid change; otherwise the row stays and grid and table
        ' remain in step.
        If udfSQLCommand(strSQL, cnConnection) = True Then
        Else
            MsgBox("حذف اطلاعات با مشكل مواجه شده است")
            Exit Sub
        End If
        ' The row leaves the grid in both the flag and the delete case. lblFindingCount holds the
        ' count as text, and -= relies on late-bound conversion: "12" becomes "11".
        grdDeath.Rows.RemoveAt(grdDeath.CurrentRow.Index)
        With lblFindingCount
            .Text -= 1
        End With
    End Sub

    Private Sub btnRepare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepare.Click
        If grdDeath.RowCount = 0 Then
            MsgBox("موردي براي بازيابي وجود ندارد")
            Exit Sub
        End If
        ' Apostrophes are escaped as in delete. Unlike delete, the row colour and chbControl are
        ' not checked.
        Dim strSQL As String = "UPDATE tblDeath SET Control = '0' WHERE DeathCode = '" & Convert.ToString(grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value).Replace("'", "''") & "'"
        If MsgBox("شما در حال بازيابي ركورد حذف شده شماره " & grdDeath.CurrentRow.Index + 1 & " مي باشيد" & ControlChars.Cr & _
           "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        If udfSQLCommand(strSQL, cnConnection) = True Then
        Else
            MsgBox("بازيابي ركورد حذف شده با مشكل مواجه شده است")
            Exit Sub
        End If
        ' Nothing resets the row to the grid's default colour. Because the chbControl-visible
        ' delete path only deletes yellow rows, a restored row is refused there until recoloured.
        grdDeath.CurrentRow.DefaultCellStyle.BackColor = Nothing
    End Sub
End Class
