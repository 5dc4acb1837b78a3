<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbLevel = New System.Windows.Forms.ComboBox()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.lblHospital = New System.Windows.Forms.Label()
        Me.cmbHospital = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblHealthNetwork = New System.Windows.Forms.Label()
        Me.cmbHealthNetwork = New System.Windows.Forms.ComboBox()
        Me.cmbUniversity = New System.Windows.Forms.ComboBox()
        Me.lblUniversity = New System.Windows.Forms.Label()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.btnDeathRecord = New System.Windows.Forms.Button()
        Me.timTimer = New System.Windows.Forms.Timer(Me.components)
        Me.mnuMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeathCondition = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPassUniversity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackupMake = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRestoreHealthNetwork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackupCity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeletedItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPassHealthNetwork = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPassHospital = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntroduction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilesName = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlbBook = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnControl = New System.Windows.Forms.Button()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.mnuMenuStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Font = New System.Drawing.Font("Titr", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Purple
        Me.Label4.Location = New System.Drawing.Point(134, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(310, 74)
        Me.Label4.TabIndex = 254
        Me.Label4.Text = "وزارت بهداشت درمان و آموزش پزشكي معاونت بهداشت"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(125, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 40)
        Me.Label3.TabIndex = 253
        Me.Label3.Text = "سيستم ثبت علل مرگ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTime
        '
        Me.lblTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTime.Font = New System.Drawing.Font("Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.DarkCyan
        Me.lblTime.Location = New System.Drawing.Point(240, 461)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTime.Size = New System.Drawing.Size(92, 24)
        Me.lblTime.TabIndex = 251
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDate
        '
        Me.lblDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDate.Font = New System.Drawing.Font("Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.DarkCyan
        Me.lblDate.Location = New System.Drawing.Point(229, 437)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDate.Size = New System.Drawing.Size(112, 24)
        Me.lblDate.TabIndex = 250
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDay
        '
        Me.lblDay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDay.Font = New System.Drawing.Font("Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDay.ForeColor = System.Drawing.Color.DarkCyan
        Me.lblDay.Location = New System.Drawing.Point(229, 409)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDay.Size = New System.Drawing.Size(112, 24)
        Me.lblDay.TabIndex = 249
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Font = New System.Drawing.Font("Titr", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(144, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 40)
        Me.Label1.TabIndex = 252
        Me.Label1.Text = "و عوامل مؤثر بر آن"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnReport
        '
        Me.btnReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnReport.Location = New System.Drawing.Point(7, 111)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(184, 32)
        Me.btnReport.TabIndex = 3
        Me.btnReport.Text = "تهيه فايل گزارش"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCyan
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbLevel)
        Me.Panel1.Controls.Add(Me.lblLevel)
        Me.Panel1.Controls.Add(Me.lblHospital)
        Me.Panel1.Controls.Add(Me.cmbHospital)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblHealthNetwork)
        Me.Panel1.Controls.Add(Me.cmbHealthNetwork)
        Me.Panel1.Controls.Add(Me.cmbUniversity)
        Me.Panel1.Controls.Add(Me.lblUniversity)
        Me.Panel1.Controls.Add(Me.btnAbout)
        Me.Panel1.Controls.Add(Me.btnReport)
        Me.Panel1.Controls.Add(Me.btnHistory)
        Me.Panel1.Controls.Add(Me.btnDeathRecord)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(582, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 487)
        Me.Panel1.TabIndex = 242
        '
        'cmbLevel
        '
        Me.cmbLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel.FormattingEnabled = True
        Me.cmbLevel.Items.AddRange(New Object() {"دانشگاه", "مركز شهرستان", "بيمارستان"})
        Me.cmbLevel.Location = New System.Drawing.Point(7, 326)
        Me.cmbLevel.Name = "cmbLevel"
        Me.cmbLevel.Size = New System.Drawing.Size(150, 21)
        Me.cmbLevel.TabIndex = 502
        '
        'lblLevel
        '
        Me.lblLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Location = New System.Drawing.Point(80, 310)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLevel.Size = New System.Drawing.Size(114, 13)
        Me.lblLevel.TabIndex = 503
        Me.lblLevel.Text = "محل نصب نرم افزار :"
        '
        'lblHospital
        '
        Me.lblHospital.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHospital.AutoSize = True
        Me.lblHospital.Location = New System.Drawing.Point(110, 433)
        Me.lblHospital.Name = "lblHospital"
        Me.lblHospital.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHospital.Size = New System.Drawing.Size(84, 13)
        Me.lblHospital.TabIndex = 501
        Me.lblHospital.Text = "نام بيمارستان :"
        '
        'cmbHospital
        '
        Me.cmbHospital.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbHospital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHospital.FormattingEnabled = True
        Me.cmbHospital.Location = New System.Drawing.Point(7, 449)
        Me.cmbHospital.Name = "cmbHospital"
        Me.cmbHospital.Size = New System.Drawing.Size(150, 21)
        Me.cmbHospital.TabIndex = 500
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Titr", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Firebrick
        Me.Label6.Location = New System.Drawing.Point(7, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 132)
        Me.Label6.TabIndex = 499
        Me.Label6.Text = "نسخه 900106"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHealthNetwork
        '
        Me.lblHealthNetwork.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHealthNetwork.AutoSize = True
        Me.lblHealthNetwork.Location = New System.Drawing.Point(83, 391)
        Me.lblHealthNetwork.Name = "lblHealthNetwork"
        Me.lblHealthNetwork.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHealthNetwork.Size = New System.Drawing.Size(112, 13)
        Me.lblHealthNetwork.TabIndex = 498
        Me.lblHealthNetwork.Text = "نام مركز شهرستان :"
        '
        'cmbHealthNetwork
        '
        Me.cmbHealthNetwork.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbHealthNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHealthNetwork.FormattingEnabled = True
        Me.cmbHealthNetwork.Location = New System.Drawing.Point(7, 408)
        Me.cmbHealthNetwork.Name = "cmbHealthNetwork"
        Me.cmbHealthNetwork.Size = New System.Drawing.Size(150, 21)
        Me.cmbHealthNetwork.TabIndex = 497
        '
        'cmbUniversity
        '
        Me.cmbUniversity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbUniversity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUniversity.FormattingEnabled = True
        Me.cmbUniversity.Location = New System.Drawing.Point(7, 367)
        Me.cmbUniversity.Name = "cmbUniversity"
        Me.cmbUniversity.Size = New System.Drawing.Size(150, 21)
        Me.cmbUniversity.TabIndex = 494
        '
        'lblUniversity
        '
        Me.lblUniversity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUniversity.AutoSize = True
        Me.lblUniversity.Location = New System.Drawing.Point(119, 351)
        Me.lblUniversity.Name = "lblUniversity"
        Me.lblUniversity.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblUniversity.Size = New System.Drawing.Size(75, 13)
        Me.lblUniversity.TabIndex = 495
        Me.lblUniversity.Text = "نام دانشگاه :"
        '
        'btnAbout
        '
        Me.btnAbout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnAbout.Location = New System.Drawing.Point(7, 158)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(184, 32)
        Me.btnAbout.TabIndex = 5
        Me.btnAbout.Text = "در باره"
        '
        'btnHistory
        '
        Me.btnHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHistory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnHistory.Location = New System.Drawing.Point(7, 63)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(184, 32)
        Me.btnHistory.TabIndex = 2
        Me.btnHistory.Text = "مشاهده سوابق"
        '
        'btnDeathRecord
        '
        Me.btnDeathRecord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeathRecord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnDeathRecord.Location = New System.Drawing.Point(7, 14)
        Me.btnDeathRecord.Name = "btnDeathRecord"
        Me.btnDeathRecord.Size = New System.Drawing.Size(184, 32)
        Me.btnDeathRecord.TabIndex = 1
        Me.btnDeathRecord.Text = "ثبت موارد مرگ و علل آن"
        '
        'timTimer
        '
        Me.timTimer.Enabled = True
        '
        'mnuMenuStrip
        '
        Me.mnuMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolStrip, Me.mnuBackup, Me.mnuHelp})
        Me.mnuMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenuStrip.Name = "mnuMenuStrip"
        Me.mnuMenuStrip.Size = New System.Drawing.Size(782, 24)
        Me.mnuMenuStrip.TabIndex = 255
        Me.mnuMenuStrip.Text = "MenuStrip1"
        '
        'mnuToolStrip
        '
        Me.mnuToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeathCondition, Me.mnuBaseInfo, Me.mnuPassUniversity})
        Me.mnuToolStrip.Name = "mnuToolStrip"
        Me.mnuToolStrip.Size = New System.Drawing.Size(41, 20)
        Me.mnuToolStrip.Text = "ابزار"
        '
        'mnuDeathCondition
        '
        Me.mnuDeathCondition.Name = "mnuDeathCondition"
        Me.mnuDeathCondition.Size = New System.Drawing.Size(154, 22)
        Me.mnuDeathCondition.Text = "شرايط انتخاب كد"
        '
        'mnuBaseInfo
        '
        Me.mnuBaseInfo.Name = "mnuBaseInfo"
        Me.mnuBaseInfo.Size = New System.Drawing.Size(154, 22)
        Me.mnuBaseInfo.Text = "اطلاعات پايه"
        '
        'mnuPassUniversity
        '
        Me.mnuPassUniversity.Name = "mnuPassUniversity"
        Me.mnuPassUniversity.Size = New System.Drawing.Size(154, 22)
        Me.mnuPassUniversity.Text = "رمز ورود دانشگاه"
        '
        'mnuBackup
        '
        Me.mnuBackup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBackupMake, Me.mnuRestoreHealthNetwork, Me.mnuBackupCity, Me.mnuDeletedItem, Me.mnuReport, Me.mnuPassHealthNetwork, Me.mnuPassHospital})
        Me.mnuBackup.Name = "mnuBackup"
        Me.mnuBackup.Size = New System.Drawing.Size(62, 20)
        Me.mnuBackup.Text = "پشتيباني"
        '
        'mnuBackupMake
        '
        Me.mnuBackupMake.Name = "mnuBackupMake"
        Me.mnuBackupMake.Size = New System.Drawing.Size(192, 22)
        Me.mnuBackupMake.Text = "تهيه فايل پشتيبان"
        '
        'mnuRestoreHealthNetwork
        '
        Me.mnuRestoreHealthNetwork.Name = "mnuRestoreHealthNetwork"
        Me.mnuRestoreHealthNetwork.Size = New System.Drawing.Size(192, 22)
        Me.mnuRestoreHealthNetwork.Text = "دريافت فايل شهرستان"
        '
        'mnuBackupCity
        '
        Me.mnuBackupCity.Name = "mnuBackupCity"
        Me.mnuBackupCity.Size = New System.Drawing.Size(192, 22)
        Me.mnuBackupCity.Text = "فايل اصلاح شده شهرستان"
        '
        'mnuDeletedItem
        '
        Me.mnuDeletedItem.Name = "mnuDeletedItem"
        Me.mnuDeletedItem.Size = New System.Drawing.Size(192, 22)
        Me.mnuDeletedItem.Text = "نمايش موارد حذف شده"
        '
        'mnuReport
        '
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Size = New System.Drawing.Size(192, 22)
        Me.mnuReport.Text = "تهيه فايل گزارش"
        '
        'mnuPassHealthNetwork
        '
        Me.mnuPassHealthNetwork.Name = "mnuPassHealthNetwork"
        Me.mnuPassHealthNetwork.Size = New System.Drawing.Size(192, 22)
        Me.mnuPassHealthNetwork.Text = "رمز ورود شهرستان ها"
        '
        'mnuPassHospital
        '
        Me.mnuPassHospital.Name = "mnuPassHospital"
        Me.mnuPassHospital.Size = New System.Drawing.Size(192, 22)
        Me.mnuPassHospital.Text = "رمز ورود بيمارستان"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIntroduction, Me.mnuHelpStrip, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(47, 20)
        Me.mnuHelp.Text = "راهنما"
        '
        'mnuIntroduction
        '
        Me.mnuIntroduction.Name = "mnuIntroduction"
        Me.mnuIntroduction.Size = New System.Drawing.Size(104, 22)
        Me.mnuIntroduction.Text = "مقدمه"
        '
        'mnuHelpStrip
        '
        Me.mnuHelpStrip.Name = "mnuHelpStrip"
        Me.mnuHelpStrip.Size = New System.Drawing.Size(104, 22)
        Me.mnuHelpStrip.Text = "راهنما"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(104, 22)
        Me.mnuAbout.Text = "درباره"
        '
        'mnuTools
        '
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(32, 19)
        '
        'mnuFilesName
        '
        Me.mnuFilesName.Name = "mnuFilesName"
        Me.mnuFilesName.Size = New System.Drawing.Size(207, 22)
        Me.mnuFilesName.Text = "فهرست فايلها"
        '
        'tlbBook
        '
        Me.tlbBook.Name = "tlbBook"
        Me.tlbBook.Size = New System.Drawing.Size(32, 19)
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Font = New System.Drawing.Font("Titr", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Purple
        Me.Label2.Location = New System.Drawing.Point(147, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(285, 44)
        Me.Label2.TabIndex = 391
        Me.Label2.Text = "مركز مديريت شبكه"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnControl
        '
        Me.btnControl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnControl.Location = New System.Drawing.Point(7, 116)
        Me.btnControl.Name = "btnControl"
        Me.btnControl.Size = New System.Drawing.Size(184, 32)
        Me.btnControl.TabIndex = 229
        Me.btnControl.Text = "جك ليست"
        '
        'btnCheck
        '
        Me.btnCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCheck.Location = New System.Drawing.Point(7, 116)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(184, 32)
        Me.btnCheck.TabIndex = 229
        Me.btnCheck.Text = "جك ليست"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = My.Resources.Resources.Salamat_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(211, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(156, 129)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 243
        Me.PictureBox1.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.ClientSize = New System.Drawing.Size(782, 511)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblDay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mnuMenuStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMenuStrip
        Me.MinimumSize = New System.Drawing.Size(680, 349)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سيستم ثبت علل مرگ و عوامل مؤثر بر آن"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.mnuMenuStrip.ResumeLayout(False)
        Me.mnuMenuStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents timTimer As System.Windows.Forms.Timer
    Friend WithEvents mnuMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents btnDeathRecord As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnControl As System.Windows.Forms.Button
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilesName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents cmbUniversity As System.Windows.Forms.ComboBox
    Friend WithEvents lblUniversity As System.Windows.Forms.Label
    Friend WithEvents lblHealthNetwork As System.Windows.Forms.Label
    Friend WithEvents cmbHealthNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents mnuToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntroduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeathCondition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mnuBaseInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupMake As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestoreHealthNetwork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupCity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeletedItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPassUniversity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPassHealthNetwork As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblHospital As System.Windows.Forms.Label
    Friend WithEvents cmbHospital As System.Windows.Forms.ComboBox
    Friend WithEvents mnuPassHospital As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbLevel As System.Windows.Forms.ComboBox
    Friend WithEvents lblLevel As System.Windows.Forms.Label
End Class
