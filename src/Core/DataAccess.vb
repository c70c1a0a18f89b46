Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Runs the business classes' SQL on the database that web.config names ("Pharmacy").
    ''' The values of a statement are its parameters @p0, @p1, ... in order.</summary>
    Friend Class DataAccess

        ''' <summary>
        ''' Opens a new connection on each call. The caller owns it and must dispose it, as GetTable
        ''' and GetValue do with Using.
        ''' </summary>
        Public Shared Function Connect() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Pharmacy").ConnectionString)
            conn.Open()
            Return conn
        End Function

        Public Shared Function Command(ByVal conn As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                ' The i-th value binds to @p{i}, so Command(conn, "... @p0 ... @p1", "A", Nothing)
                ' sends "A" and SQL NULL, because Nothing goes in as DBNull.
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Shared Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            ' Fill reads every row into dt before the connection and adapter are disposed, so the
            ' returned table is no longer tied to the database.
            Using conn As NpgsqlConnection = Connect(), adapter As New NpgsqlDataAdapter(Command(conn, sql, values))
                adapter.Fill(dt)
            End Using
            Return dt
        End Function

        Public Shared Function GetValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using conn As NpgsqlConnection = Connect()
                ' ExecuteScalar gives the first column of the first row. It returns Nothing when
                ' no row comes back and DBNull when that value is NULL.
                Return Command(conn, sql, values).ExecuteScalar()
            End Using
        End Function

    End Class
End Namespace
