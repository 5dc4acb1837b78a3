' Main window of a death-registration program. On load it checks the date, asks the user to
' confirm the clock, and then restores the installation site (university, district, hospital)
' stored in tblRegion. Until a site is stored, choosing a level and then a university, district
' and hospital loads each next list from the database. The last choice writes the site once to
' tblRegion and locks the combos. Handlers use cmbUniversity.Enabled as the "site already stored"
' flag, the combo Tags hold the stored site, and every query opens and closes the shared
' cnConnection itself.
Imports System.Data.OleDb

Public Class frmMain

    ''' <summary>
    ''' Startup order matters: the date check runs first, then the date and weekday labels are
    ''' filled so the confirmation box can show them. Only after both checks pass is the site
    ''' loaded, so a form that is closing never touches the database.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDate.Text = udfDateFarsi(Today)

        If udfCheckDate() = False Then
            Me.Close()
        Else
            'تنظيم تاريخ و زمان
            subSetDate()

            ' Mid keeps the first eight characters of the TimeSpan text, so "14:05:09.1234567"
            ' becomes "14:05:09". Answering No closes the form so the user can correct the system
            ' clock first.
            If MsgBox("آيا تاريخ و زمان نمايش داده شده صحيح مي باشد" & vbCr & vbCr & lblDay.Text & vbCr & lblDate.Text & vbCr & Mid(Now.TimeOfDay.ToString, 1, 8), MsgBoxStyle.YesNo) = vbNo Then
                MsgBox("تاريخ و زمان رايانه را اصلاح نموده و سپس برنامه را مجددا اجرا نماييد")
                Me.Close()
            Else
                ' Users of type User lose the whole menu strip, which holds the backup, restore
                ' and password menus.
                If intmduUserType = MangementLevel.User Then
                    mnuToolStrip.Visible = False
                End If

                subLoadRegion()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Refreshes the clock label with the same eight-character hh:mm:ss cut used in the startup
    ''' confirmation.
    ''' </summary>
    Private Sub timTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTimer.Tick
        lblTime.Text = Mid(Now.TimeOfDay.ToString, 1, 8)
    End Sub

    ''' <summary>
    ''' Maps .NET's DayOfWeek to Persian weekday names, so Saturday, the first day of the Persian
    ''' week, gets the first name. Every DayOfWeek value has a case, so lblDay is always set.
    ''' </summary>
    Private Sub subSetDate()
        lblDate.Text = udfDateFarsi(Today)

        ''تنظيم تاريخ و زمان

        ''انتخاب اسم روزهاي هفته بر اساس تقويم فارسي

        Select Case Today.DayOfWeek
            Case DayOfWeek.Saturday
                lblDay.Text = "شنبه"
            Case DayOfWeek.Sunday
                lblDay.Text = "يكشنبه"
            Case DayOfWeek.Monday
                lblDay.Text = "دوشنبه"
            Case DayOfWeek.Tuesday
                lblDay.Text = "سه شنبه"
            Case DayOfWeek.Wednesday
                lblDay.Text = "چهارشنبه"
            Case DayOfWeek.Thursday
                lblDay.Text = "پنج شنبه"
            Case DayOfWeek.Friday
                lblDay.Text = "جمعه"
        End Select
    End Sub

