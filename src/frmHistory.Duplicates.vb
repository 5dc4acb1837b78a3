Imports System.Data.OleDb

Partial Public Class frmHistory
	Inherits System.Windows.Forms.Form
	
	Private Sub subSetRepeatDeathSQL(ByVal strSQL As String)
		
		Dim daDeathRepeat As OleDbDataAdapter
		Dim dsDeathRepeat As New DataSet
		Dim lngCountRepeat As Integer
		Dim blnFindRepeat As Integer
		
		daDeathRepeat = New OleDbDataAdapter(strSQL, cnConnection)
		lngCountRepeat = 0
		blnFindRepeat = 0
		
		grdDeath.Rows.Clear()
		' The records are read into memory first, so the shared connection is closed again even
		' when a field below can't be compared or shown.
		daDeathRepeat.Fill(dsDeathRepeat, "tblDeath")
		
		For Each dtrDataReaderRepeat As DataRow In dsDeathRepeat.Tables("tblDeath").Rows
			If lngCountRepeat = 0 Then
				grdDeath.Rows.Add()
				grdDeath.Rows(lngCountRepeat).Tag = 0
			Else
				If chbDeathCode1.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathCode", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DeathCode") Then
					blnFindRepeat = 1
				ElseIf chbSerialCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("SerialCode", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("SerialCode") Then
					blnFindRepeat = 1
				ElseIf chbRecordFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("RecordDate", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("RecordDate") Then
					blnFindRepeat = 1
				ElseIf chbHaveIdentity.CheckState = CheckState.Checked AndAlso grdDeath.Item("HaveIdentity", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("HaveIdentity") Then
					blnFindRepeat = 1
				ElseIf chbDeathType.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathType", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DeathType") Then
					blnFindRepeat = 1
				ElseIf chbFirstName.CheckState = CheckState.Checked AndAlso grdDeath.Item("FirstName", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("FirstName") Then
					blnFindRepeat = 1
				ElseIf chbLastName.CheckState = CheckState.Checked AndAlso grdDeath.Item("LastName", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("LastName") Then
					blnFindRepeat = 1
				ElseIf chbFatherFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("FatherFamily", lngCountRepeat - 1).Value, " _ ")(0) <> dtrDataReaderRepeat.Item("FatherFamily") Then
					blnFindRepeat = 1
				ElseIf chbMotherFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("MotherFamily", lngCountRepeat - 1).Value, " _ ")(0) <> dtrDataReaderRepeat.Item("MotherFamily") Then
					blnFindRepeat = 1
				ElseIf chbGender.CheckState = CheckState.Checked AndAlso grdDeath.Item("Gender", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("Gender") Then
					blnFindRepeat = 1
				ElseIf chbNationality.CheckState = CheckState.Checked AndAlso grdDeath.Item("Nationality", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("Nationality") Then
					blnFindRepeat = 1
				ElseIf chbIdentityCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("IdentityCode", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("IdentityCode") Then
					blnFindRepeat = 1
				ElseIf chbNationalCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("NationalCode", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("NationalCode") Then
					blnFindRepeat = 1
				ElseIf chbProvince.CheckState = CheckState.Checked AndAlso grdDeath.Item("University", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("University") Then
					blnFindRepeat = 1
				ElseIf chbCity.CheckState = CheckState.Checked AndAlso grdDeath.Item("HealthNetwork", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("HealthNetwork") Then
					blnFindRepeat = 1
				ElseIf chbProvinceIdentity.CheckState = CheckState.Checked AndAlso grdDeath.Item("ProvinceIdentity", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("ProvinceIdentity") Then
					blnFindRepeat = 1
				ElseIf chbCityIdentity.CheckState = CheckState.Checked AndAlso grdDeath.Item("CityIdentity", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("CityIdentity") Then
					blnFindRepeat = 1
				ElseIf chbBirthFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("BirthDate", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("BirthDate") Then
					blnFindRepeat = 1
				ElseIf chbDeathFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathDate", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DeathDate") Then
					blnFindRepeat = 1
				ElseIf chbAgeFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("AgeInDate", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("AgeInDate") Then
					blnFindRepeat = 1
				ElseIf chbProvinceLive.CheckState = CheckState.Checked AndAlso grdDeath.Item("ProvinceLive", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("ProvinceLive") Then
					blnFindRepeat = 1
				ElseIf chbCityLive.CheckState = CheckState.Checked AndAlso grdDeath.Item("CityLive", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("CityLive") Then
					blnFindRepeat = 1
				ElseIf chbLivePlace.CheckState = CheckState.Checked AndAlso grdDeath.Item("LivingType", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("LivingType") Then
					blnFindRepeat = 1
				ElseIf chbProvinceDeath.CheckState = CheckState.Checked AndAlso grdDeath.Item("ProvinceDeath", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("ProvinceDeath") Then
					blnFindRepeat = 1
				ElseIf chbCityDeath.CheckState = CheckState.Checked AndAlso grdDeath.Item("CityDeath", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("CityDeath") Then
					blnFindRepeat = 1
				ElseIf chbDeathPlace.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathPlaceType", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DeathPlaceType") Then
					blnFindRepeat = 1
				ElseIf chbDeathCauseCode1.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathCauseCode_1", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DeathCauseCode1") Then
					blnFindRepeat = 1
				ElseIf chbDeathCauseICD1.CheckState = CheckState.Checked AndAlso grdDeath.Item("DeathCauseICD_1", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DeathCauseICD_1") Then
					blnFindRepeat = 1
				ElseIf chbRegistererFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("RegistererName", lngCountRepeat - 1).Value, " _ ")(0) <> dtrDataReaderRepeat.Item("RegistererFamily") Then
					blnFindRepeat = 1
				ElseIf chbInstituteName.CheckState = CheckState.Checked AndAlso grdDeath.Item("InstituteName", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("InstituteName") Then
					blnFindRepeat = 1
				ElseIf chbDiagnoseSource.CheckState = CheckState.Checked AndAlso grdDeath.Item("DiagnoseSource", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("DiagnoseSource") Then
					blnFindRepeat = 1
				ElseIf chbRegistererType.CheckState = CheckState.Checked AndAlso grdDeath.Item("RegistererType", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("RegistererType") Then
					blnFindRepeat = 1
				ElseIf chbRegistererCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("RegistererCode", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("RegistererCode") Then
					blnFindRepeat = 1
				ElseIf chbRegisterFrom.CheckState = CheckState.Checked AndAlso grdDeath.Item("RegisterDate", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("RegisterDate") Then
					blnFindRepeat = 1
				ElseIf chbBurialAttesterCode.CheckState = CheckState.Checked AndAlso grdDeath.Item("BurialAttesterCode", lngCountRepeat - 1).Value <> dtrDataReaderRepeat.Item("BurialAttesterCode") Then
					blnFindRepeat = 1
				ElseIf chbBurialAttesterFamily.CheckState = CheckState.Checked AndAlso Split(grdDeath.Item("BurialAttesterName", lngCountRepeat - 1).Value, " _ ")(0) <> dtrDataReaderRepeat.Item("BurialAttesterFamily") Then
					blnFindRepeat = 1
				Else
					blnFindRepeat = 2
					grdDeath.Rows.Add()
					grdDeath.Rows(lngCountRepeat).Tag = 1
				End If
				
				If blnFindRepeat = 1 Then
					If grdDeath.Rows(lngCountRepeat - 1).Tag = 1 Then
						grdDeath.Rows.Add()
						grdDeath.Rows(lngCountRepeat).Tag = 0
					Else
						' The row is reused for this record, so the last one's marks go.
						lngCountRepeat = lngCountRepeat - 1
						grdDeath.Rows(lngCountRepeat).Tag = 0
						grdDeath.Rows(lngCountRepeat).DefaultCellStyle.BackColor = Color.Empty
						grdDeath.Item("IsGarbage", lngCountRepeat).Value = Nothing
					End If
				End If
			End If
			
			grdDeath.Item("University", lngCountRepeat).Value = dtrDataReaderRepeat.Item("University")
			grdDeath.Item("HealthNetwork", lngCountRepeat).Value = dtrDataReaderRepeat.Item("HealthNetwork")
			grdDeath.Item("DeathCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCode")
			grdDeath.Item("SerialCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("SerialCode")
			grdDeath.Item("RecordDate", lngCountRepeat).Value = dtrDataReaderRepeat.Item("RecordDate")
			grdDeath.Item("HaveIdentity", lngCountRepeat).Value = dtrDataReaderRepeat.Item("HaveIdentity")
			grdDeath.Item("DeathType", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathType")
			grdDeath.Item("FirstName", lngCountRepeat).Value = dtrDataReaderRepeat.Item("FirstName")
			grdDeath.Item("LastName", lngCountRepeat).Value = dtrDataReaderRepeat.Item("LastName")
			grdDeath.Item("FatherFamily", lngCountRepeat).Value = dtrDataReaderRepeat.Item("FatherFamily") & " _ " & dtrDataReaderRepeat.Item("FatherName")
			grdDeath.Item("MotherFamily", lngCountRepeat).Value = dtrDataReaderRepeat.Item("MotherFamily") & " _ " & dtrDataReaderRepeat.Item("MotherName")
			grdDeath.Item("Gender", lngCountRepeat).Value = dtrDataReaderRepeat.Item("Gender")
			grdDeath.Item("Nationality", lngCountRepeat).Value = dtrDataReaderRepeat.Item("Nationality")
			grdDeath.Item("IdentityCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("IdentityCode")
			grdDeath.Item("NationalCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("NationalCode")
			grdDeath.Item("ProvinceIdentity", lngCountRepeat).Value = dtrDataReaderRepeat.Item("ProvinceIdentity")
			grdDeath.Item("CityIdentity", lngCountRepeat).Value = dtrDataReaderRepeat.Item("CityIdentity")
			grdDeath.Item("BirthDate", lngCountRepeat).Value = dtrDataReaderRepeat.Item("BirthDate")
			grdDeath.Item("DeathDate", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathDate")
			grdDeath.Item("AgeInDate", lngCountRepeat).Value = dtrDataReaderRepeat.Item("AgeInDate")
			grdDeath.Item("AgeInDay", lngCountRepeat).Value = dtrDataReaderRepeat.Item("AgeInDay")
			grdDeath.Item("ProvinceLive", lngCountRepeat).Value = dtrDataReaderRepeat.Item("ProvinceLive")
			grdDeath.Item("CityLive", lngCountRepeat).Value = dtrDataReaderRepeat.Item("CityLive")
			grdDeath.Item("LivingType", lngCountRepeat).Value = dtrDataReaderRepeat.Item("LivingType")
			grdDeath.Item("PostalCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("PostalCode")
			grdDeath.Item("HomeTel", lngCountRepeat).Value = dtrDataReaderRepeat.Item("HomeTel")
			grdDeath.Item("ProvinceDeath", lngCountRepeat).Value = dtrDataReaderRepeat.Item("ProvinceDeath")
			grdDeath.Item("CityDeath", lngCountRepeat).Value = dtrDataReaderRepeat.Item("CityDeath")
			grdDeath.Item("DeathPlaceType", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathPlaceType")
			grdDeath.Item("DeathCauseCode_1", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseCode1")
			grdDeath.Item("DeathCauseCode_2", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseCode2")
			grdDeath.Item("DeathCauseCode_3", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseCode3")
			grdDeath.Item("DeathCauseCode_M1", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseCodeM1")
			grdDeath.Item("DeathCauseCode_M2", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseCodeM2")
			grdDeath.Item("DeathCauseICD_1", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseICD_1")
			grdDeath.Item("DeathCauseICD_2", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseICD_2")
			grdDeath.Item("DeathCauseICD_3", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseICD_3")
			grdDeath.Item("DeathCauseICD_M1", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseICD_M1")
			grdDeath.Item("DeathCauseICD_M2", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseICD_M2")
			grdDeath.Item("DeathCause_1", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCause_1")
			grdDeath.Item("DeathCause_2", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCause_2")
			grdDeath.Item("DeathCause_3", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCause_3")
			grdDeath.Item("DeathCause_M1", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCause_M1")
			grdDeath.Item("DeathCause_M2", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCause_M2")
			If dtrDataReaderRepeat.Item("IsGarbage_1") = 1 Then
				grdDeath.Item("IsGarbage", lngCountRepeat).Value = "كد پوچ"
				grdDeath.Rows(lngCountRepeat).DefaultCellStyle.BackColor = Color.YellowGreen
			End If
			grdDeath.Item("DeathCauseDesc", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DeathCauseDesc")
			grdDeath.Item("RegistererName", lngCountRepeat).Value = dtrDataReaderRepeat.Item("RegistererFamily") & " _ " & dtrDataReaderRepeat.Item("RegistererName")
			grdDeath.Item("InstituteName", lngCountRepeat).Value = dtrDataReaderRepeat.Item("InstituteName")
			grdDeath.Item("DiagnoseSource", lngCountRepeat).Value = dtrDataReaderRepeat.Item("DiagnoseSource")
			grdDeath.Item("RegistererType", lngCountRepeat).Value = dtrDataReaderRepeat.Item("RegistererType")
			grdDeath.Item("RegistererCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("RegistererCode")
			grdDeath.Item("RegisterDate", lngCountRepeat).Value = dtrDataReaderRepeat.Item("RegisterDate")
			grdDeath.Item("BurialAttesterCode", lngCountRepeat).Value = dtrDataReaderRepeat.Item("BurialAttesterCode")
			grdDeath.Item("BurialAttesterName", lngCountRepeat).Value = dtrDataReaderRepeat.Item("BurialAttesterFamily") & " _ " & dtrDataReaderRepeat.Item("BurialAttesterName")
			grdDeath.Item("ChangeFlag", lngCountRepeat).Value = dtrDataReaderRepeat.Item("ChangeFlag")
			If dtrDataReaderRepeat.Item("Control") = 1 Then
				grdDeath.Rows(lngCountRepeat).DefaultCellStyle.BackColor = Color.Yellow
			End If
			lngCountRepeat = lngCountRepeat + 1
		Next
		
		If grdDeath.RowCount > 0 AndAlso grdDeath.Rows(grdDeath.RowCount - 1).Tag = 0 Then
			Me.grdDeath.Rows.RemoveAt(Me.grdDeath.RowCount - 1)
		End If
		
		lblFindingCount.Text = grdDeath.RowCount
		
	End Sub
	
    Private Sub nudDateUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDateUpDown.ValueChanged
		txtDate.Tag = DateAdd(DateInterval.Day, CDbl(nudDateUpDown.Value), nudDateUpDown.Tag)
		txtDate.Text = udfDateFarsi(txtDate.Tag)
		
	End Sub
	
    Private Sub txtDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.Leave
		txtDate.Text = Replace(txtDate.Text, "'", " ")
		If udfValidDateFarsi(txtDate.Text) = True Then
			txtDate.Tag = udfDateEng(txtDate.Text)
			nudDateUpDown.Tag = txtDate.Tag
		Else
			txtDate.Text = udfDateFarsi(txtDate.Tag)
		End If
	End Sub
	
	Private Sub subNewDate()
		nudDateUpDown.Value = 0
		nudDateUpDown.Tag = Today
		txtDate.Tag = Today
		txtDate.Text = udfDateFarsi(Today)
	End Sub
	
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		If grdDeath.RowCount = 0 Then
			Exit Sub
		End If
		
		Me.Tag = grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		
	End Sub
	
    Private Sub grdDeath_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDeath.CellClick
		If grdDeath.RowCount = 0 Then
			Exit Sub
		End If
		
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
		
		Me.Tag = grdDeath.Item("DeathCode", grdDeath.CurrentRow.Index).Value
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		
	End Sub
	
    Private Sub btnSearchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
		
		subLoadDeath("", "University, HealthNetwork, DeathCode DESC")
		
	End Sub
	
    Private Sub btnSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSize.Click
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
		
		If btnRepeat.Text = "انتخاب جستجو   >>" Then
			If strSearchFilter <> "" Then
				subLoadDeath(strSearchFilter, "University, HealthNetwork, DeathCode DESC")
			Else
				MsgBox("موردي براي جستجو انتخاب نشده است")
			End If
		Else
			subLoadDeath(strSearchFilter & " ", udfSearchRepeat())
		End If
		
	End Sub
	
End Class
