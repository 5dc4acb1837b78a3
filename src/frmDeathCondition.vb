''' <summary>
''' Edits one death-cause item and its list of age and gender conditions. On load, the rows for the
''' numeric code in lblItem.Text are read from tblDeathCondition into grdCondition, with stored
''' codes (gender id, D/M/Y units, likelihood type) turned into display captions. Save validates
''' every grid row and turns captions back into codes. It then updates the item's caption, ICD code
''' and garbage flag in tblDeathGroup, and replaces the item's condition rows. Loading and saving
''' each open and close the shared cnConnection, so it must be closed whenever they start. Success
''' is signalled through btnSave.Tag.
''' </summary>
Public Class frmDeathCondition

#Region " Hanling Form Evetns "
    Private Sub frmDeathCondition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        subLoadPerhapsList()
        ' Focus starts in the caption box, so pressing Enter there moves straight to Save through
        ' txtItem_KeyPress.
        txtItem.Select()
    End Sub
#End Region

#Region " Hanling Form And control Evetns "
    ''' <summary>
    ''' Appends one grid row per record in the query's sort order. Counter i is the index of the row
    ''' just added, so each cell is written by column index 0 to 6.
    ''' </summary>
    Private Sub subLoadPerhapsList()

        ' load list of item
        Dim SQL As String = "SELECT * FROM tblDeathCondition WHERE DeathCode = " & lblItem.Text & " ORDER BY PerhapsType, GenderId, MinUnit, MaxUnit, MinAge, MaxAge"
        Dim dbcmdCommand As New OleDb.OleDbCommand(SQL, cnConnection)
        Dim dbReader As OleDb.OleDbDataReader
        Dim i As Integer = 0
        cnConnection.Open()
        dbReader = dbcmdCommand.ExecuteReader()
        While dbReader.Read()
            grdCondition.Rows.Add()
            grdCondition.Item(0, i).Value = dbReader("DeathCode")
            ' Only gender ids 0 to 3 have a caption. Any other id leaves the cell empty, and
            ' udfCheckItem then refuses to save that row.
            Select Case dbReader("GenderId")
                Case 0
                    grdCondition.Item(1, i).Value = "<نامشخص>"
                Case 1
                    grdCondition.Item(1, i).Value = "مرد"
                Case 2
                    grdCondition.Item(1, i).Value = "زن"
                Case 3
                    grdCondition.Item(1, i).Value = "زن - مرد"
            End Select
            grdCondition.Item(2, i).Value = dbReader("MinAge")
            ' The raw unit code is kept in the cell's Tag while Value shows its caption. A null
            ' unit leaves both blank. udfCheckItem rewrites this Tag from the caption before
            ' saving.
            grdCondition.Item(3, i).Tag = dbReader("MinUnit")
            If Not IsDBNull(dbReader("MinUnit")) Then
                Select Case dbReader("MinUnit")
                    Case "D"
                        grdCondition.Item(3, i).Value = "روز"
                    Case "M"
                        grdCondition.Item(3, i).Value = "ماه"
                    Case "Y"
                        grdCondition.Item(3, i).Value = "سال"
                End Select
            End If
            grdCondition.Item(4, i).Value = dbReader("MaxAge")
            grdCondition.Item(5, i).Tag = dbReader("MaxUnit")
            If Not IsDBNull(dbReader("MaxUnit")) Then
                Select Case dbReader("MaxUnit")
                    Case "D"
                        grdCondition.Item(5, i).Value = "روز"
                    Case "M"
                        grdCondition.Item(5, i).Value = "ماه"
                    Case "Y"
                        grdCondition.Item(5, i).Value = "سال"
                End Select
            End If
            ' Only types 0 and 1 have captions, and udfSaveCondition maps the same two captions
            ' back to 0 and 1.
            Select Case dbReader("PerhapsType")
                Case 0
                    grdCondition.Item(6, i).Value = "غير ممكن"
                Case 1
                    grdCondition.Item(6, i).Value = "غير محتمل"
            End Select
            i += 1
        End While
        dbReader.Close()
        cnConnection.Close()
    End Sub
    ''' <summary>
    ''' Validation runs first, then the item update, then the condition replacement. A failure in
    ''' either write shows the same message and keeps the form open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not udfCheckItem() Then Exit Sub
        ' CheckState is written as its enum number (0 unchecked, 1 checked, 2 indeterminate). Text
        ' fields have single quotes doubled so they stay inside the quoted literals.
        Dim strSQL As String = "UPDATE tblDeathGroup SET " & _
                                "IsGarbage = '" & chbGarbageCode.CheckState & "', " & _
                                "ItemCaption = '" & txtItem.Text.Replace("'", "''") & "', " & _
                                "ICD_Code = '" & txtICD_Code.Text.Replace("'", "''") & "' " & _
                                "WHERE ItemCode = " & lblItem.Text

        If udfSQLCommand(strSQL, cnConnection) Then
            If udfSaveCondition() Then
                ' OK is stored in btnSave.Tag only on this path, so Cancel or a failed save leaves
                ' the Tag unchanged.
                btnSave.Tag = DialogResult.OK
                Me.Close()
            Else
                MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
            End If
        Else
            MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every row passes. Each early exit returns the default False after a
    ''' message. Row 0 is checked before the loop, so a blank first row, as in an empty list, is
    ''' refused with the gender message. The loop also fills each row's unit Tags with D, M or Y and
    ''' its age Tags with a day count. The last grid row is skipped.
    ''' </summary>
    Private Function udfCheckItem() As Boolean
        Dim i As Integer = 0
        If grdCondition.Item(1, i).Value = "" Then

            MsgBox("جنس انتخاب نشده است")
            Exit Function
        ElseIf grdCondition.Item(6, i).Value = "" Then
            MsgBox("احتمال بروز انتخاب نشده است")
            Exit Function
        Else
            For i = 0 To grdCondition.Rows.Count - 2
                ' Every row needs its gender and likelihood, not only the first.
                If grdCondition.Item(1, i).Value = "" Then
                    MsgBox("جنس انتخاب نشده است")
                    Exit Function
                ElseIf grdCondition.Item(6, i).Value = "" Then
                    MsgBox("احتمال بروز انتخاب نشده است")
                    Exit Function
                End If
                ' set minimum unit
                Select Case grdCondition.Item(3, i).Value
                    Case "روز"
                        grdCondition.Item(3, i).Tag = "D"
                    Case "ماه"
                        grdCondition.Item(3, i).Tag = "M"
                    Case "سال"
                        grdCondition.Item(3, i).Tag = "Y"
                    ' With no unit caption, the row is refused here only if its age is a number. A
                    ' blank age is refused by the numeric check below, so each row ends up needing
                    ' both ages and both units.
                    Case Else
                        If IsNumeric(grdCondition.Item(2, i).Value) Then
                            MsgBox("واحد زمان انتخاب نشده است")
                            Exit Function
                        End If
                End Select
                ' set maximom unit
                Select Case grdCondition.Item(5, i).Value
                    Case "روز"
                        grdCondition.Item(5, i).Tag = "D"
                    Case "ماه"
                        grdCondition.Item(5, i).Tag = "M"
                    Case "سال"
                        grdCondition.Item(5, i).Tag = "Y"
                    Case Else
                        If IsNumeric(grdCondition.Item(4, i).Value) Then
                            MsgBox("واحد زمان انتخاب نشده است")
                            Exit Function
                        End If
                End Select
                If (Not IsNumeric((grdCondition.Item(2, i).Value))) Then
                    MsgBox("مقدار وارد شده بايد عدد باشد", MsgBoxStyle.OkOnly)
                    Exit Function
                Else
                    ' Converts the minimum age to days. For example, 2 with unit M gives 2 * 30.5
                    ' = 61, and 3 with unit Y gives 3 * 365.25 = 1095.75.
                    Select Case grdCondition.Item(3, i).Tag
                        Case "D"
                            grdCondition.Item(2, i).Tag = grdCondition.Item(2, i).Value
                        Case "M"
                            grdCondition.Item(2, i).Tag = grdCondition.Item(2, i).Value * 30.5
                        Case "Y"
                            grdCondition.Item(2, i).Tag = grdCondition.Item(2, i).Value * 365.25
                    End Select
                End If
                If (Not IsNumeric((grdCondition.Item(4, i).Value))) Then
                    MsgBox("مقدار وارد شده بايد عدد باشد", MsgBoxStyle.OkOnly)
                    Exit Function
                Else
                    Select Case grdCondition.Item(5, i).Tag
                        Case "D"
                            grdCondition.Item(4, i).Tag = grdCondition.Item(4, i).Value
                        Case "M"
                            grdCondition.Item(4, i).Tag = grdCondition.Item(4, i).Value * 30.5
                        Case "Y"
                            grdCondition.Item(4, i).Tag = grdCondition.Item(4, i).Value * 365.25
                    End Select
                End If
                If Not (grdCondition.Item(3, i).Value = Nothing) AndAlso Not (grdCondition.Item(5, i).Value = Nothing) Then
                    ' Unit codes are compared as strings, and "D" < "M" < "Y" matches day < month
                    ' < year. So a minimum in years with a maximum in months is refused. With
                    ' equal units the typed numbers are compared: 5 to 5 years is refused, 5 to 10
                    ' years passes. With different units the numbers are not compared, so 10
                    ' months to 1 year passes.
                    If grdCondition.Item(3, i).Tag > grdCondition.Item(5, i).Tag Then
                        MsgBox("واحد هاي زمان وارد شده با يكديگر تناسب ندارند")
                        Exit Function
                    ElseIf grdCondition.Item(3, i).Tag = grdCondition.Item(5, i).Tag Then
                        If Val(grdCondition.Item(2, i).Value) >= Val(grdCondition.Item(4, i).Value) Then
                            MsgBox("سن هاي وارد شده با يكديگر تناسب ندارند")
                            Exit Function
                        End If
                    End If

                End If
            Next i
            ' Reached only after every filled row has passed all checks and had its Tags set.
            Return True
        End If
    End Function

    ''' <summary>
    ''' Replaces all conditions of the item in lblItem.Text and returns True only after the commit.
    ''' Every other exit returns the default False. lblItem.Text is written to both
    ''' DieReasonSpecialId and DeathCode.
    ''' </summary>
    Private Function udfSaveCondition() As Boolean
        Dim SQL As String = "DELETE FROM tblDeathCondition WHERE DeathCode = " & lblItem.Text
        ' The old conditions are deleted and the new ones inserted in one transaction; closing the
        ' connection before the commit rolls it back, so a failure keeps the old conditions.
        cnConnection.Open()
        Dim trnSave As OleDb.OleDbTransaction = cnConnection.BeginTransaction
        Dim dbcmdCommand As New OleDb.OleDbCommand(SQL, cnConnection, trnSave)
        Dim blnDeleted As Boolean
        Try
            dbcmdCommand.ExecuteNonQuery()
            ' Deleting zero rows still counts as success, so an item with no stored conditions
            ' goes on to the inserts.
            blnDeleted = True
        Catch
        End Try

        If blnDeleted Then

            ' set Gender Id
            Dim intGenderId As Integer = 0
            Dim strMinUnit As String = ""
            Dim strMaxUnit As String = ""
            Dim intPerhapsType As Integer = 0
            For i As Integer = 0 To grdCondition.Rows.Count - 2
                Select Case grdCondition.Item(1, i).Value
                    Case "<نامشخص>"
                        intGenderId = 0
                    Case "مرد"
                        intGenderId = 1
                    Case "زن"
                        intGenderId = 2
                    Case "زن - مرد"
                        intGenderId = 3
                End Select
                Select Case grdCondition.Item(3, i).Value
                    Case "روز"
                        strMinUnit = "D"
                    Case "ماه"
                        strMinUnit = "M"
                    Case "سال"
                        strMinUnit = "Y"
                End Select
                Select Case grdCondition.Item(5, i).Value
                    Case "روز"
                        strMaxUnit = "D"
                    Case "ماه"
                        strMaxUnit = "M"
                    Case "سال"
                        strMaxUnit = "Y"
                End Select
                Select Case grdCondition.Item(6, i).Value
                    Case "غير ممكن"
                        intPerhapsType = 0
                    Case "غير محتمل"
                        intPerhapsType = 1
                End Select
                Dim intInsert As Integer

                ' intInsert is 1 when both age cells are non-DBNull. The branches below then
                ' handle a missing maximum (stored as 0 with an empty unit), a missing minimum
                ' (same), or neither age.
                If (Not IsDBNull(grdCondition.Item(2, i).Value)) AndAlso (Not IsDBNull(grdCondition.Item(4, i).Value)) Then
                    intInsert = 1
                Else
                    intInsert = 0
                End If

                ' The Integer is used as a condition, so any nonzero value counts as True.
                If intInsert Then
                    ' Every value, numbers included, goes into the statement as a quoted literal.
                    SQL = "INSERT INTO tblDeathCondition " & _
                        "(DieReasonSpecialId, DeathCode, GenderId, MinAge, MinUnit, MaxAge, MaxUnit, PerhapsType) VALUES ('" & _
                        lblItem.Text & "', '" & lblItem.Text & "', '" & intGenderId & "', '" & _
                        grdCondition.Item(2, i).Value & "', '" & strMinUnit & "', '" & _
                        grdCondition.Item(4, i).Value & "', '" & strMaxUnit & "', '" & _
                        intPerhapsType & "')"
                ElseIf (Not IsDBNull(grdCondition.Item(2, i).Value)) Then
                    SQL = "INSERT INTO tblDeathCondition " & _
                        "(DieReasonSpecialId, DeathCode, GenderId, MinAge, MinUnit, MaxAge, MaxUnit, PerhapsType) VALUES ('" & _
                        lblItem.Text & "', '" & lblItem.Text & "', '" & intGenderId & "', '" & _
                        grdCondition.Item(2, i).Value & "', '" & strMinUnit & "', '" & _
                        0 & "', '" & "" & "', '" & intPerhapsType & "')"
                ElseIf (Not IsDBNull(grdCondition.Item(4, i).Value)) Then
                    SQL = "INSERT INTO tblDeathCondition " & _
                        "(DieReasonSpecialId, DeathCode, GenderId, MinAge, MinUnit, MaxAge, MaxUnit, PerhapsType) VALUES ('" & _
                        lblItem.Text & "', '" & lblItem.Text & "', '" & intGenderId & "', '" & 0 & "', '" & "" & _
                        "', '" & grdCondition.Item(4, i).Value & "', '" & strMaxUnit & "', '" & intPerhapsType & "')"
                Else
                    ' Returning False here makes btnSave_Click show its own error message too, so
                    ' the user sees two messages.
                    cnConnection.Close()
                    MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
                    Exit Function
                End If
                dbcmdCommand = New OleDb.OleDbCommand(SQL, cnConnection, trnSave)
                Try
                    dbcmdCommand.ExecuteNonQuery()
                Catch
                    ' An insert failure returns False without a message here. The caller's message
                    ' is the only one shown.
                    cnConnection.Close()
                    Exit Function
                End Try
            Next i
            ' Committed only after every non-placeholder row has been inserted, so the delete and
            ' the inserts take effect together.
            trnSave.Commit()
            cnConnection.Close()
        Else
            cnConnection.Close()
            MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Updates caption and ICD code in the table named by lblItem.Tag, keyed by txtItem.Tag instead
    ''' of lblItem.Text. Unlike btnSave_Click, it shows a success message before closing.
    ''' </summary>
    Private Sub subEditItem()
        Dim strEdit As String = "UPDATE " & lblItem.Tag & " SET " & _
            "ItemCaption = '" & txtItem.Text.Replace("'", "''") & "', ICD_Code = '" & _
            txtICD_Code.Text.Replace("'", "''") & "' WHERE ItemCode = " & txtItem.Tag

        If udfSQLCommand(strEdit, cnConnection) Then
            MsgBox("ذخيره اطلاعات انجام شد")
            btnSave.Tag = DialogResult.OK
            Me.Close()
        Else
            MsgBox("ذخيره اطلاعات با مشكل مواجه شد")
        End If
    End Sub
    ''' <summary>
    ''' Closes without touching btnSave.Tag, so no OK is signalled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItem.KeyPress
        ' Chr(13) is Enter. It only moves focus to Save, so a second Enter is needed to press the
        ' button.
        If e.KeyChar = Chr(13) Then
            btnSave.Select()
        End If
    End Sub

    Private Sub chbGarbageCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbGarbageCode.CheckedChanged

        ' Only the Checked state is highlighted. Unchecked and Indeterminate both return to the
        ' default back color through Color.Empty.
        If chbGarbageCode.CheckState = CheckState.Checked Then
            chbGarbageCode.BackColor = Color.Yellow
        Else
            chbGarbageCode.BackColor = Color.Empty
        End If

    End Sub

#End Region

End Class
