Imports System.Data.OleDb

Partial Public Class frmHistory
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Lists only the records that repeat on every ticked field. Each record is compared just with
	''' the row written before it, so repeats are found only when the rows of strSQL arrive sorted
	''' by the ticked columns. Row Tag marks the grouping: 0 for a row that starts a run and 1 for a
	''' row that matched the one before it. Rows that end up alone are overwritten or removed, so
	''' the grid keeps only runs of two or more.
	''' </summary>
	Private Sub subSetRepeatDeathSQL(ByVal strSQL As String)
		
		Dim daDeathRepeat As OleDbDataAdapter
		Dim dsDeathRepeat As New DataSet
		Dim intCountRepeat As Integer
		Dim intFindRepeat As Integer
		
		daDeathRepeat = New OleDbDataAdapter(strSQL, cnConnection)
		' intCountRepeat is the grid index that the current record is written to. intFindRepeat
		' becomes 1 when a ticked field differs and 2 when every ticked field matches.
		intCountRepeat = 0
		intFindRepeat = 0
		
		' Rows are cleared first so that grid indexes start at 0 in step with intCountRepeat;
		' leftover rows would shift every index used below.
		grdDeath.Rows.Clear()
		' The records are read into memory first, so the shared connection is closed again even
		' when a field below can't be compared or shown.
		daDeathRepeat.Fill(dsDeathRepeat, "tblDeath")
		
		For Each drDeathRepeat As DataRow In dsDeathRepeat.Tables("tblDeath").Rows
			' The first record has nothing to compare with, so it opens a row tagged 0.
			If intCountRepeat = 0 Then
				grdDeath.Rows.Add()
				grdDeath.Rows(intCountRepeat).Tag = 0
			Else
				' Each test compares against the previous grid row, not the previous data row, and
				' the chain stops at the first ticked field that differs. Unticked fields are
				' skipped, so with no box ticked every record falls to the final Else and is kept
				' as a repeat.
				If chbDeathCode1.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathCode", intCountRepeat - 1).Value <> drDeathRepeat.Item("DeathCode") Then
					intFindRepeat = 1
				ElseIf chbSerialCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("SerialCode", intCountRepeat - 1).Value <> drDeathRepeat.Item("SerialCode") Then
					intFindRepeat = 1
				ElseIf chbRecordFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("RecordDate", intCountRepeat - 1).Value <> drDeathRepeat.Item("RecordDate") Then
					intFindRepeat = 1
				ElseIf chbHaveIdentity.CheckState = CheckState.Checked AndAlso grdDeath.Item("HaveIdentity", intCountRepeat - 1).Value <> drDeathRepeat.Item("HaveIdentity") Then
					intFindRepeat = 1
				ElseIf chbDeathType.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathType", intCountRepeat - 1).Value <> drDeathRepeat.Item("DeathType") Then
					intFindRepeat = 1
				ElseIf chbFirstName.CheckState = CheckState.Checked AndAlso grdDeath.Item("FirstName", intCountRepeat - 1).Value <> drDeathRepeat.Item("FirstName") Then
					intFindRepeat = 1
				ElseIf chbLastName.CheckState = CheckState.Checked AndAlso grdDeath.Item("LastName", intCountRepeat - 1).Value <> drDeathRepeat.Item("LastName") Then
					intFindRepeat = 1
				ElseIf chbFatherFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("FatherFamily", intCountRepeat - 1).Value, " _ ")(0) <> drDeathRepeat.Item("FatherFamily") Then
					intFindRepeat = 1
				ElseIf chbMotherFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("MotherFamily", intCountRepeat - 1).Value, " _ ")(0) <> drDeathRepeat.Item("MotherFamily") Then
					intFindRepeat = 1
				ElseIf chbGender.CheckState = CheckState.Checked AndAlso grdDeath.Item("Gender", intCountRepeat - 1).Value <> drDeathRepeat.Item("Gender") Then
					intFindRepeat = 1
				ElseIf chbNationality.CheckState = CheckState.Checked AndAlso grdDeath.Item("Nationality", intCountRepeat - 1).Value <> drDeathRepeat.Item("Nationality") Then
					intFindRepeat = 1
				ElseIf chbIdentityCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("IdentityCode", intCountRepeat - 1).Value <> drDeathRepeat.Item("IdentityCode") Then
					intFindRepeat = 1
				ElseIf chbNationalCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("NationalCode", intCountRepeat - 1).Value <> drDeathRepeat.Item("NationalCode") Then
					intFindRepeat = 1
				ElseIf chbProvince.CheckState = CheckState.Checked AndAlso grdDeath.Item("University", intCountRepeat - 1).Value <> drDeathRepeat.Item("University") Then
					intFindRepeat = 1
				ElseIf chbCity.CheckState = CheckState.Checked AndAlso grdDeath.Item("HealthNetwork", intCountRepeat - 1).Value <> drDeathRepeat.Item("HealthNetwork") Then
					intFindRepeat = 1
				ElseIf chbProvinceIdentity.CheckState = CheckState.Checked AndAlso grdDeath.Item("ProvinceIdentity", intCountRepeat - 1).Value <> drDeathRepeat.Item("ProvinceIdentity") Then
					intFindRepeat = 1
				ElseIf chbCityIdentity.CheckState = CheckState.Checked AndAlso grdDeath.Item("CityIdentity", intCountRepeat - 1).Value <> drDeathRepeat.Item("CityIdentity") Then
					intFindRepeat = 1
				ElseIf chbBirthFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("BirthDate", intCountRepeat - 1).Value <> drDeathRepeat.Item("BirthDate") Then
					intFindRepeat = 1
				ElseIf chbDeathFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathDate", intCountRepeat - 1).Value <> drDeathRepeat.Item("DeathDate") Then
					intFindRepeat = 1
				ElseIf chbAgeFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("AgeInDate", intCountRepeat - 1).Value <> drDeathRepeat.Item("AgeInDate") Then
					intFindRepeat = 1
				ElseIf chbProvinceLive.CheckState = CheckState.Checked AndAlso grdDeath.Item("ProvinceLive", intCountRepeat - 1).Value <> drDeathRepeat.Item("ProvinceLive") Then
					intFindRepeat = 1
				ElseIf chbCityLive.CheckState = CheckState.Checked AndAlso grdDeath.Item("CityLive", intCountRepeat - 1).Value <> drDeathRepeat.Item("CityLive") Then
					intFindRepeat = 1
				ElseIf chbLivePlace.CheckState = CheckState.Checked AndAlso grdDeath.Item("LivingType", intCountRepeat - 1).Value <> drDeathRepeat.Item("LivingType") Then
					intFindRepeat = 1
				ElseIf chbProvinceDeath.CheckState = CheckState.Checked AndAlso grdDeath.Item("ProvinceDeath", intCountRepeat - 1).Value <> drDeathRepeat.Item("ProvinceDeath") Then
					intFindRepeat = 1
				ElseIf chbCityDeath.CheckState = CheckState.Checked AndAlso grdDeath.Item("CityDeath", intCountRepeat - 1).Value <> drDeathRepeat.Item("CityDeath") Then
					intFindRepeat = 1
				ElseIf chbDeathPlace.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathPlaceType", intCountRepeat - 1).Value <> drDeathRepeat.Item("DeathPlaceType") Then
					intFindRepeat = 1
				ElseIf chbDeathCauseCode1.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathCauseCode_1", intCountRepeat - 1).Value <> drDeathRepeat.Item("DeathCauseCode1") Then
					intFindRepeat = 1
				ElseIf chbDeathCauseICD1.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathCauseICD_1", intCountRepeat - 1).Value <> drDeathRepeat.Item("DeathCauseICD_1") Then
					intFindRepeat = 1
				ElseIf chbRegistererFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("RegistererName", intCountRepeat - 1).Value, " _ ")(0) <> drDeathRepeat.Item("RegistererFamily") Then
					intFindRepeat = 1
				ElseIf chbInstituteName.CheckState = CheckState.Checked AndAlso grdDeath.Item("InstituteName", intCountRepeat - 1).Value <> drDeathRepeat.Item("InstituteName") Then
					intFindRepeat = 1
				ElseIf chbDiagnoseSource.CheckState = CheckState.Checked AndAlso grdDeath.Item("DiagnoseSource", intCountRepeat - 1).Value <> drDeathRepeat.Item("DiagnoseSource") Then
					intFindRepeat = 1
				ElseIf chbRegistererType.CheckState = CheckState.Checked AndAlso grdDeath.Item("RegistererType", intCountRepeat - 1).Value <> drDeathRepeat.Item("RegistererType") Then
					intFindRepeat = 1
				ElseIf chbRegistererCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("RegistererCode", intCountRepeat - 1).Value <> drDeathRepeat.Item("RegistererCode") Then
					intFindRepeat = 1
				ElseIf chbRegisterFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("RegisterDate", intCountRepeat - 1).Value <> drDeathRepeat.Item("RegisterDate") Then
					intFindRepeat = 1
				ElseIf chbBurialAttesterCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("BurialAttesterCode", intCountRepeat - 1).Value <> drDeathRepeat.Item("BurialAttesterCode") Then
					intFindRepeat = 1
				ElseIf chbBurialAttesterFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("BurialAttesterName", intCountRepeat - 1).Value, " _ ")(0) <> drDeathRepeat.Item("BurialAttesterFamily") Then
					intFindRepeat = 1
				Else
					' Every ticked field matches, so the record joins the run as a new row tagged
					' 1.
					intFindRepeat = 2
					grdDeath.Rows.Add()
					grdDeath.Rows(intCountRepeat).Tag = 1
				End If
				
				If intFindRepeat = 1 Then
					' A previous row tagged 1 belongs to a run of at least two and is kept. The
					' differing record opens a new row tagged 0.
					If grdDeath.Rows(intCountRepeat - 1).Tag = 1 Then
						grdDeath.Rows.Add()
						grdDeath.Rows(intCountRepeat).Tag = 0
					Else
						' The row is reused for this record, so the last one's marks go.
						intCountRepeat = intCountRepeat - 1
						grdDeath.Rows(intCountRepeat).Tag = 0
						' Color.Empty hands the row back to the grid's default colours, so a
						' highlight set for the replaced record does not stay on the new one.
						grdDeath.Rows(intCountRepeat).DefaultCellStyle.BackColor = Color.Empty
						grdDeath.Item("IsGarbage", intCountRepeat).Value = Nothing
					End If
				End If
			End If
			
			' Every column is written for each record, which also clears a reused row of the old
			' record's values. Only IsGarbage and the back colour are set conditionally, which is
			' why they are reset above.
			grdDeath.Item("University", intCountRepeat).Value = drDeathRepeat.Item("University")
			grdDeath.Item("HealthNetwork", intCountRepeat).Value = drDeathRepeat.Item("HealthNetwork")
			grdDeath.Item("DeathCode", intCountRepeat).Value = drDeathRepeat.Item("DeathCode")
			grdDeath.Item("SerialCode", intCountRepeat).Value = drDeathRepeat.Item("SerialCode")
			grdDeath.Item("RecordDate", intCountRepeat).Value = drDeathRepeat.Item("RecordDate")
			grdDeath.Item("HaveIdentity", intCountRepeat).Value = drDeathRepeat.Item("HaveIdentity")
			grdDeath.Item("DeathType", intCountRepeat).Value = drDeathRepeat.Item("DeathType")
			grdDeath.Item("FirstName", intCountRepeat).Value = drDeathRepeat.Item("FirstName")
			grdDeath.Item("LastName", intCountRepeat).Value = drDeathRepeat.Item("LastName")
			' Stored as family, " _ ", then name. The Split comparisons above depend on this exact
			' separator, so both sides must change together.
			grdDeath.Item("FatherFamily", intCountRepeat).Value = drDeathRepeat.Item("FatherFamily") & " _ " & drDeathRepeat.Item("FatherName")
			grdDeath.Item("MotherFamily", intCountRepeat).Value = drDeathRepeat.Item("MotherFamily") & " _ " & drDeathRepeat.Item("MotherName")
			grdDeath.Item("Gender", intCountRepeat).Value = drDeathRepeat.Item("Gender")
			grdDeath.Item("Nationality", intCountRepeat).Value = drDeathRepeat.Item("Nationality")
			grdDeath.Item("IdentityCode", intCountRepeat).Value = drDeathRepeat.Item("IdentityCode")
			grdDeath.Item("NationalCode", intCountRepeat).Value = drDeathRepeat.Item("NationalCode")
			grdDeath.Item("ProvinceIdentity", intCountRepeat).Value = drDeathRepeat.Item("ProvinceIdentity")
			grdDeath.Item("CityIdentity", intCountRepeat).Value = drDeathRepeat.Item("CityIdentity")
			grdDeath.Item("BirthDate", intCountRepeat).Value = drDeathRepeat.Item("BirthDate")
			grdDeath.Item("DeathDate", intCountRepeat).Value = drDeathRepeat.Item("DeathDate")
			grdDeath.Item("AgeInDate", intCountRepeat).Value = drDeathRepeat.Item("AgeInDate")
			grdDeath.Item("AgeInDay", intCountRepeat).Value = drDeathRepeat.Item("AgeInDay")
			grdDeath.Item("ProvinceLive", intCountRepeat).Value = drDeathRepeat.Item("ProvinceLive")
			grdDeath.Item("CityLive", intCountRepeat).Value = drDeathRepeat.Item("CityLive")
			grdDeath.Item("LivingType", intCountRepeat).Value = drDeathRepeat.Item("LivingType")
			grdDeath.Item("PostalCode", intCountRepeat).Value = drDeathRepeat.Item("PostalCode")
			grdDeath.Item("HomeTel", intCountRepeat).Value = drDeathRepeat.Item("HomeTel")
			grdDeath.Item("ProvinceDeath", intCountRepeat).Value = drDeathRepeat.Item("ProvinceDeath")
			grdDeath.Item("CityDeath", intCountRepeat).Value = drDeathRepeat.Item("CityDeath")
			grdDeath.Item("DeathPlaceType", intCountRepeat).Value = drDeathRepeat.Item("DeathPlaceType")
			grdDeath.Item("DeathCauseCode_1", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseCode1")
			grdDeath.Item("DeathCauseCode_2", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseCode2")
			grdDeath.Item("DeathCauseCode_3", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseCode3")
			grdDeath.Item("DeathCauseCode_M1", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseCodeM1")
			grdDeath.Item("DeathCauseCode_M2", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseCodeM2")
			grdDeath.Item("DeathCauseICD_1", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseICD_1")
			grdDeath.Item("DeathCauseICD_2", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseICD_2")
			grdDeath.Item("DeathCauseICD_3", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseICD_3")
			grdDeath.Item("DeathCauseICD_M1", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseICD_M1")
			grdDeath.Item("DeathCauseICD_M2", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseICD_M2")
			grdDeath.Item("DeathCause_1", intCountRepeat).Value = drDeathRepeat.Item("DeathCause_1")
			grdDeath.Item("DeathCause_2", intCountRepeat).Value = drDeathRepeat.Item("DeathCause_2")
			grdDeath.Item("DeathCause_3", intCountRepeat).Value = drDeathRepeat.Item("DeathCause_3")
			grdDeath.Item("DeathCause_M1", intCountRepeat).Value = drDeathRepeat.Item("DeathCause_M1")
			grdDeath.Item("DeathCause_M2", intCountRepeat).Value = drDeathRepeat.Item("DeathCause_M2")
			' Rows flagged IsGarbage_1 get a marker text and a YellowGreen back colour.
			If drDeathRepeat.Item("IsGarbage_1") = 1 Then
				grdDeath.Item("IsGarbage", intCountRepeat).Value = "كد پوچ"
				grdDeath.Rows(intCountRepeat).DefaultCellStyle.BackColor = Color.YellowGreen
			End If
			grdDeath.Item("DeathCauseDesc", intCountRepeat).Value = drDeathRepeat.Item("DeathCauseDesc")
			grdDeath.Item("RegistererName", intCountRepeat).Value = drDeathRepeat.Item("RegistererFamily") & " _ " & drDeathRepeat.Item("RegistererName")
			grdDeath.Item("InstituteName", intCountRepeat).Value = drDeathRepeat.Item("InstituteName")
			grdDeath.Item("DiagnoseSource", intCountRepeat).Value = drDeathRepeat.Item("DiagnoseSource")
			grdDeath.Item("RegistererType", intCountRepeat).Value = drDeathRepeat.Item("RegistererType")
			grdDeath.Item("RegistererCode", intCountRepeat).Value = drDeathRepeat.Item("RegistererCode")
			grdDeath.Item("RegisterDate", intCountRepeat).Value = drDeathRepeat.Item("RegisterDate")
			grdDeath.Item("BurialAttesterCode", intCountRepeat).Value = drDeathRepeat.Item("BurialAttesterCode")
			grdDeath.Item("BurialAttesterName", intCountRepeat).Value = drDeathRepeat.Item("BurialAttesterFamily") & " _ " & drDeathRepeat.Item("BurialAttesterName")
			grdDeath.Item("ChangeFlag", intCountRepeat).Value = drDeathRepeat.Item("ChangeFlag")
			' This runs after the garbage check, so Yellow wins when both apply.
			' grdDeath_CellClick enables btnRepare only for rows whose colour is exactly Yellow.
			If drDeathRepeat.Item("Control") = 1 Then
				grdDeath.Rows(intCountRepeat).DefaultCellStyle.BackColor = Color.Yellow
			End If
			intCountRepeat = intCountRepeat + 1
		Next
		
		' A last row tagged 0 never got a matching successor, so it is removed. Trace with keys A,
		' A, B, C, C: the rows are A(0), A(1), B(0). C differs from B, whose tag is 0, so C
		' overwrites B. The last C is tagged 1 and stays, giving four rows. With keys A, B the
		' single row ends tagged 0 and is removed, leaving an empty grid.
		If grdDeath.RowCount > 0 AndAlso grdDeath.Rows(grdDeath.RowCount - 1).Tag = 0 Then
			Me.grdDeath.Rows.RemoveAt(Me.grdDeath.RowCount - 1)
		End If
		
		' The count shown is the number of repeat rows kept, taken after the trailing single row
		' is dropped.
		lblFindingCount.Text = grdDeath.RowCount
		
	End Sub
	
    Private Sub nudDateUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDateUpDown.ValueChanged
		' The spinner value is a day offset from the base date held in its Tag, not a running
		' step. With a base of day D, a value of 3 gives D plus 3 days whatever the earlier value
		' was.
		txtDate.Tag = DateAdd(DateInterval.Day, nudDateUpDown.Value, nudDateUpDown.Tag)
		txtDate.Text = udfDateFarsi(txtDate.Tag)
		
	End Sub
	
    Private Sub txtDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.Leave
		' Apostrophes become spaces before the text is checked, so the typed text is validated and
		' kept without them.
		txtDate.Text = Replace(txtDate.Text, "'", " ")
		' A valid entry becomes both the stored date and the spinner's new base, so later spinner
		' changes offset from the typed date. An invalid entry is discarded and the text is
		' redrawn from the last stored date.
		If udfValidDateFarsi(txtDate.Text) = True Then
			txtDate.Tag = udfDateEng(txtDate.Text)
			nudDateUpDown.Tag = txtDate.Tag
		Else
			txtDate.Text = udfDateFarsi(txtDate.Tag)
		End If
	End Sub
	
	Private Sub subNewDate()
		' Value is zeroed first, which can raise ValueChanged while the spinner's Tag still holds
		' the old base. The lines after it then overwrite both tags and the text, so that
		' intermediate result does not remain.
		nudDateUpDown.Value = 0
		nudDateUpDown.Tag = Today
		txtDate.Tag = Today
		txtDate.Text = udfDateFarsi(Today)
	End Sub
	
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		' With no rows there is no current row to read, so nothing is returned and the form stays
		' open.
		If grdDeath.RowCount = 0 Then
			Exit Sub
		End If
		
		' The chosen DeathCode is handed back through the form's Tag. Setting DialogResult closes
		' a form shown with ShowDialog, and its caller can then read Tag.
		Me.Tag = grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		
	End Sub
	
    Private Sub grdDeath_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDeath.CellClick
		If grdDeath.RowCount = 0 Then
			Exit Sub
		End If
		
		' btnRepare is enabled only for rows painted Yellow, the colour subSetRepeatDeathSQL gives
		' records whose Control value is 1.
		If grdDeath.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow Then
			btnRepare.Enabled = True
		Else
			btnRepare.Enabled = False
		End If
		
	End Sub
	
	
    Private Sub grdDeath_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDeath.CellDoubleClick
		If grdDeath.RowCount = 0 Then
			Exit Sub
		End If
		
		' This is the same hand-back as btnEdit_Click: the double-clicked row's DeathCode goes
		' into Tag and the dialog closes with OK.
		Me.Tag = grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		
	End Sub
	
    Private Sub btnSearchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
		
		' Passes an empty filter with the same sort list that btnSearch_Click uses in search mode.
		subLoadDeath("", "University, HealthNetwork, DeathCode DESC")
		
	End Sub
	
    Private Sub btnSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSize.Click
		' Panel1's visibility toggles, and the arrow caption flips to match.
		If Panel1.Visible Then
			btnSize.Text = "<<"
			Panel1.Visible = False
		Else
			btnSize.Text = ">>"
			Panel1.Visible = True
		End If
	End Sub
	
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
		Dim strSearchFilter As String
		strSearchFilter = udfSearchFilter()
		
		' The mode is read from btnRepeat's caption, so this string must stay identical to the one
		' btnRepeat_Click sets and tests.
		If btnRepeat.Text = "انتخاب جستجو   >>" Then
			' In search mode an empty filter loads nothing and only shows a message.
			If strSearchFilter <> "" Then
				subLoadDeath(strSearchFilter, "University, HealthNetwork, DeathCode DESC")
			Else
				MsgBox("موردي براي جستجو انتخاب نشده است")
			End If
		Else
			' In repeat mode the filter may be empty, and the ticked-column list from
			' udfSearchRepeat takes the place of the sort list. udfSearchRepeat shows its own
			' message when no column is ticked.
			subLoadDeath(strSearchFilter & " ", udfSearchRepeat())
		End If
		
	End Sub
	
End Class
