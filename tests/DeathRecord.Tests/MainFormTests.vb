<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window: its start, the region registration, passwords, backup, restore, transfer and
''' help.
''' </summary>
Public Class MainFormTests

    Private ReadOnly db As New TestDb

    ''' <summary>Starts the main window as the program does, answering the date question.</summary>
    Friend Shared Function StartMain(ByVal dlg As Dialogs) As frmMain
        Dim frm As New frmMain
        dlg.Reply("Yes")
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub StartShowsPersianDateAndOffersTheLevels()
        Using dlg As New Dialogs
            Using frm As frmMain = StartMain(dlg)
                Assert.StartsWith("آيا تاريخ و زمان نمايش داده شده صحيح مي باشد", dlg.Messages(0))
                Assert.Equal(Calender.udfDateFarsi(Today), frm.lblDate.Text)
                Assert.StartsWith("14", frm.lblDate.Text)
                Assert.Equal({"دانشگاه", "مركز شهرستان", "بيمارستان"}, frm.cmbLevel.Items.Cast(Of String).ToArray)
                Assert.True(frm.cmbLevel.Visible)
                Assert.Equal({"اصفهان", "تهران", "_ستاد وزارت بهداشت"}, frm.cmbUniversity.Items.Cast(Of String).ToArray)
            End Using
        End Using
    End Sub

End Class
