' Stand-in for the Jet OLE DB provider (System.Data.OleDb), a Windows component that can't be had
' here: the OleDb types the program calls, with only the members it calls, handing the work on to
' SQLite (Mono.Data.Sqlite). The .mdb files are SQLite files. The program's SQL keeps its Jet
' meaning: "Data Source = X" names the file, "?" binds by position, a result column whose name
' occurs more than once is named alias.column, and "t IN 'file'" works on another database file.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Private strConnectionString As String
        Friend cnSqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            strConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return strConnectionString
            End Get
            Set(ByVal value As String)
                strConnectionString = value
            End Set
        End Property

        ''' <summary>The database file that "Data Source = X" names.</summary>
        Public ReadOnly Property DataSource() As String
            Get
                Return Regex.Match(strConnectionString, "Data Source\s*=\s*([^;]+)", RegexOptions.IgnoreCase).Groups(1).Value.Trim
            End Get
        End Property

        Friend ReadOnly Property IsOpen() As Boolean
            Get
                Return cnSqlite IsNot Nothing
            End Get
        End Property

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The connection is already open.")
            Dim strFile As String = DataSource
            If Not IO.File.Exists(strFile) Then Throw New IO.FileNotFoundException("Could not find file '" & strFile & "'.")
            cnSqlite = New SqliteConnection("Data Source=" & strFile & ";Version=3")
            cnSqlite.Open()
        End Sub

        ''' <summary>
        ''' The statements run until Commit form one whole: closing the connection before it rolls
        ''' them back, as OLE DB does.
        ''' </summary>
        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(cnSqlite.BeginTransaction())
        End Function

        Public Sub Close()
            If IsOpen Then
                cnSqlite.Close()
                cnSqlite = Nothing
            End If
        End Sub

    End Class

    Public Class OleDbTransaction

        Private trnSqlite As SqliteTransaction

        Friend Sub New(ByVal transaction As SqliteTransaction)
            trnSqlite = transaction
        End Sub

        Public Sub Commit()
            trnSqlite.Commit()
        End Sub

    End Class

    Public Class OleDbParameterCollection

        Friend lstValues As New List(Of Object)

        ''' <summary>
        ''' The name is ignored: OLE DB binds each value to the next "?" in order.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            lstValues.Add(If(value Is Nothing, DBNull.Value, value))
        End Sub

    End Class

    Public Class OleDbCommand

        Private strCommandText As String
        Private cnConnection As OleDbConnection
        Private prmParameters As New OleDbParameterCollection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            strCommandText = commandText
            cnConnection = connection
        End Sub

        ''' <summary>SQLite runs every statement of the connection in its open transaction.</summary>
        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(commandText, connection)
        End Sub

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return prmParameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Dim lstAttached As New List(Of String)
            Try
                Return udfSqliteCommand(lstAttached).ExecuteNonQuery()
            Finally
                subDetach(lstAttached)
            End Try
        End Function

        ''' <summary>
        ''' The first column of the first row, or Nothing when there is no row (as for an UPDATE).
        ''' </summary>
        Public Function ExecuteScalar() As Object
            Dim rdReader As OleDbDataReader = ExecuteReader()
            Try
                If rdReader.Read Then Return rdReader(0)
                Return Nothing
            Finally
                rdReader.Close()
            End Try
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim lstAttached As New List(Of String)
            Try
                Dim cmdSqlite As SqliteCommand = udfSqliteCommand(lstAttached)
                Dim strNames() As String = udfJetNames()
                Return New OleDbDataReader(cmdSqlite.ExecuteReader(), strNames, Sub() subDetach(lstAttached))
            Catch
                subDetach(lstAttached)
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Attaches each "table IN 'file'" (quoted or not) as its own database and names the table
        ''' in it, then binds the values in order.
        ''' </summary>
        Private Function udfSqliteCommand(ByVal lstAttached As List(Of String)) As SqliteCommand
            If cnConnection Is Nothing OrElse Not cnConnection.IsOpen Then Throw New InvalidOperationException("The connection is not open.")
            Dim strSQL As String = Regex.Replace(strCommandText, "\b(\w+)\s+IN\s+('(?:[^']|'')*'|[^\s'()]+\.(?:mdb|accdb))", _
                Function(m As Match)
                    Dim strFile As String = m.Groups(2).Value
                    If strFile.StartsWith("'") Then strFile = strFile.Substring(1, strFile.Length - 2).Replace("''", "'")
                    If Not IO.File.Exists(strFile) Then Throw New IO.FileNotFoundException("Could not find file '" & strFile & "'.")
                    Dim strName As String = "ext" & lstAttached.Count
                    Dim cmdAttach As New SqliteCommand("ATTACH DATABASE ? AS " & strName, cnConnection.cnSqlite)
                    cmdAttach.Parameters.Add(New SqliteParameter With {.Value = strFile})
                    cmdAttach.ExecuteNonQuery()
                    lstAttached.Add(strName)
                    Return strName & "." & m.Groups(1).Value
                End Function, RegexOptions.IgnoreCase)
            Dim cmdSqlite As New SqliteCommand(strSQL, cnConnection.cnSqlite)
            For Each objValue As Object In prmParameters.lstValues
                cmdSqlite.Parameters.Add(New SqliteParameter With {.Value = objValue})
            Next
            Return cmdSqlite
        End Function

        Private Sub subDetach(ByVal lstAttached As List(Of String))
            For Each strName As String In lstAttached
                Call New SqliteCommand("DETACH DATABASE " & strName, cnConnection.cnSqlite).ExecuteNonQuery()
            Next
            lstAttached.Clear()
        End Sub

        ''' <summary>
        ''' The qualified name of each result column as Jet gives it ("alias.column" for alias.column
        ''' items and for the columns of "*" and "alias.*"), or "" where the item is an expression.
        ''' Nothing when the statement is no plain SELECT.
        ''' </summary>
        Private Function udfJetNames() As String()
            Dim mtcSelect As Match = Regex.Match(strCommandText, "^\s*SELECT\s+(?:DISTINCT\s+)?(.*?)\s*\bFROM\b(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not mtcSelect.Success Then Return Nothing
            Dim dicTables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim lstTables As New List(Of String)
            For Each m As Match In Regex.Matches(mtcSelect.Groups(2).Value, "(?:^|\bJOIN)\s*\(*\s*(\w+)(?:\s+AS\s+(\w+))?", RegexOptions.IgnoreCase)
                Dim strAlias As String = If(m.Groups(2).Success, m.Groups(2).Value, m.Groups(1).Value)
                dicTables(strAlias) = m.Groups(1).Value
                lstTables.Add(strAlias)
            Next
            Dim lstNames As New List(Of String)
            For Each strItem As String In Regex.Split(mtcSelect.Groups(1).Value, ",(?![^(]*\))")
                strItem = strItem.Trim
                Dim mtcItem As Match = Regex.Match(strItem, "^(?:(\w+)\.)?(\w+|\*)$")
                If strItem = "*" Then
                    For Each strAlias As String In lstTables
                        subAddColumns(lstNames, strAlias, dicTables(strAlias))
                    Next
                ElseIf mtcItem.Success AndAlso mtcItem.Groups(2).Value = "*" AndAlso dicTables.ContainsKey(mtcItem.Groups(1).Value) Then
                    subAddColumns(lstNames, mtcItem.Groups(1).Value, dicTables(mtcItem.Groups(1).Value))
                ElseIf mtcItem.Success AndAlso mtcItem.Groups(1).Success Then
                    lstNames.Add(strItem)
                Else
                    lstNames.Add("")
                End If
            Next
            Return lstNames.ToArray
        End Function

        Private Sub subAddColumns(ByVal lstNames As List(Of String), ByVal strAlias As String, ByVal strTable As String)
            Dim rdInfo As SqliteDataReader = New SqliteCommand("PRAGMA table_info(" & strTable & ")", cnConnection.cnSqlite).ExecuteReader()
            Do While rdInfo.Read
                lstNames.Add(strAlias & "." & rdInfo("name"))
            Loop
            rdInfo.Close()
        End Sub

    End Class

    Public Class OleDbDataReader

        Private rdSqlite As SqliteDataReader
        Private strNames() As String
        Private subOnClose As Action

        ''' <summary>
        ''' A name that occurs more than once among the result columns is replaced by its qualified
        ''' name, as Jet does; the others stay bare.
        ''' </summary>
        Friend Sub New(ByVal reader As SqliteDataReader, ByVal strQualified() As String, ByVal onClose As Action)
            rdSqlite = reader
            subOnClose = onClose
            ReDim strNames(reader.FieldCount - 1)
            For i As Integer = 0 To strNames.Length - 1
                strNames(i) = reader.GetName(i)
            Next
            If strQualified IsNot Nothing AndAlso strQualified.Length = strNames.Length Then
                Dim strBare() As String = CType(strNames.Clone, String())
                For i As Integer = 0 To strNames.Length - 1
                    Dim strName As String = strBare(i)
                    If strQualified(i) <> "" AndAlso Array.FindAll(strBare, Function(s) String.Equals(s, strName, StringComparison.OrdinalIgnoreCase)).Length > 1 Then
                        strNames(i) = strQualified(i)
                    End If
                Next
            End If
        End Sub

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return strNames.Length
            End Get
        End Property

        Public Function GetName(ByVal ordinal As Integer) As String
            Return strNames(ordinal)
        End Function

        Public Function GetFieldType(ByVal ordinal As Integer) As Type
            Return rdSqlite.GetFieldType(ordinal)
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return rdSqlite.GetValue(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim intOrdinal As Integer = Array.FindIndex(strNames, Function(s) String.Equals(s, name, StringComparison.OrdinalIgnoreCase))
                If intOrdinal < 0 Then Throw New IndexOutOfRangeException(name)
                Return rdSqlite.GetValue(intOrdinal)
            End Get
        End Property

        Public Function Read() As Boolean
            Return rdSqlite.Read()
        End Function

        Public Sub Close()
            rdSqlite.Close()
            subOnClose()
        End Sub

    End Class

    Public Class OleDbDataAdapter

        Private cmdSelect As OleDbCommand
        Private cnConnection As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            cmdSelect = New OleDbCommand(selectCommandText, selectConnection)
            cnConnection = selectConnection
        End Sub

        Public ReadOnly Property SelectCommand() As OleDbCommand
            Get
                Return cmdSelect
            End Get
        End Property

        ''' <summary>
        ''' Adds the rows to the named table, making it and its columns as needed. A closed
        ''' connection is opened and closed again; an open one is left open.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim blnWasClosed As Boolean = Not cnConnection.IsOpen
            If blnWasClosed Then cnConnection.Open()
            Try
                Dim rdReader As OleDbDataReader = cmdSelect.ExecuteReader()
                Dim dtTable As DataTable = If(dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
                For i As Integer = 0 To rdReader.FieldCount - 1
                    If Not dtTable.Columns.Contains(rdReader.GetName(i)) Then
                        dtTable.Columns.Add(rdReader.GetName(i), If(rdReader.GetFieldType(i), GetType(String)))
                    End If
                Next
                Dim intCount As Integer = 0
                Do While rdReader.Read
                    Dim drRow As DataRow = dtTable.NewRow
                    For i As Integer = 0 To rdReader.FieldCount - 1
                        drRow(rdReader.GetName(i)) = rdReader(i)
                    Next
                    dtTable.Rows.Add(drRow)
                    intCount += 1
                Loop
                rdReader.Close()
                Return intCount
            Finally
                If blnWasClosed Then cnConnection.Close()
            End Try
        End Function

    End Class

End Namespace
