Imports System.Reflection

''' <summary>What a user does that a plain property can't: leaving a field, picking in the cause tree.</summary>
Public Module Ui

    ''' <summary>Raises the control's Leave, as moving the focus away from it does.</summary>
    Public Sub LeaveField(ByVal field As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(field, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks a control that has no PerformClick, such as a label.</summary>
    Public Sub ClickOn(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises the control's KeyPress for the key, as typing it does.</summary>
    Public Sub PressKey(ByVal field As Control, ByVal key As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(field, {New KeyPressEventArgs(key)})
    End Sub

    ''' <summary>Opens the tree's root, then the group with this code (none for the root), and selects the cause.</summary>
    Public Sub SelectCause(ByVal frm As frmDeathCause, ByVal group As Integer, ByVal cause As Integer)
        frm.trvGroups.SelectedNode = frm.trvGroups.Nodes(0)
        If group <> 0 Then frm.trvGroups.SelectedNode = frm.trvGroups.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) CInt(n.Tag) = group)
        Dim item As ListViewItem = frm.lsvItems.Items.Cast(Of ListViewItem).First(Function(i) CInt(i.Tag) = cause)
        item.Selected = True
        item.Focused = True
    End Sub

    ''' <summary>Picks the cause in the tree and confirms it with the select button.</summary>
    Public Function PickCause(ByVal group As Integer, ByVal cause As Integer) As Action(Of frmDeathCause)
        Return Sub(frm)
                   SelectCause(frm, group, cause)
                   frm.btnSelect.PerformClick()
               End Sub
    End Function

End Module
