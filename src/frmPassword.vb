Imports System.Data.OleDb
Public Class frmPassword

    ''' <summary>
    ''' Picks exactly one loader. A "tblHospital" tag on the label wins over its text. The fixed
    ''' name string loads province rows, but only for a Super user type. Any other non-empty text
    ''' loads city rows, and an empty label leaves the grid empty.
    ''' </summary>
    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lblUniversityName.Tag = "tblHospital" Then
            Call subLoadPassHospital()
        ElseIf lblUniversityName.Text = "_ستاد وزارت بهداشت" And intmduUserType = MangementLevel.Super Then
            Call subLoadPassProvince()
        ElseIf lblUniversityName.Text <> "" Then
            Call subLoadPassCity()
        End If
    End Sub
    ''' <summary>
    ''' Fills one grid row per distinct UniversityCode and University pair, with the name in column
    ''' 0 and the udfSetPass result in column 1.
    ''' </summary>
    Private Sub subLoadPassProvince()
        Dim strSQL As String
        Dim cmmCommand As OleDbCommand
        Dim rdReader As OleDbDataReader
        Dim intRowNumber As Integer
        strSQL = "SELECT DISTINCT UniversityCode, University FROM tblHealthNetwork ORDER BY University"
        cmmCommand = New OleDbCommand(strSQL, cnConnection)
        ' intRowNumber indexes the row just added, which assumes the grid starts empty; existing
        ' rows would make it address the wrong row.
        intRowNumber = 0
        ' The shared connection is opened and closed here, so it must be closed on entry. An
        ' exception while reading leaves it open.
        cnConnection.Open()
        rdReader = cmmCommand.ExecuteReader
        While rdReader.Read
            grdPassList.Rows.Add()
            grdPassList.Item(0, intRowNumber).Value = rdReader("University")
            grdPassList.Item(1, intRowNumber).Value = udfSetPass(rdReader("UniversityCode"), rdReader("University"))
            intRowNumber = intRowNumber + 1
        End While
        rdReader.Close()
        cnConnection.Close()
    End Sub
    Private Sub subLoadPassCity()
        Dim strSQL As String
        Dim cmmCommand As OleDbCommand
        Dim rdReader As OleDbDataReader
        Dim intRowNumber As Integer
        ' Selects rows whose Province equals the label text. OleDb binds ? placeholders by
        ' position, so the parameter name is not used for matching.
        strSQL = "SELECT * FROM tblAreaCity WHERE Province = ? ORDER BY City"
        cmmCommand = New OleDbCommand(strSQL, cnConnection)
        cmmCommand.Parameters.AddWithValue("@Province", lblUniversityName.Text)
        intRowNumber = 0
        cnConnection.Open()
        rdReader = cmmCommand.ExecuteReader
        While rdReader.Read
            grdPassList.Rows.Add()
            grdPassList.Item(0, intRowNumber).Value = rdReader("City")
            grdPassList.Item(1, intRowNumber).Value = udfSetPass(rdReader("Code"), rdReader("City"))
            intRowNumber = intRowNumber + 1
        End While
        rdReader.Close()
        cnConnection.Close()
    End Sub
    ' The hospitals of the district named in lblUniversityName.
    Private Sub subLoadPassHospital()
        Dim cmmCommand As New OleDbCommand("SELECT Hospital, HospitalCode FROM tblHospital WHERE HealthNetwork = ? ORDER BY Hospital", cnConnection)
        Dim rdReader As OleDbDataReader
        cmmCommand.Parameters.AddWithValue("@HealthNetwork", lblUniversityName.Text)
        cnConnection.Open()
        rdReader = cmmCommand.ExecuteReader
        While rdReader.Read
            ' Rows.Add with values fills the new row's cells in column order, so no row counter is
            ' needed here.
            grdPassList.Rows.Add(rdReader("Hospital"), udfSetPass(rdReader("HospitalCode"), rdReader("Hospital")))
        End While
        rdReader.Close()
        cnConnection.Close()
    End Sub
End Class
