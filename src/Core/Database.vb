Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' The application's SQLite database. Its file is named by the connection string "CAS" in
    ''' web.config; every value goes in as a parameter @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Module Database
        Function Open() As SqliteConnection
            Dim con As New SqliteConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable()
            Using con As SqliteConnection = Open(), cmd As SqliteCommand = Command(con, sql, values)
                dt.Load(cmd.ExecuteReader())
            End Using
            Return dt
        End Function

        Sub Execute(ByVal con As SqliteConnection, ByVal sql As String, ByVal ParamArray values() As Object)
            Using cmd As SqliteCommand = Command(con, sql, values)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Function Command(ByVal con As SqliteConnection, ByVal sql As String, ByVal values() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function
    End Module
End Namespace
