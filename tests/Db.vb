Imports Npgsql

''' <summary>The site's database, for the tests' own rows and for checking what the page saved.</summary>
Public Module Db
    Public ReadOnly ConnectionString As String = If(Environment.GetEnvironmentVariable("PHARMACY_DB"),
        "Host=127.0.0.1;Port=5432;Database=pharmacy;Username=pharmacy;Password=pharmacy")
    Private _last As Integer = Environment.TickCount Mod 100000

    ''' <summary>A code that no other test uses, after the prefix.</summary>
    Public Function NewCode(ByVal prefix As String) As String
        Return prefix & Threading.Interlocked.Increment(_last).ToString("000000")
    End Function

    Public Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Using conn As New NpgsqlConnection(ConnectionString)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
