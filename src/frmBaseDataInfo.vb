''' <summary>
''' Read-only view of the base data the program runs on: the universities and health networks.
''' </summary>
Public Class frmBaseDataInfo

    Private Sub frmBaseDataInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsBaseData As New DataSet
        Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM tblHealthNetwork ORDER BY University, HealthNetwork", cnConnection)
        da.Fill(dsBaseData, "tblHealthNetwork")
        grdHealthNetwork.DataSource = dsBaseData.Tables("tblHealthNetwork")
    End Sub

End Class
