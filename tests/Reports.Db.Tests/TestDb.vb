' The databases as stubs/SqlServer/start.sh serves them (the SQL Server stand-in over MariaDB).
' HT4_TEST_SERVER overrides the server ("127.0.0.1,1433").
Public Module TestDb
    Public ReadOnly Property Server As String
        Get
            Dim s As String = Environment.GetEnvironmentVariable("HT4_TEST_SERVER")
            If String.IsNullOrEmpty(s) Then s = "127.0.0.1,1433"
            Return s
        End Get
    End Property

    Public ReadOnly Property ConnectionString As String
        Get
            Return "Data Source=" & Server & ";Initial Catalog=HiTrack_4;User ID=sa;Password=HiTrack4;Connection Timeout=30"
        End Get
    End Property
End Module
