<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeathCause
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeathCause))
        Me.lsvcItemName = New System.Windows.Forms.ColumnHeader
        Me.lsvItems = New System.Windows.Forms.ListView
        Me.lsvcControlSpecial = New System.Windows.Forms.ColumnHeader
        Me.lsvcICD_Code = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblItem = New System.Windows.Forms.Label
        Me.tlbItems = New System.Windows.Forms.ToolBar
        Me.tlbNewItem = New System.Windows.Forms.ToolBarButton
        Me.tlbEditItem = New System.Windows.Forms.ToolBarButton
        Me.tlbDeleteItem = New System.Windows.Forms.ToolBarButton
        Me.tlbCutItem = New System.Windows.Forms.ToolBarButton
        Me.tlbPasteItem = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.txtSearchItem = New System.Windows.Forms.TextBox
        Me.trvGroups = New System.Windows.Forms.TreeView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSearch = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lblRootGroup = New System.Windows.Forms.Label
        Me.tlbGroups = New System.Windows.Forms.ToolBar
        Me.tlbNewGroup = New System.Windows.Forms.ToolBarButton
        Me.tlbEditGroup = New System.Windows.Forms.ToolBarButton
        Me.tlbDeleteGroup = New System.Windows.Forms.ToolBarButton
        Me.tlbCutGroup = New System.Windows.Forms.ToolBarButton
        Me.tlbPasteGroup = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblAge = New System.Windows.Forms.Label
        Me.lblGender = New System.Windows.Forms.Label
        Me.btnEditCondition = New System.Windows.Forms.Button
        Me.lblUnitLevel = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lsvcItemName
        '
        Me.lsvcItemName.Text = "عنوان بيماري"
        Me.lsvcItemName.Width = 400
        '
        'lsvItems
        '
        Me.lsvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lsvcItemName, Me.lsvcControlSpecial, Me.lsvcICD_Code})
        Me.lsvItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvItems.FullRowSelect = True
        Me.lsvItems.Location = New System.Drawing.Point(0, 28)
        Me.lsvItems.MultiSelect = False
        Me.lsvItems.Name = "lsvItems"
        Me.lsvItems.RightToLeftLayout = True
        Me.lsvItems.Size = New System.Drawing.Size(566, 494)
        Me.lsvItems.SmallImageList = Me.ImageList1
        Me.lsvItems.TabIndex = 3
        Me.lsvItems.UseCompatibleStateImageBehavior = False
        Me.lsvItems.View = System.Windows.Forms.View.Details
        '
        'lsvcControlSpecial
        '
        Me.lsvcControlSpecial.Text = "تخصص نظارتي"
        Me.lsvcControlSpecial.Width = 0
        '
        'lsvcICD_Code
        '
        Me.lsvcICD_Code.Text = "كد ICD10"
        Me.lsvcICD_Code.Width = 150
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Item.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Folder.bmp")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "ImgDelete.bmp")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "ImgEdit.bmp")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "Person2.bmp")
        '
        'lblItem
        '
        Me.lblItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItem.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblItem.Location = New System.Drawing.Point(165, 6)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(155, 22)
        Me.lblItem.TabIndex = 388
        Me.lblItem.Tag = "0"
        Me.lblItem.Visible = False
        '
        'tlbItems
        '
        Me.tlbItems.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbNewItem, Me.tlbEditItem, Me.tlbDeleteItem, Me.tlbCutItem, Me.tlbPasteItem, Me.ToolBarButton2})
        Me.tlbItems.DropDownArrows = True
        Me.tlbItems.ImageList = Me.ImageList1
        Me.tlbItems.Location = New System.Drawing.Point(0, 0)
        Me.tlbItems.Name = "tlbItems"
        Me.tlbItems.ShowToolTips = True
        Me.tlbItems.Size = New System.Drawing.Size(566, 28)
        Me.tlbItems.TabIndex = 389
        '
        'tlbNewItem
        '
        Me.tlbNewItem.ImageIndex = 2
        Me.tlbNewItem.Name = "tlbNewItem"
        Me.tlbNewItem.ToolTipText = "اضافه كردن عنوان جديد"
        '
        'tlbEditItem
        '
        Me.tlbEditItem.ImageIndex = 3
        Me.tlbEditItem.Name = "tlbEditItem"
        Me.tlbEditItem.ToolTipText = "اصلاح عنوان انتخاب شده"
        '
        'tlbDeleteItem
        '
        Me.tlbDeleteItem.ImageIndex = 4
        Me.tlbDeleteItem.Name = "tlbDeleteItem"
        Me.tlbDeleteItem.ToolTipText = "حذف عنوان انتخاب شده"
        '
        'tlbCutItem
        '
        Me.tlbCutItem.ImageIndex = 8
        Me.tlbCutItem.Name = "tlbCutItem"
        Me.tlbCutItem.ToolTipText = "برش عنوان انتخاب شده"
        '
        'tlbPasteItem
        '
        Me.tlbPasteItem.Enabled = False
        Me.tlbPasteItem.ImageIndex = 5
        Me.tlbPasteItem.Name = "tlbPasteItem"
        Me.tlbPasteItem.ToolTipText = "انتقال كردن عنوان انتخاب شده"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'txtSearchItem
        '
        Me.txtSearchItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearchItem.Location = New System.Drawing.Point(138, 5)
        Me.txtSearchItem.Name = "txtSearchItem"
        Me.txtSearchItem.Size = New System.Drawing.Size(388, 21)
        Me.txtSearchItem.TabIndex = 15
        '
        'trvGroups
        '
        Me.trvGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvGroups.ImageIndex = 0
        Me.trvGroups.ImageList = Me.ImageList1
        Me.trvGroups.Location = New System.Drawing.Point(0, 28)
        Me.trvGroups.Name = "trvGroups"
        Me.trvGroups.RightToLeftLayout = True
        Me.trvGroups.SelectedImageIndex = 0
        Me.trvGroups.Size = New System.Drawing.Size(339, 494)
        Me.trvGroups.TabIndex = 9
        Me.trvGroups.Tag = ""
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.Location = New System.Drawing.Point(530, 2)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(33, 26)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSearch, "جستجوي عنوان تايپ شده")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.trvGroups)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblRootGroup)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tlbGroups)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Panel1MinSize = 125
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lsvItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnSearch)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtSearchItem)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tlbItems)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Panel2MinSize = 125
        Me.SplitContainer1.Size = New System.Drawing.Size(910, 522)
        Me.SplitContainer1.SplitterDistance = 339
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 392
        '
        'lblRootGroup
        '
        Me.lblRootGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRootGroup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRootGroup.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRootGroup.Location = New System.Drawing.Point(125, 4)
        Me.lblRootGroup.Name = "lblRootGroup"
        Me.lblRootGroup.Size = New System.Drawing.Size(211, 22)
        Me.lblRootGroup.TabIndex = 389
        Me.lblRootGroup.Tag = "0"
        Me.lblRootGroup.Text = "علل مرگ"
        Me.lblRootGroup.Visible = False
        '
        'tlbGroups
        '
        Me.tlbGroups.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbNewGroup, Me.tlbEditGroup, Me.tlbDeleteGroup, Me.tlbCutGroup, Me.tlbPasteGroup, Me.ToolBarButton1})
        Me.tlbGroups.DropDownArrows = True
        Me.tlbGroups.ImageList = Me.ImageList1
        Me.tlbGroups.Location = New System.Drawing.Point(0, 0)
        Me.tlbGroups.Name = "tlbGroups"
        Me.tlbGroups.ShowToolTips = True
        Me.tlbGroups.Size = New System.Drawing.Size(339, 28)
        Me.tlbGroups.TabIndex = 0
        '
        'tlbNewGroup
        '
        Me.tlbNewGroup.ImageIndex = 2
        Me.tlbNewGroup.Name = "tlbNewGroup"
        Me.tlbNewGroup.ToolTipText = "اضافه كردن زير گروه انتخاب شده"
        '
        'tlbEditGroup
        '
        Me.tlbEditGroup.ImageIndex = 3
        Me.tlbEditGroup.Name = "tlbEditGroup"
        Me.tlbEditGroup.ToolTipText = "اصلاح گروه انتخاب شده"
        '
        'tlbDeleteGroup
        '
        Me.tlbDeleteGroup.ImageIndex = 4
        Me.tlbDeleteGroup.Name = "tlbDeleteGroup"
        Me.tlbDeleteGroup.ToolTipText = "حذف گروه انتخاب شده"
        '
        'tlbCutGroup
        '
        Me.tlbCutGroup.ImageIndex = 8
        Me.tlbCutGroup.Name = "tlbCutGroup"
        Me.tlbCutGroup.ToolTipText = "برش گروه انتخاب شده"
        '
        'tlbPasteGroup
        '
        Me.tlbPasteGroup.Enabled = False
        Me.tlbPasteGroup.ImageIndex = 5
        Me.tlbPasteGroup.Name = "tlbPasteGroup"
        Me.tlbPasteGroup.ToolTipText = "انتقال زير گروه جديد"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(654, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(113, 27)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "انصراف"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblAge)
        Me.Panel2.Controls.Add(Me.lblGender)
        Me.Panel2.Controls.Add(Me.btnEditCondition)
        Me.Panel2.Controls.Add(Me.lblUnitLevel)
        Me.Panel2.Controls.Add(Me.lblItem)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.btnSelect)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 522)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(910, 34)
        Me.Panel2.TabIndex = 393
        '
        'lblAge
        '
        Me.lblAge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAge.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblAge.Location = New System.Drawing.Point(431, 6)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(49, 22)
        Me.lblAge.TabIndex = 392
        Me.lblAge.Tag = "0"
        Me.lblAge.Visible = False
        '
        'lblGender
        '
        Me.lblGender.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGender.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGender.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblGender.Location = New System.Drawing.Point(484, 6)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(49, 22)
        Me.lblGender.TabIndex = 391
        Me.lblGender.Tag = "0"
        Me.lblGender.Visible = False
        '
        'btnEditCondition
        '
        Me.btnEditCondition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditCondition.Enabled = False
        Me.btnEditCondition.Location = New System.Drawing.Point(27, 4)
        Me.btnEditCondition.Name = "btnEditCondition"
        Me.btnEditCondition.Size = New System.Drawing.Size(113, 27)
        Me.btnEditCondition.TabIndex = 390
        Me.btnEditCondition.Text = "اصلاح"
        '
        'lblUnitLevel
        '
        Me.lblUnitLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUnitLevel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUnitLevel.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblUnitLevel.Location = New System.Drawing.Point(243, 6)
        Me.lblUnitLevel.Name = "lblUnitLevel"
        Me.lblUnitLevel.Size = New System.Drawing.Size(155, 22)
        Me.lblUnitLevel.TabIndex = 389
        Me.lblUnitLevel.Tag = "0"
        Me.lblUnitLevel.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Enabled = False
        Me.btnSelect.Location = New System.Drawing.Point(788, 4)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(113, 27)
        Me.btnSelect.TabIndex = 14
        Me.btnSelect.Text = "انتخاب"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 556)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(910, 22)
        Me.StatusBar1.TabIndex = 391
        '
        'frmDeathCause
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(910, 578)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "frmDeathCause"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lsvcItemName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsvItems As System.Windows.Forms.ListView
    Friend WithEvents lsvcICD_Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents tlbItems As System.Windows.Forms.ToolBar
    Friend WithEvents tlbNewItem As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbEditItem As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbDeleteItem As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbCutItem As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbPasteItem As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtSearchItem As System.Windows.Forms.TextBox
    Friend WithEvents trvGroups As System.Windows.Forms.TreeView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tlbGroups As System.Windows.Forms.ToolBar
    Friend WithEvents tlbNewGroup As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbEditGroup As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbDeleteGroup As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbCutGroup As System.Windows.Forms.ToolBarButton
    Friend WithEvents tlbPasteGroup As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lsvcControlSpecial As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblRootGroup As System.Windows.Forms.Label
    Friend WithEvents lblUnitLevel As System.Windows.Forms.Label
    Friend WithEvents btnEditCondition As System.Windows.Forms.Button
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents lblAge As System.Windows.Forms.Label
End Class
