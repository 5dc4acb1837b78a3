''' <summary>
''' mduDataBase's helpers on the shared connection, as the forms use them.
''' </summary>
Public Class DataBaseTests

    Private ReadOnly db As New TestDb

    <Fact>
    Public Sub HelpersReportAConnectionLeftOpenAndAStatementWithoutRows()
        ' An UPDATE has no row to give back: frmManageData runs its marks through udfSQLScalar.
        db.AddDeath("City", "ري")
        Assert.Null(udfSQLScalar("UPDATE tblDeath SET Control = '9' WHERE City = 'ري'", cnConnection))
        Assert.Equal(9L, db.Scalar("SELECT Control FROM tblDeath"))
        ' A connection left open makes the next Open fail, which udfSQLCommand reports and mends.
        cnConnection.Open()
        Assert.False(udfSQLCommand("DELETE FROM tblDeath", cnConnection))
        Assert.True(udfSQLCommand("DELETE FROM tblDeath", cnConnection))
        Assert.Equal(0L, db.Scalar("SELECT Count(*) FROM tblDeath"))
        ' A NULL result can't be given as text: the error reaches the caller, the connection closed.
        Assert.Throws(Of InvalidCastException)(Sub() udfSQLScalar("SELECT Max(SerialCode) FROM tblDeath", cnConnection))
        Assert.True(udfSQLCommand("DELETE FROM tblDeath", cnConnection))
    End Sub

End Class
