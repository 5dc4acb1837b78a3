' Handles the identity and residence part of the death record form: it checks the national code,
' postal code and home phone when each field is left, and it turns a save into an edit when the
' national code already exists in tblDeath. The residence combos fill in a chain: city gives
' districts, then the living type picks towns or rural areas, and a rural area gives villages.
' Each level opens and closes the shared cnConnection around its own reader, so that connection
' must be closed when any of these handlers starts. A non-empty Tag on a lower combo holds a value
' waiting to be restored. It is applied once and then cleared. An entered age is turned back into
' an approximate from-date.
Partial Public Class frmDeathRecord
    Inherits System.Windows.Forms.Form

#Region "Variable"
    Private Sub txtNationalCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNationalCode.Leave
        ' The quoted text is the blank mask pattern, so an empty field skips validation. An
        ' invalid code exits here, before the identity check and the duplicate lookup.
        If Not txtNationalCode.Text = "   -      -" Then
            If udfNationalCodeValidity(txtNationalCode.Text) = False Then
                txtNationalCode.BackColor = Color.HotPink
                MsgBox("شماره ملي متوفي صحيح نمي باشد")
                Exit Sub
            Else
                txtNationalCode.BackColor = Color.Empty
            End If
        End If

        ' With the unknown-identity entry chosen, the code is cleared and no lookup runs.
        If cmbIdentity.Text = "<مجهول الهويه>" Then
            txtNationalCode.Text = ""
        ElseIf Not txtNationalCode.Text = "   -      -" Then
            ' The duplicate check runs only while the form is still in SAVE mode. After the user
            ' agrees to load the record, btnSave.Tag becomes EDIT, so this check does not run
            ' again.
            If btnSave.Tag = "SAVE" Then
                lblGUIDCode.Tag = udfSQLScalar("SELECT DeathCode FROM tblDeath WHERE NationalCode = '" & Replace(Replace(txtNationalCode.Text, "-", ""), "'", "''") & "'", cnConnection)
                If Not lblGUIDCode.Tag = "" Then
                    If MsgBox("شماره ملي متوفي وارد شده تكراري است." & vbCr & "آيا گواهي ثبت شده با همين سريال بارگزاري شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        lblGUIDCode.Text = lblGUIDCode.Tag
                        btnSave.Tag = "EDIT"
                        subDeathHistory()
                    Else
                        ' Declining clears the found code and also skips the serial-code lookup
                        ' below.
                        lblGUIDCode.Tag = ""
                        Exit Sub
                    End If
                    Exit Sub
                End If
            End If
            ' When no national-code duplicate is found, or the form is not in SAVE mode,
            ' lblGUIDCode.Tag ends up holding the DeathCode that matches the serial code instead.
            lblGUIDCode.Tag = udfSQLScalar("SELECT DeathCode FROM tblDeath WHERE SerialCode = '" & Replace(Replace(txtDeathSerialCode.Text, "-", ""), "'", "''") & "'", cnConnection)
        End If
    End Sub


    ''' <summary>
    ''' Returns False unless the first ten characters are digits and the tenth is a valid check
    ''' digit. The Boolean result starts out False, so every Exit Function means invalid.
    ''' </summary>
    Private Function udfNationalCodeValidity(ByVal strNationalCode As String) As Boolean
        Dim intSum As Integer = 0
        Dim IntCounter As Integer = 0

        strNationalCode = udfMaskString(strNationalCode)

        ' A shorter string fails here, because Mid returns an empty string past the end and that
        ' is not numeric.
        For IntCounter = 1 To 10
            If Not IsNumeric(Mid(strNationalCode, IntCounter, 1)) Then Exit Function
        Next

        ' Rejects codes that repeat one digit, such as 2222222222, which is 2 × 1111111111, and
        ' also 0000000000.
        If strNationalCode Mod 1111111111 = 0 Then
            Exit Function
        ElseIf Val(Mid(strNationalCode, 1, 3)) = 0 Then
            Exit Function
        End If

        ' The first nine digits are weighted 10 down to 2. For 123456789? the sum is 210, and 210
        ' Mod 11 = 1. Because the remainder is below 2, the check digit must equal it, so
        ' 1234567891 passes.
        For IntCounter = 1 To 9
            intSum = intSum + (Val(Mid(strNationalCode, IntCounter, 1)) * (11 - IntCounter))
        Next

        intSum = intSum Mod 11

        If intSum = 0 OrElse intSum = 1 Then
            If intSum = CDbl(Mid(strNationalCode, 10, 1)) Then udfNationalCodeValidity = True
        Else
            ' For remainders 2 to 10 the check digit is 11 minus the remainder. For example, a
            ' remainder of 4 needs a check digit of 7.
            If 11 - intSum = CDbl(Mid(strNationalCode, 10, 1)) Then udfNationalCodeValidity = True
        End If
    End Function

    Private Sub txtPostalCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPostalCode.Leave
        ' Any value below 1000000000 has fewer than ten significant digits. For example, 123456789
        ' is flagged.
        If Not txtPostalCode.Text = "     -" AndAlso CDbl(udfMaskString(txtPostalCode.Text)) < 1000000000 Then
            txtPostalCode.BackColor = Color.HotPink
            MsgBox("مقدار كد پستي بايد 10 رقم باشد")
        Else
            txtPostalCode.BackColor = Color.Empty
        End If
    End Sub

    Private Sub txtHomeTel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHomeTel.Leave
        ' The parentheses are removed before the value is compared with the same ten-digit
        ' threshold the postal code uses.
        If Not txtHomeTel.Text = "(   )    -" AndAlso CDbl(udfMaskString(Replace((Replace(txtHomeTel.Text, "(", "")), ")", ""))) < 1000000000 Then
            txtHomeTel.BackColor = Color.HotPink
            MsgBox("شماره تلفن بايد ده رقم باشد")
        Else
            txtHomeTel.BackColor = Color.Empty
        End If
    End Sub

    Private Sub cmbNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectedIndexChanged
        ' Any entry other than index 0 disables all the identity inputs. Index 0 turns them back
        ' on.
        If cmbNationality.SelectedIndex > 0 Then
            btnCityIdentity.Enabled = False
            txtNationalCode.Enabled = False
            cmbProvinceIdentity.Enabled = False
            cmbCityIdentity.Enabled = False
            txtIdentityCode.Enabled = False
        Else
            btnCityIdentity.Enabled = True
            txtNationalCode.Enabled = True
            cmbProvinceIdentity.Enabled = True
            cmbCityIdentity.Enabled = True
            txtIdentityCode.Enabled = True
        End If
    End Sub

    Private Sub btnBurialAttesterCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBurialAttesterCode.Click
        ' Copies the registerer into the burial attester only for registerer types 0 and 1, and
        ' only when no attester name has been typed, so an entry already made is never
        ' overwritten.
        If cmbRegistererType.SelectedIndex < 2 AndAlso txtBurialAttesterName.Text = "" Then
            txtBurialAttesterCode.Text = txtRegistererCode.Text
            txtBurialAttesterName.Text = txtRegistererName.Text
            txtBurialAttesterFamily.Text = txtRegistererFamily.Text
        End If
    End Sub

    Private Sub txtRegistererCode_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtRegistererCode.MaskInputRejected
    End Sub

    Private Sub cmbCityLive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCityLive.SelectedIndexChanged
        Dim strCommand As String = "SELECT District FROM tblAreaDistrict WHERE City = ? ORDER BY District"
        Dim cmdCommand As New OleDb.OleDbCommand(strCommand, cnConnection)
        Dim drReader As OleDb.OleDbDataReader

        cmdCommand.Parameters.AddWithValue("@City", Convert.ToString(cmbCityLive.SelectedItem))

        cmbDistrictLive.Items.Clear()
        cnConnection.Open()
        drReader = cmdCommand.ExecuteReader

        While drReader.Read
            cmbDistrictLive.Items.Add(drReader.Item("District"))
        End While

        drReader.Close()
        cnConnection.Close()

        ' A pending Tag value comes first and is cleared after use. Later city changes therefore
        ' open the list for the user instead.
        If cmbDistrictLive.Tag <> "" Then
            cmbDistrictLive.Text = cmbDistrictLive.Tag
            cmbDistrictLive.Tag = ""
            Exit Sub
        ElseIf cmbDistrictLive.Items.Count <> 0 Then
            cmbDistrictLive.DroppedDown = True
        End If
    End Sub

    Private Sub cmbDistrictLive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDistrictLive.SelectedIndexChanged
        ' Until a living type is chosen, focus moves to that combo and nothing loads. Index 0
        ' means towns, and any other index means rural areas.
        If cmbLivingType.SelectedIndex = -1 Then
            cmbLivingType.Select()
            cmbLivingType.DroppedDown = True
        ElseIf cmbLivingType.SelectedIndex = 0 Then
            subLoadTownName()
        Else
            subLoadRuralAreaName()
        End If
    End Sub

    Private Sub subLoadTownName()
        Dim strCommand As String = "SELECT Town FROM tblAreaTown WHERE City = ? AND District = ? ORDER BY Town"
        Dim cmdCommand As New OleDb.OleDbCommand(strCommand, cnConnection)
        Dim drReader As OleDb.OleDbDataReader

        cmdCommand.Parameters.AddWithValue("@City", Convert.ToString(cmbCityLive.SelectedItem))
        cmdCommand.Parameters.AddWithValue("@District", Convert.ToString(cmbDistrictLive.SelectedItem))

        ' All three lower lists are cleared, so entries from the earlier district do not remain
        ' under a new one.
        cmbTownLive.Items.Clear()
        cmbRuralAreaLive.Items.Clear()
        cmbVillageLive.Items.Clear()
        cnConnection.Open()
        drReader = cmdCommand.ExecuteReader

        While drReader.Read
            cmbTownLive.Items.Add(drReader.Item("Town"))
        End While

        drReader.Close()
        cnConnection.Close()

        If cmbTownLive.Tag <> "" Then
            cmbTownLive.Text = cmbTownLive.Tag
            cmbTownLive.Tag = ""
            Exit Sub
        ElseIf cmbTownLive.Items.Count = 1 Then
            cmbTownLive.SelectedIndex = 0
            Exit Sub
        ElseIf cmbTownLive.Items.Count <> 0 Then
            cmbTownLive.DroppedDown = True
        End If
    End Sub

    Private Sub subLoadRuralAreaName()
        Dim strCommand As String = "SELECT RuralArea FROM tblAreaRural WHERE City = ? AND District = ? ORDER BY RuralArea"
        Dim cmdCommand As New OleDb.OleDbCommand(strCommand, cnConnection)
        Dim drReader As OleDb.OleDbDataReader

        cmdCommand.Parameters.AddWithValue("@City", Convert.ToString(cmbCityLive.SelectedItem))
        cmdCommand.Parameters.AddWithValue("@District", Convert.ToString(cmbDistrictLive.SelectedItem))

        cmbTownLive.Items.Clear()
        cmbRuralAreaLive.Items.Clear()
        cmbVillageLive.Items.Clear()
        cnConnection.Open()
        drReader = cmdCommand.ExecuteReader

        While drReader.Read
            cmbRuralAreaLive.Items.Add(drReader.Item("RuralArea"))
        End While

        drReader.Close()
        cnConnection.Close()

        If cmbRuralAreaLive.Tag <> "" Then
            cmbRuralAreaLive.Text = cmbRuralAreaLive.Tag
            cmbRuralAreaLive.Tag = ""
            Exit Sub
        ElseIf cmbRuralAreaLive.Items.Count = 1 Then
            cmbRuralAreaLive.SelectedIndex = 0
            subLoadVillageName()
            Exit Sub
        ElseIf cmbRuralAreaLive.Items.Count <> 0 Then
            cmbRuralAreaLive.DroppedDown = True
        End If
    End Sub

    Private Sub subLoadVillageName()
        ' Villages are filtered only by rural area, not by city or district.
        Dim strCommand As String = "SELECT Village FROM tblAreaVillage WHERE RuralArea = ? ORDER BY Village"
        Dim cmdCommand As New OleDb.OleDbCommand(strCommand, cnConnection)
        Dim drReader As OleDb.OleDbDataReader

        cmdCommand.Parameters.AddWithValue("@RuralArea", Convert.ToString(cmbRuralAreaLive.SelectedItem))

        cmbVillageLive.Items.Clear()
        cnConnection.Open()
        drReader = cmdCommand.ExecuteReader

        While drReader.Read
            cmbVillageLive.Items.Add(drReader.Item("Village"))
        End While

        drReader.Close()
        cnConnection.Close()

        If cmbVillageLive.Tag <> "" Then
            cmbVillageLive.Text = cmbVillageLive.Tag
            cmbVillageLive.Tag = ""
            Exit Sub
        ElseIf cmbVillageLive.Items.Count <> 0 Then
            cmbVillageLive.DroppedDown = True
        End If
    End Sub

    Private Sub cmbRuralAreaLive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRuralAreaLive.SelectedIndexChanged
        subLoadVillageName()
    End Sub

    Private Sub cmbAge_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAge.SelectedIndexChanged
        ' Index 1 means a birth date will be entered. Any other choice derives the from-date from
        ' the age fields.
        If cmbAge.SelectedIndex = 1 Then
            pnlBirthDateAge.Enabled = True
            pnlFromDate.Enabled = False
        Else
            pnlBirthDateAge.Enabled = False
            pnlFromDate.Enabled = True
            ' Approximate age in days, using 365.24219 days per year and 30.42 per month. For
            ' example, 2 years, 3 months and 10 days gives 730.48438 + 91.26 + 10 = 831.74438.
            pnlAge.Tag = (nudAgeYear.Value * 365.24219) + (nudAgeMounth.Value * 30.42) + nudAgeDay.Value
            ' The age in days is counted back from the date held in txtToDate.Tag. The result is
            ' shown in the format that Calender.udfDateFarsi produces.
            txtFromDate.Text = Calender.udfDateFarsi(DateAdd(DateInterval.Day, -pnlAge.Tag, txtToDate.Tag))
            ' The displayed text is converted back, and the same value is stored in both Tags. The
            ' up-down control is then reset to 0 as its new base.
            nudFromDateUpDown.Tag = Calender.udfDateEng(txtFromDate.Text)
            txtFromDate.Tag = nudFromDateUpDown.Tag
            nudFromDateUpDown.Value = 0
        End If
    End Sub

#End Region

End Class
