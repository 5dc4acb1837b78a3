' Fills a grid of death records and two place-name lists from an OLE DB database when the history
' form loads. The load handler picks a filter from the check box and passes it to subLoadDeath.
' subLoadDeath builds one SELECT that looks up each cause's caption and ICD code. It then hands
' that query either to the grid filler or to a repeat-search routine, depending on the button
' caption. All queries share the form-level cnConnection, so each reader routine opens and closes
' it itself and expects it closed on entry.
Imports System.Data.OleDb

Partial Public Class frmHistory
    Inherits System.Windows.Forms.Form

#Region "Loading"

#Region "Form Event"
#End Region

#Region "Setting_Form"
    Private Sub frmHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call subNewDate()

        ' The check box sets the first filter. Checked loads only rows with Control = 1. Unchecked
        ' loads rows whose RecordDate text equals today's date as udfDateFarsi formats it, quoted
        ' straight into the SQL.
        If chbControl.CheckState = CheckState.Checked Then
            Call subLoadDeath("Control = 1 ", "University, HealthNetwork, DeathCode DESC")
        Else
            Call subLoadDeath("RecordDate = '" & udfDateFarsi(Today) & "' ", "University, HealthNetwork, DeathCode DESC")
        End If

        ' The place lists are filled between the two grid loads. Both open cnConnection, so they
        ' depend on the earlier grid load having left it closed.
        Call subLoadProvinceName()
        Call subLoadCityName()

        ' This load runs after the one above, except for the deleted records. In search mode
        ' subSetDeathSQL clears the grid first, so these rows are the ones the form ends up showing.
        If chbControl.CheckState = CheckState.Checked Then
        ElseIf chbControl.Visible = True Then
            ' A visible but unticked check box means an empty filter, so no WHERE clause is built
            ' and every death row that passes the cause joins is loaded.
            Call subLoadDeath("", "University, HealthNetwork, DeathCode DESC")
        Else
            ' When the check box is hidden, the second load is narrowed to rows with Control = 0.
            Call subLoadDeath("Control = 0 ", "University, HealthNetwork, DeathCode DESC")
        End If

    End Sub

    'نام استان‌های محل زندگی و فوت
    Private Sub subLoadProvinceName()

        Dim strSQL As String = "SELECT DISTINCT Province FROM tblAreaProvince ORDER BY Province"
        Dim cmdCommand As New OleDbCommand(strSQL, cnConnection)
        Dim rdrReader As OleDbDataReader

        ' Open fails if the shared connection is already open, so on the normal path each routine
        ' here closes the reader and then the connection before returning.
        cnConnection.Open()
        rdrReader = cmdCommand.ExecuteReader
        While rdrReader.Read
            ' Items are appended without clearing the list first, so a second call would list each
            ' province twice. DISTINCT only removes repeats within one query.
            cmbProvince.Items.Add(rdrReader!Province)
        End While
        rdrReader.Close()
        cnConnection.Close()
    End Sub

    'نام شهرستان‌های محل زندگی و فوت
    Private Sub subLoadCityName()
        ' Unlike the province query, this one has no DISTINCT, so a city name stored in several
        ' rows appears that many times in cmbCity.
        Dim strSQL As String = "SELECT City FROM tblAreaCity ORDER BY City"
        Dim cmdCommand As New OleDbCommand(strSQL, cnConnection)
        Dim rdrReader As OleDbDataReader

        cnConnection.Open()
        rdrReader = cmdCommand.ExecuteReader
        While rdrReader.Read
            cmbCity.Items.Add(rdrReader!City)
        End While
        rdrReader.Close()
        cnConnection.Close()
    End Sub

    'برای پر کردن جدول با اطلاعات فوت
    Private Sub subLoadDeath(ByVal strWhereSQL As String, ByVal strOrderBySQL As String)

        Dim strSQL As String

        ' A single space counts as no filter, so both "" and " " produce a query without a WHERE
        ' clause.
        If strWhereSQL = " " Then strWhereSQL = ""
        ' For example, "Control = 1 " becomes "WHERE Control = 1 ". Its trailing space, plus the
        ' leading space of " ORDER BY", keeps the clauses apart.
        If Not strWhereSQL = "" Then strWhereSQL = "WHERE " & strWhereSQL

        ' tblDeathGroup is joined five times under separate aliases, once per cause code column,
        ' to fetch each cause's caption and ICD code, plus the IsGarbage flag of the first cause
        ' only. Because these are INNER JOINs, a death row is left out if any of its five cause
        ' codes has no matching ItemCode.
        strSQL = "SELECT tblDeath.*, tblDeathGroup_1.ItemCaption AS DeathCause_1" & _
                ", tblDeathGroup_2.ItemCaption AS DeathCause_2" & _
                ", tblDeathGroup_3.ItemCaption AS DeathCause_3" & _
                ", tblDeathGroup_M1.ItemCaption AS DeathCause_M1" & _
                ", tblDeathGroup_M2.ItemCaption AS DeathCause_M2" & _
                ", tblDeathGroup_1.ICD_Code AS DeathCauseICD_1" & _
                ", tblDeathGroup_2.ICD_Code AS DeathCauseICD_2" & _
                ", tblDeathGroup_3.ICD_Code AS DeathCauseICD_3" & _
                ", tblDeathGroup_M1.ICD_Code AS DeathCauseICD_M1" & _
                ", tblDeathGroup_M2.ICD_Code AS DeathCauseICD_M2" & _
                ", tblDeathGroup_1.IsGarbage AS IsGarbage_1 " & _
                "FROM (((((tblDeath INNER JOIN tblDeathGroup AS tblDeathGroup_1 ON tblDeathGroup_1.ItemCode = tblDeath.DeathCauseCode1) " & _
                "INNER JOIN tblDeathGroup AS tblDeathGroup_2 ON tblDeathGroup_2.ItemCode = tblDeath.DeathCauseCode2) " & _
                "INNER JOIN tblDeathGroup AS tblDeathGroup_3 ON tblDeathGroup_3.ItemCode = tblDeath.DeathCauseCode3) " & _
                "INNER JOIN tblDeathGroup AS tblDeathGroup_M1 ON tblDeathGroup_M1.ItemCode = tblDeath.DeathCauseCodeM1) " & _
                "INNER JOIN tblDeathGroup AS tblDeathGroup_M2 ON tblDeathGroup_M2.ItemCode = tblDeath.DeathCauseCodeM2) " & _
                strWhereSQL & _
                " ORDER BY " & strOrderBySQL

        ' The button caption acts as a mode switch. With the search caption, the rows go straight
        ' to the grid. Otherwise the query goes to subSetRepeatDeathSQL, which needs a non-empty
        ' ORDER BY list; when that list is empty the user gets a message and nothing loads.
        If btnRepeat.Text = "انتخاب جستجو   >>" Then
            Call subSetDeathSQL(strSQL)
        ElseIf strOrderBySQL = "" Then
            MsgBox("موردي براي يافتن تكراري انتخاب نشده است")
            Exit Sub
        Else
            Call subSetRepeatDeathSQL(strSQL)
        End If

    End Sub

    'آماده سازی مرجع داده ها
    Private Sub subSetDeathSQL(ByVal strSQL As String)

        Dim daDeath As New OleDbDataAdapter(strSQL, cnConnection)
        Dim dsDeath As New DataSet
        Dim Count As Integer
        ' Clearing first keeps Count, which starts at 0, equal to the index of the row just added.
        ' This matters because each cell is addressed by column name and Count.
        grdDeath.Rows.Clear()

        ' The records are read into memory first, which leaves the shared connection closed even
        ' when a field below can't be shown.
        daDeath.Fill(dsDeath, "tblDeath")
        For Each drDeath As DataRow In dsDeath.Tables("tblDeath").Rows
            With grdDeath
                .Rows.Add()
                .Item("University", Count).Value = drDeath!University
                .Item("HealthNetwork", Count).Value = drDeath!HealthNetwork
                .Item("DeathCode", Count).Value = drDeath!DeathCode
                .Item("SerialCode", Count).Value = drDeath!SerialCode
                .Item("RecordDate", Count).Value = drDeath!RecordDate
                .Item("HaveIdentity", Count).Value = drDeath!HaveIdentity
                .Item("DeathType", Count).Value = drDeath!DeathType
                .Item("FirstName", Count).Value = drDeath!FirstName
                .Item("LastName", Count).Value = drDeath!LastName
                ' Each paired name field is shown in one cell as the family name, then " _ ", then
                ' the given name.
                .Item("FatherFamily", Count).Value = drDeath!FatherFamily & " _ " & drDeath!FatherName
                .Item("MotherFamily", Count).Value = drDeath!MotherFamily & " _ " & drDeath!MotherName
                .Item("Gender", Count).Value = drDeath!Gender
                .Item("Nationality", Count).Value = drDeath!Nationality
                .Item("IdentityCode", Count).Value = drDeath!IdentityCode
                .Item("NationalCode", Count).Value = drDeath!NationalCode
                .Item("ProvinceIdentity", Count).Value = drDeath!ProvinceIdentity
                .Item("CityIdentity", Count).Value = drDeath!CityIdentity
                .Item("BirthDate", Count).Value = drDeath!BirthDate
                .Item("DeathDate", Count).Value = drDeath!DeathDate
                .Item("AgeInDate", Count).Value = drDeath!AgeInDate
                .Item("AgeInDay", Count).Value = drDeath!AgeInDay
                .Item("ProvinceLive", Count).Value = drDeath!ProvinceLive
                .Item("CityLive", Count).Value = drDeath!CityLive
                .Item("LivingType", Count).Value = drDeath!LivingType
                .Item("PostalCode", Count).Value = drDeath!PostalCode
                .Item("HomeTel", Count).Value = drDeath!HomeTel
                .Item("ProvinceDeath", Count).Value = drDeath!ProvinceDeath
                .Item("CityDeath", Count).Value = drDeath!CityDeath
                .Item("DeathPlaceType", Count).Value = drDeath!DeathPlaceType
                .Item("DeathCauseCode_1", Count).Value = drDeath!DeathCauseCode1
                .Item("DeathCauseCode_2", Count).Value = drDeath!DeathCauseCode2
                .Item("DeathCauseCode_3", Count).Value = drDeath!DeathCauseCode3
                .Item("DeathCauseCode_M1", Count).Value = drDeath!DeathCauseCodeM1
                .Item("DeathCauseCode_M2", Count).Value = drDeath!DeathCauseCodeM2
                .Item("DeathCauseICD_1", Count).Value = drDeath!DeathCauseICD_1
                .Item("DeathCauseICD_2", Count).Value = drDeath!DeathCauseICD_2
                .Item("DeathCauseICD_3", Count).Value = drDeath!DeathCauseICD_3
                .Item("DeathCauseICD_M1", Count).Value = drDeath!DeathCauseICD_M1
                .Item("DeathCauseICD_M2", Count).Value = drDeath!DeathCauseICD_M2
                .Item("DeathCause_1", Count).Value = drDeath!DeathCause_1
                .Item("DeathCause_2", Count).Value = drDeath!DeathCause_2
                .Item("DeathCause_3", Count).Value = drDeath!DeathCause_3
                .Item("DeathCause_M1", Count).Value = drDeath!DeathCause_M1
                .Item("DeathCause_M2", Count).Value = drDeath!DeathCause_M2
                ' When the first cause is flagged as garbage (IsGarbage_1 = 1), the row gets a
                ' marker text and a yellow-green background. Rows without the flag leave the
                ' IsGarbage cell untouched.
                If drDeath!IsGarbage_1 = 1 Then
                    .Item("IsGarbage", Count).Value = "كد پوچ"
                    grdDeath.Rows.Item(Count).DefaultCellStyle.BackColor = Color.YellowGreen
                End If
                .Item("DeathCauseDesc", Count).Value = drDeath!DeathCauseDesc
                .Item("RegistererName", Count).Value = drDeath!RegistererFamily & " _ " & drDeath!RegistererName
                .Item("InstituteName", Count).Value = drDeath!InstituteName
                .Item("DiagnoseSource", Count).Value = drDeath!DiagnoseSource
                .Item("RegistererType", Count).Value = drDeath!RegistererType
                .Item("RegistererCode", Count).Value = drDeath!RegistererCode
                .Item("RegisterDate", Count).Value = drDeath!RegisterDate
                .Item("BurialAttesterCode", Count).Value = drDeath!BurialAttesterCode
                .Item("BurialAttesterName", Count).Value = drDeath!BurialAttesterFamily & " _ " & drDeath!BurialAttesterName
                .Item("ChangeFlag", Count).Value = drDeath!ChangeFlag

                ' This check runs after the garbage check. A row that is both garbage-flagged and
                ' Control = 1 therefore ends up yellow, while still keeping the garbage marker
                ' text.
                If drDeath!Control = 1 Then
                    grdDeath.Rows.Item(Count).DefaultCellStyle.BackColor = Color.Yellow
                End If
                Count = Count + 1
            End With
        Next

        ' The label takes its number from the grid's RowCount rather than from Count.
        lblFindingCount.Text = grdDeath.RowCount
    End Sub

#End Region
#End Region

End Class
