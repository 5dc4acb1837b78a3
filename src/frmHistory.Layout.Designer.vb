Partial Class frmHistory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistory))
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSearchAll = New System.Windows.Forms.Button
        Me.btnSize = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.btnRepeat = New System.Windows.Forms.Button
        Me.chbControl = New System.Windows.Forms.CheckBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.cmbComboItem = New System.Windows.Forms.ComboBox
        Me.cmbCity = New System.Windows.Forms.ComboBox
        Me.cmbProvince = New System.Windows.Forms.ComboBox
        Me.pnlDate = New System.Windows.Forms.Panel
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.nudDateUpDown = New System.Windows.Forms.NumericUpDown
        Me.txtInputText = New System.Windows.Forms.TextBox
        Me.pnlCouse = New System.Windows.Forms.Panel
        Me.chbGarbageCode1 = New System.Windows.Forms.CheckBox
        Me.lblDeathCause1 = New System.Windows.Forms.Label
        Me.lblDeathCauseCode1 = New System.Windows.Forms.Label
        Me.lblDeathCauseICD1 = New System.Windows.Forms.Label
        Me.chbDeathCauseICD1 = New System.Windows.Forms.CheckBox
        Me.chbDeathCauseCode1 = New System.Windows.Forms.CheckBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.pnlCertificate = New System.Windows.Forms.Panel
        Me.lblBurialAttesterFamily = New System.Windows.Forms.Label
        Me.lblBurialAttesterCode = New System.Windows.Forms.Label
        Me.chbBurialAttesterCode = New System.Windows.Forms.CheckBox
        Me.chbBurialAttesterFamily = New System.Windows.Forms.CheckBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.pnlCertify = New System.Windows.Forms.Panel
        Me.lblInstituteName = New System.Windows.Forms.Label
        Me.lblRegistererType = New System.Windows.Forms.Label
        Me.lblRegistererCode = New System.Windows.Forms.Label
        Me.lblRegistererFamily = New System.Windows.Forms.Label
        Me.lblDiagnoseSource = New System.Windows.Forms.Label
        Me.chbRegistererCode = New System.Windows.Forms.CheckBox
        Me.chbDiagnoseSource = New System.Windows.Forms.CheckBox
        Me.chbInstituteName = New System.Windows.Forms.CheckBox
        Me.chbRegistererFamily = New System.Windows.Forms.CheckBox
        Me.chbRegistererType = New System.Windows.Forms.CheckBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.pnlSelectDate = New System.Windows.Forms.Panel
        Me.lblAgeTo = New System.Windows.Forms.Label
        Me.lblAgeFrom = New System.Windows.Forms.Label
        Me.lblRegisterTo = New System.Windows.Forms.Label
        Me.lblRegisterFrom = New System.Windows.Forms.Label
        Me.lblDeathTo = New System.Windows.Forms.Label
        Me.lblBirthTo = New System.Windows.Forms.Label
        Me.lblRecordTo = New System.Windows.Forms.Label
        Me.lblDeathFrom = New System.Windows.Forms.Label
        Me.lblBirthFrom = New System.Windows.Forms.Label
        Me.lblRecordFrom = New System.Windows.Forms.Label
        Me.chbRegisterFrom = New System.Windows.Forms.CheckBox
        Me.chbDeathFrom = New System.Windows.Forms.CheckBox
        Me.chbAgeFrom = New System.Windows.Forms.CheckBox
        Me.chbBirthFrom = New System.Windows.Forms.CheckBox
        Me.chbRecordFrom = New System.Windows.Forms.CheckBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlCode = New System.Windows.Forms.Panel
        Me.lblDeathCode = New System.Windows.Forms.Label
        Me.lblDeathType = New System.Windows.Forms.Label
        Me.lblHaveIdentity = New System.Windows.Forms.Label
        Me.lblNationalCode = New System.Windows.Forms.Label
        Me.lblIdentityCode = New System.Windows.Forms.Label
        Me.lblSerialCode = New System.Windows.Forms.Label
        Me.chbHaveIdentity = New System.Windows.Forms.CheckBox
        Me.chbIdentityCode = New System.Windows.Forms.CheckBox
        Me.chbDeathCode1 = New System.Windows.Forms.CheckBox
        Me.chbDeathType = New System.Windows.Forms.CheckBox
        Me.chbNationalCode = New System.Windows.Forms.CheckBox
        Me.chbSerialCode = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.pnlName = New System.Windows.Forms.Panel
        Me.lblNationality = New System.Windows.Forms.Label
        Me.lblGender = New System.Windows.Forms.Label
        Me.lblFatherFamily = New System.Windows.Forms.Label
        Me.lblMotherFamily = New System.Windows.Forms.Label
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.chbNationality = New System.Windows.Forms.CheckBox
        Me.chbMotherFamily = New System.Windows.Forms.CheckBox
        Me.chbFatherFamily = New System.Windows.Forms.CheckBox
        Me.chbGender = New System.Windows.Forms.CheckBox
        Me.chbLastName = New System.Windows.Forms.CheckBox
        Me.chbFirstName = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.pnlPlace = New System.Windows.Forms.Panel
        Me.lblLivePlace = New System.Windows.Forms.Label
        Me.lblDeathPlace = New System.Windows.Forms.Label
        Me.lblProvinceDeath = New System.Windows.Forms.Label
        Me.lblCityDeath = New System.Windows.Forms.Label
        Me.lblProvinceLive = New System.Windows.Forms.Label
        Me.lblCityLive = New System.Windows.Forms.Label
        Me.lblProvinceIdentity = New System.Windows.Forms.Label
        Me.lblCityIdentity = New System.Windows.Forms.Label
        Me.lblProvince = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.chbDeathPlace = New System.Windows.Forms.CheckBox
        Me.chbCityDeath = New System.Windows.Forms.CheckBox
        Me.chbCityLive = New System.Windows.Forms.CheckBox
        Me.chbCityIdentity = New System.Windows.Forms.CheckBox
        Me.chbCity = New System.Windows.Forms.CheckBox
        Me.chbLivePlace = New System.Windows.Forms.CheckBox
        Me.chbProvinceDeath = New System.Windows.Forms.CheckBox
        Me.chbProvinceLive = New System.Windows.Forms.CheckBox
        Me.chbProvinceIdentity = New System.Windows.Forms.CheckBox
        Me.chbProvince = New System.Windows.Forms.CheckBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.grdDeath = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblFindingCount = New System.Windows.Forms.Label
        Me.lblFindingCountCaption = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnRepare = New System.Windows.Forms.Button
        Me.DeathCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.University = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HealthNetwork = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SerialCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecordDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HaveIdentity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gender = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FatherFamily = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MotherFamily = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nationality = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdentityCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NationalCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProvinceIdentity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CityIdentity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BirthDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AgeInDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AgeInDay = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProvinceLive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CityLive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LivingType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PostalCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HomeTel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProvinceDeath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CityDeath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathPlaceType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsGarbage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseCode_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseCode_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseCode_3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseCode_M1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseCode_M2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseICD_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseICD_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseICD_3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseICD_M1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseICD_M2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCause_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCause_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCause_3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCause_M1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCause_M2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DeathCauseDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegistererName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InstituteName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiagnoseSource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegistererType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegistererCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RegisterDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BurialAttesterName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BurialAttesterCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChangeFlag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel6.SuspendLayout()
        Me.pnlDate.SuspendLayout()
        CType(Me.nudDateUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCouse.SuspendLayout()
        Me.pnlCertificate.SuspendLayout()
        Me.pnlCertify.SuspendLayout()
        Me.pnlSelectDate.SuspendLayout()
        Me.pnlCode.SuspendLayout()
        Me.pnlName.SuspendLayout()
        Me.pnlPlace.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.grdDeath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(855, 649)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnEdit.Size = New System.Drawing.Size(112, 30)
        Me.btnEdit.TabIndex = 477
        Me.btnEdit.Text = "اصلاح"
        '
        'btnSearchAll
        '
        Me.btnSearchAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearchAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSearchAll.Location = New System.Drawing.Point(353, 649)
        Me.btnSearchAll.Name = "btnSearchAll"
        Me.btnSearchAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnSearchAll.Size = New System.Drawing.Size(112, 30)
        Me.btnSearchAll.TabIndex = 478
        Me.btnSearchAll.Text = "كليه موارد"
        '
        'btnSize
        '
        Me.btnSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSize.Location = New System.Drawing.Point(13, 649)
        Me.btnSize.Name = "btnSize"
        Me.btnSize.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnSize.Size = New System.Drawing.Size(33, 30)
        Me.btnSize.TabIndex = 484
        Me.btnSize.Text = ">>"
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel6.Controls.Add(Me.btnRepeat)
        Me.Panel6.Controls.Add(Me.chbControl)
        Me.Panel6.Controls.Add(Me.btnNew)
        Me.Panel6.Controls.Add(Me.cmbComboItem)
        Me.Panel6.Controls.Add(Me.cmbCity)
        Me.Panel6.Controls.Add(Me.cmbProvince)
        Me.Panel6.Controls.Add(Me.pnlDate)
        Me.Panel6.Controls.Add(Me.txtInputText)
        Me.Panel6.Controls.Add(Me.pnlCouse)
        Me.Panel6.Controls.Add(Me.pnlCertificate)
        Me.Panel6.Controls.Add(Me.pnlCertify)
        Me.Panel6.Controls.Add(Me.pnlSelectDate)
        Me.Panel6.Controls.Add(Me.pnlCode)
        Me.Panel6.Controls.Add(Me.pnlName)
        Me.Panel6.Controls.Add(Me.pnlPlace)
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel6.Size = New System.Drawing.Size(1333, 215)
        Me.Panel6.TabIndex = 484
        '
        'btnRepeat
        '
        Me.btnRepeat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRepeat.BackColor = System.Drawing.SystemColors.Control
        Me.btnRepeat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnRepeat.Location = New System.Drawing.Point(211, 179)
        Me.btnRepeat.Name = "btnRepeat"
        Me.btnRepeat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnRepeat.Size = New System.Drawing.Size(122, 30)
        Me.btnRepeat.TabIndex = 487
        Me.btnRepeat.Text = "انتخاب جستجو   >>"
        Me.btnRepeat.UseVisualStyleBackColor = False
        '
        'chbControl
        '
        Me.chbControl.AutoSize = True
        Me.chbControl.BackColor = System.Drawing.Color.Yellow
        Me.chbControl.Checked = True
        Me.chbControl.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chbControl.Location = New System.Drawing.Point(49, 184)
        Me.chbControl.Name = "chbControl"
        Me.chbControl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chbControl.Size = New System.Drawing.Size(78, 17)
        Me.chbControl.TabIndex = 525
        Me.chbControl.Text = "حذف شده"
        Me.chbControl.ThreeState = True
        Me.chbControl.UseVisualStyleBackColor = False
        Me.chbControl.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnNew.Location = New System.Drawing.Point(339, 179)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnNew.Size = New System.Drawing.Size(103, 30)
        Me.btnNew.TabIndex = 490
        Me.btnNew.Text = "موارد جديد"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'cmbComboItem
        '
        Me.cmbComboItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbComboItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComboItem.FormattingEnabled = True
        Me.cmbComboItem.Location = New System.Drawing.Point(113, 183)
        Me.cmbComboItem.Name = "cmbComboItem"
        Me.cmbComboItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbComboItem.Size = New System.Drawing.Size(120, 21)
        Me.cmbComboItem.TabIndex = 490
        Me.cmbComboItem.Visible = False
        '
        'cmbCity
        '
        Me.cmbCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCity.FormattingEnabled = True
        Me.cmbCity.Location = New System.Drawing.Point(85, 183)
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbCity.Size = New System.Drawing.Size(120, 21)
        Me.cmbCity.TabIndex = 491
        Me.cmbCity.Visible = False
        '
        'cmbProvince
        '
        Me.cmbProvince.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProvince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvince.FormattingEnabled = True
        Me.cmbProvince.Location = New System.Drawing.Point(56, 183)
        Me.cmbProvince.Name = "cmbProvince"
        Me.cmbProvince.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbProvince.Size = New System.Drawing.Size(120, 21)
        Me.cmbProvince.TabIndex = 492
        Me.cmbProvince.Visible = False
        '
        'pnlDate
        '
        Me.pnlDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDate.Controls.Add(Me.txtDate)
        Me.pnlDate.Controls.Add(Me.nudDateUpDown)
        Me.pnlDate.Location = New System.Drawing.Point(246, 183)
        Me.pnlDate.Name = "pnlDate"
        Me.pnlDate.Size = New System.Drawing.Size(95, 25)
        Me.pnlDate.TabIndex = 475
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDate.Location = New System.Drawing.Point(18, 2)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDate.Size = New System.Drawing.Size(75, 21)
        Me.txtDate.TabIndex = 135
        '
        'nudDateUpDown
        '
        Me.nudDateUpDown.Location = New System.Drawing.Point(2, 2)
        Me.nudDateUpDown.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudDateUpDown.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudDateUpDown.Name = "nudDateUpDown"
        Me.nudDateUpDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.nudDateUpDown.Size = New System.Drawing.Size(32, 21)
        Me.nudDateUpDown.TabIndex = 136
        '
        'txtInputText
        '
        Me.txtInputText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInputText.Location = New System.Drawing.Point(9, 183)
        Me.txtInputText.Name = "txtInputText"
        Me.txtInputText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtInputText.Size = New System.Drawing.Size(120, 21)
        Me.txtInputText.TabIndex = 488
        Me.txtInputText.Visible = False
        '
        'pnlCouse
        '
        Me.pnlCouse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCouse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCouse.Controls.Add(Me.chbGarbageCode1)
        Me.pnlCouse.Controls.Add(Me.lblDeathCause1)
        Me.pnlCouse.Controls.Add(Me.lblDeathCauseCode1)
        Me.pnlCouse.Controls.Add(Me.lblDeathCauseICD1)
        Me.pnlCouse.Controls.Add(Me.chbDeathCauseICD1)
        Me.pnlCouse.Controls.Add(Me.chbDeathCauseCode1)
        Me.pnlCouse.Controls.Add(Me.Label87)
        Me.pnlCouse.Controls.Add(Me.Label76)
        Me.pnlCouse.Controls.Add(Me.Label77)
        Me.pnlCouse.Location = New System.Drawing.Point(5, 0)
        Me.pnlCouse.Name = "pnlCouse"
        Me.pnlCouse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCouse.Size = New System.Drawing.Size(442, 59)
        Me.pnlCouse.TabIndex = 485
        '
        'chbGarbageCode1
        '
        Me.chbGarbageCode1.AutoSize = True
        Me.chbGarbageCode1.BackColor = System.Drawing.Color.YellowGreen
        Me.chbGarbageCode1.Checked = True
        Me.chbGarbageCode1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.chbGarbageCode1.Location = New System.Drawing.Point(55, 7)
        Me.chbGarbageCode1.Name = "chbGarbageCode1"
        Me.chbGarbageCode1.Size = New System.Drawing.Size(65, 17)
        Me.chbGarbageCode1.TabIndex = 524
        Me.chbGarbageCode1.Text = "كد پوچ  "
        Me.chbGarbageCode1.ThreeState = True
        Me.chbGarbageCode1.UseVisualStyleBackColor = False
        '
        'lblDeathCause1
        '
        Me.lblDeathCause1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathCause1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCause1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCause1.Location = New System.Drawing.Point(123, 4)
        Me.lblDeathCause1.Name = "lblDeathCause1"
        Me.lblDeathCause1.Size = New System.Drawing.Size(203, 22)
        Me.lblDeathCause1.TabIndex = 21
        '
        'lblDeathCauseCode1
        '
        Me.lblDeathCauseCode1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathCauseCode1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCauseCode1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCauseCode1.Location = New System.Drawing.Point(206, 29)
        Me.lblDeathCauseCode1.Name = "lblDeathCauseCode1"
        Me.lblDeathCauseCode1.Size = New System.Drawing.Size(120, 22)
        Me.lblDeathCauseCode1.TabIndex = 17
        '
        'lblDeathCauseICD1
        '
        Me.lblDeathCauseICD1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathCauseICD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCauseICD1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCauseICD1.Location = New System.Drawing.Point(4, 29)
        Me.lblDeathCauseICD1.Name = "lblDeathCauseICD1"
        Me.lblDeathCauseICD1.Size = New System.Drawing.Size(120, 22)
        Me.lblDeathCauseICD1.TabIndex = 19
        '
        'chbDeathCauseICD1
        '
        Me.chbDeathCauseICD1.AutoSize = True
        Me.chbDeathCauseICD1.Location = New System.Drawing.Point(108, 33)
        Me.chbDeathCauseICD1.Name = "chbDeathCauseICD1"
        Me.chbDeathCauseICD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDeathCauseICD1.Size = New System.Drawing.Size(15, 14)
        Me.chbDeathCauseICD1.TabIndex = 523
        Me.chbDeathCauseICD1.UseVisualStyleBackColor = True
        '
        'chbDeathCauseCode1
        '
        Me.chbDeathCauseCode1.AutoSize = True
        Me.chbDeathCauseCode1.Location = New System.Drawing.Point(311, 34)
        Me.chbDeathCauseCode1.Name = "chbDeathCauseCode1"
        Me.chbDeathCauseCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDeathCauseCode1.Size = New System.Drawing.Size(15, 14)
        Me.chbDeathCauseCode1.TabIndex = 522
        Me.chbDeathCauseCode1.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(326, 9)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(108, 13)
        Me.Label87.TabIndex = 20
        Me.Label87.Text = "علت زمينه اي فوت :"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(123, 34)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(48, 13)
        Me.Label76.TabIndex = 18
        Me.Label76.Text = "كد ICD :"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(326, 34)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(75, 13)
        Me.Label77.TabIndex = 16
        Me.Label77.Text = "كد علت فوت :"
        '
        'pnlCertificate
        '
        Me.pnlCertificate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCertificate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCertificate.Controls.Add(Me.lblBurialAttesterFamily)
        Me.pnlCertificate.Controls.Add(Me.lblBurialAttesterCode)
        Me.pnlCertificate.Controls.Add(Me.chbBurialAttesterCode)
        Me.pnlCertificate.Controls.Add(Me.chbBurialAttesterFamily)
        Me.pnlCertificate.Controls.Add(Me.Label81)
        Me.pnlCertificate.Controls.Add(Me.Label82)
        Me.pnlCertificate.Location = New System.Drawing.Point(5, 142)
        Me.pnlCertificate.Name = "pnlCertificate"
        Me.pnlCertificate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCertificate.Size = New System.Drawing.Size(442, 35)
        Me.pnlCertificate.TabIndex = 484
        '
        'lblBurialAttesterFamily
        '
        Me.lblBurialAttesterFamily.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBurialAttesterFamily.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBurialAttesterFamily.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblBurialAttesterFamily.Location = New System.Drawing.Point(206, 4)
        Me.lblBurialAttesterFamily.Name = "lblBurialAttesterFamily"
        Me.lblBurialAttesterFamily.Size = New System.Drawing.Size(120, 22)
        Me.lblBurialAttesterFamily.TabIndex = 17
        '
        'lblBurialAttesterCode
        '
        Me.lblBurialAttesterCode.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBurialAttesterCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBurialAttesterCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblBurialAttesterCode.Location = New System.Drawing.Point(3, 4)
        Me.lblBurialAttesterCode.Name = "lblBurialAttesterCode"
        Me.lblBurialAttesterCode.Size = New System.Drawing.Size(120, 22)
        Me.lblBurialAttesterCode.TabIndex = 19
        '
        'chbBurialAttesterCode
        '
        Me.chbBurialAttesterCode.AutoSize = True
        Me.chbBurialAttesterCode.Location = New System.Drawing.Point(108, 8)
        Me.chbBurialAttesterCode.Name = "chbBurialAttesterCode"
        Me.chbBurialAttesterCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbBurialAttesterCode.Size = New System.Drawing.Size(15, 14)
        Me.chbBurialAttesterCode.TabIndex = 530
        Me.chbBurialAttesterCode.UseVisualStyleBackColor = True
        '
        'chbBurialAttesterFamily
        '
        Me.chbBurialAttesterFamily.AutoSize = True
        Me.chbBurialAttesterFamily.Location = New System.Drawing.Point(311, 9)
        Me.chbBurialAttesterFamily.Name = "chbBurialAttesterFamily"
        Me.chbBurialAttesterFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbBurialAttesterFamily.Size = New System.Drawing.Size(15, 14)
        Me.chbBurialAttesterFamily.TabIndex = 529
        Me.chbBurialAttesterFamily.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(123, 9)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(82, 13)
        Me.Label81.TabIndex = 18
        Me.Label81.Text = "نظام پزشكي :"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(326, 9)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(117, 13)
        Me.Label82.TabIndex = 16
        Me.Label82.Text = "صادر كننده جواز دفن :"
        '
        'pnlCertify
        '
        Me.pnlCertify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCertify.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCertify.Controls.Add(Me.lblInstituteName)
        Me.pnlCertify.Controls.Add(Me.lblRegistererType)
        Me.pnlCertify.Controls.Add(Me.lblRegistererCode)
        Me.pnlCertify.Controls.Add(Me.lblRegistererFamily)
        Me.pnlCertify.Controls.Add(Me.lblDiagnoseSource)
        Me.pnlCertify.Controls.Add(Me.chbRegistererCode)
        Me.pnlCertify.Controls.Add(Me.chbDiagnoseSource)
        Me.pnlCertify.Controls.Add(Me.chbInstituteName)
        Me.pnlCertify.Controls.Add(Me.chbRegistererFamily)
        Me.pnlCertify.Controls.Add(Me.chbRegistererType)
        Me.pnlCertify.Controls.Add(Me.Label66)
        Me.pnlCertify.Controls.Add(Me.Label69)
        Me.pnlCertify.Controls.Add(Me.Label71)
        Me.pnlCertify.Controls.Add(Me.Label73)
        Me.pnlCertify.Controls.Add(Me.Label74)
        Me.pnlCertify.Location = New System.Drawing.Point(5, 59)
        Me.pnlCertify.Name = "pnlCertify"
        Me.pnlCertify.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCertify.Size = New System.Drawing.Size(442, 83)
        Me.pnlCertify.TabIndex = 483
        '
        'lblInstituteName
        '
        Me.lblInstituteName.BackColor = System.Drawing.Color.Gainsboro
        Me.lblInstituteName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInstituteName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblInstituteName.Location = New System.Drawing.Point(206, 54)
        Me.lblInstituteName.Name = "lblInstituteName"
        Me.lblInstituteName.Size = New System.Drawing.Size(120, 22)
        Me.lblInstituteName.TabIndex = 25
        '
        'lblRegistererType
        '
        Me.lblRegistererType.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRegistererType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegistererType.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRegistererType.Location = New System.Drawing.Point(206, 4)
        Me.lblRegistererType.Name = "lblRegistererType"
        Me.lblRegistererType.Size = New System.Drawing.Size(120, 22)
        Me.lblRegistererType.TabIndex = 17
        '
        'lblRegistererCode
        '
        Me.lblRegistererCode.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRegistererCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegistererCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRegistererCode.Location = New System.Drawing.Point(3, 29)
        Me.lblRegistererCode.Name = "lblRegistererCode"
        Me.lblRegistererCode.Size = New System.Drawing.Size(120, 22)
        Me.lblRegistererCode.TabIndex = 23
        '
        'lblRegistererFamily
        '
        Me.lblRegistererFamily.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRegistererFamily.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegistererFamily.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRegistererFamily.Location = New System.Drawing.Point(206, 29)
        Me.lblRegistererFamily.Name = "lblRegistererFamily"
        Me.lblRegistererFamily.Size = New System.Drawing.Size(120, 22)
        Me.lblRegistererFamily.TabIndex = 21
        '
        'lblDiagnoseSource
        '
        Me.lblDiagnoseSource.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDiagnoseSource.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDiagnoseSource.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDiagnoseSource.Location = New System.Drawing.Point(3, 4)
        Me.lblDiagnoseSource.Name = "lblDiagnoseSource"
        Me.lblDiagnoseSource.Size = New System.Drawing.Size(120, 22)
        Me.lblDiagnoseSource.TabIndex = 19
        '
        'chbRegistererCode
        '
        Me.chbRegistererCode.AutoSize = True
        Me.chbRegistererCode.Location = New System.Drawing.Point(108, 34)
        Me.chbRegistererCode.Name = "chbRegistererCode"
        Me.chbRegistererCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbRegistererCode.Size = New System.Drawing.Size(15, 14)
        Me.chbRegistererCode.TabIndex = 528
        Me.chbRegistererCode.UseVisualStyleBackColor = True
        '
        'chbDiagnoseSource
        '
        Me.chbDiagnoseSource.AutoSize = True
        Me.chbDiagnoseSource.Location = New System.Drawing.Point(108, 9)
        Me.chbDiagnoseSource.Name = "chbDiagnoseSource"
        Me.chbDiagnoseSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDiagnoseSource.Size = New System.Drawing.Size(15, 14)
        Me.chbDiagnoseSource.TabIndex = 527
        Me.chbDiagnoseSource.UseVisualStyleBackColor = True
        '
        'chbInstituteName
        '
        Me.chbInstituteName.AutoSize = True
        Me.chbInstituteName.Location = New System.Drawing.Point(311, 58)
        Me.chbInstituteName.Name = "chbInstituteName"
        Me.chbInstituteName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbInstituteName.Size = New System.Drawing.Size(15, 14)
        Me.chbInstituteName.TabIndex = 526
        Me.chbInstituteName.UseVisualStyleBackColor = True
        '
        'chbRegistererFamily
        '
        Me.chbRegistererFamily.AutoSize = True
        Me.chbRegistererFamily.Location = New System.Drawing.Point(311, 34)
        Me.chbRegistererFamily.Name = "chbRegistererFamily"
        Me.chbRegistererFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbRegistererFamily.Size = New System.Drawing.Size(15, 14)
        Me.chbRegistererFamily.TabIndex = 525
        Me.chbRegistererFamily.UseVisualStyleBackColor = True
        '
        'chbRegistererType
        '
        Me.chbRegistererType.AutoSize = True
        Me.chbRegistererType.Location = New System.Drawing.Point(311, 8)
        Me.chbRegistererType.Name = "chbRegistererType"
        Me.chbRegistererType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbRegistererType.Size = New System.Drawing.Size(15, 14)
        Me.chbRegistererType.TabIndex = 524
        Me.chbRegistererType.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(326, 59)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(76, 13)
        Me.Label66.TabIndex = 24
        Me.Label66.Text = "نام موسسه :"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(123, 34)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(82, 13)
        Me.Label69.TabIndex = 22
        Me.Label69.Text = "نظام پزشكي :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(326, 34)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(85, 13)
        Me.Label71.TabIndex = 20
        Me.Label71.Text = "نام صادر كننده :"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(123, 9)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(83, 13)
        Me.Label73.TabIndex = 18
        Me.Label73.Text = "منبع تشخيص :"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(326, 9)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(108, 13)
        Me.Label74.TabIndex = 16
        Me.Label74.Text = "صادر كننده گواهي :"
        '
        'pnlSelectDate
        '
        Me.pnlSelectDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSelectDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelectDate.Controls.Add(Me.lblAgeTo)
        Me.pnlSelectDate.Controls.Add(Me.lblAgeFrom)
        Me.pnlSelectDate.Controls.Add(Me.lblRegisterTo)
        Me.pnlSelectDate.Controls.Add(Me.lblRegisterFrom)
        Me.pnlSelectDate.Controls.Add(Me.lblDeathTo)
        Me.pnlSelectDate.Controls.Add(Me.lblBirthTo)
        Me.pnlSelectDate.Controls.Add(Me.lblRecordTo)
        Me.pnlSelectDate.Controls.Add(Me.lblDeathFrom)
        Me.pnlSelectDate.Controls.Add(Me.lblBirthFrom)
        Me.pnlSelectDate.Controls.Add(Me.lblRecordFrom)
        Me.pnlSelectDate.Controls.Add(Me.chbRegisterFrom)
        Me.pnlSelectDate.Controls.Add(Me.chbDeathFrom)
        Me.pnlSelectDate.Controls.Add(Me.chbAgeFrom)
        Me.pnlSelectDate.Controls.Add(Me.chbBirthFrom)
        Me.pnlSelectDate.Controls.Add(Me.chbRecordFrom)
        Me.pnlSelectDate.Controls.Add(Me.Label56)
        Me.pnlSelectDate.Controls.Add(Me.Label59)
        Me.pnlSelectDate.Controls.Add(Me.Label14)
        Me.pnlSelectDate.Controls.Add(Me.Label16)
        Me.pnlSelectDate.Controls.Add(Me.Label8)
        Me.pnlSelectDate.Controls.Add(Me.Label10)
        Me.pnlSelectDate.Controls.Add(Me.Label12)
        Me.pnlSelectDate.Controls.Add(Me.Label6)
        Me.pnlSelectDate.Controls.Add(Me.Label4)
        Me.pnlSelectDate.Controls.Add(Me.Label1)
        Me.pnlSelectDate.Location = New System.Drawing.Point(891, 81)
        Me.pnlSelectDate.Name = "pnlSelectDate"
        Me.pnlSelectDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlSelectDate.Size = New System.Drawing.Size(442, 132)
        Me.pnlSelectDate.TabIndex = 479
        '
        'lblAgeTo
        '
        Me.lblAgeTo.BackColor = System.Drawing.Color.Gainsboro
        Me.lblAgeTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAgeTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblAgeTo.Location = New System.Drawing.Point(3, 54)
        Me.lblAgeTo.Name = "lblAgeTo"
        Me.lblAgeTo.Size = New System.Drawing.Size(120, 22)
        Me.lblAgeTo.TabIndex = 25
        '
        'lblAgeFrom
        '
        Me.lblAgeFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblAgeFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAgeFrom.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblAgeFrom.Location = New System.Drawing.Point(206, 54)
        Me.lblAgeFrom.Name = "lblAgeFrom"
        Me.lblAgeFrom.Size = New System.Drawing.Size(120, 22)
        Me.lblAgeFrom.TabIndex = 23
        '
        'lblRegisterTo
        '
        Me.lblRegisterTo.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRegisterTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegisterTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRegisterTo.Location = New System.Drawing.Point(28, 104)
        Me.lblRegisterTo.Name = "lblRegisterTo"
        Me.lblRegisterTo.Size = New System.Drawing.Size(95, 22)
        Me.lblRegisterTo.TabIndex = 15
        '
        'lblRegisterFrom
        '
        Me.lblRegisterFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRegisterFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegisterFrom.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRegisterFrom.Location = New System.Drawing.Point(231, 104)
        Me.lblRegisterFrom.Name = "lblRegisterFrom"
        Me.lblRegisterFrom.Size = New System.Drawing.Size(95, 22)
        Me.lblRegisterFrom.TabIndex = 13
        '
        'lblDeathTo
        '
        Me.lblDeathTo.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathTo.Location = New System.Drawing.Point(28, 79)
        Me.lblDeathTo.Name = "lblDeathTo"
        Me.lblDeathTo.Size = New System.Drawing.Size(95, 22)
        Me.lblDeathTo.TabIndex = 11
        '
        'lblBirthTo
        '
        Me.lblBirthTo.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBirthTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBirthTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblBirthTo.Location = New System.Drawing.Point(28, 29)
        Me.lblBirthTo.Name = "lblBirthTo"
        Me.lblBirthTo.Size = New System.Drawing.Size(95, 22)
        Me.lblBirthTo.TabIndex = 9
        '
        'lblRecordTo
        '
        Me.lblRecordTo.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRecordTo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecordTo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRecordTo.Location = New System.Drawing.Point(28, 4)
        Me.lblRecordTo.Name = "lblRecordTo"
        Me.lblRecordTo.Size = New System.Drawing.Size(95, 22)
        Me.lblRecordTo.TabIndex = 7
        '
        'lblDeathFrom
        '
        Me.lblDeathFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathFrom.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathFrom.Location = New System.Drawing.Point(231, 79)
        Me.lblDeathFrom.Name = "lblDeathFrom"
        Me.lblDeathFrom.Size = New System.Drawing.Size(95, 22)
        Me.lblDeathFrom.TabIndex = 5
        '
        'lblBirthFrom
        '
        Me.lblBirthFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblBirthFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBirthFrom.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblBirthFrom.Location = New System.Drawing.Point(231, 29)
        Me.lblBirthFrom.Name = "lblBirthFrom"
        Me.lblBirthFrom.Size = New System.Drawing.Size(95, 22)
        Me.lblBirthFrom.TabIndex = 3
        '
        'lblRecordFrom
        '
        Me.lblRecordFrom.BackColor = System.Drawing.Color.Gainsboro
        Me.lblRecordFrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecordFrom.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRecordFrom.Location = New System.Drawing.Point(231, 4)
        Me.lblRecordFrom.Name = "lblRecordFrom"
        Me.lblRecordFrom.Size = New System.Drawing.Size(95, 22)
        Me.lblRecordFrom.TabIndex = 1
        '
        'chbRegisterFrom
        '
        Me.chbRegisterFrom.AutoSize = True
        Me.chbRegisterFrom.Location = New System.Drawing.Point(310, 108)
        Me.chbRegisterFrom.Name = "chbRegisterFrom"
        Me.chbRegisterFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbRegisterFrom.Size = New System.Drawing.Size(15, 14)
        Me.chbRegisterFrom.TabIndex = 37
        Me.chbRegisterFrom.UseVisualStyleBackColor = True
        '
        'chbDeathFrom
        '
        Me.chbDeathFrom.AutoSize = True
        Me.chbDeathFrom.Location = New System.Drawing.Point(310, 83)
        Me.chbDeathFrom.Name = "chbDeathFrom"
        Me.chbDeathFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDeathFrom.Size = New System.Drawing.Size(15, 14)
        Me.chbDeathFrom.TabIndex = 36
        Me.chbDeathFrom.UseVisualStyleBackColor = True
        '
        'chbAgeFrom
        '
        Me.chbAgeFrom.AutoSize = True
        Me.chbAgeFrom.Location = New System.Drawing.Point(310, 59)
        Me.chbAgeFrom.Name = "chbAgeFrom"
        Me.chbAgeFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbAgeFrom.Size = New System.Drawing.Size(15, 14)
        Me.chbAgeFrom.TabIndex = 35
        Me.chbAgeFrom.UseVisualStyleBackColor = True
        '
        'chbBirthFrom
        '
        Me.chbBirthFrom.AutoSize = True
        Me.chbBirthFrom.Location = New System.Drawing.Point(310, 33)
        Me.chbBirthFrom.Name = "chbBirthFrom"
        Me.chbBirthFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbBirthFrom.Size = New System.Drawing.Size(15, 14)
        Me.chbBirthFrom.TabIndex = 34
        Me.chbBirthFrom.UseVisualStyleBackColor = True
        '
        'chbRecordFrom
        '
        Me.chbRecordFrom.AutoSize = True
        Me.chbRecordFrom.Location = New System.Drawing.Point(310, 8)
        Me.chbRecordFrom.Name = "chbRecordFrom"
        Me.chbRecordFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbRecordFrom.Size = New System.Drawing.Size(15, 14)
        Me.chbRecordFrom.TabIndex = 33
        Me.chbRecordFrom.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(123, 55)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(21, 13)
        Me.Label56.TabIndex = 24
        Me.Label56.Text = "تا :"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(326, 55)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(46, 13)
        Me.Label59.TabIndex = 22
        Me.Label59.Text = "سن از :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(123, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "تا :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(326, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "تاريخ گواهي از :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(123, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "تا :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(123, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "تا :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(123, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "تا :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(326, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "تاريخ فوت از :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "تاريخ تولد از :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(326, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "تاريخ ثبت از :"
        '
        'pnlCode
        '
        Me.pnlCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCode.Controls.Add(Me.lblDeathCode)
        Me.pnlCode.Controls.Add(Me.lblDeathType)
        Me.pnlCode.Controls.Add(Me.lblHaveIdentity)
        Me.pnlCode.Controls.Add(Me.lblNationalCode)
        Me.pnlCode.Controls.Add(Me.lblIdentityCode)
        Me.pnlCode.Controls.Add(Me.lblSerialCode)
        Me.pnlCode.Controls.Add(Me.chbHaveIdentity)
        Me.pnlCode.Controls.Add(Me.chbIdentityCode)
        Me.pnlCode.Controls.Add(Me.chbDeathCode1)
        Me.pnlCode.Controls.Add(Me.chbDeathType)
        Me.pnlCode.Controls.Add(Me.chbNationalCode)
        Me.pnlCode.Controls.Add(Me.chbSerialCode)
        Me.pnlCode.Controls.Add(Me.Label52)
        Me.pnlCode.Controls.Add(Me.Label54)
        Me.pnlCode.Controls.Add(Me.Label36)
        Me.pnlCode.Controls.Add(Me.Label38)
        Me.pnlCode.Controls.Add(Me.Label32)
        Me.pnlCode.Controls.Add(Me.Label34)
        Me.pnlCode.Location = New System.Drawing.Point(891, 0)
        Me.pnlCode.Name = "pnlCode"
        Me.pnlCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCode.Size = New System.Drawing.Size(442, 81)
        Me.pnlCode.TabIndex = 481
        '
        'lblDeathCode
        '
        Me.lblDeathCode.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCode.Location = New System.Drawing.Point(206, 4)
        Me.lblDeathCode.Name = "lblDeathCode"
        Me.lblDeathCode.Size = New System.Drawing.Size(120, 22)
        Me.lblDeathCode.TabIndex = 17
        '
        'lblDeathType
        '
        Me.lblDeathType.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathType.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathType.Location = New System.Drawing.Point(3, 54)
        Me.lblDeathType.Name = "lblDeathType"
        Me.lblDeathType.Size = New System.Drawing.Size(120, 22)
        Me.lblDeathType.TabIndex = 27
        '
        'lblHaveIdentity
        '
        Me.lblHaveIdentity.BackColor = System.Drawing.Color.Gainsboro
        Me.lblHaveIdentity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHaveIdentity.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblHaveIdentity.Location = New System.Drawing.Point(206, 54)
        Me.lblHaveIdentity.Name = "lblHaveIdentity"
        Me.lblHaveIdentity.Size = New System.Drawing.Size(120, 22)
        Me.lblHaveIdentity.TabIndex = 25
        '
        'lblNationalCode
        '
        Me.lblNationalCode.BackColor = System.Drawing.Color.Gainsboro
        Me.lblNationalCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNationalCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNationalCode.Location = New System.Drawing.Point(3, 29)
        Me.lblNationalCode.Name = "lblNationalCode"
        Me.lblNationalCode.Size = New System.Drawing.Size(120, 22)
        Me.lblNationalCode.TabIndex = 23
        '
        'lblIdentityCode
        '
        Me.lblIdentityCode.BackColor = System.Drawing.Color.Gainsboro
        Me.lblIdentityCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdentityCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblIdentityCode.Location = New System.Drawing.Point(206, 29)
        Me.lblIdentityCode.Name = "lblIdentityCode"
        Me.lblIdentityCode.Size = New System.Drawing.Size(120, 22)
        Me.lblIdentityCode.TabIndex = 21
        '
        'lblSerialCode
        '
        Me.lblSerialCode.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSerialCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSerialCode.Location = New System.Drawing.Point(3, 4)
        Me.lblSerialCode.Name = "lblSerialCode"
        Me.lblSerialCode.Size = New System.Drawing.Size(120, 22)
        Me.lblSerialCode.TabIndex = 19
        '
        'chbHaveIdentity
        '
        Me.chbHaveIdentity.AutoSize = True
        Me.chbHaveIdentity.Location = New System.Drawing.Point(310, 59)
        Me.chbHaveIdentity.Name = "chbHaveIdentity"
        Me.chbHaveIdentity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbHaveIdentity.Size = New System.Drawing.Size(15, 14)
        Me.chbHaveIdentity.TabIndex = 29
        Me.chbHaveIdentity.UseVisualStyleBackColor = True
        '
        'chbIdentityCode
        '
        Me.chbIdentityCode.AutoSize = True
        Me.chbIdentityCode.Location = New System.Drawing.Point(310, 34)
        Me.chbIdentityCode.Name = "chbIdentityCode"
        Me.chbIdentityCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbIdentityCode.Size = New System.Drawing.Size(15, 14)
        Me.chbIdentityCode.TabIndex = 28
        Me.chbIdentityCode.UseVisualStyleBackColor = True
        '
        'chbDeathCode1
        '
        Me.chbDeathCode1.AutoSize = True
        Me.chbDeathCode1.Location = New System.Drawing.Point(310, 9)
        Me.chbDeathCode1.Name = "chbDeathCode1"
        Me.chbDeathCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDeathCode1.Size = New System.Drawing.Size(15, 14)
        Me.chbDeathCode1.TabIndex = 26
        Me.chbDeathCode1.UseVisualStyleBackColor = True
        '
        'chbDeathType
        '
        Me.chbDeathType.AutoSize = True
        Me.chbDeathType.Location = New System.Drawing.Point(107, 59)
        Me.chbDeathType.Name = "chbDeathType"
        Me.chbDeathType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDeathType.Size = New System.Drawing.Size(15, 14)
        Me.chbDeathType.TabIndex = 32
        Me.chbDeathType.UseVisualStyleBackColor = True
        '
        'chbNationalCode
        '
        Me.chbNationalCode.AutoSize = True
        Me.chbNationalCode.Location = New System.Drawing.Point(107, 33)
        Me.chbNationalCode.Name = "chbNationalCode"
        Me.chbNationalCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbNationalCode.Size = New System.Drawing.Size(15, 14)
        Me.chbNationalCode.TabIndex = 31
        Me.chbNationalCode.UseVisualStyleBackColor = True
        '
        'chbSerialCode
        '
        Me.chbSerialCode.AutoSize = True
        Me.chbSerialCode.Location = New System.Drawing.Point(107, 9)
        Me.chbSerialCode.Name = "chbSerialCode"
        Me.chbSerialCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbSerialCode.Size = New System.Drawing.Size(15, 14)
        Me.chbSerialCode.TabIndex = 30
        Me.chbSerialCode.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(123, 59)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(70, 13)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "نوع متوفي :"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(326, 59)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(107, 13)
        Me.Label54.TabIndex = 24
        Me.Label54.Text = "وضعيت شناسنامه :"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(123, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(74, 13)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "شماره ملي :"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(326, 34)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 13)
        Me.Label38.TabIndex = 20
        Me.Label38.Text = "شماره شناسنامه :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(123, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 13)
        Me.Label32.TabIndex = 18
        Me.Label32.Text = "سريال :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(326, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 13)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "كد متوفي :"
        '
        'pnlName
        '
        Me.pnlName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlName.Controls.Add(Me.lblNationality)
        Me.pnlName.Controls.Add(Me.lblGender)
        Me.pnlName.Controls.Add(Me.lblFatherFamily)
        Me.pnlName.Controls.Add(Me.lblMotherFamily)
        Me.pnlName.Controls.Add(Me.lblFirstName)
        Me.pnlName.Controls.Add(Me.lblLastName)
        Me.pnlName.Controls.Add(Me.chbNationality)
        Me.pnlName.Controls.Add(Me.chbMotherFamily)
        Me.pnlName.Controls.Add(Me.chbFatherFamily)
        Me.pnlName.Controls.Add(Me.chbGender)
        Me.pnlName.Controls.Add(Me.chbLastName)
        Me.pnlName.Controls.Add(Me.chbFirstName)
        Me.pnlName.Controls.Add(Me.Label48)
        Me.pnlName.Controls.Add(Me.Label50)
        Me.pnlName.Controls.Add(Me.Label44)
        Me.pnlName.Controls.Add(Me.Label46)
        Me.pnlName.Controls.Add(Me.Label40)
        Me.pnlName.Controls.Add(Me.Label42)
        Me.pnlName.Location = New System.Drawing.Point(448, 0)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlName.Size = New System.Drawing.Size(442, 81)
        Me.pnlName.TabIndex = 482
        '
        'lblNationality
        '
        Me.lblNationality.BackColor = System.Drawing.Color.Gainsboro
        Me.lblNationality.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNationality.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNationality.Location = New System.Drawing.Point(3, 54)
        Me.lblNationality.Name = "lblNationality"
        Me.lblNationality.Size = New System.Drawing.Size(120, 22)
        Me.lblNationality.TabIndex = 518
        '
        'lblGender
        '
        Me.lblGender.BackColor = System.Drawing.Color.Gainsboro
        Me.lblGender.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGender.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblGender.Location = New System.Drawing.Point(206, 54)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(120, 22)
        Me.lblGender.TabIndex = 516
        '
        'lblFatherFamily
        '
        Me.lblFatherFamily.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFatherFamily.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFatherFamily.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblFatherFamily.Location = New System.Drawing.Point(3, 4)
        Me.lblFatherFamily.Name = "lblFatherFamily"
        Me.lblFatherFamily.Size = New System.Drawing.Size(120, 22)
        Me.lblFatherFamily.TabIndex = 514
        Me.lblFatherFamily.Tag = "0"
        Me.lblFatherFamily.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMotherFamily
        '
        Me.lblMotherFamily.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMotherFamily.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMotherFamily.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblMotherFamily.Location = New System.Drawing.Point(3, 29)
        Me.lblMotherFamily.Name = "lblMotherFamily"
        Me.lblMotherFamily.Size = New System.Drawing.Size(120, 22)
        Me.lblMotherFamily.TabIndex = 512
        Me.lblMotherFamily.Tag = "0"
        Me.lblMotherFamily.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstName
        '
        Me.lblFirstName.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFirstName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirstName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblFirstName.Location = New System.Drawing.Point(206, 4)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(120, 22)
        Me.lblFirstName.TabIndex = 510
        Me.lblFirstName.Tag = "0"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastName
        '
        Me.lblLastName.BackColor = System.Drawing.Color.Gainsboro
        Me.lblLastName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLastName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblLastName.Location = New System.Drawing.Point(206, 29)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(120, 22)
        Me.lblLastName.TabIndex = 508
        Me.lblLastName.Tag = "0"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chbNationality
        '
        Me.chbNationality.AutoSize = True
        Me.chbNationality.Location = New System.Drawing.Point(108, 60)
        Me.chbNationality.Name = "chbNationality"
        Me.chbNationality.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbNationality.Size = New System.Drawing.Size(15, 14)
        Me.chbNationality.TabIndex = 523
        Me.chbNationality.UseVisualStyleBackColor = True
        '
        'chbMotherFamily
        '
        Me.chbMotherFamily.AutoSize = True
        Me.chbMotherFamily.Location = New System.Drawing.Point(108, 34)
        Me.chbMotherFamily.Name = "chbMotherFamily"
        Me.chbMotherFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbMotherFamily.Size = New System.Drawing.Size(15, 14)
        Me.chbMotherFamily.TabIndex = 522
        Me.chbMotherFamily.UseVisualStyleBackColor = True
        '
        'chbFatherFamily
        '
        Me.chbFatherFamily.AutoSize = True
        Me.chbFatherFamily.Location = New System.Drawing.Point(108, 9)
        Me.chbFatherFamily.Name = "chbFatherFamily"
        Me.chbFatherFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbFatherFamily.Size = New System.Drawing.Size(15, 14)
        Me.chbFatherFamily.TabIndex = 521
        Me.chbFatherFamily.UseVisualStyleBackColor = True
        '
        'chbGender
        '
        Me.chbGender.AutoSize = True
        Me.chbGender.Location = New System.Drawing.Point(311, 60)
        Me.chbGender.Name = "chbGender"
        Me.chbGender.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbGender.Size = New System.Drawing.Size(15, 14)
        Me.chbGender.TabIndex = 520
        Me.chbGender.UseVisualStyleBackColor = True
        '
        'chbLastName
        '
        Me.chbLastName.AutoSize = True
        Me.chbLastName.Location = New System.Drawing.Point(311, 33)
        Me.chbLastName.Name = "chbLastName"
        Me.chbLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbLastName.Size = New System.Drawing.Size(15, 14)
        Me.chbLastName.TabIndex = 519
        Me.chbLastName.UseVisualStyleBackColor = True
        '
        'chbFirstName
        '
        Me.chbFirstName.AutoSize = True
        Me.chbFirstName.Location = New System.Drawing.Point(311, 8)
        Me.chbFirstName.Name = "chbFirstName"
        Me.chbFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbFirstName.Size = New System.Drawing.Size(15, 14)
        Me.chbFirstName.TabIndex = 38
        Me.chbFirstName.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(123, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 13)
        Me.Label48.TabIndex = 517
        Me.Label48.Text = "مليت :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(326, 59)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(41, 13)
        Me.Label50.TabIndex = 515
        Me.Label50.Text = "جنس :"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(123, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label44.Size = New System.Drawing.Size(46, 13)
        Me.Label44.TabIndex = 513
        Me.Label44.Text = "نام پدر :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(123, 34)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label46.Size = New System.Drawing.Size(53, 13)
        Me.Label46.TabIndex = 511
        Me.Label46.Text = "نام مادر :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(326, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(67, 13)
        Me.Label40.TabIndex = 509
        Me.Label40.Text = "نام متوفي :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(326, 34)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label42.Size = New System.Drawing.Size(82, 13)
        Me.Label42.TabIndex = 507
        Me.Label42.Text = "نام خانوادگي :"
        '
        'pnlPlace
        '
        Me.pnlPlace.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPlace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPlace.Controls.Add(Me.lblLivePlace)
        Me.pnlPlace.Controls.Add(Me.lblDeathPlace)
        Me.pnlPlace.Controls.Add(Me.lblProvinceDeath)
        Me.pnlPlace.Controls.Add(Me.lblCityDeath)
        Me.pnlPlace.Controls.Add(Me.lblProvinceLive)
        Me.pnlPlace.Controls.Add(Me.lblCityLive)
        Me.pnlPlace.Controls.Add(Me.lblProvinceIdentity)
        Me.pnlPlace.Controls.Add(Me.lblCityIdentity)
        Me.pnlPlace.Controls.Add(Me.lblProvince)
        Me.pnlPlace.Controls.Add(Me.lblCity)
        Me.pnlPlace.Controls.Add(Me.chbDeathPlace)
        Me.pnlPlace.Controls.Add(Me.chbCityDeath)
        Me.pnlPlace.Controls.Add(Me.chbCityLive)
        Me.pnlPlace.Controls.Add(Me.chbCityIdentity)
        Me.pnlPlace.Controls.Add(Me.chbCity)
        Me.pnlPlace.Controls.Add(Me.chbLivePlace)
        Me.pnlPlace.Controls.Add(Me.chbProvinceDeath)
        Me.pnlPlace.Controls.Add(Me.chbProvinceLive)
        Me.pnlPlace.Controls.Add(Me.chbProvinceIdentity)
        Me.pnlPlace.Controls.Add(Me.chbProvince)
        Me.pnlPlace.Controls.Add(Me.Label60)
        Me.pnlPlace.Controls.Add(Me.Label62)
        Me.pnlPlace.Controls.Add(Me.Label28)
        Me.pnlPlace.Controls.Add(Me.Label30)
        Me.pnlPlace.Controls.Add(Me.Label24)
        Me.pnlPlace.Controls.Add(Me.Label26)
        Me.pnlPlace.Controls.Add(Me.Label19)
        Me.pnlPlace.Controls.Add(Me.Label21)
        Me.pnlPlace.Controls.Add(Me.Label23)
        Me.pnlPlace.Controls.Add(Me.Label17)
        Me.pnlPlace.Location = New System.Drawing.Point(448, 81)
        Me.pnlPlace.Name = "pnlPlace"
        Me.pnlPlace.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlPlace.Size = New System.Drawing.Size(442, 132)
        Me.pnlPlace.TabIndex = 480
        '
        'lblLivePlace
        '
        Me.lblLivePlace.BackColor = System.Drawing.Color.Gainsboro
        Me.lblLivePlace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLivePlace.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblLivePlace.Location = New System.Drawing.Point(206, 104)
        Me.lblLivePlace.Name = "lblLivePlace"
        Me.lblLivePlace.Size = New System.Drawing.Size(120, 22)
        Me.lblLivePlace.TabIndex = 522
        Me.lblLivePlace.Tag = "0"
        Me.lblLivePlace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeathPlace
        '
        Me.lblDeathPlace.BackColor = System.Drawing.Color.Gainsboro
        Me.lblDeathPlace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathPlace.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathPlace.Location = New System.Drawing.Point(3, 104)
        Me.lblDeathPlace.Name = "lblDeathPlace"
        Me.lblDeathPlace.Size = New System.Drawing.Size(120, 22)
        Me.lblDeathPlace.TabIndex = 520
        Me.lblDeathPlace.Tag = "0"
        Me.lblDeathPlace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvinceDeath
        '
        Me.lblProvinceDeath.BackColor = System.Drawing.Color.Gainsboro
        Me.lblProvinceDeath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvinceDeath.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblProvinceDeath.Location = New System.Drawing.Point(206, 79)
        Me.lblProvinceDeath.Name = "lblProvinceDeath"
        Me.lblProvinceDeath.Size = New System.Drawing.Size(120, 22)
        Me.lblProvinceDeath.TabIndex = 518
        Me.lblProvinceDeath.Tag = "0"
        Me.lblProvinceDeath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCityDeath
        '
        Me.lblCityDeath.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCityDeath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCityDeath.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCityDeath.Location = New System.Drawing.Point(3, 79)
        Me.lblCityDeath.Name = "lblCityDeath"
        Me.lblCityDeath.Size = New System.Drawing.Size(120, 22)
        Me.lblCityDeath.TabIndex = 516
        Me.lblCityDeath.Tag = "0"
        Me.lblCityDeath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvinceLive
        '
        Me.lblProvinceLive.BackColor = System.Drawing.Color.Gainsboro
        Me.lblProvinceLive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvinceLive.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblProvinceLive.Location = New System.Drawing.Point(206, 54)
        Me.lblProvinceLive.Name = "lblProvinceLive"
        Me.lblProvinceLive.Size = New System.Drawing.Size(120, 22)
        Me.lblProvinceLive.TabIndex = 514
        Me.lblProvinceLive.Tag = "0"
        Me.lblProvinceLive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCityLive
        '
        Me.lblCityLive.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCityLive.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCityLive.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCityLive.Location = New System.Drawing.Point(3, 54)
        Me.lblCityLive.Name = "lblCityLive"
        Me.lblCityLive.Size = New System.Drawing.Size(120, 22)
        Me.lblCityLive.TabIndex = 512
        Me.lblCityLive.Tag = "0"
        Me.lblCityLive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvinceIdentity
        '
        Me.lblProvinceIdentity.BackColor = System.Drawing.Color.Gainsboro
        Me.lblProvinceIdentity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvinceIdentity.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblProvinceIdentity.Location = New System.Drawing.Point(206, 29)
        Me.lblProvinceIdentity.Name = "lblProvinceIdentity"
        Me.lblProvinceIdentity.Size = New System.Drawing.Size(120, 22)
        Me.lblProvinceIdentity.TabIndex = 510
        Me.lblProvinceIdentity.Tag = "0"
        Me.lblProvinceIdentity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCityIdentity
        '
        Me.lblCityIdentity.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCityIdentity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCityIdentity.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCityIdentity.Location = New System.Drawing.Point(3, 29)
        Me.lblCityIdentity.Name = "lblCityIdentity"
        Me.lblCityIdentity.Size = New System.Drawing.Size(120, 22)
        Me.lblCityIdentity.TabIndex = 508
        Me.lblCityIdentity.Tag = "0"
        Me.lblCityIdentity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.BackColor = System.Drawing.Color.Gainsboro
        Me.lblProvince.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProvince.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblProvince.Location = New System.Drawing.Point(206, 4)
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Size = New System.Drawing.Size(120, 22)
        Me.lblProvince.TabIndex = 506
        Me.lblProvince.Tag = "0"
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BackColor = System.Drawing.Color.Gainsboro
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCity.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCity.Location = New System.Drawing.Point(3, 4)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(120, 22)
        Me.lblCity.TabIndex = 504
        Me.lblCity.Tag = "0"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chbDeathPlace
        '
        Me.chbDeathPlace.AutoSize = True
        Me.chbDeathPlace.Location = New System.Drawing.Point(108, 109)
        Me.chbDeathPlace.Name = "chbDeathPlace"
        Me.chbDeathPlace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbDeathPlace.Size = New System.Drawing.Size(15, 14)
        Me.chbDeathPlace.TabIndex = 533
        Me.chbDeathPlace.UseVisualStyleBackColor = True
        '
        'chbCityDeath
        '
        Me.chbCityDeath.AutoSize = True
        Me.chbCityDeath.Location = New System.Drawing.Point(108, 84)
        Me.chbCityDeath.Name = "chbCityDeath"
        Me.chbCityDeath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbCityDeath.Size = New System.Drawing.Size(15, 14)
        Me.chbCityDeath.TabIndex = 532
        Me.chbCityDeath.UseVisualStyleBackColor = True
        '
        'chbCityLive
        '
        Me.chbCityLive.AutoSize = True
        Me.chbCityLive.Location = New System.Drawing.Point(108, 58)
        Me.chbCityLive.Name = "chbCityLive"
        Me.chbCityLive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbCityLive.Size = New System.Drawing.Size(15, 14)
        Me.chbCityLive.TabIndex = 531
        Me.chbCityLive.UseVisualStyleBackColor = True
        '
        'chbCityIdentity
        '
        Me.chbCityIdentity.AutoSize = True
        Me.chbCityIdentity.Location = New System.Drawing.Point(108, 34)
        Me.chbCityIdentity.Name = "chbCityIdentity"
        Me.chbCityIdentity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbCityIdentity.Size = New System.Drawing.Size(15, 14)
        Me.chbCityIdentity.TabIndex = 530
        Me.chbCityIdentity.UseVisualStyleBackColor = True
        '
        'chbCity
        '
        Me.chbCity.AutoSize = True
        Me.chbCity.Location = New System.Drawing.Point(108, 8)
        Me.chbCity.Name = "chbCity"
        Me.chbCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbCity.Size = New System.Drawing.Size(15, 14)
        Me.chbCity.TabIndex = 529
        Me.chbCity.UseVisualStyleBackColor = True
        '
        'chbLivePlace
        '
        Me.chbLivePlace.AutoSize = True
        Me.chbLivePlace.Location = New System.Drawing.Point(311, 109)
        Me.chbLivePlace.Name = "chbLivePlace"
        Me.chbLivePlace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbLivePlace.Size = New System.Drawing.Size(15, 14)
        Me.chbLivePlace.TabIndex = 528
        Me.chbLivePlace.UseVisualStyleBackColor = True
        '
        'chbProvinceDeath
        '
        Me.chbProvinceDeath.AutoSize = True
        Me.chbProvinceDeath.Location = New System.Drawing.Point(311, 84)
        Me.chbProvinceDeath.Name = "chbProvinceDeath"
        Me.chbProvinceDeath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbProvinceDeath.Size = New System.Drawing.Size(15, 14)
        Me.chbProvinceDeath.TabIndex = 527
        Me.chbProvinceDeath.UseVisualStyleBackColor = True
        '
        'chbProvinceLive
        '
        Me.chbProvinceLive.AutoSize = True
        Me.chbProvinceLive.Location = New System.Drawing.Point(311, 59)
        Me.chbProvinceLive.Name = "chbProvinceLive"
        Me.chbProvinceLive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbProvinceLive.Size = New System.Drawing.Size(15, 14)
        Me.chbProvinceLive.TabIndex = 526
        Me.chbProvinceLive.UseVisualStyleBackColor = True
        '
        'chbProvinceIdentity
        '
        Me.chbProvinceIdentity.AutoSize = True
        Me.chbProvinceIdentity.Location = New System.Drawing.Point(311, 34)
        Me.chbProvinceIdentity.Name = "chbProvinceIdentity"
        Me.chbProvinceIdentity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbProvinceIdentity.Size = New System.Drawing.Size(15, 14)
        Me.chbProvinceIdentity.TabIndex = 525
        Me.chbProvinceIdentity.UseVisualStyleBackColor = True
        '
        'chbProvince
        '
        Me.chbProvince.AutoSize = True
        Me.chbProvince.Location = New System.Drawing.Point(311, 9)
        Me.chbProvince.Name = "chbProvince"
        Me.chbProvince.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbProvince.Size = New System.Drawing.Size(15, 14)
        Me.chbProvince.TabIndex = 524
        Me.chbProvince.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(326, 109)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label60.Size = New System.Drawing.Size(89, 13)
        Me.Label60.TabIndex = 521
        Me.Label60.Text = "منطقه سكونت :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(123, 109)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label62.Size = New System.Drawing.Size(62, 13)
        Me.Label62.TabIndex = 519
        Me.Label62.Text = "محل فوت :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(326, 84)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(98, 13)
        Me.Label28.TabIndex = 517
        Me.Label28.Text = "محل فوت استان :"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(123, 84)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(66, 13)
        Me.Label30.TabIndex = 515
        Me.Label30.Text = "شهرستان :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(326, 59)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(116, 13)
        Me.Label24.TabIndex = 513
        Me.Label24.Text = "محل سكونت استان :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(123, 59)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(66, 13)
        Me.Label26.TabIndex = 511
        Me.Label26.Text = "شهرستان :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(326, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(103, 13)
        Me.Label19.TabIndex = 509
        Me.Label19.Text = "محل صدور استان :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(123, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(66, 13)
        Me.Label21.TabIndex = 507
        Me.Label21.Text = "شهرستان :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(326, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(95, 13)
        Me.Label23.TabIndex = 505
        Me.Label23.Text = "محل ثبت استان :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(123, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(66, 13)
        Me.Label17.TabIndex = 503
        Me.Label17.Text = "شهرستان :"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(235, 649)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnSearch.Size = New System.Drawing.Size(112, 30)
        Me.btnSearch.TabIndex = 486
        Me.btnSearch.Text = "جستجو"
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel14.Controls.Add(Me.grdDeath)
        Me.Panel14.Controls.Add(Me.Panel1)
        Me.Panel14.Location = New System.Drawing.Point(0, 2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(978, 641)
        Me.Panel14.TabIndex = 485
        '
        'grdDeath
        '
        Me.grdDeath.AllowUserToAddRows = False
        Me.grdDeath.AllowUserToDeleteRows = False
        Me.grdDeath.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDeath.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DeathCode, Me.University, Me.HealthNetwork, Me.SerialCode, Me.RecordDate, Me.HaveIdentity, Me.DeathType, Me.Gender, Me.FirstName, Me.LastName, Me.FatherFamily, Me.MotherFamily, Me.Nationality, Me.IdentityCode, Me.NationalCode, Me.ProvinceIdentity, Me.CityIdentity, Me.BirthDate, Me.DeathDate, Me.AgeInDate, Me.AgeInDay, Me.ProvinceLive, Me.CityLive, Me.LivingType, Me.PostalCode, Me.HomeTel, Me.ProvinceDeath, Me.CityDeath, Me.DeathPlaceType, Me.IsGarbage, Me.DeathCauseCode_1, Me.DeathCauseCode_2, Me.DeathCauseCode_3, Me.DeathCauseCode_M1, Me.DeathCauseCode_M2, Me.DeathCauseICD_1, Me.DeathCauseICD_2, Me.DeathCauseICD_3, Me.DeathCauseICD_M1, Me.DeathCauseICD_M2, Me.DeathCause_1, Me.DeathCause_2, Me.DeathCause_3, Me.DeathCause_M1, Me.DeathCause_M2, Me.DeathCauseDesc, Me.RegistererName, Me.InstituteName, Me.DiagnoseSource, Me.RegistererType, Me.RegistererCode, Me.RegisterDate, Me.BurialAttesterName, Me.BurialAttesterCode, Me.ChangeFlag})
        Me.grdDeath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDeath.Location = New System.Drawing.Point(0, 235)
        Me.grdDeath.Name = "grdDeath"
        Me.grdDeath.ReadOnly = True
        Me.grdDeath.RowHeadersWidth = 20
        Me.grdDeath.Size = New System.Drawing.Size(978, 406)
        Me.grdDeath.TabIndex = 491
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(978, 235)
        Me.Panel1.TabIndex = 490
        '
        'lblFindingCount
        '
        Me.lblFindingCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFindingCount.BackColor = System.Drawing.Color.Gainsboro
        Me.lblFindingCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFindingCount.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblFindingCount.Location = New System.Drawing.Point(59, 655)
        Me.lblFindingCount.Name = "lblFindingCount"
        Me.lblFindingCount.Size = New System.Drawing.Size(74, 22)
        Me.lblFindingCount.TabIndex = 489
        '
        'lblFindingCountCaption
        '
        Me.lblFindingCountCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFindingCountCaption.Location = New System.Drawing.Point(121, 650)
        Me.lblFindingCountCaption.Name = "lblFindingCountCaption"
        Me.lblFindingCountCaption.Size = New System.Drawing.Size(76, 30)
        Me.lblFindingCountCaption.TabIndex = 488
        Me.lblFindingCountCaption.Tag = "0"
        Me.lblFindingCountCaption.Text = "تعداد موارد يافت شده :"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(471, 649)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnDelete.Size = New System.Drawing.Size(112, 30)
        Me.btnDelete.TabIndex = 491
        Me.btnDelete.Text = "حذف"
        '
        'btnRepare
        '
        Me.btnRepare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRepare.Enabled = False
        Me.btnRepare.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnRepare.Location = New System.Drawing.Point(589, 649)
        Me.btnRepare.Name = "btnRepare"
        Me.btnRepare.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnRepare.Size = New System.Drawing.Size(112, 30)
        Me.btnRepare.TabIndex = 492
        Me.btnRepare.Text = "بازيابي ركورد"
        '
        'DeathCode
        '
        Me.DeathCode.HeaderText = "كد متوفي"
        Me.DeathCode.Name = "DeathCode"
        Me.DeathCode.ReadOnly = True
        Me.DeathCode.Width = 80
        '
        'University
        '
        Me.University.HeaderText = "دانشگاه محل ثبت"
        Me.University.Name = "University"
        Me.University.ReadOnly = True
        '
        'HealthNetwork
        '
        Me.HealthNetwork.HeaderText = "مركز شهرستان محل ثبت"
        Me.HealthNetwork.Name = "HealthNetwork"
        Me.HealthNetwork.ReadOnly = True
        '
        'SerialCode
        '
        Me.SerialCode.HeaderText = "سريال متوفي"
        Me.SerialCode.Name = "SerialCode"
        Me.SerialCode.ReadOnly = True
        Me.SerialCode.Width = 80
        '
        'RecordDate
        '
        Me.RecordDate.HeaderText = "تاريخ ثبت"
        Me.RecordDate.Name = "RecordDate"
        Me.RecordDate.ReadOnly = True
        Me.RecordDate.Width = 80
        '
        'HaveIdentity
        '
        Me.HaveIdentity.HeaderText = "وضعيت شناسنامه"
        Me.HaveIdentity.Name = "HaveIdentity"
        Me.HaveIdentity.ReadOnly = True
        Me.HaveIdentity.Width = 80
        '
        'DeathType
        '
        Me.DeathType.HeaderText = "نوع متوفي"
        Me.DeathType.Name = "DeathType"
        Me.DeathType.ReadOnly = True
        Me.DeathType.Width = 80
        '
        'Gender
        '
        Me.Gender.HeaderText = "جنس"
        Me.Gender.Name = "Gender"
        Me.Gender.ReadOnly = True
        Me.Gender.Width = 60
        '
        'FirstName
        '
        Me.FirstName.HeaderText = "نام متوفي"
        Me.FirstName.Name = "FirstName"
        Me.FirstName.ReadOnly = True
        '
        'LastName
        '
        Me.LastName.HeaderText = "نام خانوادگي متوفي"
        Me.LastName.Name = "LastName"
        Me.LastName.ReadOnly = True
        '
        'FatherFamily
        '
        Me.FatherFamily.HeaderText = "نام و نام خانوادگي پدر"
        Me.FatherFamily.Name = "FatherFamily"
        Me.FatherFamily.ReadOnly = True
        '
        'MotherFamily
        '
        Me.MotherFamily.HeaderText = "نام و نام خانوادگي مادر"
        Me.MotherFamily.Name = "MotherFamily"
        Me.MotherFamily.ReadOnly = True
        '
        'Nationality
        '
        Me.Nationality.HeaderText = "مليت"
        Me.Nationality.Name = "Nationality"
        Me.Nationality.ReadOnly = True
        Me.Nationality.Width = 80
        '
        'IdentityCode
        '
        Me.IdentityCode.HeaderText = "شماره شناسنامه"
        Me.IdentityCode.Name = "IdentityCode"
        Me.IdentityCode.ReadOnly = True
        '
        'NationalCode
        '
        Me.NationalCode.HeaderText = "شماره ملي"
        Me.NationalCode.Name = "NationalCode"
        Me.NationalCode.ReadOnly = True
        Me.NationalCode.Width = 80
        '
        'ProvinceIdentity
        '
        Me.ProvinceIdentity.HeaderText = "استان محل تولد"
        Me.ProvinceIdentity.Name = "ProvinceIdentity"
        Me.ProvinceIdentity.ReadOnly = True
        '
        'CityIdentity
        '
        Me.CityIdentity.HeaderText = "شهرستان محل تولد"
        Me.CityIdentity.Name = "CityIdentity"
        Me.CityIdentity.ReadOnly = True
        '
        'BirthDate
        '
        Me.BirthDate.HeaderText = "تاريخ تولد"
        Me.BirthDate.Name = "BirthDate"
        Me.BirthDate.ReadOnly = True
        Me.BirthDate.Width = 80
        '
        'DeathDate
        '
        Me.DeathDate.HeaderText = "تاريخ فوت"
        Me.DeathDate.Name = "DeathDate"
        Me.DeathDate.ReadOnly = True
        Me.DeathDate.Width = 80
        '
        'AgeInDate
        '
        Me.AgeInDate.HeaderText = "سن متوفي"
        Me.AgeInDate.Name = "AgeInDate"
        Me.AgeInDate.ReadOnly = True
        Me.AgeInDate.Width = 80
        '
        'AgeInDay
        '
        Me.AgeInDay.HeaderText = "سن به روز"
        Me.AgeInDay.Name = "AgeInDay"
        Me.AgeInDay.ReadOnly = True
        '
        'ProvinceLive
        '
        Me.ProvinceLive.HeaderText = "استان محل سكونت"
        Me.ProvinceLive.Name = "ProvinceLive"
        Me.ProvinceLive.ReadOnly = True
        '
        'CityLive
        '
        Me.CityLive.HeaderText = "شهرستان محل سكونت"
        Me.CityLive.Name = "CityLive"
        Me.CityLive.ReadOnly = True
        '
        'LivingType
        '
        Me.LivingType.HeaderText = "منطقه سكونت"
        Me.LivingType.Name = "LivingType"
        Me.LivingType.ReadOnly = True
        '
        'PostalCode
        '
        Me.PostalCode.HeaderText = "كد پستي"
        Me.PostalCode.Name = "PostalCode"
        Me.PostalCode.ReadOnly = True
        '
        'HomeTel
        '
        Me.HomeTel.HeaderText = "تلفن ثابت"
        Me.HomeTel.Name = "HomeTel"
        Me.HomeTel.ReadOnly = True
        '
        'ProvinceDeath
        '
        Me.ProvinceDeath.HeaderText = "استان محل فوت"
        Me.ProvinceDeath.Name = "ProvinceDeath"
        Me.ProvinceDeath.ReadOnly = True
        '
        'CityDeath
        '
        Me.CityDeath.HeaderText = "شهرستان محل فوت"
        Me.CityDeath.Name = "CityDeath"
        Me.CityDeath.ReadOnly = True
        '
        'DeathPlaceType
        '
        Me.DeathPlaceType.HeaderText = "نوع محل فوت"
        Me.DeathPlaceType.Name = "DeathPlaceType"
        Me.DeathPlaceType.ReadOnly = True
        '
        'IsGarbage
        '
        Me.IsGarbage.HeaderText = "كد پوچ"
        Me.IsGarbage.Name = "IsGarbage"
        Me.IsGarbage.ReadOnly = True
        '
        'DeathCauseCode_1
        '
        Me.DeathCauseCode_1.HeaderText = "كد علت فوت زمينه اي"
        Me.DeathCauseCode_1.Name = "DeathCauseCode_1"
        Me.DeathCauseCode_1.ReadOnly = True
        Me.DeathCauseCode_1.Visible = False
        '
        'DeathCauseCode_2
        '
        Me.DeathCauseCode_2.HeaderText = "كد علت فوت واسط"
        Me.DeathCauseCode_2.Name = "DeathCauseCode_2"
        Me.DeathCauseCode_2.ReadOnly = True
        Me.DeathCauseCode_2.Visible = False
        '
        'DeathCauseCode_3
        '
        Me.DeathCauseCode_3.HeaderText = "كد علت فوت فوري"
        Me.DeathCauseCode_3.Name = "DeathCauseCode_3"
        Me.DeathCauseCode_3.ReadOnly = True
        Me.DeathCauseCode_3.Visible = False
        '
        'DeathCauseCode_M1
        '
        Me.DeathCauseCode_M1.HeaderText = "كد علت فوت مادري زمينه اي"
        Me.DeathCauseCode_M1.Name = "DeathCauseCode_M1"
        Me.DeathCauseCode_M1.ReadOnly = True
        Me.DeathCauseCode_M1.Visible = False
        '
        'DeathCauseCode_M2
        '
        Me.DeathCauseCode_M2.HeaderText = "كد علت فوت مادري واسط"
        Me.DeathCauseCode_M2.Name = "DeathCauseCode_M2"
        Me.DeathCauseCode_M2.ReadOnly = True
        Me.DeathCauseCode_M2.Visible = False
        '
        'DeathCauseICD_1
        '
        Me.DeathCauseICD_1.HeaderText = "كد ICD زمينه اي"
        Me.DeathCauseICD_1.Name = "DeathCauseICD_1"
        Me.DeathCauseICD_1.ReadOnly = True
        '
        'DeathCauseICD_2
        '
        Me.DeathCauseICD_2.HeaderText = "كد ICD واسط"
        Me.DeathCauseICD_2.Name = "DeathCauseICD_2"
        Me.DeathCauseICD_2.ReadOnly = True
        '
        'DeathCauseICD_3
        '
        Me.DeathCauseICD_3.HeaderText = "كد ICD فوري"
        Me.DeathCauseICD_3.Name = "DeathCauseICD_3"
        Me.DeathCauseICD_3.ReadOnly = True
        '
        'DeathCauseICD_M1
        '
        Me.DeathCauseICD_M1.HeaderText = "كد ICD مادري زمينه اي"
        Me.DeathCauseICD_M1.Name = "DeathCauseICD_M1"
        Me.DeathCauseICD_M1.ReadOnly = True
        '
        'DeathCauseICD_M2
        '
        Me.DeathCauseICD_M2.HeaderText = "كد ICD مادري واسط"
        Me.DeathCauseICD_M2.Name = "DeathCauseICD_M2"
        Me.DeathCauseICD_M2.ReadOnly = True
        '
        'DeathCause_1
        '
        Me.DeathCause_1.HeaderText = "علت فوت زمينه اي "
        Me.DeathCause_1.Name = "DeathCause_1"
        Me.DeathCause_1.ReadOnly = True
        Me.DeathCause_1.Width = 200
        '
        'DeathCause_2
        '
        Me.DeathCause_2.HeaderText = "علت فوت واسط"
        Me.DeathCause_2.Name = "DeathCause_2"
        Me.DeathCause_2.ReadOnly = True
        '
        'DeathCause_3
        '
        Me.DeathCause_3.HeaderText = "علت فوت فوري"
        Me.DeathCause_3.Name = "DeathCause_3"
        Me.DeathCause_3.ReadOnly = True
        '
        'DeathCause_M1
        '
        Me.DeathCause_M1.HeaderText = "علت  فوت مادري زمينه اي"
        Me.DeathCause_M1.Name = "DeathCause_M1"
        Me.DeathCause_M1.ReadOnly = True
        '
        'DeathCause_M2
        '
        Me.DeathCause_M2.HeaderText = "علت فوت مادري فوري"
        Me.DeathCause_M2.Name = "DeathCause_M2"
        Me.DeathCause_M2.ReadOnly = True
        '
        'DeathCauseDesc
        '
        Me.DeathCauseDesc.HeaderText = "توضيحات فوت"
        Me.DeathCauseDesc.Name = "DeathCauseDesc"
        Me.DeathCauseDesc.ReadOnly = True
        '
        'RegistererName
        '
        Me.RegistererName.HeaderText = "اعلام يا صادركننده گواهي"
        Me.RegistererName.Name = "RegistererName"
        Me.RegistererName.ReadOnly = True
        '
        'InstituteName
        '
        Me.InstituteName.HeaderText = "نام موسسه"
        Me.InstituteName.Name = "InstituteName"
        Me.InstituteName.ReadOnly = True
        '
        'DiagnoseSource
        '
        Me.DiagnoseSource.HeaderText = "منبع تشخيص"
        Me.DiagnoseSource.Name = "DiagnoseSource"
        Me.DiagnoseSource.ReadOnly = True
        '
        'RegistererType
        '
        Me.RegistererType.HeaderText = "صادر كننده جواز دفن"
        Me.RegistererType.Name = "RegistererType"
        Me.RegistererType.ReadOnly = True
        '
        'RegistererCode
        '
        Me.RegistererCode.HeaderText = "نظام پزشكي"
        Me.RegistererCode.Name = "RegistererCode"
        Me.RegistererCode.ReadOnly = True
        '
        'RegisterDate
        '
        Me.RegisterDate.HeaderText = "تاريخ گواهي"
        Me.RegisterDate.Name = "RegisterDate"
        Me.RegisterDate.ReadOnly = True
        '
        'BurialAttesterName
        '
        Me.BurialAttesterName.HeaderText = "نام پزشك"
        Me.BurialAttesterName.Name = "BurialAttesterName"
        Me.BurialAttesterName.ReadOnly = True
        '
        'BurialAttesterCode
        '
        Me.BurialAttesterCode.HeaderText = "كد پزشك"
        Me.BurialAttesterCode.Name = "BurialAttesterCode"
        Me.BurialAttesterCode.ReadOnly = True
        Me.BurialAttesterCode.Width = 80
        '
        'ChangeFlag
        '
        Me.ChangeFlag.HeaderText = "ارسال داده"
        Me.ChangeFlag.Name = "ChangeFlag"
        Me.ChangeFlag.ReadOnly = True
        Me.ChangeFlag.Width = 80
        '
        'frmHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 689)
        Me.Controls.Add(Me.btnRepare)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFindingCount)
        Me.Controls.Add(Me.lblFindingCountCaption)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.btnSize)
        Me.Controls.Add(Me.btnSearchAll)
        Me.Controls.Add(Me.btnEdit)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmHistory"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فرم سوابق مراجعات"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlDate.ResumeLayout(False)
        Me.pnlDate.PerformLayout()
        CType(Me.nudDateUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCouse.ResumeLayout(False)
        Me.pnlCouse.PerformLayout()
        Me.pnlCertificate.ResumeLayout(False)
        Me.pnlCertificate.PerformLayout()
        Me.pnlCertify.ResumeLayout(False)
        Me.pnlCertify.PerformLayout()
        Me.pnlSelectDate.ResumeLayout(False)
        Me.pnlSelectDate.PerformLayout()
        Me.pnlCode.ResumeLayout(False)
        Me.pnlCode.PerformLayout()
        Me.pnlName.ResumeLayout(False)
        Me.pnlName.PerformLayout()
        Me.pnlPlace.ResumeLayout(False)
        Me.pnlPlace.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.grdDeath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
