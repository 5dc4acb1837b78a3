Partial Class frmDeathRecord
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeathRecord))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.nudRegisterDateUpDown = New System.Windows.Forms.NumericUpDown()
        Me.pnlDate = New System.Windows.Forms.Panel()
        Me.txtRegisterDate = New System.Windows.Forms.MaskedTextBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlToDate = New System.Windows.Forms.Panel()
        Me.txtToDate = New System.Windows.Forms.MaskedTextBox()
        Me.nudToDateUpDown = New System.Windows.Forms.NumericUpDown()
        Me.pnlFromDate = New System.Windows.Forms.Panel()
        Me.txtFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.nudFromDateUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.cmbAge = New System.Windows.Forms.ComboBox()
        Me.pnlBirthDateAge = New System.Windows.Forms.Panel()
        Me.pnlAge = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.nudAgeDay = New System.Windows.Forms.NumericUpDown()
        Me.nudAgeMounth = New System.Windows.Forms.NumericUpDown()
        Me.nudAgeYear = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.grpGeneral = New System.Windows.Forms.GroupBox()
        Me.txtNationalCode = New System.Windows.Forms.MaskedTextBox()
        Me.txtMotherName = New System.Windows.Forms.TextBox()
        Me.txtMotherFamily = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFatherFamily = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbGender = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbNationality = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.grpIdentity = New System.Windows.Forms.GroupBox()
        Me.txtIdentityCode = New System.Windows.Forms.MaskedTextBox()
        Me.btnCityIdentity = New System.Windows.Forms.Button()
        Me.cmbCityIdentity = New System.Windows.Forms.ComboBox()
        Me.cmbProvinceIdentity = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.grpId = New System.Windows.Forms.GroupBox()
        Me.txtDeathSerialCode = New System.Windows.Forms.MaskedTextBox()
        Me.cmbIdentity = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDeathType = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblRecordDate = New System.Windows.Forms.Label()
        Me.lblChangeFlag = New System.Windows.Forms.Label()
        Me.grpLive = New System.Windows.Forms.GroupBox()
        Me.lblRuralUrbanName = New System.Windows.Forms.Label()
        Me.lblLivingType = New System.Windows.Forms.Label()
        Me.cmbVillageLive = New System.Windows.Forms.ComboBox()
        Me.cmbDistrictLive = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtHomeTel = New System.Windows.Forms.MaskedTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPostalCode = New System.Windows.Forms.MaskedTextBox()
        Me.btnCityLive = New System.Windows.Forms.Button()
        Me.cmbProvinceLive = New System.Windows.Forms.ComboBox()
        Me.cmbCityLive = New System.Windows.Forms.ComboBox()
        Me.cmbLivingType = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblVillageName = New System.Windows.Forms.Label()
        Me.cmbTownLive = New System.Windows.Forms.ComboBox()
        Me.cmbRuralAreaLive = New System.Windows.Forms.ComboBox()
        Me.grpDeath = New System.Windows.Forms.GroupBox()
        Me.btnCityDeath = New System.Windows.Forms.Button()
        Me.cmbCityDeath = New System.Windows.Forms.ComboBox()
        Me.cmbProvinceDeath = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbDeathPlaceType = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpCause = New System.Windows.Forms.GroupBox()
        Me.btnDeathCause_M1 = New System.Windows.Forms.Button()
        Me.lblDeathCause_M1 = New System.Windows.Forms.Label()
        Me.btnDeathCause_M2 = New System.Windows.Forms.Button()
        Me.lblDeathCause_M2 = New System.Windows.Forms.Label()
        Me.btnDeathCause_1 = New System.Windows.Forms.Button()
        Me.lblDeathCause_1 = New System.Windows.Forms.Label()
        Me.btnDeathCause_2 = New System.Windows.Forms.Button()
        Me.lblDeathCause_2 = New System.Windows.Forms.Label()
        Me.txtDeathCauseDesc = New System.Windows.Forms.TextBox()
        Me.btnDeathCause_3 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblDeathCause_3 = New System.Windows.Forms.Label()
        Me.grpRegisterer = New System.Windows.Forms.GroupBox()
        Me.txtRegistererCode = New System.Windows.Forms.MaskedTextBox()
        Me.txtRegistererName = New System.Windows.Forms.TextBox()
        Me.txtRegistererFamily = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbRegistererType = New System.Windows.Forms.ComboBox()
        Me.cmbDiagnoseSource = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtInstituteName = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblRegistererCode = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.grpBurialAttester = New System.Windows.Forms.GroupBox()
        Me.btnBurialAttesterCode = New System.Windows.Forms.Button()
        Me.txtBurialAttesterCode = New System.Windows.Forms.MaskedTextBox()
        Me.txtBurialAttesterName = New System.Windows.Forms.TextBox()
        Me.txtBurialAttesterFamily = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbCityList = New System.Windows.Forms.ComboBox()
        Me.lblHealthNetwork = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblUniversity = New System.Windows.Forms.Label()
        Me.lblDefaultProvince = New System.Windows.Forms.Label()
        Me.lblGUIDCode = New System.Windows.Forms.Label()
        Me.lblHospital = New System.Windows.Forms.Label()
        Me.lblHospitalCaption = New System.Windows.Forms.Label()
        CType(Me.nudRegisterDateUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDate.SuspendLayout()
        Me.pnlToDate.SuspendLayout()
        CType(Me.nudToDateUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFromDate.SuspendLayout()
        CType(Me.nudFromDateUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDate.SuspendLayout()
        Me.pnlBirthDateAge.SuspendLayout()
        Me.pnlAge.SuspendLayout()
        CType(Me.nudAgeDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAgeMounth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAgeYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGeneral.SuspendLayout()
        Me.grpIdentity.SuspendLayout()
        Me.grpId.SuspendLayout()
        Me.grpLive.SuspendLayout()
        Me.grpDeath.SuspendLayout()
        Me.grpCause.SuspendLayout()
        Me.grpRegisterer.SuspendLayout()
        Me.grpBurialAttester.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 444
        Me.Label1.Text = "شماره شناسنامه :"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSave.Location = New System.Drawing.Point(707, 587)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnSave.Size = New System.Drawing.Size(150, 30)
        Me.btnSave.TabIndex = 60
        Me.btnSave.Tag = "SAVE"
        Me.btnSave.Text = "ذخيره"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(341, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 451
        Me.Label11.Text = "نام پدر :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(592, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 453
        Me.Label12.Text = "نام خانوادگي :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Location = New System.Drawing.Point(850, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(67, 13)
        Me.Label19.TabIndex = 470
        Me.Label19.Text = "نام متوفي :"
        '
        'nudRegisterDateUpDown
        '
        Me.nudRegisterDateUpDown.Location = New System.Drawing.Point(2, 2)
        Me.nudRegisterDateUpDown.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudRegisterDateUpDown.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudRegisterDateUpDown.Name = "nudRegisterDateUpDown"
        Me.nudRegisterDateUpDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.nudRegisterDateUpDown.Size = New System.Drawing.Size(32, 21)
        Me.nudRegisterDateUpDown.TabIndex = 52
        '
        'pnlDate
        '
        Me.pnlDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlDate.Controls.Add(Me.txtRegisterDate)
        Me.pnlDate.Controls.Add(Me.nudRegisterDateUpDown)
        Me.pnlDate.Location = New System.Drawing.Point(20, 48)
        Me.pnlDate.Name = "pnlDate"
        Me.pnlDate.Size = New System.Drawing.Size(95, 24)
        Me.pnlDate.TabIndex = 443
        '
        'txtRegisterDate
        '
        Me.txtRegisterDate.Location = New System.Drawing.Point(18, 2)
        Me.txtRegisterDate.Mask = "0000/00/00"
        Me.txtRegisterDate.Name = "txtRegisterDate"
        Me.txtRegisterDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRegisterDate.Size = New System.Drawing.Size(75, 21)
        Me.txtRegisterDate.TabIndex = 508
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnNew.Location = New System.Drawing.Point(524, 587)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnNew.Size = New System.Drawing.Size(74, 30)
        Me.btnNew.TabIndex = 61
        Me.btnNew.Text = "جديد"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(448, 587)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(74, 30)
        Me.btnDelete.TabIndex = 62
        Me.btnDelete.Text = "حذف"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHistory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnHistory.Location = New System.Drawing.Point(199, 586)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnHistory.Size = New System.Drawing.Size(152, 30)
        Me.btnHistory.TabIndex = 63
        Me.btnHistory.Text = "سوابق"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(342, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 482
        Me.Label2.Text = "جنس :"
        '
        'pnlToDate
        '
        Me.pnlToDate.Controls.Add(Me.txtToDate)
        Me.pnlToDate.Controls.Add(Me.nudToDateUpDown)
        Me.pnlToDate.Location = New System.Drawing.Point(495, 24)
        Me.pnlToDate.Name = "pnlToDate"
        Me.pnlToDate.Size = New System.Drawing.Size(95, 25)
        Me.pnlToDate.TabIndex = 488
        '
        'txtToDate
        '
        Me.txtToDate.Location = New System.Drawing.Point(18, 2)
        Me.txtToDate.Mask = "0000/00/00"
        Me.txtToDate.Name = "txtToDate"
        Me.txtToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtToDate.Size = New System.Drawing.Size(75, 21)
        Me.txtToDate.TabIndex = 492
        '
        'nudToDateUpDown
        '
        Me.nudToDateUpDown.Location = New System.Drawing.Point(2, 2)
        Me.nudToDateUpDown.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudToDateUpDown.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudToDateUpDown.Name = "nudToDateUpDown"
        Me.nudToDateUpDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.nudToDateUpDown.Size = New System.Drawing.Size(32, 21)
        Me.nudToDateUpDown.TabIndex = 22
        '
        'pnlFromDate
        '
        Me.pnlFromDate.Controls.Add(Me.txtFromDate)
        Me.pnlFromDate.Controls.Add(Me.nudFromDateUpDown)
        Me.pnlFromDate.Location = New System.Drawing.Point(753, 24)
        Me.pnlFromDate.Name = "pnlFromDate"
        Me.pnlFromDate.Size = New System.Drawing.Size(95, 25)
        Me.pnlFromDate.TabIndex = 487
        '
        'txtFromDate
        '
        Me.txtFromDate.Location = New System.Drawing.Point(18, 2)
        Me.txtFromDate.Mask = "0000/00/00"
        Me.txtFromDate.Name = "txtFromDate"
        Me.txtFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFromDate.Size = New System.Drawing.Size(75, 21)
        Me.txtFromDate.TabIndex = 491
        '
        'nudFromDateUpDown
        '
        Me.nudFromDateUpDown.Location = New System.Drawing.Point(2, 2)
        Me.nudFromDateUpDown.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudFromDateUpDown.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudFromDateUpDown.Name = "nudFromDateUpDown"
        Me.nudFromDateUpDown.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.nudFromDateUpDown.Size = New System.Drawing.Size(32, 21)
        Me.nudFromDateUpDown.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(591, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 485
        Me.Label9.Text = "تاريخ فوت :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(851, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 486
        Me.Label10.Text = "تاريخ تولد :"
        '
        'grpDate
        '
        Me.grpDate.BackColor = System.Drawing.Color.SkyBlue
        Me.grpDate.Controls.Add(Me.cmbAge)
        Me.grpDate.Controls.Add(Me.pnlBirthDateAge)
        Me.grpDate.Controls.Add(Me.pnlToDate)
        Me.grpDate.Controls.Add(Me.pnlFromDate)
        Me.grpDate.Controls.Add(Me.Label9)
        Me.grpDate.Controls.Add(Me.Label10)
        Me.grpDate.Location = New System.Drawing.Point(8, 200)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(974, 53)
        Me.grpDate.TabIndex = 93
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "تاريخ :"
        '
        'cmbAge
        '
        Me.cmbAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAge.FormattingEnabled = True
        Me.cmbAge.Items.AddRange(New Object() {": سن", ": سن تقريبي"})
        Me.cmbAge.Location = New System.Drawing.Point(343, 25)
        Me.cmbAge.Name = "cmbAge"
        Me.cmbAge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAge.Size = New System.Drawing.Size(92, 21)
        Me.cmbAge.TabIndex = 490
        '
        'pnlBirthDateAge
        '
        Me.pnlBirthDateAge.Controls.Add(Me.pnlAge)
        Me.pnlBirthDateAge.Controls.Add(Me.Label20)
        Me.pnlBirthDateAge.Controls.Add(Me.Label21)
        Me.pnlBirthDateAge.Controls.Add(Me.Label22)
        Me.pnlBirthDateAge.Enabled = False
        Me.pnlBirthDateAge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.pnlBirthDateAge.Location = New System.Drawing.Point(181, 10)
        Me.pnlBirthDateAge.Name = "pnlBirthDateAge"
        Me.pnlBirthDateAge.Size = New System.Drawing.Size(235, 37)
        Me.pnlBirthDateAge.TabIndex = 489
        Me.pnlBirthDateAge.Tag = ""
        '
        'pnlAge
        '
        Me.pnlAge.Controls.Add(Me.Label5)
        Me.pnlAge.Controls.Add(Me.Label4)
        Me.pnlAge.Controls.Add(Me.Label17)
        Me.pnlAge.Controls.Add(Me.Label18)
        Me.pnlAge.Controls.Add(Me.nudAgeDay)
        Me.pnlAge.Controls.Add(Me.nudAgeMounth)
        Me.pnlAge.Controls.Add(Me.nudAgeYear)
        Me.pnlAge.Location = New System.Drawing.Point(0, 14)
        Me.pnlAge.Name = "pnlAge"
        Me.pnlAge.Size = New System.Drawing.Size(160, 24)
        Me.pnlAge.TabIndex = 0
        Me.pnlAge.Tag = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(52, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 491
        Me.Label5.Text = "/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(106, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 490
        Me.Label4.Text = "/"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.Location = New System.Drawing.Point(110, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(8, 16)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "+"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.Location = New System.Drawing.Point(56, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(8, 16)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "+"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nudAgeDay
        '
        Me.nudAgeDay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.nudAgeDay.Location = New System.Drawing.Point(120, 0)
        Me.nudAgeDay.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudAgeDay.Name = "nudAgeDay"
        Me.nudAgeDay.Size = New System.Drawing.Size(40, 23)
        Me.nudAgeDay.TabIndex = 26
        '
        'nudAgeMounth
        '
        Me.nudAgeMounth.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.nudAgeMounth.Location = New System.Drawing.Point(66, 0)
        Me.nudAgeMounth.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nudAgeMounth.Name = "nudAgeMounth"
        Me.nudAgeMounth.Size = New System.Drawing.Size(40, 23)
        Me.nudAgeMounth.TabIndex = 27
        '
        'nudAgeYear
        '
        Me.nudAgeYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.nudAgeYear.Location = New System.Drawing.Point(0, 0)
        Me.nudAgeYear.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudAgeYear.Name = "nudAgeYear"
        Me.nudAgeYear.Size = New System.Drawing.Size(52, 23)
        Me.nudAgeYear.TabIndex = 28
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(120, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 16)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "روز"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(65, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 16)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "ماه"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 16)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "سال"
        '
        'grpGeneral
        '
        Me.grpGeneral.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpGeneral.Controls.Add(Me.txtNationalCode)
        Me.grpGeneral.Controls.Add(Me.txtMotherName)
        Me.grpGeneral.Controls.Add(Me.txtMotherFamily)
        Me.grpGeneral.Controls.Add(Me.Label7)
        Me.grpGeneral.Controls.Add(Me.txtFatherFamily)
        Me.grpGeneral.Controls.Add(Me.Label16)
        Me.grpGeneral.Controls.Add(Me.cmbGender)
        Me.grpGeneral.Controls.Add(Me.Label2)
        Me.grpGeneral.Controls.Add(Me.Label48)
        Me.grpGeneral.Controls.Add(Me.txtLastName)
        Me.grpGeneral.Controls.Add(Me.txtFatherName)
        Me.grpGeneral.Controls.Add(Me.txtFirstName)
        Me.grpGeneral.Controls.Add(Me.Label13)
        Me.grpGeneral.Controls.Add(Me.Label19)
        Me.grpGeneral.Controls.Add(Me.Label12)
        Me.grpGeneral.Controls.Add(Me.Label11)
        Me.grpGeneral.Location = New System.Drawing.Point(8, 87)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(974, 70)
        Me.grpGeneral.TabIndex = 91
        Me.grpGeneral.TabStop = False
        Me.grpGeneral.Text = "مشخصات هويتي متوفي :"
        '
        'txtNationalCode
        '
        Me.txtNationalCode.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtNationalCode.Location = New System.Drawing.Point(15, 44)
        Me.txtNationalCode.Mask = "000-000000-0"
        Me.txtNationalCode.Name = "txtNationalCode"
        Me.txtNationalCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNationalCode.Size = New System.Drawing.Size(100, 21)
        Me.txtNationalCode.TabIndex = 13
        '
        'txtMotherName
        '
        Me.txtMotherName.Location = New System.Drawing.Point(698, 44)
        Me.txtMotherName.MaxLength = 30
        Me.txtMotherName.Name = "txtMotherName"
        Me.txtMotherName.Size = New System.Drawing.Size(150, 21)
        Me.txtMotherName.TabIndex = 10
        '
        'txtMotherFamily
        '
        Me.txtMotherFamily.Location = New System.Drawing.Point(440, 44)
        Me.txtMotherFamily.MaxLength = 30
        Me.txtMotherFamily.Name = "txtMotherFamily"
        Me.txtMotherFamily.Size = New System.Drawing.Size(150, 21)
        Me.txtMotherFamily.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(592, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 506
        Me.Label7.Text = "خانوادگي مادر :"
        '
        'txtFatherFamily
        '
        Me.txtFatherFamily.Location = New System.Drawing.Point(15, 16)
        Me.txtFatherFamily.MaxLength = 30
        Me.txtFatherFamily.Name = "txtFatherFamily"
        Me.txtFatherFamily.Size = New System.Drawing.Size(100, 21)
        Me.txtFatherFamily.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(116, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(100, 13)
        Me.Label16.TabIndex = 505
        Me.Label16.Text = "نام خانوادگي پدر :"
        '
        'cmbGender
        '
        Me.cmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGender.FormattingEnabled = True
        Me.cmbGender.Location = New System.Drawing.Point(240, 44)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(100, 21)
        Me.cmbGender.TabIndex = 12
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(850, 46)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label48.Size = New System.Drawing.Size(53, 13)
        Me.Label48.TabIndex = 500
        Me.Label48.Text = "نام مادر :"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(440, 16)
        Me.txtLastName.MaxLength = 30
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(150, 21)
        Me.txtLastName.TabIndex = 5
        '
        'txtFatherName
        '
        Me.txtFatherName.Location = New System.Drawing.Point(239, 16)
        Me.txtFatherName.MaxLength = 30
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(102, 21)
        Me.txtFatherName.TabIndex = 6
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(698, 16)
        Me.txtFirstName.MaxLength = 30
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(150, 21)
        Me.txtFirstName.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(115, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 475
        Me.Label13.Text = "شماره ملي :"
        '
        'cmbNationality
        '
        Me.cmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNationality.FormattingEnabled = True
        Me.cmbNationality.Location = New System.Drawing.Point(15, 16)
        Me.cmbNationality.Name = "cmbNationality"
        Me.cmbNationality.Size = New System.Drawing.Size(100, 21)
        Me.cmbNationality.TabIndex = 4
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Maroon
        Me.Label49.Location = New System.Drawing.Point(117, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label49.Size = New System.Drawing.Size(39, 13)
        Me.Label49.TabIndex = 502
        Me.Label49.Text = "مليت :"
        '
        'grpIdentity
        '
        Me.grpIdentity.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpIdentity.Controls.Add(Me.txtIdentityCode)
        Me.grpIdentity.Controls.Add(Me.btnCityIdentity)
        Me.grpIdentity.Controls.Add(Me.cmbCityIdentity)
        Me.grpIdentity.Controls.Add(Me.cmbProvinceIdentity)
        Me.grpIdentity.Controls.Add(Me.Label38)
        Me.grpIdentity.Controls.Add(Me.Label1)
        Me.grpIdentity.Location = New System.Drawing.Point(8, 156)
        Me.grpIdentity.Name = "grpIdentity"
        Me.grpIdentity.Size = New System.Drawing.Size(974, 44)
        Me.grpIdentity.TabIndex = 92
        Me.grpIdentity.TabStop = False
        Me.grpIdentity.Text = "صدور شناسنامه :"
        '
        'txtIdentityCode
        '
        Me.txtIdentityCode.Location = New System.Drawing.Point(15, 15)
        Me.txtIdentityCode.Mask = "000000"
        Me.txtIdentityCode.Name = "txtIdentityCode"
        Me.txtIdentityCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIdentityCode.Size = New System.Drawing.Size(100, 21)
        Me.txtIdentityCode.TabIndex = 20
        '
        'btnCityIdentity
        '
        Me.btnCityIdentity.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCityIdentity.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCityIdentity.Location = New System.Drawing.Point(591, 15)
        Me.btnCityIdentity.Name = "btnCityIdentity"
        Me.btnCityIdentity.Size = New System.Drawing.Size(75, 23)
        Me.btnCityIdentity.TabIndex = 17
        Me.btnCityIdentity.Text = "شهرستان :"
        Me.btnCityIdentity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCityIdentity.UseVisualStyleBackColor = False
        '
        'cmbCityIdentity
        '
        Me.cmbCityIdentity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCityIdentity.FormattingEnabled = True
        Me.cmbCityIdentity.Location = New System.Drawing.Point(440, 16)
        Me.cmbCityIdentity.Name = "cmbCityIdentity"
        Me.cmbCityIdentity.Size = New System.Drawing.Size(150, 21)
        Me.cmbCityIdentity.TabIndex = 18
        '
        'cmbProvinceIdentity
        '
        Me.cmbProvinceIdentity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvinceIdentity.FormattingEnabled = True
        Me.cmbProvinceIdentity.Location = New System.Drawing.Point(698, 17)
        Me.cmbProvinceIdentity.Name = "cmbProvinceIdentity"
        Me.cmbProvinceIdentity.Size = New System.Drawing.Size(150, 21)
        Me.cmbProvinceIdentity.TabIndex = 16
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(850, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(64, 13)
        Me.Label38.TabIndex = 491
        Me.Label38.Text = "نام استان :"
        '
        'grpId
        '
        Me.grpId.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpId.Controls.Add(Me.txtDeathSerialCode)
        Me.grpId.Controls.Add(Me.cmbIdentity)
        Me.grpId.Controls.Add(Me.Label3)
        Me.grpId.Controls.Add(Me.cmbDeathType)
        Me.grpId.Controls.Add(Me.Label45)
        Me.grpId.Controls.Add(Me.cmbNationality)
        Me.grpId.Controls.Add(Me.Label49)
        Me.grpId.Controls.Add(Me.Label43)
        Me.grpId.Location = New System.Drawing.Point(8, 41)
        Me.grpId.Name = "grpId"
        Me.grpId.Size = New System.Drawing.Size(974, 49)
        Me.grpId.TabIndex = 90
        Me.grpId.TabStop = False
        Me.grpId.Text = "شناسه متوفي :"
        '
        'txtDeathSerialCode
        '
        Me.txtDeathSerialCode.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtDeathSerialCode.Location = New System.Drawing.Point(750, 18)
        Me.txtDeathSerialCode.Mask = "000-000000"
        Me.txtDeathSerialCode.Name = "txtDeathSerialCode"
        Me.txtDeathSerialCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDeathSerialCode.Size = New System.Drawing.Size(100, 21)
        Me.txtDeathSerialCode.TabIndex = 1
        '
        'cmbIdentity
        '
        Me.cmbIdentity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIdentity.FormattingEnabled = True
        Me.cmbIdentity.Location = New System.Drawing.Point(441, 16)
        Me.cmbIdentity.Name = "cmbIdentity"
        Me.cmbIdentity.Size = New System.Drawing.Size(150, 21)
        Me.cmbIdentity.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(592, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 494
        Me.Label3.Text = "وضعيت شناسنامه :"
        '
        'cmbDeathType
        '
        Me.cmbDeathType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeathType.FormattingEnabled = True
        Me.cmbDeathType.Location = New System.Drawing.Point(240, 16)
        Me.cmbDeathType.Name = "cmbDeathType"
        Me.cmbDeathType.Size = New System.Drawing.Size(100, 21)
        Me.cmbDeathType.TabIndex = 3
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Maroon
        Me.Label45.Location = New System.Drawing.Point(343, 19)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label45.Size = New System.Drawing.Size(70, 13)
        Me.Label45.TabIndex = 474
        Me.Label45.Text = "نوع متوفي :"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Maroon
        Me.Label43.Location = New System.Drawing.Point(851, 21)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label43.Size = New System.Drawing.Size(113, 13)
        Me.Label43.TabIndex = 471
        Me.Label43.Text = "سريال گواهي فوت :"
        '
        'lblRecordDate
        '
        Me.lblRecordDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecordDate.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRecordDate.Location = New System.Drawing.Point(23, 9)
        Me.lblRecordDate.Name = "lblRecordDate"
        Me.lblRecordDate.Size = New System.Drawing.Size(100, 23)
        Me.lblRecordDate.TabIndex = 492
        Me.lblRecordDate.Tag = "0"
        Me.lblRecordDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChangeFlag
        '
        Me.lblChangeFlag.AutoSize = True
        Me.lblChangeFlag.Location = New System.Drawing.Point(126, 14)
        Me.lblChangeFlag.Name = "lblChangeFlag"
        Me.lblChangeFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblChangeFlag.Size = New System.Drawing.Size(110, 13)
        Me.lblChangeFlag.TabIndex = 473
        Me.lblChangeFlag.Text = "تاريخ ثبت رايانه اي :"
        '
        'grpLive
        '
        Me.grpLive.BackColor = System.Drawing.Color.SkyBlue
        Me.grpLive.Controls.Add(Me.lblRuralUrbanName)
        Me.grpLive.Controls.Add(Me.lblLivingType)
        Me.grpLive.Controls.Add(Me.cmbVillageLive)
        Me.grpLive.Controls.Add(Me.cmbDistrictLive)
        Me.grpLive.Controls.Add(Me.Label31)
        Me.grpLive.Controls.Add(Me.txtHomeTel)
        Me.grpLive.Controls.Add(Me.Label30)
        Me.grpLive.Controls.Add(Me.txtPostalCode)
        Me.grpLive.Controls.Add(Me.btnCityLive)
        Me.grpLive.Controls.Add(Me.cmbProvinceLive)
        Me.grpLive.Controls.Add(Me.cmbCityLive)
        Me.grpLive.Controls.Add(Me.cmbLivingType)
        Me.grpLive.Controls.Add(Me.Label41)
        Me.grpLive.Controls.Add(Me.Label6)
        Me.grpLive.Controls.Add(Me.lblVillageName)
        Me.grpLive.Controls.Add(Me.cmbTownLive)
        Me.grpLive.Controls.Add(Me.cmbRuralAreaLive)
        Me.grpLive.Location = New System.Drawing.Point(8, 251)
        Me.grpLive.Name = "grpLive"
        Me.grpLive.Size = New System.Drawing.Size(974, 66)
        Me.grpLive.TabIndex = 94
        Me.grpLive.TabStop = False
        Me.grpLive.Text = "نشاني محل سكونت دائمي متوفي :"
        '
        'lblRuralUrbanName
        '
        Me.lblRuralUrbanName.AutoSize = True
        Me.lblRuralUrbanName.Location = New System.Drawing.Point(594, 43)
        Me.lblRuralUrbanName.Name = "lblRuralUrbanName"
        Me.lblRuralUrbanName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRuralUrbanName.Size = New System.Drawing.Size(76, 13)
        Me.lblRuralUrbanName.TabIndex = 503
        Me.lblRuralUrbanName.Text = "نام دهستان :"
        Me.lblRuralUrbanName.Visible = False
        '
        'lblLivingType
        '
        Me.lblLivingType.AutoSize = True
        Me.lblLivingType.Location = New System.Drawing.Point(852, 43)
        Me.lblLivingType.Name = "lblLivingType"
        Me.lblLivingType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLivingType.Size = New System.Drawing.Size(67, 13)
        Me.lblLivingType.TabIndex = 502
        Me.lblLivingType.Text = "نوع منطقه :"
        '
        'cmbVillageLive
        '
        Me.cmbVillageLive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVillageLive.FormattingEnabled = True
        Me.cmbVillageLive.Location = New System.Drawing.Point(190, 40)
        Me.cmbVillageLive.Name = "cmbVillageLive"
        Me.cmbVillageLive.Size = New System.Drawing.Size(150, 21)
        Me.cmbVillageLive.TabIndex = 36
        Me.cmbVillageLive.Visible = False
        '
        'cmbDistrictLive
        '
        Me.cmbDistrictLive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrictLive.FormattingEnabled = True
        Me.cmbDistrictLive.Location = New System.Drawing.Point(191, 15)
        Me.cmbDistrictLive.Name = "cmbDistrictLive"
        Me.cmbDistrictLive.Size = New System.Drawing.Size(150, 21)
        Me.cmbDistrictLive.TabIndex = 33
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(341, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(59, 13)
        Me.Label31.TabIndex = 500
        Me.Label31.Text = "نام بخش :"
        '
        'txtHomeTel
        '
        Me.txtHomeTel.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtHomeTel.Location = New System.Drawing.Point(15, 40)
        Me.txtHomeTel.Mask = "(999) 000-0000"
        Me.txtHomeTel.Name = "txtHomeTel"
        Me.txtHomeTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHomeTel.Size = New System.Drawing.Size(100, 21)
        Me.txtHomeTel.TabIndex = 38
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(117, 43)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(62, 13)
        Me.Label30.TabIndex = 496
        Me.Label30.Text = "تلفن ثابت :"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtPostalCode.Location = New System.Drawing.Point(15, 15)
        Me.txtPostalCode.Mask = "00000-00000"
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPostalCode.Size = New System.Drawing.Size(100, 21)
        Me.txtPostalCode.TabIndex = 37
        '
        'btnCityLive
        '
        Me.btnCityLive.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCityLive.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCityLive.ForeColor = System.Drawing.Color.Maroon
        Me.btnCityLive.Location = New System.Drawing.Point(592, 13)
        Me.btnCityLive.Name = "btnCityLive"
        Me.btnCityLive.Size = New System.Drawing.Size(75, 23)
        Me.btnCityLive.TabIndex = 31
        Me.btnCityLive.Text = "شهرستان :"
        Me.btnCityLive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCityLive.UseVisualStyleBackColor = False
        '
        'cmbProvinceLive
        '
        Me.cmbProvinceLive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvinceLive.FormattingEnabled = True
        Me.cmbProvinceLive.Location = New System.Drawing.Point(698, 15)
        Me.cmbProvinceLive.Name = "cmbProvinceLive"
        Me.cmbProvinceLive.Size = New System.Drawing.Size(150, 21)
        Me.cmbProvinceLive.TabIndex = 30
        '
        'cmbCityLive
        '
        Me.cmbCityLive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCityLive.FormattingEnabled = True
        Me.cmbCityLive.Location = New System.Drawing.Point(440, 15)
        Me.cmbCityLive.Name = "cmbCityLive"
        Me.cmbCityLive.Size = New System.Drawing.Size(150, 21)
        Me.cmbCityLive.TabIndex = 32
        '
        'cmbLivingType
        '
        Me.cmbLivingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLivingType.FormattingEnabled = True
        Me.cmbLivingType.Location = New System.Drawing.Point(698, 40)
        Me.cmbLivingType.Name = "cmbLivingType"
        Me.cmbLivingType.Size = New System.Drawing.Size(150, 21)
        Me.cmbLivingType.TabIndex = 34
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Maroon
        Me.Label41.Location = New System.Drawing.Point(853, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label41.Size = New System.Drawing.Size(64, 13)
        Me.Label41.TabIndex = 493
        Me.Label41.Text = "نام استان :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(117, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 486
        Me.Label6.Text = "كد پستي :"
        '
        'lblVillageName
        '
        Me.lblVillageName.AutoSize = True
        Me.lblVillageName.Location = New System.Drawing.Point(342, 43)
        Me.lblVillageName.Name = "lblVillageName"
        Me.lblVillageName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVillageName.Size = New System.Drawing.Size(62, 13)
        Me.lblVillageName.TabIndex = 484
        Me.lblVillageName.Text = "نام روستا :"
        Me.lblVillageName.Visible = False
        '
        'cmbTownLive
        '
        Me.cmbTownLive.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTownLive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTownLive.FormattingEnabled = True
        Me.cmbTownLive.Location = New System.Drawing.Point(441, 40)
        Me.cmbTownLive.Name = "cmbTownLive"
        Me.cmbTownLive.Size = New System.Drawing.Size(150, 21)
        Me.cmbTownLive.TabIndex = 35
        '
        'cmbRuralAreaLive
        '
        Me.cmbRuralAreaLive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRuralAreaLive.FormattingEnabled = True
        Me.cmbRuralAreaLive.Location = New System.Drawing.Point(441, 40)
        Me.cmbRuralAreaLive.Name = "cmbRuralAreaLive"
        Me.cmbRuralAreaLive.Size = New System.Drawing.Size(150, 21)
        Me.cmbRuralAreaLive.TabIndex = 499
        Me.cmbRuralAreaLive.Visible = False
        '
        'grpDeath
        '
        Me.grpDeath.BackColor = System.Drawing.Color.SkyBlue
        Me.grpDeath.Controls.Add(Me.btnCityDeath)
        Me.grpDeath.Controls.Add(Me.cmbCityDeath)
        Me.grpDeath.Controls.Add(Me.cmbProvinceDeath)
        Me.grpDeath.Controls.Add(Me.Label34)
        Me.grpDeath.Controls.Add(Me.cmbDeathPlaceType)
        Me.grpDeath.Controls.Add(Me.Label8)
        Me.grpDeath.Location = New System.Drawing.Point(8, 315)
        Me.grpDeath.Name = "grpDeath"
        Me.grpDeath.Size = New System.Drawing.Size(974, 43)
        Me.grpDeath.TabIndex = 95
        Me.grpDeath.TabStop = False
        Me.grpDeath.Text = "نشاني محل فوت :"
        '
        'btnCityDeath
        '
        Me.btnCityDeath.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCityDeath.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCityDeath.ForeColor = System.Drawing.Color.Maroon
        Me.btnCityDeath.Location = New System.Drawing.Point(591, 14)
        Me.btnCityDeath.Name = "btnCityDeath"
        Me.btnCityDeath.Size = New System.Drawing.Size(75, 23)
        Me.btnCityDeath.TabIndex = 40
        Me.btnCityDeath.Text = "شهرستان :"
        Me.btnCityDeath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCityDeath.UseVisualStyleBackColor = False
        '
        'cmbCityDeath
        '
        Me.cmbCityDeath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCityDeath.FormattingEnabled = True
        Me.cmbCityDeath.Location = New System.Drawing.Point(440, 15)
        Me.cmbCityDeath.Name = "cmbCityDeath"
        Me.cmbCityDeath.Size = New System.Drawing.Size(150, 21)
        Me.cmbCityDeath.TabIndex = 41
        '
        'cmbProvinceDeath
        '
        Me.cmbProvinceDeath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvinceDeath.FormattingEnabled = True
        Me.cmbProvinceDeath.Location = New System.Drawing.Point(698, 15)
        Me.cmbProvinceDeath.Name = "cmbProvinceDeath"
        Me.cmbProvinceDeath.Size = New System.Drawing.Size(150, 21)
        Me.cmbProvinceDeath.TabIndex = 39
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Maroon
        Me.Label34.Location = New System.Drawing.Point(849, 18)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label34.Size = New System.Drawing.Size(64, 13)
        Me.Label34.TabIndex = 489
        Me.Label34.Text = "نام استان :"
        '
        'cmbDeathPlaceType
        '
        Me.cmbDeathPlaceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeathPlaceType.FormattingEnabled = True
        Me.cmbDeathPlaceType.Location = New System.Drawing.Point(191, 15)
        Me.cmbDeathPlaceType.Name = "cmbDeathPlaceType"
        Me.cmbDeathPlaceType.Size = New System.Drawing.Size(150, 21)
        Me.cmbDeathPlaceType.TabIndex = 42
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(341, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 486
        Me.Label8.Text = "مكان فوت :"
        '
        'grpCause
        '
        Me.grpCause.BackColor = System.Drawing.Color.Thistle
        Me.grpCause.Controls.Add(Me.btnDeathCause_M1)
        Me.grpCause.Controls.Add(Me.lblDeathCause_M1)
        Me.grpCause.Controls.Add(Me.btnDeathCause_M2)
        Me.grpCause.Controls.Add(Me.lblDeathCause_M2)
        Me.grpCause.Controls.Add(Me.btnDeathCause_1)
        Me.grpCause.Controls.Add(Me.lblDeathCause_1)
        Me.grpCause.Controls.Add(Me.btnDeathCause_2)
        Me.grpCause.Controls.Add(Me.lblDeathCause_2)
        Me.grpCause.Controls.Add(Me.txtDeathCauseDesc)
        Me.grpCause.Controls.Add(Me.btnDeathCause_3)
        Me.grpCause.Controls.Add(Me.Label24)
        Me.grpCause.Controls.Add(Me.lblDeathCause_3)
        Me.grpCause.Location = New System.Drawing.Point(8, 358)
        Me.grpCause.Name = "grpCause"
        Me.grpCause.Size = New System.Drawing.Size(974, 95)
        Me.grpCause.TabIndex = 96
        Me.grpCause.TabStop = False
        Me.grpCause.Text = "ثبت علت فوت :"
        '
        'btnDeathCause_M1
        '
        Me.btnDeathCause_M1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDeathCause_M1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeathCause_M1.Location = New System.Drawing.Point(341, 41)
        Me.btnDeathCause_M1.Name = "btnDeathCause_M1"
        Me.btnDeathCause_M1.Size = New System.Drawing.Size(94, 23)
        Me.btnDeathCause_M1.TabIndex = 491
        Me.btnDeathCause_M1.Tag = "0"
        Me.btnDeathCause_M1.Text = "زمينه مادري :"
        Me.btnDeathCause_M1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeathCause_M1.UseVisualStyleBackColor = False
        '
        'lblDeathCause_M1
        '
        Me.lblDeathCause_M1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCause_M1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCause_M1.Location = New System.Drawing.Point(15, 41)
        Me.lblDeathCause_M1.Name = "lblDeathCause_M1"
        Me.lblDeathCause_M1.Size = New System.Drawing.Size(325, 23)
        Me.lblDeathCause_M1.TabIndex = 492
        Me.lblDeathCause_M1.Tag = "0"
        Me.lblDeathCause_M1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDeathCause_M2
        '
        Me.btnDeathCause_M2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDeathCause_M2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeathCause_M2.Location = New System.Drawing.Point(341, 15)
        Me.btnDeathCause_M2.Name = "btnDeathCause_M2"
        Me.btnDeathCause_M2.Size = New System.Drawing.Size(94, 23)
        Me.btnDeathCause_M2.TabIndex = 43
        Me.btnDeathCause_M2.Tag = "0"
        Me.btnDeathCause_M2.Text = "فوري مادري :"
        Me.btnDeathCause_M2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeathCause_M2.UseVisualStyleBackColor = False
        '
        'lblDeathCause_M2
        '
        Me.lblDeathCause_M2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCause_M2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCause_M2.Location = New System.Drawing.Point(15, 15)
        Me.lblDeathCause_M2.Name = "lblDeathCause_M2"
        Me.lblDeathCause_M2.Size = New System.Drawing.Size(325, 23)
        Me.lblDeathCause_M2.TabIndex = 490
        Me.lblDeathCause_M2.Tag = "0"
        Me.lblDeathCause_M2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDeathCause_1
        '
        Me.btnDeathCause_1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDeathCause_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeathCause_1.ForeColor = System.Drawing.Color.Maroon
        Me.btnDeathCause_1.Location = New System.Drawing.Point(851, 67)
        Me.btnDeathCause_1.Name = "btnDeathCause_1"
        Me.btnDeathCause_1.Size = New System.Drawing.Size(117, 23)
        Me.btnDeathCause_1.TabIndex = 42
        Me.btnDeathCause_1.Tag = "0"
        Me.btnDeathCause_1.Text = "علت زمينه اي فوت :"
        Me.btnDeathCause_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeathCause_1.UseVisualStyleBackColor = False
        '
        'lblDeathCause_1
        '
        Me.lblDeathCause_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCause_1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCause_1.Location = New System.Drawing.Point(440, 67)
        Me.lblDeathCause_1.Name = "lblDeathCause_1"
        Me.lblDeathCause_1.Size = New System.Drawing.Size(408, 23)
        Me.lblDeathCause_1.TabIndex = 488
        Me.lblDeathCause_1.Tag = "0"
        Me.lblDeathCause_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDeathCause_2
        '
        Me.btnDeathCause_2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDeathCause_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeathCause_2.Location = New System.Drawing.Point(851, 41)
        Me.btnDeathCause_2.Name = "btnDeathCause_2"
        Me.btnDeathCause_2.Size = New System.Drawing.Size(117, 23)
        Me.btnDeathCause_2.TabIndex = 41
        Me.btnDeathCause_2.Tag = "0"
        Me.btnDeathCause_2.Text = "علت واسط فوت :"
        Me.btnDeathCause_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeathCause_2.UseVisualStyleBackColor = False
        '
        'lblDeathCause_2
        '
        Me.lblDeathCause_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCause_2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCause_2.Location = New System.Drawing.Point(440, 41)
        Me.lblDeathCause_2.Name = "lblDeathCause_2"
        Me.lblDeathCause_2.Size = New System.Drawing.Size(408, 23)
        Me.lblDeathCause_2.TabIndex = 486
        Me.lblDeathCause_2.Tag = "0"
        Me.lblDeathCause_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDeathCauseDesc
        '
        Me.txtDeathCauseDesc.Location = New System.Drawing.Point(15, 67)
        Me.txtDeathCauseDesc.MaxLength = 100
        Me.txtDeathCauseDesc.Name = "txtDeathCauseDesc"
        Me.txtDeathCauseDesc.Size = New System.Drawing.Size(325, 21)
        Me.txtDeathCauseDesc.TabIndex = 44
        '
        'btnDeathCause_3
        '
        Me.btnDeathCause_3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDeathCause_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeathCause_3.Location = New System.Drawing.Point(851, 15)
        Me.btnDeathCause_3.Name = "btnDeathCause_3"
        Me.btnDeathCause_3.Size = New System.Drawing.Size(117, 23)
        Me.btnDeathCause_3.TabIndex = 40
        Me.btnDeathCause_3.Tag = "0"
        Me.btnDeathCause_3.Text = "علت فوري فوت :"
        Me.btnDeathCause_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeathCause_3.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(345, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 484
        Me.Label24.Text = "توضيحات :"
        '
        'lblDeathCause_3
        '
        Me.lblDeathCause_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeathCause_3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDeathCause_3.Location = New System.Drawing.Point(440, 15)
        Me.lblDeathCause_3.Name = "lblDeathCause_3"
        Me.lblDeathCause_3.Size = New System.Drawing.Size(408, 23)
        Me.lblDeathCause_3.TabIndex = 459
        Me.lblDeathCause_3.Tag = "0"
        Me.lblDeathCause_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpRegisterer
        '
        Me.grpRegisterer.BackColor = System.Drawing.Color.Wheat
        Me.grpRegisterer.Controls.Add(Me.txtRegistererCode)
        Me.grpRegisterer.Controls.Add(Me.txtRegistererName)
        Me.grpRegisterer.Controls.Add(Me.txtRegistererFamily)
        Me.grpRegisterer.Controls.Add(Me.Label25)
        Me.grpRegisterer.Controls.Add(Me.cmbRegistererType)
        Me.grpRegisterer.Controls.Add(Me.cmbDiagnoseSource)
        Me.grpRegisterer.Controls.Add(Me.Label51)
        Me.grpRegisterer.Controls.Add(Me.txtInstituteName)
        Me.grpRegisterer.Controls.Add(Me.Label32)
        Me.grpRegisterer.Controls.Add(Me.Label33)
        Me.grpRegisterer.Controls.Add(Me.lblRegistererCode)
        Me.grpRegisterer.Controls.Add(Me.pnlDate)
        Me.grpRegisterer.Controls.Add(Me.Label50)
        Me.grpRegisterer.ForeColor = System.Drawing.Color.Maroon
        Me.grpRegisterer.Location = New System.Drawing.Point(8, 455)
        Me.grpRegisterer.Name = "grpRegisterer"
        Me.grpRegisterer.Size = New System.Drawing.Size(974, 78)
        Me.grpRegisterer.TabIndex = 97
        Me.grpRegisterer.TabStop = False
        Me.grpRegisterer.Text = "  مشخصات صادر كننده گواهي يا اعلام كننده فوت :"
        '
        'txtRegistererCode
        '
        Me.txtRegistererCode.Location = New System.Drawing.Point(748, 23)
        Me.txtRegistererCode.Mask = "000000"
        Me.txtRegistererCode.Name = "txtRegistererCode"
        Me.txtRegistererCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRegistererCode.Size = New System.Drawing.Size(100, 21)
        Me.txtRegistererCode.TabIndex = 46
        '
        'txtRegistererName
        '
        Me.txtRegistererName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRegistererName.Location = New System.Drawing.Point(441, 23)
        Me.txtRegistererName.MaxLength = 30
        Me.txtRegistererName.Name = "txtRegistererName"
        Me.txtRegistererName.Size = New System.Drawing.Size(150, 21)
        Me.txtRegistererName.TabIndex = 47
        '
        'txtRegistererFamily
        '
        Me.txtRegistererFamily.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRegistererFamily.Location = New System.Drawing.Point(190, 23)
        Me.txtRegistererFamily.MaxLength = 30
        Me.txtRegistererFamily.Name = "txtRegistererFamily"
        Me.txtRegistererFamily.Size = New System.Drawing.Size(150, 21)
        Me.txtRegistererFamily.TabIndex = 48
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(341, 29)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(82, 13)
        Me.Label25.TabIndex = 507
        Me.Label25.Text = "نام خانوادگي :"
        '
        'cmbRegistererType
        '
        Me.cmbRegistererType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegistererType.FormattingEnabled = True
        Me.cmbRegistererType.Location = New System.Drawing.Point(591, 0)
        Me.cmbRegistererType.Name = "cmbRegistererType"
        Me.cmbRegistererType.Size = New System.Drawing.Size(108, 21)
        Me.cmbRegistererType.TabIndex = 45
        '
        'cmbDiagnoseSource
        '
        Me.cmbDiagnoseSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDiagnoseSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiagnoseSource.FormattingEnabled = True
        Me.cmbDiagnoseSource.Location = New System.Drawing.Point(698, 48)
        Me.cmbDiagnoseSource.Name = "cmbDiagnoseSource"
        Me.cmbDiagnoseSource.Size = New System.Drawing.Size(150, 21)
        Me.cmbDiagnoseSource.TabIndex = 50
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.Maroon
        Me.Label51.Location = New System.Drawing.Point(849, 52)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label51.Size = New System.Drawing.Size(83, 13)
        Me.Label51.TabIndex = 502
        Me.Label51.Text = "منبع تشخيص :"
        '
        'txtInstituteName
        '
        Me.txtInstituteName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtInstituteName.Location = New System.Drawing.Point(441, 51)
        Me.txtInstituteName.MaxLength = 30
        Me.txtInstituteName.Name = "txtInstituteName"
        Me.txtInstituteName.Size = New System.Drawing.Size(150, 21)
        Me.txtInstituteName.TabIndex = 51
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(594, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(28, 13)
        Me.Label32.TabIndex = 470
        Me.Label32.Text = "نام :"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(592, 55)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 453
        Me.Label33.Text = "نام مؤسسه :"
        '
        'lblRegistererCode
        '
        Me.lblRegistererCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRegistererCode.AutoSize = True
        Me.lblRegistererCode.ForeColor = System.Drawing.Color.Black
        Me.lblRegistererCode.Location = New System.Drawing.Point(848, 27)
        Me.lblRegistererCode.Name = "lblRegistererCode"
        Me.lblRegistererCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRegistererCode.Size = New System.Drawing.Size(82, 13)
        Me.lblRegistererCode.TabIndex = 444
        Me.lblRegistererCode.Text = "نظام پزشكي :"
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(116, 53)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label50.Size = New System.Drawing.Size(77, 13)
        Me.Label50.TabIndex = 501
        Me.Label50.Text = "تاريخ گواهي:"
        '
        'grpBurialAttester
        '
        Me.grpBurialAttester.BackColor = System.Drawing.Color.Wheat
        Me.grpBurialAttester.Controls.Add(Me.btnBurialAttesterCode)
        Me.grpBurialAttester.Controls.Add(Me.txtBurialAttesterCode)
        Me.grpBurialAttester.Controls.Add(Me.txtBurialAttesterName)
        Me.grpBurialAttester.Controls.Add(Me.txtBurialAttesterFamily)
        Me.grpBurialAttester.Controls.Add(Me.Label29)
        Me.grpBurialAttester.Controls.Add(Me.Label27)
        Me.grpBurialAttester.Location = New System.Drawing.Point(8, 535)
        Me.grpBurialAttester.Name = "grpBurialAttester"
        Me.grpBurialAttester.Size = New System.Drawing.Size(974, 45)
        Me.grpBurialAttester.TabIndex = 98
        Me.grpBurialAttester.TabStop = False
        Me.grpBurialAttester.Text = "مشخصات صادر كننده جواز دفن :"
        '
        'btnBurialAttesterCode
        '
        Me.btnBurialAttesterCode.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnBurialAttesterCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBurialAttesterCode.Location = New System.Drawing.Point(851, 17)
        Me.btnBurialAttesterCode.Name = "btnBurialAttesterCode"
        Me.btnBurialAttesterCode.Size = New System.Drawing.Size(94, 23)
        Me.btnBurialAttesterCode.TabIndex = 477
        Me.btnBurialAttesterCode.Tag = "0"
        Me.btnBurialAttesterCode.Text = "نظام پزشكي :"
        Me.btnBurialAttesterCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBurialAttesterCode.UseVisualStyleBackColor = False
        '
        'txtBurialAttesterCode
        '
        Me.txtBurialAttesterCode.Location = New System.Drawing.Point(748, 18)
        Me.txtBurialAttesterCode.Mask = "000000"
        Me.txtBurialAttesterCode.Name = "txtBurialAttesterCode"
        Me.txtBurialAttesterCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBurialAttesterCode.Size = New System.Drawing.Size(100, 21)
        Me.txtBurialAttesterCode.TabIndex = 55
        '
        'txtBurialAttesterName
        '
        Me.txtBurialAttesterName.Location = New System.Drawing.Point(440, 18)
        Me.txtBurialAttesterName.MaxLength = 30
        Me.txtBurialAttesterName.Name = "txtBurialAttesterName"
        Me.txtBurialAttesterName.Size = New System.Drawing.Size(150, 21)
        Me.txtBurialAttesterName.TabIndex = 56
        '
        'txtBurialAttesterFamily
        '
        Me.txtBurialAttesterFamily.Location = New System.Drawing.Point(191, 18)
        Me.txtBurialAttesterFamily.MaxLength = 30
        Me.txtBurialAttesterFamily.Name = "txtBurialAttesterFamily"
        Me.txtBurialAttesterFamily.Size = New System.Drawing.Size(150, 21)
        Me.txtBurialAttesterFamily.TabIndex = 57
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(342, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 476
        Me.Label29.Text = "نام خانوادگي :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(593, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 472
        Me.Label27.Text = "نام پزشك:"
        '
        'cmbCityList
        '
        Me.cmbCityList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCityList.FormattingEnabled = True
        Me.cmbCityList.Location = New System.Drawing.Point(23, 586)
        Me.cmbCityList.Name = "cmbCityList"
        Me.cmbCityList.Size = New System.Drawing.Size(150, 21)
        Me.cmbCityList.TabIndex = 64
        Me.cmbCityList.Visible = False
        '
        'lblHealthNetwork
        '
        Me.lblHealthNetwork.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHealthNetwork.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblHealthNetwork.Location = New System.Drawing.Point(448, 9)
        Me.lblHealthNetwork.Name = "lblHealthNetwork"
        Me.lblHealthNetwork.Size = New System.Drawing.Size(150, 23)
        Me.lblHealthNetwork.TabIndex = 500
        Me.lblHealthNetwork.Tag = "0"
        Me.lblHealthNetwork.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(598, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(112, 13)
        Me.Label14.TabIndex = 499
        Me.Label14.Text = "نام مركز شهرستان :"
        '
        'lblUniversity
        '
        Me.lblUniversity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUniversity.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblUniversity.Location = New System.Drawing.Point(708, 9)
        Me.lblUniversity.Name = "lblUniversity"
        Me.lblUniversity.Size = New System.Drawing.Size(150, 23)
        Me.lblUniversity.TabIndex = 502
        Me.lblUniversity.Tag = "0"
        Me.lblUniversity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDefaultProvince
        '
        Me.lblDefaultProvince.AutoSize = True
        Me.lblDefaultProvince.ForeColor = System.Drawing.Color.Maroon
        Me.lblDefaultProvince.Location = New System.Drawing.Point(861, 14)
        Me.lblDefaultProvince.Name = "lblDefaultProvince"
        Me.lblDefaultProvince.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDefaultProvince.Size = New System.Drawing.Size(75, 13)
        Me.lblDefaultProvince.TabIndex = 501
        Me.lblDefaultProvince.Text = "نام دانشگاه :"
        '
        'lblGUIDCode
        '
        Me.lblGUIDCode.BackColor = System.Drawing.Color.Gold
        Me.lblGUIDCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGUIDCode.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblGUIDCode.Location = New System.Drawing.Point(8, 4)
        Me.lblGUIDCode.Name = "lblGUIDCode"
        Me.lblGUIDCode.Size = New System.Drawing.Size(100, 23)
        Me.lblGUIDCode.TabIndex = 503
        Me.lblGUIDCode.Tag = "0"
        Me.lblGUIDCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGUIDCode.Visible = False
        '
        'lblHospital
        '
        Me.lblHospital.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHospital.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblHospital.Location = New System.Drawing.Point(248, 9)
        Me.lblHospital.Name = "lblHospital"
        Me.lblHospital.Size = New System.Drawing.Size(103, 23)
        Me.lblHospital.TabIndex = 505
        Me.lblHospital.Tag = "0"
        Me.lblHospital.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHospitalCaption
        '
        Me.lblHospitalCaption.AutoSize = True
        Me.lblHospitalCaption.ForeColor = System.Drawing.Color.Maroon
        Me.lblHospitalCaption.Location = New System.Drawing.Point(353, 14)
        Me.lblHospitalCaption.Name = "lblHospitalCaption"
        Me.lblHospitalCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHospitalCaption.Size = New System.Drawing.Size(84, 13)
        Me.lblHospitalCaption.TabIndex = 504
        Me.lblHospitalCaption.Text = "نام بيمارستان :"
        '
        'frmDeathRecord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 625)
        Me.Controls.Add(Me.lblHospital)
        Me.Controls.Add(Me.lblHospitalCaption)
        Me.Controls.Add(Me.lblGUIDCode)
        Me.Controls.Add(Me.lblUniversity)
        Me.Controls.Add(Me.lblDefaultProvince)
        Me.Controls.Add(Me.lblHealthNetwork)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblRecordDate)
        Me.Controls.Add(Me.cmbCityList)
        Me.Controls.Add(Me.lblChangeFlag)
        Me.Controls.Add(Me.grpBurialAttester)
        Me.Controls.Add(Me.grpRegisterer)
        Me.Controls.Add(Me.grpCause)
        Me.Controls.Add(Me.grpDeath)
        Me.Controls.Add(Me.grpLive)
        Me.Controls.Add(Me.grpIdentity)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpGeneral)
        Me.Controls.Add(Me.grpId)
        Me.Controls.Add(Me.btnHistory)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDeathRecord"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فرم ثبت مرگ و علل آن"
        CType(Me.nudRegisterDateUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDate.ResumeLayout(False)
        Me.pnlDate.PerformLayout()
        Me.pnlToDate.ResumeLayout(False)
        Me.pnlToDate.PerformLayout()
        CType(Me.nudToDateUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFromDate.ResumeLayout(False)
        Me.pnlFromDate.PerformLayout()
        CType(Me.nudFromDateUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDate.ResumeLayout(False)
        Me.grpDate.PerformLayout()
        Me.pnlBirthDateAge.ResumeLayout(False)
        Me.pnlAge.ResumeLayout(False)
        Me.pnlAge.PerformLayout()
        CType(Me.nudAgeDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAgeMounth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAgeYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        Me.grpIdentity.ResumeLayout(False)
        Me.grpIdentity.PerformLayout()
        Me.grpId.ResumeLayout(False)
        Me.grpId.PerformLayout()
        Me.grpLive.ResumeLayout(False)
        Me.grpLive.PerformLayout()
        Me.grpDeath.ResumeLayout(False)
        Me.grpDeath.PerformLayout()
        Me.grpCause.ResumeLayout(False)
        Me.grpCause.PerformLayout()
        Me.grpRegisterer.ResumeLayout(False)
        Me.grpRegisterer.PerformLayout()
        Me.grpBurialAttester.ResumeLayout(False)
        Me.grpBurialAttester.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