#Region "My Subs:Menu Clicks"

    ''' <summary>
    ''' Saves a copy of the program's database file under the name the user picks.
    ''' </summary>
    Private Sub mnuBackupMake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBackupMake.Click
        ' CopyFile overwrites an existing file at the chosen path because its third argument is
        ' True.
        Dim FileDialogTMP As New SaveFileDialog

        FileDialogTMP.Filter = "Access files (*.accdb)|*.accdb;*.mdb"
        FileDialogTMP.RestoreDirectory = True

        If FileDialogTMP.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' For an OleDb connection to an Access file, DataSource is the database file path,
                ' so the live database file itself is copied. Any exception, such as the file
                ' being locked or the target being unwritable, only shows the failure message.
                My.Computer.FileSystem.CopyFile(cnConnection.DataSource, FileDialogTMP.FileName, True)
            Catch ex As Exception
                MsgBox("تهيه فايل پشتيبان با مشكل مواجه شد")
            End Try
        End If
    End Sub

    Private Sub mnuReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReport.Click
        ' SelectedIndex -1 means no district is chosen, which is the university-level case the
        ' message refers to, so the report form only opens once a district is selected.
        If cmbHealthNetwork.SelectedIndex = -1 Then
            MsgBox(".ارسال اطلاعات براي سطح دانشگاه مقدور نمي باشد")
        Else
            Dim frmTmp As New frmReport
            frmTmp.Activate()
            frmTmp.ShowDialog()
        End If
    End Sub

    Private Sub mnuFilesName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilesName.Click

    End Sub

    Private Sub mnuIntroduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIntroduction.Click
        ' Builds the introduction text from the captions of five labels on this form, so editing
        ' those labels changes this message.
        MsgBox(Label3.Text & " " & Label1.Text & vbCr & Label4.Text & vbCr & Label2.Text & vbCr & Label6.Text)
    End Sub

    Private Sub mnuHelpStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpStrip.Click
        MsgBox("1- محل نصب نرم افزار (دانشگاه، شهرستان و بيمارستان) را يك بار انتخاب و ثبت نماييد" & vbCr & _
               "2- موارد مرگ و علل آن را در بخش 'ثبت موارد مرگ و علل آن' ثبت نماييد" & vbCr & _
               "3- سوابق ثبت شده را در بخش 'مشاهده سوابق' جستجو نماييد" & vbCr & _
               "4- فايل هاي گزارش را از منوي 'پشتيباني' تهيه نماييد")
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmTmp As New frmAbout
        frmTmp.Activate()
        frmTmp.ShowDialog()
    End Sub

    ''' <summary>
    ''' cmbUniversity stays enabled only while no site is stored, so death records cannot be entered
    ''' until the site has been registered.
    ''' </summary>
    Private Sub btnDeathRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeathRecord.Click
        If cmbUniversity.Enabled = True Then
            MsgBox("نام استان و شهرستان انتخاب و ثبت نشده است")
        Else
            Dim frmTmp As New frmDeathRecord
            frmTmp.Activate()
            frmTmp.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Shows the history form with its control checkbox visible and the delete button relabelled as
    ''' a full delete, while the checkbox keeps its default state.
    ''' </summary>
    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Dim frmTmp As New frmHistory
        frmTmp.Activate()
        frmTmp.chbControl.Visible = True
        frmTmp.btnDelete.Text = "حذف كامل"

        frmTmp.ShowDialog()
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        ' The chosen university and district reach frmManageData through the Tag properties of two
        ' of its labels, so that form must read them from there. Either one may be Nothing when
        ' nothing is selected.
        Dim frmTmp As New frmManageData
        frmTmp.Activate()
        frmTmp.lblYear.Tag = cmbUniversity.SelectedItem
        frmTmp.lblDataTypeCaption.Tag = cmbHealthNetwork.SelectedItem
        frmTmp.ShowDialog()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim frmTmp As New frmAbout
        frmTmp.Activate()
        frmTmp.ShowDialog()
    End Sub
#End Region

#Region "Load Region"
    ''' <summary>
    ''' The university list must be filled before the stored site is applied, because the site's
    ''' university has to be an existing item for SelectedItem to select it.
    ''' </summary>
    Private Sub subLoadRegion()
        subLoadUniversityName()

        'Load Automatic
        Dim strSQLSelect As String = "SELECT * FROM tblRegion"
        Dim cmdCommand As New OleDbCommand(strSQLSelect, cnConnection)
        cnConnection.Open()

        Dim rdReader As OleDb.OleDbDataReader = cmdCommand.ExecuteReader
        ' Only the last row read survives in the Tags, so tblRegion is expected to hold a single
        ' site row. With no rows the Tags stay Nothing, which VB compares as equal to "", so the
        ' code below takes the unregistered path.
        Do While rdReader.Read
            cmbUniversity.Tag = rdReader("University")
            cmbHealthNetwork.Tag = rdReader("HealthNetwork")
            cmbHospital.Tag = rdReader("Hospital")
        Loop
        rdReader.Close()

        cnConnection.Close()

        ' Level is inferred from which fields are filled. For example, University="X",
        ' HealthNetwork="Y", Hospital="" gives the district level, because the district insert
        ' below stores an empty Hospital. A filled Hospital gives the hospital level, and only
        ' University filled gives the university level.
        If cmbUniversity.Tag <> "" Then
            If cmbHospital.Tag <> "" Then
                cmbLevel.SelectedItem = "بيمارستان"
            Else
                If cmbHealthNetwork.Tag <> "" Then
                    cmbLevel.SelectedItem = "مركز شهرستان"
                Else
                    cmbLevel.SelectedItem = "دانشگاه"
                End If
            End If

            ' The combos are disabled before their SelectedItem is set, and the level is chosen
            ' before that too. The change handlers then see a registered site: the university
            ' handler loads the district list for the stored level, and the district and hospital
            ' handlers return early instead of asking to insert the site again.
            cmbUniversity.Enabled = False
            cmbUniversity.SelectedItem = cmbUniversity.Tag

            If cmbHealthNetwork.Tag <> "" Then
                cmbHealthNetwork.Enabled = False
                ' The stored district and hospital are appended as items so that SelectedItem can
                ' find them even though no list was loaded for them here.
                cmbHealthNetwork.Items.Add(cmbHealthNetwork.Tag)
                cmbHealthNetwork.SelectedItem = cmbHealthNetwork.Tag

                If cmbHospital.Tag <> "" Then
                    cmbHospital.Enabled = False
                    cmbHospital.Items.Add(cmbHospital.Tag)
                    cmbHospital.SelectedItem = cmbHospital.Tag
                Else
                    cmbHospital.Visible = False
                End If
            Else
                cmbHealthNetwork.Visible = False
                cmbHospital.Visible = False
            End If

            cmbLevel.Visible = False
            lblLevel.Visible = False
        Else
            ' With no stored site, the level selector is shown so the user can start the
            ' registration chain.
            cmbLevel.Visible = True
            lblLevel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Lists each university once, in alphabetical order. The ministry headquarters entry is
    ''' appended after the query results, so it is always the last item.
    ''' </summary>
    Private Sub subLoadUniversityName()
        Dim strSQLSelect As String = "SELECT DISTINCT University FROM tblHealthNetwork ORDER BY University"
        Dim cmdCommand As New OleDbCommand(strSQLSelect, cnConnection)
        cnConnection.Open()
        Dim rdReader As OleDb.OleDbDataReader = cmdCommand.ExecuteReader

        Do While rdReader.Read
            'Add University Name
            cmbUniversity.Items.Add(rdReader("University"))
        Loop
        cmbUniversity.Items.Add("_ستاد وزارت بهداشت")

        rdReader.Close()
        cnConnection.Close()
    End Sub

    ''' <summary>
    ''' The unknown placeholder is rejected by clearing the selection. At university level no
    ''' district list is needed, so the handler returns before querying.
    ''' </summary>
    Private Sub cmbUniversity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUniversity.SelectedIndexChanged
        If cmbUniversity.SelectedItem = "<نامشخص>" Then
            MsgBox("مقدار انتخاب شده صحيح نمي باشد")
            cmbUniversity.SelectedIndex = -1
        ElseIf cmbLevel.SelectedItem = "دانشگاه" Then
            Exit Sub
        Else
            ' The ? marker is a positional OleDb parameter, so the parameter name is ignored and
            ' only the order of AddWithValue calls matters.
            Dim strSQLSelect As String = "SELECT HealthNetwork FROM tblHealthNetwork WHERE University = ? ORDER BY HealthNetwork"
            Dim cmdCommand As New OleDbCommand(strSQLSelect, cnConnection)
            cmdCommand.Parameters.AddWithValue("@University", Convert.ToString(cmbUniversity.SelectedItem))

            cmbHealthNetwork.Items.Clear()
            cnConnection.Open()
            Dim rdReader As OleDb.OleDbDataReader = cmdCommand.ExecuteReader

            ' The university headquarters entry is added before the query results, so it sits at
            ' index 0. The password checks later treat SelectedIndex below 1 as the university
            ' level for that reason.
            cmbHealthNetwork.Items.Add("_ستاد دانشگاه")
            Do While rdReader.Read
                cmbHealthNetwork.Items.Add(rdReader("HealthNetwork"))
            Loop
            rdReader.Close()
            cnConnection.Close()

            ' The list only drops open automatically while no site is stored, so restoring a
            ' stored site at startup does not pop it open.
            If cmbHealthNetwork.Tag = "" Then
                cmbHealthNetwork.DroppedDown = True
            End If
        End If
    End Sub

    Private Sub cmbHealthNetwork_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHealthNetwork.SelectedIndexChanged
        ' At district level, picking a district is the final step and registers the site. A
        ' disabled combo means the selection came from restoring the stored site, so nothing is
        ' inserted.
        If cmbLevel.SelectedItem = "مركز شهرستان" Then
            If cmbHealthNetwork.Enabled = False Then
                Exit Sub
            End If

            If MsgBox("شما در حال ثبت نام استان و شهرستان هستيد" & Chr(13) & "در صورت ثبت امكان تغيير نام استان و شهرستان وجود نخواهد داشت" & Chr(13) & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Hospital is written as an empty string, not NULL, so that subLoadRegion later
                ' detects the district level through its "" comparison.
                Dim strInsert As String = "INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES (?, ?, '')"
                Dim Insert As OleDbCommand
                ' The connection is opened before the Try, so an Open failure is not caught here.
                ' Inside the Try, both success and failure close it again.
                cnConnection.Open()
                Insert = New OleDbCommand(strInsert, cnConnection)
                Insert.Parameters.AddWithValue("@University", Convert.ToString(cmbUniversity.SelectedItem))
                Insert.Parameters.AddWithValue("@HealthNetwork", Convert.ToString(cmbHealthNetwork.SelectedItem))
                Try
                    Insert.ExecuteNonQuery()
                    cnConnection.Close()

                    ' After a successful insert the site selectors are locked and hidden and the
                    ' three main buttons are enabled. The disabled cmbUniversity is what the other
                    ' handlers later read as a registered site.
                    lblLevel.Visible = False
                    cmbLevel.Visible = False
                    cmbUniversity.Enabled = False
                    cmbHealthNetwork.Enabled = False
                    btnDeathRecord.Enabled = True
                    btnHistory.Enabled = True
                    btnReport.Enabled = True
                    btnDeathRecord.Select()
                Catch
                    cnConnection.Close()
                    MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
                End Try
            End If
        Else
            ' At hospital level, picking a district validates both choices against the unknown
            ' placeholder and then loads that district's hospitals for the final step.
            If cmbUniversity.SelectedItem = "<نامشخص>" Then
                MsgBox("مقدار انتخاب شده صحيح نمي باشد")
                cmbUniversity.SelectedIndex = -1
            ElseIf cmbHealthNetwork.SelectedItem = "<نامشخص>" Then
                MsgBox("مقدار انتخاب شده صحيح نمي باشد")
                cmbHealthNetwork.SelectedIndex = -1
            Else
                Dim strSQLSelect As String = "SELECT Hospital FROM tblHospital WHERE HealthNetwork = ? ORDER BY HealthNetwork"
                Dim cmdCommand As New OleDbCommand(strSQLSelect, cnConnection)
                cmdCommand.Parameters.AddWithValue("@HealthNetwork", Convert.ToString(cmbHealthNetwork.SelectedItem))

                cmbHospital.Items.Clear()
                cnConnection.Open()
                Dim rdReader As OleDb.OleDbDataReader = cmdCommand.ExecuteReader

                Do While rdReader.Read
                    cmbHospital.Items.Add(rdReader("Hospital"))
                Loop
                rdReader.Close()
                cnConnection.Close()

                lblHospital.Visible = True
                cmbHospital.Visible = True

                cmbHospital.DroppedDown = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' While the site is already stored, hospital selections come from startup restoration, so they
    ''' are ignored.
    ''' </summary>
    Private Sub cmbHospital_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHospital.SelectedIndexChanged
        If cmbUniversity.Enabled = False Then
            Exit Sub
        End If

        If MsgBox("شما در حال ثبت نام استان، شهرستان و بيمارستان هستيد" & Chr(13) & "در صورت ثبت امكان تغيير نام ، شهرستان و بيمارستان وجود نخواهد داشت" & Chr(13) & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The same registration as the district level, but all three site fields are filled,
            ' which makes subLoadRegion pick the hospital level next time.
            Dim strInsert As String = "INSERT INTO tblRegion (University, HealthNetwork, Hospital) VALUES (?, ?, ?)"
            Dim Insert As OleDbCommand
            cnConnection.Open()
            Insert = New OleDbCommand(strInsert, cnConnection)
            Insert.Parameters.AddWithValue("@University", Convert.ToString(cmbUniversity.SelectedItem))
            Insert.Parameters.AddWithValue("@HealthNetwork", Convert.ToString(cmbHealthNetwork.SelectedItem))
            Insert.Parameters.AddWithValue("@Hospital", Convert.ToString(cmbHospital.SelectedItem))
            Try
                Insert.ExecuteNonQuery()
                cnConnection.Close()

                lblLevel.Visible = False
                cmbLevel.Visible = False
                cmbUniversity.Enabled = False
                cmbHealthNetwork.Enabled = False
                cmbHospital.Enabled = False
                btnDeathRecord.Enabled = True
                btnHistory.Enabled = True
                btnReport.Enabled = True
                btnDeathRecord.Select()
            Catch
                cnConnection.Close()
                MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
            End Try

        ElseIf cmbUniversity.Enabled = True Then
            If cmbUniversity.SelectedItem = "<نامشخص>" Then
                MsgBox("مقدار انتخاب شده صحيح نمي باشد")
                cmbUniversity.SelectedIndex = -1
            ElseIf cmbHealthNetwork.SelectedItem = "<نامشخص>" Then
                MsgBox("مقدار انتخاب شده صحيح نمي باشد")
                cmbHealthNetwork.SelectedIndex = -1
            Else
                Dim strSQLSelect As String = "SELECT Hospital FROM tblHospital WHERE HealthNetwork = ? ORDER BY HealthNetwork"
                Dim cmdCommand As New OleDbCommand(strSQLSelect, cnConnection)
                cmdCommand.Parameters.AddWithValue("@HealthNetwork", Convert.ToString(cmbHealthNetwork.SelectedItem))

                cmbHospital.Items.Clear()
                cnConnection.Open()
                Dim rdReader As OleDb.OleDbDataReader = cmdCommand.ExecuteReader

                Do While rdReader.Read
                    cmbHospital.Items.Add(rdReader("Hospital"))
                Loop
                rdReader.Close()
                cnConnection.Close()

                lblHospital.Visible = True
                cmbHospital.Visible = True

                cmbHospital.DroppedDown = True
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns True only when the typed password matches the value udfSetPass computes from the
    ''' university's code and name. A wrong value, or any exception from the lookup, the CInt
    ''' conversion or CDbl, shows the error and leaves the default False.
    ''' </summary>
    Private Function udfPassHealthNetworkList() As Boolean

        ' The university name is embedded as a SQL literal, with single quotes doubled so a name
        ' containing an apostrophe stays inside the quotes.
        Dim intUniversityCode As Integer = CInt(udfSQLScalar("SELECT UniversityCode FROM tblHealthNetwork WHERE University = '" & Replace(CStr(cmbUniversity.SelectedItem), "'", "''") & "'", cnConnection))
        Try
            Me.Tag = udfSetPass(intUniversityCode, cmbUniversity.SelectedItem)

            ' CDbl throws on empty or non-numeric input, for example when InputBox is cancelled,
            ' and the Catch turns that into the same wrong-password message.
            If CDbl(InputBox("لطفا رمز ورود دانشگاه را وارد نماييد")) <> udfSetPass(intUniversityCode, cmbUniversity.SelectedItem) Then
                MsgBox("رمز وارد شده صحيح نمي باشد")
                Exit Function
            End If
        Catch ex As Exception
            MsgBox("رمز وارد شده صحيح نمي باشد")
            Exit Function
        End Try


        udfPassHealthNetworkList = True
    End Function

    Private Function udfPassHealthNetwork() As Boolean
        If cmbUniversity.SelectedIndex = -1 Then
            MsgBox("ابتدا نام دانشگاه را انتخاب نماييد")
            cmbUniversity.Select()
            cmbUniversity.DroppedDown = True
        Else
            If cmbHealthNetwork.SelectedIndex < 1 Then
                Dim intUniversityCode As Integer = CInt(udfSQLScalar("SELECT UniversityCode FROM tblHealthNetwork WHERE University = '" & Replace(CStr(cmbUniversity.SelectedItem), "'", "''") & "'", cnConnection))
                Try
                    If CDbl(InputBox("لطفا رمز ورود دانشگاه را وارد نماييد")) <> udfSetPass(intUniversityCode, cmbUniversity.SelectedItem) Then
                        MsgBox("رمز وارد شده صحيح نمي باشد")
                        Exit Function
                    End If
                Catch ex As Exception
                    MsgBox("رمز وارد شده صحيح نمي باشد")
                    Exit Function
                End Try
            ElseIf cmbHospital.SelectedIndex < 0 Then
                Dim intHealthNetworkCode As Integer = CInt(udfSQLScalar("SELECT HealthNetworkCode FROM tblHealthNetwork WHERE HealthNetwork = '" & Replace(CStr(cmbHealthNetwork.SelectedItem), "'", "''") & "'", cnConnection))
                Try
                    If CDbl(InputBox("لطفا رمز ورود شهرستان را وارد نماييد")) <> udfSetPass(intHealthNetworkCode, cmbHealthNetwork.SelectedItem) Then
                        MsgBox("رمز وارد شده صحيح نمي باشد")
                        Exit Function
                    End If
                Catch ex As Exception
                    MsgBox("رمز وارد شده صحيح نمي باشد")
                    Exit Function
                End Try
            Else
                Dim intHospitalCode As Integer = CInt(udfSQLScalar("SELECT HospitalCode FROM tblHospital WHERE Hospital = '" & Replace(CStr(cmbHospital.SelectedItem), "'", "''") & "'", cnConnection))
                Try
                    If CDbl(InputBox("لطفا رمز ورود بيمارستان يا واحد ثبت كننده را وارد نماييد")) <> udfSetPass(intHospitalCode, cmbHospital.SelectedItem) Then
                        MsgBox("رمز وارد شده صحيح نمي باشد")
                        Exit Function
                    End If
                Catch ex As Exception
                    MsgBox("رمز وارد شده صحيح نمي باشد")
                    Exit Function
                End Try
            End If

            udfPassHealthNetwork = True
        End If
    End Function

    ''' <summary>
    ''' Chooses which password to ask for from the district combo. An index below 1 means no
    ''' district or the university headquarters entry at index 0, so the university password is
    ''' required. Any real district requires that district's password, whose code is looked up by
    ''' district name.
    ''' </summary>
    Private Function udfPassHospital() As Boolean
        If cmbHealthNetwork.SelectedIndex < 1 Then
            Dim intUniversityCode As Integer = CInt(udfSQLScalar("SELECT UniversityCode FROM tblHealthNetwork WHERE University = '" & Replace(CStr(cmbUniversity.SelectedItem), "'", "''") & "'", cnConnection))
            Try
                If CDbl(InputBox("لطفا رمز ورود دانشگاه را وارد نماييد")) <> udfSetPass(intUniversityCode, cmbUniversity.SelectedItem) Then
                    MsgBox("رمز وارد شده صحيح نمي باشد")
                    Exit Function
                End If
            Catch ex As Exception
                MsgBox("رمز وارد شده صحيح نمي باشد")
                Exit Function
            End Try
        Else
            Dim intHealthNetworkCode As Integer = CInt(udfSQLScalar("SELECT HealthNetworkCode FROM tblHealthNetwork WHERE HealthNetwork = '" & Replace(CStr(cmbHealthNetwork.SelectedItem), "'", "''") & "'", cnConnection))
            Try
                If CDbl(InputBox("لطفا رمز ورود شهرستان را وارد نماييد")) <> udfSetPass(intHealthNetworkCode, cmbHealthNetwork.SelectedItem) Then
                    MsgBox("رمز وارد شده صحيح نمي باشد")
                    Exit Function
                End If
            Catch ex As Exception
                MsgBox("رمز وارد شده صحيح نمي باشد")
                Exit Function
            End Try
        End If

        ' Reached only after a matching password, because every failure path leaves through Exit
        ' Function with the default False.
        udfPassHospital = True
    End Function

