Namespace DBService
    Partial Public Class DBTransactions
        ''' <summary>
        ''' True when database dbname exists on the server machinename. No password is passed: the
        ''' one of a connection registered for the same server is used (none: empty password).
        ''' Database (the caller's data path) is not used by MySQL.
        ''' </summary>
        Public Function IsDatabaseExist(ByVal dbname As String, ByVal Database As String, ByVal userName As String, ByVal machinename As String) As Boolean
            Return IsServerDatabaseExist(dbname, Database, userName, machinename)
        End Function

        Public Function IsServerDatabaseExist(ByVal dbname As String, ByVal Database As String, ByVal userName As String, ByVal ServerName As String) As Boolean
            Dim password As String = ""
            For Each conString As String In htDBConData.Values
                Dim known As New MySql.Data.MySqlClient.MySqlConnectionStringBuilder(conString)
                If String.Equals(known.Server, ServerName, StringComparison.OrdinalIgnoreCase) Then
                    password = known.Password
                    If String.IsNullOrEmpty(userName) Then userName = known.UserID
                    Exit For
                End If
            Next
            Try
                Using Con As New MySql.Data.MySqlClient.MySqlConnection("Server=" + ServerName + ";User ID=" + userName + ";Password=" + password + ";Port=" + ReadPort())
                    Con.Open()
                    Using SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand("SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = @db", Con)
                        SqlCmnd.Parameters.AddWithValue("@db", dbname)
                        Return Convert.ToInt32(SqlCmnd.ExecuteScalar()) > 0
                    End Using
                End Using
            Catch ex As Exception
                ShowError("IsServerDatabaseExist " + dbname + " Error : " + ex.Message, "IsServerDatabaseExist")
                Return False
            End Try
        End Function
    End Class
End Namespace
