''' <summary>
''' Holds a shared OleDb connection to a Jet database file, plus helpers that open a given
''' connection, run one statement or scalar query and close it again. Because of this, a connection
''' must be closed before it is passed to a helper. String helpers prepare user text for building
''' SQL: apostrophes become spaces, text can be wrapped as a quoted literal, Persian keheh and yeh
''' become their Arabic forms, and masked input loses spaces and dashes, with 0 standing for empty.
''' udfSetPass derives a number from a code and a name length, and clsMemberArray keeps a read-only
''' pair of strings.
''' </summary>
Module mduDataBase

    Public Enum MangementLevel
        User = 0
        Super = 1
    End Enum

    Public intmduUserType As Integer = MangementLevel.Super
    Public intmduPasswordScore As Integer = 14

    Public strmduDomainName As String = "ehr1.behdasht.gov.ir::"
    Public cnConnection As New OleDb.OleDbConnection("Provider = Microsoft.Jet.OLEDB.4.0; Data Source = dbDeathRecord.mdb")

    ''' <summary>
    ''' Returns True only when the statement ran. Any failure, including opening a connection that
    ''' is already open, is swallowed, leaves the default False and still closes the connection.
    ''' </summary>
    Public Function udfSQLCommand(ByVal strSQL As String, ByVal cnConnection As OleDb.OleDbConnection) As Boolean

        Dim cmdCommand As New OleDb.OleDbCommand(strSQL, cnConnection)

        Try
            cnConnection.Open()
            cmdCommand.ExecuteNonQuery()
            cnConnection.Close()
            udfSQLCommand = True
        Catch ex As Exception
            cnConnection.Close()
        End Try

    End Function


    ''' <summary>
    ''' Has no handler, so errors from opening or executing reach the caller, with the connection
    ''' closed again.
    ''' </summary>
    Public Function udfSQLScalar(ByVal strSQL As String, ByVal cnConnection As OleDb.OleDbConnection) As String

        Dim cmdCommand As New OleDb.OleDbCommand(strSQL, cnConnection)

        cnConnection.Open()
        Try
            udfSQLScalar = CStr(cmdCommand.ExecuteScalar())
        Finally
            cnConnection.Close()
        End Try

    End Function


    Public Function udfKBDFa(ByVal strValue As String) As String

        If strValue <> "" Then
            ' Persian-keyboard ک and ی are stored as the Arabic letters ك and ي, so the same word
            ' typed with either layout compares equal.
            strValue = Replace(strValue, "'", " ").Trim
            strValue = Replace(strValue, "ک", "ك")
            strValue = Replace(strValue, "ی", "ي")
            Return strValue
        Else
            Return ""
        End If

    End Function


    Public Function udfPrepareString(ByVal strValue As String) As String

        If strValue <> "" Then
            ' For example, "O'Neil " becomes 'O Neil'. Empty text gives the empty literal ''.
            Return "'" & Replace(strValue, "'", " ").Trim & "'"
        Else
            Return "''"
        End If

    End Function


    Public Function udfMaskString(ByVal strValue As String) As String

        ' For example, "12-34 5" becomes 12345. Input made only of spaces and dashes becomes 0,
        ' which udfUnmaskString turns back into an empty string.
        strValue = Replace(strValue, " ", "")
        strValue = Replace(strValue, "-", "")

        If strValue = "" Then
            Return "0"
        Else
            Return strValue
        End If

    End Function


    ''' <summary>
    ''' The other way: a stored "0" is shown as an empty box.
    ''' </summary>
    Public Function udfUnmaskString(ByVal strValue As String) As String

        If strValue = "0" Then
            Return ""
        Else
            Return strValue
        End If

    End Function


    Public Function udfSetPass(ByVal intCode As Integer, ByVal strName As String) As Integer

        ' With the score 14, code 5 and a three-letter name: (14 + 5 + 1) * 110 - 14 - 3 = 2183.
        Return (intmduPasswordScore + intCode + 1) * 110 - intmduPasswordScore - Len(strName)

    End Function


    Public Class clsMemberArray

        Private strFirstItem As String
        Private strLastItem As String

        Public Sub New(ByVal strFirstItem As String, ByVal strLastItem As String)
            Me.strFirstItem = strFirstItem
            Me.strLastItem = strLastItem
        End Sub

        Public ReadOnly Property FirstItem() As String
            Get
                Return strFirstItem
            End Get
        End Property

        Public ReadOnly Property LastItem() As String
            Get
                Return strLastItem
            End Get
        End Property

        ''' <summary>
        ''' Shows the pair in the form first - last, for example "A - B".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return FirstItem & " - " & LastItem
        End Function

    End Class

End Module