#Region "MenuStrip"

    ''' <summary>
    ''' The cause-of-death form opens with its ten group and item editing toolbar buttons hidden and
    ''' only the condition-editing button shown.
    ''' </summary>
    Private Sub mnuDeathCondition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeathCondition.Click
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
        frmTmp.btnEditCondition.Visible = True

        frmTmp.ShowDialog()
    End Sub

    Private Sub mnuBaseInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBaseInfo.Click
        Dim frmTmp As New frmBaseDataInfo
        frmTmp.Activate()
        frmTmp.ShowDialog()
    End Sub

    Private Sub mnuPassUniversity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPassUniversity.Click
        ' Three conditions are checked in order: the typed entry code, then that the selected
        ' university is the ministry headquarters item, and then that the user type is Super.
        If InputBox("لطفا كد ورود به اين بخش را وارد نماييد") <> "123123" Then
            MsgBox("كد وارد شده صحيح نمي باشد")
        ElseIf cmbUniversity.SelectedItem = "_ستاد وزارت بهداشت" AndAlso intmduUserType = MangementLevel.Super Then
            Dim frmTmp As New frmPassword
            frmTmp.lblUniversityName.Text = CStr(cmbUniversity.SelectedItem)
            frmTmp.Activate()
            frmTmp.ShowDialog()
        Else
            MsgBox("ورود به اين بخش فقط براي كاربران سطح ستاد وزارت بهداشت مجاز مي باشد")
        End If
    End Sub

    Private Sub mnuPassHealthNetwork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPassHealthNetwork.Click
        ' Requires SelectedIndex above zero, so both no selection and the first university in the
        ' list are turned away before any password is asked for.
        If cmbUniversity.SelectedIndex > 0 Then
            If udfPassHealthNetworkList() = True Then
                Dim frmTmp As New frmPassword
                frmTmp.lblUniversityName.Text = CStr(cmbUniversity.SelectedItem)
                frmTmp.Activate()
                frmTmp.ShowDialog()
            Else
                Exit Sub
            End If
        Else
            MsgBox("براي ورود به اين بخش بايد ابتدا نام دانشگاه انتخاب شود")
        End If
    End Sub

    ''' <summary>
    ''' Same history form as btnHistory, but with the control checkbox already checked before the
    ''' form is shown.
    ''' </summary>
    Private Sub mnuDeletedItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeletedItem.Click
        Dim frmTmp As New frmHistory
        frmTmp.Activate()
        frmTmp.chbControl.CheckState = CheckState.Checked
        frmTmp.chbControl.Visible = True
        frmTmp.btnDelete.Text = "حذف كامل"

        frmTmp.ShowDialog()
    End Sub

    Private Sub mnuRestoreHealthNetwork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRestoreHealthNetwork.Click

        Dim strFileName As String = ""
        Dim FileDialogTMP As New OpenFileDialog

        'Set the intial directory for file dialog.
        FileDialogTMP.InitialDirectory = "c:\"
        'Get the file name.
        FileDialogTMP.Filter = "Access files (*.accdb)|*.accdb;*.mdb"
        FileDialogTMP.FilterIndex = 2
        FileDialogTMP.RestoreDirectory = True

        ' A cancelled dialog leaves FileName empty, and the check below then skips the import.
        Try
            FileDialogTMP.ShowDialog()
            strFileName = FileDialogTMP.FileName
        Catch ex As Exception
            'Display error message if the dialog fails.
            System.Windows.Forms.MessageBox.Show("باز كردن فايل با مشكل مواجه شد. Original error: " & ex.Message)
        End Try

        If strFileName <> "" Then
            ' The chosen file is opened through its own Jet connection before the insert runs, so
            ' a file that cannot be opened fails before anything is copied.
            Dim dbTMP As New OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0; " & "Data Source = " & strFileName)

            ' Jet's IN clause reads tblDeath from the external database file and appends every row
            ' to the local tblDeath. SELECT * requires both tables to have matching columns.
            ' Single quotes in the path are doubled so they stay inside the literal.
            Dim strCopy As String = "INSERT INTO tblDeath SELECT * FROM tblDeath IN '" & Replace(strFileName, "'", "''") & "'"
            Dim cmdCommand As New OleDbCommand(strCopy, cnConnection)

            Try
                dbTMP.Open()
                cnConnection.Open()

                cmdCommand.ExecuteNonQuery()

                cnConnection.Close()
                dbTMP.Close()

            Catch
                ' Both connections are closed on failure, and the user only sees a general
                ' transfer-failed message.
                dbTMP.Close()
                cnConnection.Close()
                MsgBox("انتقال داده با مشكل مواجه شد")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each level shows only the combos it needs. Hidden combos also have their selection cleared,
    ''' so a stale district or hospital is not carried into registration or the password checks.
    ''' </summary>
    Private Sub cmbLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLevel.SelectedIndexChanged
        If cmbLevel.Text = "دانشگاه" Then
            cmbHealthNetwork.SelectedIndex = -1
            cmbHealthNetwork.Visible = False
            lblHealthNetwork.Visible = False

            cmbHospital.SelectedIndex = -1
            cmbHospital.Visible = False
            lblHospital.Visible = False
        ElseIf cmbLevel.Text = "مركز شهرستان" Then
            cmbHealthNetwork.Visible = True
            lblHealthNetwork.Visible = True

            cmbHospital.SelectedIndex = -1
            cmbHospital.Visible = False
            lblHospital.Visible = False

        ElseIf cmbLevel.Text = "بيمارستان" Then
            cmbHealthNetwork.Visible = True
            lblHealthNetwork.Visible = True
            cmbHospital.Visible = True
            lblHospital.Visible = True
        End If
    End Sub

    Private Sub mnuPassHospital_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPassHospital.Click
        ' A district has to be chosen before its password can be asked for.
        If cmbHealthNetwork.SelectedIndex > 0 Then
            ' On success the password form receives the district name in its university-name label
            ' and "tblHospital" in that label's Tag. The university path in
            ' mnuPassHealthNetwork_Click leaves this Tag unset.
            If udfPassHospital() = True Then
                Dim frmTmp As New frmPassword
                frmTmp.lblUniversityName.Text = CStr(cmbHealthNetwork.SelectedItem)
                frmTmp.lblUniversityName.Tag = "tblHospital"
                frmTmp.Activate()
                frmTmp.ShowDialog()
            Else
                Exit Sub
            End If
        Else
            MsgBox("براي ورود به اين بخش بايد ابتدا نام شهرستان انتخاب شود")
        End If
    End Sub
#End Region
End Class
