Imports System.Data.OleDb
Imports System.Xml
Public Class frmManageData

#Region " Form Load "

    ''' <summary>
    ''' Takes the date text from Calender.udfDateFarsi for today and keeps the full string in
    ''' nudYear.Tag. Only its first four characters are used, through Val, as the default year, so
    ''' that text must begin with the year.
    ''' </summary>
    Private Sub frmManageData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ----------
        ' Load Datas
        ' ----------
        nudYear.Tag = Calender.udfDateFarsi(Today)
        nudYear.Value = Val(Mid(nudYear.Tag, 1, 4))


    End Sub

#End Region


#Region " Data File "

    Private Sub btnPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPath.Click
        ' Delegates to subPathFile. btnDataTransfer_Click calls the same routine when no file has
        ' been chosen yet.
        subPathFile()
    End Sub


    ''' <summary>
    ''' Lets the user pick a source file, records its path in lblPath, and refills lsbCity from that
    ''' file. lblDataType is set to one of two exact captions, and btnDataTransfer_Click compares
    ''' against those captions to choose the importer. If the extension is neither .xml nor .mdb,
    ''' lblDataType keeps its previous caption.
    ''' </summary>
    Private Sub subPathFile()

        Dim FileDialogTMP As New OpenFileDialog
        FileDialogTMP.Filter = "Data files Access or InfoPath|*.xml;*.mdb"
        FileDialogTMP.FilterIndex = 2
        FileDialogTMP.RestoreDirectory = True

        Try
            ' The dialog result is not checked, so a cancelled dialog is only caught by the
            ' empty-path test below.
            FileDialogTMP.ShowDialog()
            lblPath.Text = FileDialogTMP.FileName
        Catch ex As Exception
            MessageBox.Show("باز كردن فايل با مشكل مواجه شد." & Chr(13) & "Original error: " & ex.Message)
            Exit Sub
        End Try

        If lblPath.Text <> "" Then
            ' Clearing first keeps city names from a previously chosen file out of the list.
            lsbCity.Items.Clear()
            ' ----------------------------------------------------------
            ' InfoPath *.xml
            ' ----------------------------------------------------------
            If LCase(Mid(lblPath.Text, Len(lblPath.Text) - 3, 4)) = ".xml" Then
                lblDataType.Text = "InfoPath (*.xml)"
                subXmlCityName()
                ' ----------------------------------------------------------
                ' Access *.mdb
                ' ----------------------------------------------------------
            ElseIf LCase(Mid(lblPath.Text, Len(lblPath.Text) - 3, 4)) = ".mdb" Then
                lblDataType.Text = "Access (*.mdb)"
                subAccessCityName()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With no file chosen, the dialog is opened but nothing is transferred. The user has to press
    ''' the button again.
    ''' </summary>
    Private Sub btnDataTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataTransfer.Click
        If lblPath.Text = "" Then
            MsgBox("فايل داده انتخاب نشده است")
            subPathFile()
            Exit Sub
        End If

        ' ----------------------------------------------------------
        ' InfoPath *.xml
        ' ----------------------------------------------------------
        If lblDataType.Text = "InfoPath (*.xml)" Then
            ' Both importers need a selected city, because it is embedded in every query and
            ' compared against each row.
            If lsbCity.SelectedIndex = -1 Then
                MsgBox("نام شهرستان انتخاب نشده است")
                Exit Sub
            End If
            subDataXml()
            ' ----------------------------------------------------------
            ' Access *.mdb
            ' ----------------------------------------------------------
        ElseIf lblDataType.Text = "Access (*.mdb)" Then
            If lsbCity.SelectedIndex = -1 Then
                MsgBox("نام شهرستان انتخاب نشده است")
                Exit Sub
            End If
            subDataAccess()
        End If

    End Sub

    ''' <summary>
    ''' Turns a value into text that can sit inside a single-quoted SQL literal by doubling each
    ''' quote. For example, O'Neil becomes O''Neil. Convert.ToString turns Nothing into an empty
    ''' string.
    ''' </summary>
    Private Function udfSQLText(ByVal objValue As Object) As String
        Return Replace(Convert.ToString(objValue), "'", "''")
    End Function

    ''' <summary>
    ''' Reads the chosen file into the given DataSet with DTD processing ignored and no resolver, so
    ''' no external DTD or entity is loaded. XmlReadMode.Auto infers tables from the elements when
    ''' the file carries no schema. Errors are not caught here; both callers catch them.
    ''' </summary>
    Private Sub subReadXml(ByVal dsData As DataSet)
        Dim xrsSettings As New XmlReaderSettings
        xrsSettings.DtdProcessing = DtdProcessing.Ignore
        xrsSettings.XmlResolver = Nothing
        Using xrReader As XmlReader = XmlReader.Create(lblPath.Text, xrsSettings)
            dsData.ReadXml(xrReader, XmlReadMode.Auto)
        End Using
    End Sub

#End Region


#Region " City Name "

    ''' <summary>
    ''' Opens the chosen .mdb directly through the Jet provider and lists each distinct
    ''' HealthNetwork value from its tblDeath, sorted. Unlike the XML listing, no Control filter is
    ''' applied. Errors are not caught here.
    ''' </summary>
    Private Sub subAccessCityName()
        '-----------------------------------------------------------------------------------------
        ' Access *.mdb
        '-----------------------------------------------------------------------------------------
        Dim stSQL As String
        Dim cnConnection As OleDbConnection
        Dim cmCommand As OleDbCommand
        Dim drReader As OleDbDataReader

        ' ------------------------------
        ' Select City Name 
        ' ------------------------------
        stSQL = "SELECT DISTINCT HealthNetwork " & _
           "FROM tblDeath " & _
           "ORDER BY HealthNetwork"
        ' ------------------------------
        ' Create an ADO.NET Connection and Command
        ' ------------------------------
        cnConnection = New OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0; Data Source = " & lblPath.Text)
        cmCommand = New OleDbCommand(stSQL, cnConnection)
        '----------------------
        ' Open the connection
        '----------------------
        cnConnection.Open()

        drReader = cmCommand.ExecuteReader()
        '----------------------
        ' Read Data
        '----------------------
        While drReader.Read()
            ' DISTINCT already removes duplicates, so no Contains check is needed here.
            lsbCity.Items.Add(drReader.Item("HealthNetwork"))
        End While
        '----------------------
        ' Close 
        '----------------------
        drReader.Close()
        cnConnection.Close()

    End Sub

    ''' <summary>
    ''' Replaces the selected city's records for the chosen year in the working database with those
    ''' from the chosen .mdb. Existing rows are first marked Control '9' rather than deleted. If the
    ''' append succeeds, rows with Control 9 are removed; if it fails, the marked rows go back to
    ''' '0'.
    ''' </summary>
    Private Sub subDataAccess()

        Dim intCount As Integer
        Dim stColumns As String
        '-----------------------------------------------------------------------------------------
        ' Append Records 
        ' Select Count Record 
        '-----------------------------------------------------------------------------------------
        intCount = mduDataBase.udfSQLScalar( _
            "SELECT Count(DeathCode) From tblDeath " & _
                     "WHERE HealthNetwork = '" & udfSQLText(lsbCity.SelectedItem) & "' AND " & _
                     "RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection)
        ' ----------------------------------------------------------
        ' Clear old Records
        ' ----------------------------------------------------------
        If intCount <> 0 Then
            ' When matching rows exist, the prompt reports how many will be replaced. Answering No
            ' in either prompt leaves the database untouched.
            If MsgBox("شما در حال جايگزيني اطلاعات سال " & nudYear.Value & " شهرستان ' " & _
                    lsbCity.SelectedItem & " ' مي باشيد." & vbCr & "در صورت تاييد تعداد " & _
                    intCount & " ركورد موجود شما حذف خواهد شد" & vbCr & _
                    "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox("شما در حال انتقال اطلاعات سال " & nudYear.Value & " شهرستان ' " & _
                                lsbCity.SelectedItem & " ' مي باشيد." & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' ----------------------------------------------------------
        ' File Copy 
        ' ----------------------------------------------------------
        Try
            ' Mono's Visual Basic runtime takes the UIOption overload for a folder copy, so the plain
            ' overload is used; a temp file left by an earlier run is overwritten.
            My.Computer.FileSystem.CopyFile(lblPath.Text, "dbDeathRecord_Temp.mdb", True)
        Catch ex As Exception
            ' A failed copy exits before any row is marked, so nothing needs restoring.
            MessageBox.Show("باز كردن فايل با مشكل مواجه شد." & Chr(13) & "Original error: " & ex.Message)
            Exit Sub
        End Try

        ' Marking makes the old rows recoverable if the append below fails.
        mduDataBase.udfSQLScalar("UPDATE tblDeath SET Control = '9' " & _
                    "WHERE HealthNetwork = '" & udfSQLText(lsbCity.SelectedItem) & "' AND " & _
                    "RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection)

        ' ----------------------------------------------------------
        ' APPEND Query 
        ' ----------------------------------------------------------
        ' The columns the record form writes (frmDeathRecord.Save.vb)
        stColumns = "DeathCode, SerialCode, University, UniversityCode, HealthNetwork, HealthNetworkCode, RecordDate, " & _
                    "HaveIdentity, HaveIdentityCode, DeathType, DeathTypeCode, FirstName, LastName, " & _
                    "FatherName, FatherFamily, MotherName, MotherFamily, Gender, GenderCode, " & _
                    "Nationality, NationalityCode, IdentityCode, NationalCode, ProvinceIdentity, ProvinceIdentityCode, " & _
                    "CityIdentity, CityIdentityCode, BirthDate, BirthDateAcuracy, DeathDate, AgeInDate, AgeInDay, " & _
                    "ProvinceLive, ProvinceLiveCode, CityLive, CityLiveCode, DistrictLive, DistrictLiveCode, " & _
                    "TownLive, TownLiveCode, RuralAreaLive, RuralAreaLiveCode, VillageLive, VillageLiveCode, LivingType, LivingTypeCode, " & _
                    "PostalCode, HomeTel, ProvinceDeath, ProvinceDeathCode, CityDeath, CityDeathCode, " & _
                    "DeathPlaceType, DeathPlaceTypeCode, DeathCauseCode1, DeathCauseCode2, DeathCauseCode3, DeathCauseCodeM1, DeathCauseCodeM2, DeathCauseDesc, " & _
                    "RegistererName, RegistererFamily, InstituteName, DiagnoseSource, DiagnoseSourceCode, " & _
                    "RegistererType, RegistererTypeCode, RegistererCode, RegisterDate, BurialAttesterName, BurialAttesterFamily, BurialAttesterCode, ChangeFlag, Control, CompositionUID"

        ' The Jet IN clause reads tblDeath from the temporary copy. Only source rows with Control
        ' = 0 for the same city and year are taken. The same column list is used on both sides so
        ' the values line up by position. A False return from udfSQLCommand is treated as failure.
        If mduDataBase.udfSQLCommand("INSERT INTO tblDeath (" & _
                                    stColumns & " ) " & _
                        "SELECT " & _
                        stColumns & " " & _
                        "FROM tblDeath IN dbDeathRecord_Temp.mdb " & _
                        "WHERE Control = 0 AND " & _
                        "HealthNetwork = '" & udfSQLText(lsbCity.SelectedItem) & "' AND " & _
                        "RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection) = False _
                        Then
            MsgBox("انتقال داده با مشكل مواجه شد")
            ' Only rows still marked 9 for this city and year are set back to '0'.
            mduDataBase.udfSQLScalar("UPDATE tblDeath SET Control = '0' " & _
                    "WHERE Control = 9 AND " & _
                    "HealthNetwork = '" & udfSQLText(lsbCity.SelectedItem) & "' AND " & _
                    "RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection)
        Else
            ' This delete has no city or year condition, so it removes every row whose Control is
            ' 9.
            mduDataBase.udfSQLCommand("DELETE FROM tblDeath WHERE Control = 9 ", mduDataBase.cnConnection)
            MsgBox("انتقال داده با موفقيت انجام شد")
        End If

        ' ----------------------------------------------------------
        ' File Delete
        ' ----------------------------------------------------------
        Try
            ' A failed delete is ignored. The next copy overwrites a leftover file because its
            ' overwrite flag is True.
            My.Computer.FileSystem.DeleteFile("dbDeathRecord_Temp.mdb")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Lists each distinct HealthNetwork among rows in the XML tblDeath table whose Control equals
    ''' 0. The Contains check stands in for the DISTINCT used on the Access side.
    ''' </summary>
    Private Sub subXmlCityName()
        '-----------------------------------------------------------------------------------------
        ' InfoPath *.xml
        '-----------------------------------------------------------------------------------------
        Dim dsTemp As New DataSet
        Dim drTemp As DataRow
        Try
            subReadXml(dsTemp)
        Catch ex As Exception
            MsgBox("يافت نشد" & lblPath.Text & "فايل")
            Exit Sub
        End Try

        For Each drTemp In dsTemp.Tables("tblDeath").Rows
            ' The comparison is late-bound, so a text value such as "0", which ReadXml produces
            ' when it infers the schema, compares equal to 0.
            If drTemp.Item("Control") = 0 AndAlso Not lsbCity.Items.Contains(drTemp.Item("HealthNetwork")) Then
                lsbCity.Items.Add(drTemp.Item("HealthNetwork"))
            End If
        Next drTemp

    End Sub

    ''' <summary>
    ''' Does the same replacement as subDataAccess for an InfoPath file. Rows are inserted one at a
    ''' time through a parameterised INSERT, and the same mark, delete and restore steps around it
    ''' decide the outcome.
    ''' </summary>
    Private Sub subDataXml()
        '-----------------------------------------------------------------------------------------
        ' InfoPath *.xml
        '-----------------------------------------------------------------------------------------
        Dim dsTemp As DataSet
        Dim dsOriginal As DataSet
        Dim drTemp As DataRow
        Dim cmCommand As OleDbCommand
        Dim daAdapter As OleDbDataAdapter
        Dim intCount As Integer
        Dim stCityName As String
        Dim stSQL As String

        ' Items(SelectedIndex) is the same item as SelectedItem, which the other queries use.
        intCount = mduDataBase.udfSQLScalar( _
            "SELECT Count(DeathCode) From tblDeath " & _
            "WHERE HealthNetwork = '" & udfSQLText(lsbCity.Items(lsbCity.SelectedIndex)) & "' AND RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection)

        If intCount <> 0 Then
            If MsgBox("شما در حال جايگزيني اطلاعات سال " & nudYear.Value & " شهرستان ' " & _
                    lsbCity.SelectedItem & " ' مي باشيد." & vbCr & "در صورت تاييد تعداد " & _
                    intCount & " ركورد موجود شما حذف خواهد شد" & vbCr & _
                    "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox("شما در حال انتقال اطلاعات سال " & nudYear.Value & " شهرستان ' " & _
                        lsbCity.SelectedItem & " ' مي باشيد." & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        dsTemp = New DataSet
        Try
            ' The file is read after confirmation but before marking, so a read failure leaves the
            ' database as it was.
            subReadXml(dsTemp)
        Catch ex As Exception
            MsgBox("يافت نشد" & lblPath.Text & "فايل")
            Exit Sub
        End Try

        mduDataBase.udfSQLScalar("UPDATE tblDeath SET Control = '9' " & _
                                "WHERE HealthNetwork = '" & udfSQLText(lsbCity.SelectedItem) & "' AND " & _
                                "RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection)

        stSQL = "SELECT * From tblDeath " & _
                     "WHERE HealthNetwork = '" & udfSQLText(lsbCity.Items(lsbCity.SelectedIndex)) & "' AND " & _
                     "RecordDate LIKE '" & nudYear.Value & "/%'"

        ' This fill only serves to learn which columns the target tblDeath has. The explicit Open
        ' and Close bracket the fill on the shared connection.
        daAdapter = New OleDbDataAdapter(stSQL, mduDataBase.cnConnection)
        mduDataBase.cnConnection.Open()
        dsOriginal = New DataSet
        daAdapter.Fill(dsOriginal, "tblDeath")
        mduDataBase.cnConnection.Close()

        ' ------------------------------
        ' The file's columns that tblDeath has, each value a parameter
        ' ------------------------------
        Dim lstColumns As New List(Of String)
        ' Only columns present in both the file and the target are copied. For example, an extra
        ' file column that tblDeath lacks is skipped, so the INSERT never names an unknown column.
        For Each dcColumn As DataColumn In dsTemp.Tables("tblDeath").Columns
            If dsOriginal.Tables("tblDeath").Columns.Contains(dcColumn.ColumnName) Then lstColumns.Add(dcColumn.ColumnName)
        Next
        ' OleDb placeholders are positional, so the parameter values below are added in this same
        ' column order. For example, columns A and B give "INSERT INTO tblDeath (A, B) VALUES (?,
        ' ?)".
        stSQL = "INSERT INTO tblDeath (" & String.Join(", ", lstColumns) & ") VALUES (" & String.Join(", ", lstColumns.ConvertAll(Function(c) "?")) & ")"

        Dim blnDone As Boolean = True
        stCityName = lsbCity.SelectedItem
        mduDataBase.cnConnection.Open()
        For Each drTemp In dsTemp.Tables("tblDeath").Rows
            If drTemp.Item("Control") = 0 AndAlso stCityName = drTemp.Item("HealthNetwork") AndAlso drTemp.Item("RecordDate") Like nudYear.Value & "/*" Then
                ' A new command per row keeps parameters from accumulating across rows.
                cmCommand = New OleDbCommand(stSQL, mduDataBase.cnConnection)
                For Each stColumn As String In lstColumns
                    cmCommand.Parameters.AddWithValue("?", drTemp.Item(stColumn))
                Next
                Try
                    cmCommand.ExecuteNonQuery()
                Catch ex As Exception
                    blnDone = False
                    ' The loop stops at the first row that fails. Rows already inserted before
                    ' that point stay in the table.
                    Exit For
                End Try
            End If
        Next drTemp
        mduDataBase.cnConnection.Close()

        If blnDone Then
            mduDataBase.udfSQLCommand("DELETE FROM tblDeath WHERE Control = 9 ", mduDataBase.cnConnection)
            MsgBox("انتقال داده با موفقيت انجام شد")
        Else
            MsgBox("انتقال داده با مشكل مواجه شد")
            ' On failure, the marked rows for this city and year return to Control '0'.
            mduDataBase.udfSQLScalar("UPDATE tblDeath SET Control = '0' " & _
                    "WHERE Control = 9 AND " & _
                    "HealthNetwork = '" & udfSQLText(lsbCity.SelectedItem) & "' AND " & _
                    "RecordDate LIKE '" & nudYear.Value & "/%'", mduDataBase.cnConnection)
        End If

        ' ----------------------------------------------------------
        ' File Delete
        ' ----------------------------------------------------------
        Try
            My.Computer.FileSystem.DeleteFile("dbDeathRecord_Temp.mdb")
        Catch ex As Exception
        End Try

    End Sub
#End Region

End Class
