<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Me.cmbReportType = New System.Windows.Forms.ComboBox
        Me.lblUniversityName = New System.Windows.Forms.Label
        Me.lblHealthNetworkName = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cmbReportYear = New System.Windows.Forms.ComboBox
        Me.lblInfopathAddress = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblHospitalName = New System.Windows.Forms.Label
        Me.lblRecordCount = New System.Windows.Forms.Label
        Me.lblRecordSent = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmbReportType
        '
        Me.cmbReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportType.Items.AddRange(New Object() {"WebService", "InfoPath", "XML"})
        Me.cmbReportType.Location = New System.Drawing.Point(34, 23)
        Me.cmbReportType.Name = "cmbReportType"
        Me.cmbReportType.Size = New System.Drawing.Size(100, 21)
        Me.cmbReportType.TabIndex = 236
        '
        'lblUniversityName
        '
        Me.lblUniversityName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUniversityName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblUniversityName.Location = New System.Drawing.Point(230, 20)
        Me.lblUniversityName.Name = "lblUniversityName"
        Me.lblUniversityName.Size = New System.Drawing.Size(135, 23)
        Me.lblUniversityName.TabIndex = 231
        '
        'lblHealthNetworkName
        '
        Me.lblHealthNetworkName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHealthNetworkName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblHealthNetworkName.Location = New System.Drawing.Point(230, 58)
        Me.lblHealthNetworkName.Name = "lblHealthNetworkName"
        Me.lblHealthNetworkName.Size = New System.Drawing.Size(135, 23)
        Me.lblHealthNetworkName.TabIndex = 233
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.Location = New System.Drawing.Point(265, 192)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 32)
        Me.btnOK.TabIndex = 238
        Me.btnOK.Text = "ارسال "
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(34, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 32)
        Me.btnCancel.TabIndex = 237
        Me.btnCancel.Text = "انصراف"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbReportYear
        '
        Me.cmbReportYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReportYear.Items.AddRange(New Object() {"1386", "1387", "1388", "1389", "1390", "1391", "1392", "1393", "1394", "1395", "1396", "1397", "1398", "1399", "1400", "1401", "1402", "1403", "1404", "1405", "1406", "1407", "1408", "1409", "1410"})
        Me.cmbReportYear.Location = New System.Drawing.Point(34, 60)
        Me.cmbReportYear.Name = "cmbReportYear"
        Me.cmbReportYear.Size = New System.Drawing.Size(100, 21)
        Me.cmbReportYear.TabIndex = 239
        '
        'lblInfopathAddress
        '
        Me.lblInfopathAddress.AutoSize = True
        Me.lblInfopathAddress.Location = New System.Drawing.Point(142, 26)
        Me.lblInfopathAddress.Name = "lblInfopathAddress"
        Me.lblInfopathAddress.Size = New System.Drawing.Size(70, 13)
        Me.lblInfopathAddress.TabIndex = 240
        Me.lblInfopathAddress.Tag = resources.GetString("lblInfopathAddress.Tag")
        Me.lblInfopathAddress.Text = "نوع گزارش :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(140, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 241
        Me.Label2.Text = "سال گزارش :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(371, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 242
        Me.Label3.Text = "دانشگاه :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(369, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 243
        Me.Label4.Text = "مركز شهرستان :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(369, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 245
        Me.Label5.Text = "بيمارستان :"
        '
        'lblHospitalName
        '
        Me.lblHospitalName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHospitalName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblHospitalName.Location = New System.Drawing.Point(230, 94)
        Me.lblHospitalName.Name = "lblHospitalName"
        Me.lblHospitalName.Size = New System.Drawing.Size(135, 23)
        Me.lblHospitalName.TabIndex = 244
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecordCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecordCount.ForeColor = System.Drawing.Color.Red
        Me.lblRecordCount.Location = New System.Drawing.Point(34, 129)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(331, 23)
        Me.lblRecordCount.TabIndex = 246
        '
        'lblRecordSent
        '
        Me.lblRecordSent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecordSent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecordSent.ForeColor = System.Drawing.Color.Red
        Me.lblRecordSent.Location = New System.Drawing.Point(34, 152)
        Me.lblRecordSent.Name = "lblRecordSent"
        Me.lblRecordSent.Size = New System.Drawing.Size(331, 23)
        Me.lblRecordSent.TabIndex = 247
        Me.lblRecordSent.Tag = "0"
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(469, 244)
        Me.Controls.Add(Me.lblRecordSent)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblHospitalName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblInfopathAddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbReportYear)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cmbReportType)
        Me.Controls.Add(Me.lblUniversityName)
        Me.Controls.Add(Me.lblHealthNetworkName)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "تهيه گزارش و ارسال اطلاعات"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cmbReportType As System.Windows.Forms.ComboBox
    Friend WithEvents lblUniversityName As System.Windows.Forms.Label
    Friend WithEvents lblHealthNetworkName As System.Windows.Forms.Label
    Friend WithEvents cmbReportYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfopathAddress As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblHospitalName As System.Windows.Forms.Label
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label
    Friend WithEvents lblRecordSent As System.Windows.Forms.Label

End Class
