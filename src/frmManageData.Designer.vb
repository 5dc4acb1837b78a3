<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageData))
        Me.btnDataTransfer = New System.Windows.Forms.Button
        Me.lblYear = New System.Windows.Forms.Label
        Me.lblDataTypeCaption = New System.Windows.Forms.Label
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblCityName = New System.Windows.Forms.Label
        Me.lblPath = New System.Windows.Forms.Label
        Me.btnPath = New System.Windows.Forms.Button
        Me.lsbCity = New System.Windows.Forms.ListBox
        Me.lblDataType = New System.Windows.Forms.Label
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDataTransfer
        '
        Me.btnDataTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDataTransfer.Location = New System.Drawing.Point(296, 253)
        Me.btnDataTransfer.Name = "btnDataTransfer"
        Me.btnDataTransfer.Size = New System.Drawing.Size(133, 31)
        Me.btnDataTransfer.TabIndex = 9
        Me.btnDataTransfer.Text = "انتقال داده"
        '
        'lblYear
        '
        Me.lblYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(435, 94)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(82, 13)
        Me.lblYear.TabIndex = 234
        Me.lblYear.Text = "سال اطلاعات :"
        '
        'lblDataTypeCaption
        '
        Me.lblDataTypeCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDataTypeCaption.AutoSize = True
        Me.lblDataTypeCaption.Location = New System.Drawing.Point(151, 92)
        Me.lblDataTypeCaption.Name = "lblDataTypeCaption"
        Me.lblDataTypeCaption.Size = New System.Drawing.Size(56, 13)
        Me.lblDataTypeCaption.TabIndex = 235
        Me.lblDataTypeCaption.Text = "نوع داده :"
        '
        'nudYear
        '
        Me.nudYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudYear.Location = New System.Drawing.Point(362, 92)
        Me.nudYear.Maximum = New Decimal(New Integer() {1500, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1380, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(67, 21)
        Me.nudYear.TabIndex = 236
        Me.nudYear.Value = New Decimal(New Integer() {1380, 0, 0, 0})
        '
        'lblCityName
        '
        Me.lblCityName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCityName.AutoSize = True
        Me.lblCityName.Location = New System.Drawing.Point(435, 123)
        Me.lblCityName.Name = "lblCityName"
        Me.lblCityName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCityName.Size = New System.Drawing.Size(84, 13)
        Me.lblCityName.TabIndex = 502
        Me.lblCityName.Text = "نام شهرستان :"
        '
        'lblPath
        '
        Me.lblPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPath.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblPath.Location = New System.Drawing.Point(12, 21)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPath.Size = New System.Drawing.Size(417, 55)
        Me.lblPath.TabIndex = 504
        '
        'btnPath
        '
        Me.btnPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPath.Location = New System.Drawing.Point(435, 21)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Size = New System.Drawing.Size(112, 31)
        Me.btnPath.TabIndex = 505
        Me.btnPath.Text = "مسير داده"
        '
        'lsbCity
        '
        Me.lsbCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsbCity.FormattingEnabled = True
        Me.lsbCity.Location = New System.Drawing.Point(208, 119)
        Me.lsbCity.Name = "lsbCity"
        Me.lsbCity.Size = New System.Drawing.Size(221, 121)
        Me.lsbCity.TabIndex = 506
        '
        'lblDataType
        '
        Me.lblDataType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDataType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDataType.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataType.Location = New System.Drawing.Point(12, 91)
        Me.lblDataType.Name = "lblDataType"
        Me.lblDataType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDataType.Size = New System.Drawing.Size(133, 21)
        Me.lblDataType.TabIndex = 507
        '
        'frmManageData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(561, 305)
        Me.Controls.Add(Me.lblDataType)
        Me.Controls.Add(Me.lsbCity)
        Me.Controls.Add(Me.btnPath)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.lblCityName)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.lblDataTypeCaption)
        Me.Controls.Add(Me.btnDataTransfer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmManageData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "فرم مديريت فايل هاي پشتيبان"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDataTransfer As System.Windows.Forms.Button
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblDataTypeCaption As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCityName As System.Windows.Forms.Label
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents btnPath As System.Windows.Forms.Button
    Friend WithEvents lsbCity As System.Windows.Forms.ListBox
    Friend WithEvents lblDataType As System.Windows.Forms.Label
End Class
