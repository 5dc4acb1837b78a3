Imports System.Reflection

''' <summary>
''' Answers the modal dialogs a job opens (MsgBox, InputBox, file dialogs and the program's own
''' forms): each queued answer takes the next modal dialog that comes up. A dialog with no answer
''' queued is closed, and its text is kept like every message's.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New()
        timer.Start()
    End Sub

    ''' <summary>Clicks the button with this text (Yes, No, OK, Cancel) of the next message box.</summary>
    Public Function Reply(ByVal button As String) As Dialogs
        answers.Enqueue(Sub(f) Click(f, button))
        Return Me
    End Function

    ''' <summary>Types the text into the next InputBox and confirms it.</summary>
    Public Function Type(ByVal text As String) As Dialogs
        answers.Enqueue(Sub(f)
                            Controls(f).OfType(Of TextBox).First.Text = text
                            Click(f, "OK")
                        End Sub)
        Return Me
    End Function

    ''' <summary>Hands the next dialog, which must be a T, to the action.</summary>
    Public Function Use(Of T As Form)(ByVal action As Action(Of T)) As Dialogs
        answers.Enqueue(Sub(f) action(DirectCast(f, T)))
        Return Me
    End Function

    ''' <summary>Answers the next file dialog by typing the path as its file name, or a folder dialog by choosing the folder.</summary>
    Public Function Path(ByVal fileName As String) As Dialogs
        answers.Enqueue(Sub(f)
                            Dim owner As Object = f.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                            If TypeOf owner Is FolderBrowserDialog Then
                                DirectCast(owner, FolderBrowserDialog).SelectedPath = fileName
                                f.DialogResult = DialogResult.OK
                            Else
                                Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                Controls(f).OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                            End If
                        End Sub)
        Return Me
    End Function

    Private Shared Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal button As String)
        ' A dialog without that button is closed, so that a wrong answer fails the test instead of hanging it.
        Dim target As Button = Controls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = button)
        If target Is Nothing Then f.Close() Else target.PerformClick()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If top Is Nothing OrElse seen.Contains(top) Then Exit Sub
        seen.Add(top)
        ' The program leaves the dialogs it showed to the finalizer, where Mono lays out their
        ' owner, which may be gone by then; so the owner lets go of each dialog as it closes. A
        ' dialog shown again is answered again.
        AddHandler top.FormClosed, Sub(closed, args)
                                       seen.Remove(DirectCast(closed, Form))
                                       DirectCast(closed, Form).Owner = Nothing
                                   End Sub
        Dim text As FieldInfo = top.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Messages.Add(If(text IsNot Nothing, CStr(text.GetValue(top)), top.Text))
        Dim answer As Action(Of Form) = If(answers.Count > 0, answers.Dequeue, Sub(f) f.Close())
        top.BeginInvoke(answer, top)
    End Sub

    Public ReadOnly Property Unanswered() As Integer
        Get
            Return answers.Count
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub

End Class
