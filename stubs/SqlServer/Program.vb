' SQL Server stand-in: listens on 127.0.0.1 (port 1433 unless ELRAVIA_TDS_PORT says otherwise)
' for System.Data.SqlClient and serves each connection from its own PostgreSQL session.
Module Program
    Public TdsPort As Integer = Env("ELRAVIA_TDS_PORT", 1433)
    Public PgHost As String = Env("ELRAVIA_PGHOST", "127.0.0.1")
    Public PgPort As Integer = Env("ELRAVIA_PGPORT", 55432)
    Public Database As String = Env("ELRAVIA_DATABASE", "elravia")
    Public User As String = Env("ELRAVIA_USER", "elravia")
    Public Password As String = Env("ELRAVIA_PASSWORD", "elravia")
    Public Trace As Boolean = Env("ELRAVIA_TDS_TRACE", "") = "1"
    ' Spellings of the names in db/*.sql: PostgreSQL folds them to lower case, SQL Server keeps them.
    Public DbSpellings As New Dictionary(Of String, String)

    Private Function Env(Of T)(name As String, dflt As T) As T
        Dim v = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(v), dflt, CType(Convert.ChangeType(v, GetType(T)), T))
    End Function

    Sub Main()
        Dim dbDir = Env("ELRAVIA_DB_DIR", Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "..", "db"))
        If Directory.Exists(dbDir) Then
            For Each f In Directory.GetFiles(dbDir, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal)
                Spellings(File.ReadAllText(f), DbSpellings)
            Next
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, TdsPort)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & TdsPort & ", PostgreSQL " & PgHost & ":" & PgPort)
        Do
            Dim c = listener.AcceptTcpClient()
            c.NoDelay = True
            Dim th As New Thread(Sub() Call New Session(c).Run()) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub
End Module
