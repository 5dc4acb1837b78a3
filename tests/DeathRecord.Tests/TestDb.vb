Imports Mono.Data.Sqlite

''' <summary>
''' A fresh copy of the seed database for each test, in a folder of its own that becomes the working
''' folder, with the program's shared connection pointed at it; and plain reads and writes of it.
''' </summary>
Public Class TestDb

    Public ReadOnly Folder As String
    Public ReadOnly File As String

    Public Sub New()
        Folder = IO.Path.Combine(IO.Path.GetTempPath, "DeathRecordTests", Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        File = Create(IO.Path.Combine(Folder, "dbDeathRecord.mdb"))
        Environment.CurrentDirectory = Folder
        Connect(File)
    End Sub

    ''' <summary>Points the program's shared connection at the database file, as if it were its install's.</summary>
    Public Shared Sub Connect(ByVal fileName As String)
        mduDataBase.cnConnection.Close()
        mduDataBase.cnConnection.ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0; Data Source = " & fileName
    End Sub

    ''' <summary>Makes a database file from the program's schema and seed rows.</summary>
    Public Shared Function Create(ByVal fileName As String) As String
        Dim sql As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dbDeathRecord.sql"))
        Run(fileName, Sub(cn) Call New SqliteCommand(sql, cn).ExecuteNonQuery())
        Return fileName
    End Function

    Private Shared Sub Run(ByVal fileName As String, ByVal work As Action(Of SqliteConnection))
        Using cn As New SqliteConnection("Data Source=" & fileName & ";Version=3")
            cn.Open()
            work(cn)
        End Using
    End Sub

    Private Shared Function Command(ByVal cn As SqliteConnection, ByVal sql As String, ByVal values() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, cn)
        For Each value As Object In values
            cmd.Parameters.Add(New SqliteParameter With {.Value = value})
        Next
        Return cmd
    End Function

    Public Sub Execute(ByVal sql As String, ParamArray values() As Object)
        ExecuteIn(File, sql, values)
    End Sub

    Public Shared Sub ExecuteIn(ByVal fileName As String, ByVal sql As String, ParamArray values() As Object)
        Run(fileName, Sub(cn) Command(cn, sql, values).ExecuteNonQuery())
    End Sub

    ''' <summary>The rows of a query in the given file (this database when none is named), each as name → value.</summary>
    Public Function Rows(ByVal sql As String, ParamArray values() As Object) As List(Of Dictionary(Of String, Object))
        Return RowsIn(File, sql, values)
    End Function

    Public Shared Function RowsIn(ByVal fileName As String, ByVal sql As String, ParamArray values() As Object) As List(Of Dictionary(Of String, Object))
        Dim result As New List(Of Dictionary(Of String, Object))
        Run(fileName, Sub(cn)
                          Using rd As SqliteDataReader = Command(cn, sql, values).ExecuteReader
                              Do While rd.Read
                                  Dim row As New Dictionary(Of String, Object)
                                  For i As Integer = 0 To rd.FieldCount - 1
                                      row(rd.GetName(i)) = rd.GetValue(i)
                                  Next
                                  result.Add(row)
                              Loop
                          End Using
                      End Sub)
        Return result
    End Function

    Public Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Dim rows As List(Of Dictionary(Of String, Object)) = RowsIn(File, sql, values)
        Return If(rows.Count = 0, Nothing, rows(0).Values.First)
    End Function

    ''' <summary>
    ''' Stores a death record with the columns frmDeathRecord's save writes: a man of Rey who died this
    ''' year of cause 201, changed by the given column and value pairs. Returns its DeathCode.
    ''' </summary>
    Public Function AddDeath(ParamArray changes() As Object) As String
        Dim year As String = Left(Calender.udfDateFarsi(Today), 4)
        Dim record As New Dictionary(Of String, Object) From {
            {"DeathCode", Guid.NewGuid.ToString}, {"SerialCode", "123456789"}, {"University", "تهران"}, {"UniversityCode", "23"},
            {"HealthNetwork", "ري"}, {"HealthNetworkCode", "2302"}, {"RecordDate", Calender.udfDateFarsi(Today)},
            {"HaveIdentity", "داراي شناسنامه"}, {"HaveIdentityCode", "1"}, {"DeathType", "بالاي يك هفته"}, {"DeathTypeCode", "0"},
            {"FirstName", "علي"}, {"LastName", "احمدي"}, {"FatherName", "حسن"}, {"FatherFamily", "احمدي"},
            {"MotherName", "مريم"}, {"MotherFamily", "رضايي"}, {"Gender", "مرد"}, {"GenderCode", "1"},
            {"Nationality", "ايراني"}, {"NationalityCode", "1"}, {"IdentityCode", "1234"}, {"NationalCode", "0012345679"},
            {"ProvinceIdentity", "تهران"}, {"ProvinceIdentityCode", "23"}, {"CityIdentity", "ري"}, {"CityIdentityCode", "2302"},
            {"BirthDate", "1340/01/01"}, {"BirthDateAcuracy", "0"}, {"DeathDate", year & "/01/10"}, {"AgeInDate", "064/00/09"}, {"AgeInDay", 23385},
            {"ProvinceLive", "تهران"}, {"ProvinceLiveCode", "23"}, {"CityLive", "ري"}, {"CityLiveCode", "2302"},
            {"LivingType", "شهري"}, {"LivingTypeCode", "1"}, {"PostalCode", "0"}, {"HomeTel", "0"},
            {"ProvinceDeath", "تهران"}, {"ProvinceDeathCode", "23"}, {"CityDeath", "ري"}, {"CityDeathCode", "2302"},
            {"DeathPlaceType", "بيمارستان"}, {"DeathPlaceTypeCode", "1"}, {"DeathCauseCode1", 201},
            {"RegistererName", "رضا"}, {"RegistererFamily", "كريمي"}, {"InstituteName", "بيمارستان هفت تير"},
            {"DiagnoseSource", "پزشك معالج"}, {"DiagnoseSourceCode", "1"}, {"RegistererType", "پزشك"}, {"RegistererTypeCode", "1"},
            {"RegistererCode", 12345}, {"RegisterDate", year & "/01/11"}, {"BurialAttesterName", "رضا"}, {"BurialAttesterFamily", "كريمي"},
            {"BurialAttesterCode", 12345}}
        For i As Integer = 0 To changes.Length - 1 Step 2
            record(CStr(changes(i))) = changes(i + 1)
        Next
        Execute("INSERT INTO tblDeath (" & String.Join(", ", record.Keys) & ") VALUES (" & String.Join(", ", record.Keys.Select(Function(k) "?")) & ")", record.Values.ToArray)
        Return CStr(record("DeathCode"))
    End Function

End Class
