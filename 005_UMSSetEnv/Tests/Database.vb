' The IP_UMS database beside the program, reached with the program's own connection string.
Friend Module Database

    ''' <summary>
    ''' Builds a command on the open connection and binds the values in order; ODBC matches
    ''' parameters to the ? markers by position, so the names p0, p1 and so on only need to differ.
    ''' </summary>
    Private Function Command(ByVal connection As Data.Odbc.OdbcConnection, ByVal sql As String, ByVal values() As Object) As Data.Odbc.OdbcCommand
        Dim cmd As New Data.Odbc.OdbcCommand(sql, connection)
        For Each value As Object In values
            cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, value)
        Next
        Return cmd
    End Function

    ''' <summary>Each row of the query as its columns joined by "|".</summary>
    Friend Function Rows(ByVal sql As String, ByVal ParamArray values() As Object) As List(Of String)
        Dim result As New List(Of String)
        ' Each call opens its own connection from the UmsOdbc setting and closes it on return, so
        ' nothing stays open between calls.
        Using connection As New Data.Odbc.OdbcConnection(Global.UMSSetEnv.My.MySettings.Default.UmsOdbc)
            connection.Open()
            Using reader As Data.Odbc.OdbcDataReader = Command(connection, sql, values).ExecuteReader()
                Do While reader.Read()
                    Dim columns(reader.FieldCount - 1) As String
                    For i As Integer = 0 To reader.FieldCount - 1
                        ' A NULL column becomes an empty piece, since DBNull gives an empty
                        ' string; a row of CS and a NULL reads "CS|".
                        columns(i) = reader(i).ToString()
                    Next
                    result.Add(String.Join("|", columns))
                Loop
            End Using
        End Using
        Return result
    End Function

    Friend Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using connection As New Data.Odbc.OdbcConnection(Global.UMSSetEnv.My.MySettings.Default.UmsOdbc)
            connection.Open()
            Command(connection, sql, values).ExecuteNonQuery()
        End Using
    End Sub

End Module
