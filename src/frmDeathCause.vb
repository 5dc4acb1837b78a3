' Shows a modal picker for death causes stored in tblDeathGroup. It builds a tree of groups one
' level at a time as nodes are selected, and lists beside it the causes of the selected group or
' of a caption search. Choosing a cause first runs udfCheckCondition against tblDeathCondition,
' using the gender and age held in lblGender.Tag and lblAge.Tag. If the check passes, the code,
' caption and ICD code are handed back through lblItem and lsvcICD_Code and the dialog closes with
' OK. All queries share cnConnection, which each method opens and closes itself, so it must be
' closed whenever one of them is called.
Imports System.Data.OleDb
Public Class frmDeathCause
    Private Sub frmDeathCause_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call subGroupLoad()

    End Sub

    ''' <summary>
    ''' Resets both controls to a single root node. Child groups are added later by subLoadTreeView,
    ''' once the root is selected.
    ''' </summary>
    Private Sub subGroupLoad()

        trvGroups.Nodes.Clear()
        lsvItems.Items.Clear()
        ' The caller sets Me.Tag to "P" to start from the fixed root with code 8. Otherwise the
        ' root takes its caption and code from lblRootGroup.
        If Me.Tag = "P" Then
            trvGroups.Nodes.Add("علل مادري مرگ كودك")
            trvGroups.Nodes(0).Tag = 8
            ' Image 1 is the group image. Child groups get the same value, because subLoadTreeView
            ' takes it from IsGroup, which is 1 in its query.
            trvGroups.Nodes(0).ImageIndex = 1
            trvGroups.Nodes(0).SelectedImageIndex = 1
        Else
            trvGroups.Nodes.Add(lblRootGroup.Text)
            trvGroups.Nodes(0).Tag = lblRootGroup.Tag
            trvGroups.Nodes(0).ImageIndex = 1
            trvGroups.Nodes(0).SelectedImageIndex = 1
        End If

    End Sub
    ''' <summary>
    ''' A node with no children is treated as not yet loaded. A group that has no subgroups stays
    ''' childless, so every selection of it queries the database again.
    ''' </summary>
    Private Sub trvGroups_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroups.AfterSelect

        If e.Node.GetNodeCount(False) = 0 Then

            subLoadTreeView()

        Else               'اگر گره زیر مجموعه دارد باز شود

            e.Node.Expand()
            btnSelect.Enabled = False
            btnEditCondition.Enabled = False
            Call subItemLoad()

        End If


    End Sub
    Private Sub subLoadTreeView()

        ' ParentCode comes from the node's Tag: the ItemCode of a group row, or the root code set
        ' in subGroupLoad. Groups are sorted by UnitLevel first, then by caption.
        Dim strSQL As String = "SELECT * FROM tblDeathGroup WHERE IsGroup = 1 AND ParentCode = " & trvGroups.SelectedNode.Tag & " ORDER BY UnitLevel, ItemCaption"
        Dim cmdDeathCause As New OleDbCommand(strSQL, cnConnection)
        ' intIndex matches the index of each newly added child only because the selected node is
        ' empty on entry. AfterSelect calls this method only when the node has no children.
        Dim intIndex As Integer = 0
        Dim drState As OleDbDataReader
        Dim trnNode As TreeNode

        ' اضافه كردن گروهها
        lsvItems.Items.Clear()

        trnNode = trvGroups.SelectedNode

        cnConnection.Open()

        drState = cmdDeathCause.ExecuteReader()

        While drState.Read
            trnNode.Nodes.Add(drState("ItemCaption"))
            trnNode.Nodes(intIndex).Tag = drState("ItemCode")
            trnNode.Nodes(intIndex).ImageIndex = drState("IsGroup")
            trnNode.Nodes(intIndex).SelectedImageIndex = trnNode.Nodes(intIndex).ImageIndex

            intIndex = intIndex + 1

        End While

        ' The first reader is closed before the second query runs on the same open connection.
        drState.Close()
        trnNode.Expand()

        ' اضافه كردن زيرگروه ها
        strSQL = "SELECT *FROM tblDeathGroup WHERE IsGroup = 0 AND ParentCode = " & trvGroups.SelectedNode.Tag & " ORDER BY ItemCaption"
        cmdDeathCause = New OleDbCommand(strSQL, cnConnection)
        intIndex = 0

        drState = cmdDeathCause.ExecuteReader()

        While drState.Read
            lsvItems.Items.Add(drState("ItemCaption"))
            lsvItems.Items(intIndex).Tag = drState("ItemCode")
            ' SubItems(1) holds IsGarbage and SubItems(2) holds ICD_Code. udfCheckCondition, both
            ' select handlers and subEditCondition read them by these positions.
            lsvItems.Items(intIndex).SubItems.Add(drState("IsGarbage"))
            lsvItems.Items(intIndex).SubItems.Add(drState("ICD_Code"))

            lsvItems.Items(intIndex).ImageIndex = 0

            intIndex = intIndex + 1

        End While

        drState.Close()
        cnConnection.Close()

        ' The list was just refilled, so both buttons stay off until lsvItems_SelectedIndexChanged
        ' turns them on.
        btnSelect.Enabled = False
        btnEditCondition.Enabled = False

        lsvItems.Select()

    End Sub

    Private Sub subItemLoad()

        Dim strSQL As String
        Dim cmdDiseases As OleDbCommand
        Dim drState As OleDbDataReader
        Dim intIndex As Integer = 0

        ' With no node selected, the tree is rebuilt from the root instead of listing items.
        If trvGroups.SelectedNode Is Nothing Then
            Call subGroupLoad()
            Exit Sub
        End If

        ' Only the item list is refreshed here. The tree is left as it is.
        strSQL = "SELECT * FROM tblDeathGroup WHERE IsGroup = 0 AND ParentCode = " & trvGroups.SelectedNode.Tag & " ORDER BY ItemCaption"
        cmdDiseases = New OleDbCommand(strSQL, cnConnection)
        intIndex = 0
        lsvItems.Items.Clear()

        cnConnection.Open()

        drState = cmdDiseases.ExecuteReader()

        While drState.Read
            lsvItems.Items.Add(drState("ItemCaption"))
            lsvItems.Items(intIndex).Tag = drState("ItemCode")
            lsvItems.Items(intIndex).SubItems.Add(drState("IsGarbage"))
            lsvItems.Items(intIndex).SubItems.Add(drState("ICD_Code"))

            lsvItems.Items(intIndex).ImageIndex = 0

            intIndex = intIndex + 1

        End While

        drState.Close()
        cnConnection.Close()

    End Sub

    Private Sub tlbGroups_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbGroups.ButtonClick

        ' Buttons are dispatched by their position in the toolbar, so reordering them changes
        ' which action runs.
        Select Case tlbGroups.Buttons.IndexOf(e.Button)

            Case 0 : subNewGroup()
            Case 1 : subEditGroup()
            Case 2 : subDeleteGroup()
            Case 3 : subCutGroup()
            Case 4 : subPasteGroup()

        End Select

    End Sub

    Private Sub subNewGroup()

    End Sub
    Private Sub subEditGroup()

    End Sub
    Private Sub subDeleteGroup()

    End Sub
    Private Sub subCutGroup()


    End Sub
    Private Sub subPasteGroup()

    End Sub

    Private Sub tlbItems_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbItems.ButtonClick

        ' Buttons are dispatched by position here too.
        Select Case tlbItems.Buttons.IndexOf(e.Button)

            Case 0 : subNewItem()
            Case 1 : subEditItem()
            Case 2 : subDeleteItem()
            Case 3 : subCutItem()
            Case 4 : subPasteItem()

        End Select

    End Sub
    Private Sub subNewItem()


    End Sub
    Private Sub subEditItem()


    End Sub
    Private Sub subDeleteItem()

    End Sub
    Private Sub subCutItem()

    End Sub
    Private Sub subPasteItem()

    End Sub
    Private Function udfCheckUseItem() As Boolean

        udfCheckUseItem = True

    End Function

    Private Sub txtSearchItem_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchItem.GotFocus
        btnSelect.Enabled = False
    End Sub

    Private Sub txtSearchItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchItem.KeyPress

        ' Only the Enter key starts a search. Other keys are typed normally.
        If e.KeyChar = ChrW(Keys.Return) Then
            subSearchItem()
        End If

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        subSearchItem()

    End Sub
    Private Sub subSearchItem()

        Dim strSQL As String
        Dim cmdDiseases As OleDbCommand
        Dim drState As OleDbDataReader
        Dim intIndex As Integer = 0

        ' One character is rejected, for example "a", while "ab" runs the search.
        If Len(txtSearchItem.Text) < 2 Then
            MsgBox("براي جستجو بايد بيش از يك حروف وارد شده باشد")
            Exit Sub
        End If
        ' The search covers the whole table, not just the selected group and not only non-group
        ' rows. Matching group rows are listed as items too, each with image 0.
        strSQL = "SELECT * "
        strSQL += " FROM tblDeathGroup "
        strSQL += " WHERE (ItemCaption Like ?) "
        strSQL += " ORDER BY ItemCaption"
        cmdDiseases = New OleDbCommand(strSQL, cnConnection)
        ' OleDb binds ? placeholders by position, so the parameter name does not matter. The %
        ' signs on both sides make this a contains-match.
        cmdDiseases.Parameters.AddWithValue("?", "%" & txtSearchItem.Text & "%")
        intIndex = 0
        lsvItems.Items.Clear()

        cnConnection.Open()

        drState = cmdDiseases.ExecuteReader()

        While drState.Read

            lsvItems.Items.Add(drState("ItemCaption"))
            lsvItems.Items(intIndex).SubItems.Add(drState("IsGarbage"))
            lsvItems.Items(intIndex).SubItems.Add(drState("ICD_Code"))
            lsvItems.Items(intIndex).Tag = drState("ItemCode")
            lsvItems.Items(intIndex).ImageIndex = 0

            intIndex = intIndex + 1

        End While

        drState.Close()
        cnConnection.Close()

        If lsvItems.Items.Count = 0 Then
            MsgBox("هيچ موردي يافت نشد")
        End If

    End Sub

    Private Sub lsvItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvItems.DoubleClick
        ' The visibility of btnEditCondition decides the mode: hidden means a double-click selects
        ' the item, shown means it opens the condition editor.
        If btnEditCondition.Visible = False Then
            If lsvItems.Items.Count <> 0 Then
                If udfCheckCondition() Then
                    ' The results are left on these controls for the caller to read once
                    ' ShowDialog returns. Setting DialogResult closes the modal form.
                    lblItem.Tag = lsvItems.FocusedItem.Tag
                    lblItem.Text = lsvItems.FocusedItem.Text
                    lsvcICD_Code.Tag = lsvItems.FocusedItem.SubItems(2).Text
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        Else
            Call subEditCondition()

        End If

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If udfCheckCondition() Then
            lblItem.Tag = lsvItems.FocusedItem.Tag
            lblItem.Text = lsvItems.FocusedItem.Text
            lsvcICD_Code.Tag = lsvItems.FocusedItem.SubItems(2).Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Returns True only by reaching the end. Every Exit Function returns the default False. Each
    ''' condition row for the focused item is checked in turn, and any row can stop the choice.
    ''' </summary>
    Private Function udfCheckCondition() As Boolean
        Dim strSQL As String
        Dim cmdCondition As OleDbCommand
        Dim drState As OleDbDataReader
        Dim dblMinAge As Double
        Dim dblMaxAge As Double

        'بررسي جنس و سن بيماري
        If btnSelect.Tag = 1 AndAlso lsvItems.FocusedItem.SubItems(1).Text Then
            If MsgBox("مقدار انتخاب شده كد پوچ مي باشد" & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then _
                Exit Function
        End If
        strSQL = "SELECT * FROM tblDeathCondition WHERE DeathCode = " & lsvItems.FocusedItem.Tag
        cmdCondition = New OleDbCommand(strSQL, cnConnection)
        ' The bounds are reset once per call, not per row. Each matching row overwrites both of
        ' them.
        dblMinAge = 0
        dblMaxAge = 0
        cnConnection.Open()
        drState = cmdCondition.ExecuteReader()
        While drState.Read

            ' Each row read overwrites Me.Tag with its GenderId. This is the same property
            ' subGroupLoad tests for "P".
            Me.Tag = drState("GenderId")

            ' A GenderId of 3 matches either gender.
            If (drState("GenderId") = lblGender.Tag OrElse drState("GenderId") = 3) Then
                ' Ages are converted to days, so lblAge.Tag is compared in days. For example, 2 Y
                ' gives 730.5 and 6 M gives 183. Any unit other than Y or M is taken as days.
                If drState("MinUnit") = "Y" Then    ' Year
                    dblMinAge = drState("MinAge") * 365.25
                ElseIf drState("MinUnit") = "M" Then    'Month
                    dblMinAge = drState("MinAge") * 30.5
                Else
                    dblMinAge = drState("MinAge")   'Day
                End If

                If drState("MaxUnit") = "Y" Then    ' Year
                    dblMaxAge = drState("MaxAge") * 365.25
                ElseIf drState("MaxUnit") = "M" Then    'Month
                    dblMaxAge = drState("MaxAge") * 30.5
                Else
                    dblMaxAge = drState("MaxAge")   'Day
                End If

                If dblMaxAge > dblMinAge Then

                    ' The range excludes both bounds. With min 730.5 and max 1826.25, an age of
                    ' 1000 triggers the check and an age of exactly 730.5 does not.
                    If (dblMinAge < lblAge.Tag AndAlso dblMaxAge > lblAge.Tag) Then

                        ' PerhapsType values other than 0 and 1 cause no action. The reader and
                        ' connection are closed before leaving because the connection is shared.
                        If drState("PerhapsType") = 0 Then      ' impossible
                            drState.Close()
                            cnConnection.Close()
                            MsgBox("اين گزينه با توجه به جنس و سن بيمار غير ممكن است.")
                            Exit Function
                        ElseIf drState("PerhapsType") = 1 Then  ' improbable
                            If MsgBox("اين گزينه با توجه به جنس و سن بيمار غير محمتل است." & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                drState.Close()
                                cnConnection.Close()
                                Exit Function
                            End If

                        End If

                    End If

                Else

                    ' When max is not above min, ages outside the span from max to min trigger.
                    ' With min 730.5 and max 183, ages of 100 and 1000 trigger and 400 does not.
                    ' If both bounds are 0, any age above 0 triggers.
                    If (dblMinAge < lblAge.Tag OrElse dblMaxAge > lblAge.Tag) Then

                        If drState("PerhapsType") = 0 Then      ' impossible
                            drState.Close()
                            cnConnection.Close()
                            MsgBox("اين گزينه با توجه به جنس و سن بيمار غير ممكن است.")
                            Exit Function
                        ElseIf drState("PerhapsType") = 1 Then  ' improbable
                            If MsgBox("اين گزينه با توجه به جنس و سن بيمار غير محمتل است." & vbCr & "آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                drState.Close()
                                cnConnection.Close()
                                Exit Function
                            End If

                        End If

                    End If

                End If
            End If
        End While
        drState.Close()
        cnConnection.Close()
        Return True


    End Function

    Private Function udfCheckAge(ByVal intage As Integer, ByVal intMaxAge As Integer, ByVal intMinAge As Integer) As Boolean
        ' تابع براي بررسي سن بر مبناي جدول شرايط بيماري
        Return True

    End Function

    Private Sub lsvItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvItems.SelectedIndexChanged
        ' Selecting and editing later act on FocusedItem, not on the selection collection.
        btnSelect.Enabled = True
        btnEditCondition.Enabled = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnEditCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditCondition.Click
        subEditCondition()
    End Sub

    ''' <summary>
    ''' Opens frmDeathCondition for the focused item. Its fields are passed by writing straight into
    ''' that form's controls, and lblItem receives the item code.
    ''' </summary>
    Private Sub subEditCondition()
        Dim frmDC As New frmDeathCondition

        frmDC.Activate()

        frmDC.lblParentGroup.Text = trvGroups.SelectedNode.Text
        frmDC.lblItem.Text = lsvItems.FocusedItem.Tag
        frmDC.txtItem.Text = lsvItems.FocusedItem.Text
        frmDC.chbGarbageCode.CheckState = lsvItems.FocusedItem.SubItems(1).Text
        frmDC.txtICD_Code.Text = lsvItems.FocusedItem.SubItems(2).Text
        ' Runs modally, so the list reload below happens only after the editor closes.
        frmDC.ShowDialog()

        ' The list is reloaded from the selected group so that edits show. Any search results are
        ' replaced, and no item is chosen until one is clicked again.
        Call subItemLoad()
        btnSelect.Enabled = False
        btnEditCondition.Enabled = False

    End Sub
End Class
