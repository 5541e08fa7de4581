' Wraps MySQL access behind a name-to-connection-string table shared by all instances. A name is
' registered first through CreateConnection, CreateConnectionForTDS or SetGlobalConnection. These
' build or accept a connection string, test it by opening and closing it once, and store it under
' the upper-cased name, with the Database= value read from dbname.xml beside the executable. The
' data calls then look up the string by that same name, open a fresh MySqlConnection, run the
' command and close it again. Those that take a DataRequest convert each parameter through
' ToSqlParameter and ToOleDbType. Errors are appended to a text log by CreateErrorLogFile, and the
' calls then return an empty DataSet, 0 or Nothing rather than throwing.
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports System.Xml
Namespace DBService
Public Class DBTransactions
    Enum DatabaseType
        SQLServer = 1
        MySQLServer = 2
        MSAccess = 3
    End Enum

    ''' <summary>
    ''' Holds the last string built by CreateConnection or CreateConnectionForTDS on this instance;
    ''' each call overwrites it, and the data calls read strings from ConnectionPool instead.
    ''' </summary>
    Private DBConString As String
    ''' <summary>
    ''' Shared, so a name registered through one instance is visible to every instance. It maps
    ''' upper-cased names to connection strings, not to open connections.
    ''' </summary>
    Private Shared ConnectionPool As New Hashtable()

    ''' <summary>
    ''' DataSource is used twice: as the Data Source value and as the key registered in
    ''' ConnectionPool, so later data calls must pass the same DataSource as their DatabaseName. An
    ''' exception from reading dbname.xml is raised before SetGlobalConnection and reaches the
    ''' caller.
    ''' </summary>
    Public Function CreateConnection(ByVal DataSource As String, ByVal UserName As String, ByVal Password As String, ByVal ServerName As String) As Boolean
        ' The port is always 3306 and the Database= part comes from root/database_pos in
        ' dbname.xml. With ServerName "localhost" and DataSource "POS", the string starts
        ' "Data Source=POS;server=localhost;port=3306;".
        DBConString = "Data Source=" & DataSource & ";server=" & ServerName & ";port=3306;" & "User Id=" & UserName & ";Password=" & Password & ";Database=" & Me.ReadDatabaseNameText & ";"
        Return (Me.SetGlobalConnection(DBConString, DataSource))
    End Function
    ''' <summary>
    ''' Same as CreateConnection but takes Database= from root/database_tds. If DataSource is
    ''' already registered, for example by an earlier CreateConnection call with the same name, this
    ''' string is neither tested nor stored, and the result is still True.
    ''' </summary>
    Public Function CreateConnectionForTDS(ByVal DataSource As String, ByVal UserName As String, ByVal Password As String, ByVal ServerName As String) As Boolean
        DBConString = "Data Source=" & DataSource & ";server=" & ServerName & ";port=3306;" & "User Id=" & UserName & ";Password=" & Password & ";Database=" & Me.ReadDatabaseNameTextTDS & ";"
        Return (Me.SetGlobalConnection(DBConString, DataSource))
    End Function

    Private Function ReadDatabaseNameTextTDS() As String
        Dim xmlDoc As New XmlDocument
        Dim DATABASENAME As String
        ' A missing dbname.xml gives an empty name, so the connection string ends "Database=;".
        If File.Exists(Application.StartupPath & "\dbname.xml") Then
            xmlDoc.Load(Application.StartupPath & "\dbname.xml")
            Dim dbnode As XmlNode = xmlDoc.SelectSingleNode("root/database_tds")
            ' If the file exists but has no root/database_tds node, dbnode is Nothing and this
            ' line throws to the caller.
            DATABASENAME = dbnode.InnerText
            Return DATABASENAME
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Reads root/database_pos from dbname.xml; missing file and missing node behave as in
    ''' ReadDatabaseNameTextTDS.
    ''' </summary>
    Private Function ReadDatabaseNameText() As String
        Dim xmlDoc As New XmlDocument
        Dim DATABASENAME As String
        If File.Exists(Application.StartupPath & "\dbname.xml") Then
            xmlDoc.Load(Application.StartupPath & "\dbname.xml")
            Dim dbnode As XmlNode = xmlDoc.SelectSingleNode("root/database_pos")
            DATABASENAME = dbnode.InnerText
            Return DATABASENAME
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns True without touching the server when the name is already registered,
    ''' case-insensitively, so a second call with a different string for the same name keeps the
    ''' first string. Otherwise it returns True only if the test open succeeds.
    ''' </summary>
    Public Function SetGlobalConnection(ByVal conString As String,
                             ByVal DatabaseName As String,
                             Optional ByVal ShowErrMsg As Boolean = True) As Boolean
        Try
            If Not LookupConnection(DatabaseName) Then
                'No connection object was found with that name in the lookup
                Dim oConnection As New MySqlConnection(conString)
                'Opens the database Connection
                oConnection.Open()
                ' Only the string is kept; every data call opens its own connection from it.
                oConnection.Close()
                'Adding pair of database name and the connection string to the lookup table
                ConnectionPool.Add(DatabaseName.ToUpper(), conString)
            End If
            Return True
        Catch ex As Exception
            CreateErrorLogFile("Error in DBTransactions.vb " & " public function CreateConnection()", "SetGlobalConnection: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' An unregistered name leaves the connection string Nothing, so the Length check throws; the
    ''' outer Catch logs it and the method returns the empty DataSet created above.
    ''' </summary>
    Public Function GetData(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As DataSet
        Dim oConnection As MySqlConnection = Nothing
        Dim oSQLDS As New DataSet
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim connectionString As String = GetConnectionString(DatabaseName)
            Dim par As New MySqlParameter()
            If connectionString.Length < 0 Then
                Return Nothing
            End If

            oConnection = New MySqlConnection(connectionString)

            oConnection.Open()
            SQLCmd.Connection = oConnection
            SQLCmd.CommandText = request.Command
            SQLCmd.CommandType = request.CommandType

            Dim oData As DataParameter
            Dim oParameter As DataParameterCollection
            oParameter = request.Parameters
            For Each oData In oParameter
                par = ToSqlParameter(oData)
                SQLCmd.Parameters.Add(par)
            Next

            ' A failing Fill is logged with the command text. The DataSet is still returned,
            ' holding whatever tables were filled, and Finally closes the connection.
            Try
                Dim adapter As New MySqlDataAdapter(SQLCmd)
                adapter.Fill(oSQLDS)
            Catch ex As Exception
                CreateErrorLogFile(SQLCmd.CommandText & vbNewLine & ex.Message, "DBTransactions.vb")
            Finally
                oConnection.Close()
            End Try
        Catch ex As Exception
            ' Reached for failures before Fill, such as a failed Open or a parameter that
            ' ToSqlParameter cannot convert.
            CreateErrorLogFile("Error in DBTransactions.vb " & " public function GetData()" & vbNewLine & ex.Message, "DBTransactions.vb")
            If oConnection IsNot Nothing Then oConnection.Close()
        End Try

        Return oSQLDS
    End Function

    ''' <summary>
    ''' An error before Fill, such as an unregistered name, is written to the log file and the
    ''' function returns an empty DataSet.
    ''' </summary>
    Public Function GetDataset(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As DataSet
        Dim connection As MySqlConnection = Nothing
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim par As New MySqlParameter()
            Dim connection_str As String = GetConnectionString(DatabaseName)
            If connection_str.Length < 0 Then Return Nothing
            connection = New MySqlConnection(connection_str)
            connection.Open()
            SQLCmd.Connection = connection
            SQLCmd.CommandText = request.Command
            SQLCmd.CommandType = request.CommandType

            Dim oData As DataParameter
            For Each oData In request.Parameters
                par = ToSqlParameter(oData)
                SQLCmd.Parameters.Add(par)
            Next

            'First Start transaction if required
            If request.IsTransaction Then
                Dim tran As MySqlTransaction = connection.BeginTransaction()
            End If
            Dim oSQLDS As New DataSet

            ' Fill runs on the command alone, and the connection is closed in Finally whether it
            ' succeeds or not.
            Try
                Dim adapter As New MySqlDataAdapter(SQLCmd)
                adapter.Fill(oSQLDS)
            Catch ex As Exception
                CreateErrorLogFile(SQLCmd.CommandText & vbNewLine & ex.Message, "DBTransactions.vb")
            Finally
                connection.Close()
            End Try
            Return oSQLDS
        Catch ex As Exception
            CreateErrorLogFile("Error in DBTransactions.vb " & " public function GetDataset()" & vbNewLine & ex.Message, "DBTransactions.vb")
            If connection IsNot Nothing Then connection.Close()
            Return New DataSet
        End Try
    End Function

    'Resetting a connection object when user changes the connection
    Public Function ReSetGlobalConnection(ByVal DatabaseName As String, ByVal Con As SqlConnection) As Boolean
        ' Only Con.ConnectionString is used, and it is stored without a test open. Removing a name
        ' that is not registered does nothing, so this also registers new names; a Nothing Con
        ' makes it return False.
        Try
            ' The remove has to come first because Hashtable.Add throws on an existing key.
            ConnectionPool.Remove(DatabaseName.ToUpper())
            ConnectionPool.Add(DatabaseName.ToUpper(), Con.ConnectionString)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'This function will check if a connection is present in a lookup table
    Private Function LookupConnection(ByVal DatabaseName As String) As Boolean
        Dim oDictEnum As IDictionaryEnumerator
        oDictEnum = ConnectionPool.GetEnumerator()
        ' Linear scan with both sides upper-cased. Keys are already stored upper-cased, so "pos"
        ' and "POS" match the same entry.
        While oDictEnum.MoveNext = True
            If oDictEnum.Key.ToString().ToUpper() = DatabaseName.ToUpper() Then
                Return True
            End If
        End While
        Return False 'Default (Not Found)
    End Function


    'Function to get the connection string corresponding to a database name
    Private Function GetConnectionString(ByVal DatabaseName As String) As String
        ' Returns the stored string for a case-insensitive match of DatabaseName.
        Dim Con As String
        Dim oDictEnum As IDictionaryEnumerator
        oDictEnum = ConnectionPool.GetEnumerator()
        While oDictEnum.MoveNext = True
            If oDictEnum.Key.ToString().ToUpper() = DatabaseName.ToUpper() Then
                Return (CType(oDictEnum.Value, String))
            End If
        End While
        ' Reached only when no key matches; Con was never assigned, so the result is Nothing, and
        ' the callers' Length checks then throw into their Catch blocks.
        Return Con
    End Function

    ''' <summary>
    ''' Matches keys of the form name &amp; DBConnectionPool.ConnectionSeperator &amp; dbType. For
    ''' example, "SQLServer" with 2 looks for "SQLSERVER", then the separator, then "2".
    ''' </summary>
    Private Function LookupConnection(ByVal DatabaseName As String, ByVal dbType As Integer) As Boolean
        Dim oDictEnum As IDictionaryEnumerator
        oDictEnum = ConnectionPool.GetEnumerator()
        ' Only the names SQLSERVER and MYSQLSERVER are searched; any other name gives False.
        If DatabaseName.ToUpper = "SQLSERVER" Then
            While oDictEnum.MoveNext = True
                If oDictEnum.Key.ToString().ToUpper() = DatabaseName.ToUpper() _
                        & DBConnectionPool.ConnectionSeperator _
                        & CStr(dbType) Then
                    Return True
                End If
            End While
        ElseIf DatabaseName.ToUpper = "MYSQLSERVER" Then
            While oDictEnum.MoveNext = True
                If oDictEnum.Key.ToString().ToUpper() = DatabaseName.ToUpper() _
                            & DBConnectionPool.ConnectionSeperator _
                            & CStr(dbType) Then
                    Return True
                End If
            End While
        End If
        Return False 'Default (Not Found)
    End Function

    Private Function ToSqlParameter(ByVal dataParameter As DataParameter) As MySqlParameter
        Try
            ' Size goes through CInt, so it must fit in an Integer. If anything here throws, the
            ' error is logged and passed on to the caller.
            Dim Parameter As New MySqlParameter(dataParameter.Parameter, ToOleDbType(dataParameter.ParameterType), CInt(dataParameter.Size))
            ' Value and Direction are assigned from the DataParameter as they are, so output
            ' parameters are read back from the MySqlParameter, not from the DataParameter.
            Parameter.Value = dataParameter.Value
            Parameter.Direction = dataParameter.Direction
            Return Parameter
        Catch ex As Exception
            CreateErrorLogFile("Error in DBTransactions.vb " & " private function ToSqlParameter()" & vbNewLine & ex.Message, "DBTransactions.vb")
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Maps a System.Data.DbType to a MySqlDbType. AnsiString and VarNumeric both map to VarChar,
    ''' while DbType.String maps to MySqlDbType.String.
    ''' </summary>
    Private Function ToOleDbType(ByVal dbType As System.Data.DbType) As MySqlDbType
        Select Case dbType
            Case DbType.AnsiString
                Return MySqlDbType.VarChar
            Case DbType.String
                Return MySqlDbType.String
            Case DbType.DateTime
                Return MySqlDbType.DateTime
            Case DbType.Decimal
                Return MySqlDbType.Decimal
            Case DbType.Double
                Return MySqlDbType.Double
            Case DbType.Int32
                Return MySqlDbType.Int32
            Case DbType.VarNumeric
                Return MySqlDbType.VarChar
            Case DbType.Binary

            Case DbType.Boolean
                Return MySqlDbType.Bit
            Case DbType.Currency

            Case DbType.Date
                Return MySqlDbType.Date
            Case DbType.Guid
                Return MySqlDbType.Guid
            Case DbType.Int16

            Case DbType.Int64
                Return MySqlDbType.Int64

            Case DbType.SByte

            Case DbType.Single

            Case DbType.Time

            Case DbType.UInt32

            Case DbType.UInt64

        End Select
    End Function

    ''' <summary>
    ''' Returns the affected row count as a Short; the count is held in an Integer and narrowed only
    ''' at the Return.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Short
        Dim oconnection As MySqlConnection = Nothing
        Dim i As Integer
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim par As New MySqlParameter()
            Dim oSQLDS As New DataSet
            Dim connection_str As String = GetConnectionString(DatabaseName)

            oconnection = New MySqlConnection(connection_str)
            oconnection.Open()
            SQLCmd.Connection = oconnection
            SQLCmd.CommandText = request.Command
            SQLCmd.CommandType = request.CommandType

            Dim oData As DataParameter
            Dim oParameter As DataParameterCollection
            oParameter = request.Parameters
            For Each oData In oParameter
                par = ToSqlParameter(oData)
                SQLCmd.Parameters.Add(par)
            Next

            ' ISPROCCALL is True while the command runs and is set back to False in the inner
            ' Finally, even when execution fails.
            request.ISPROCCALL = True

            ' With IsTransaction, the command is enlisted in a transaction on its own connection,
            ' so the commit covers only this one command.
            If request.IsTransaction Then
                SQLCmd.Transaction = oconnection.BeginTransaction()
            End If
            Try
                i = SQLCmd.ExecuteNonQuery()
                If request.IsTransaction Then SQLCmd.Transaction.Commit()
            Catch ex As Exception
                ' On failure the commit is skipped, the error is logged and i stays 0, so the
                ' method returns 0.
                oconnection.Close()
                CreateErrorLogFile(SQLCmd.CommandText & vbNewLine & ex.Message, "DBTransactions.vb")
            Finally
                If request.IsTransaction Then
                    oconnection.Close()
                Else
                    oconnection.Close()
                End If
                request.ISPROCCALL = False
            End Try
            ' A count above 32767 cannot be narrowed to Short; the exception goes to the outer
            ' Catch, and the method returns 0.
            Return i
        Catch ex As Exception
            ' Setup failures land here, for example an unregistered name. If the connection was
            ' never created, oconnection is still Nothing, and Close throws to the caller.
            CreateErrorLogFile("Error in DBTransactions.vb " & " public function ExecuteNonQuery()" & vbNewLine & ex.Message, "DBTransactions.vb")
            oconnection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same flow as ExecuteNonQuery, but the result is decided by bolRes: any failure in setup or
    ''' execution gives 0.
    ''' </summary>
    Public Function ExecuteNonQuerySpecial(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Short
        Dim oconnection As MySqlConnection = Nothing
        Dim i As Integer
        Dim bolRes As Boolean = True
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim par As New MySqlParameter()
            Dim oSQLDS As New DataSet


            Dim connection_str As String = GetConnectionString(DatabaseName)

            oconnection = New MySqlConnection(connection_str)
            oconnection.Open()
            SQLCmd.Connection = oconnection
            SQLCmd.CommandText = request.Command
            SQLCmd.CommandType = request.CommandType

            Dim oData As DataParameter
            Dim oParameter As DataParameterCollection
            oParameter = request.Parameters
            For Each oData In oParameter
                par = ToSqlParameter(oData)
                SQLCmd.Parameters.Add(par)
            Next

            request.ISPROCCALL = True

            If request.IsTransaction Then
                Dim oTransaction As MySqlTransaction
                oTransaction = oconnection.BeginTransaction()
                SQLCmd.Transaction = oTransaction
            End If
            Try
                i = SQLCmd.ExecuteNonQuery()
                If request.IsTransaction Then SQLCmd.Transaction.Commit()
            Catch ex As Exception
                bolRes = False
                oconnection.Close()
                Dim blRes As Boolean = CreateErrorLogFile(SQLCmd.CommandText & vbNewLine & ex.Message, "DBTransactions.vb")
            Finally
                If request.IsTransaction Then
                    oconnection.Close()
                Else
                    oconnection.Close()
                End If
                request.ISPROCCALL = False
            End Try
        Catch ex As Exception
            ' Setup failures here are not logged; they only force the 0 result.
            bolRes = False
            oconnection.Close()
        End Try
        ' For example, a successful update of 5 rows returns 5, while a failed Open returns 0 even
        ' if the error was caught.
        If bolRes Then
            Return i
        Else
            Return 0
        End If


    End Function


    ''' <summary>
    ''' strSQL is a stored procedure name run with no parameters. Errors are written to the log
    ''' file, and the result is 0 on failure.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal strSQL As String, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Short
        ' Only the first Catch and Finally guard this method, so an unregistered name, a failed
        ' Open or a failed execution all leave i at 0.
        Dim oConnection As MySqlConnection = Nothing
        Dim i As Integer
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim connectionString As String = GetConnectionString(DatabaseName)
            If connectionString.Length < 0 Then
                Return Nothing
            End If

            oConnection = New MySqlConnection(connectionString)

            oConnection.Open()
            SQLCmd.Connection = oConnection
            SQLCmd.CommandText = strSQL
            SQLCmd.CommandType = Data.CommandType.StoredProcedure
            i = SQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorLogFile(strSQL & vbNewLine & ex.Message, "DBTransactions.vb")
        Finally
            If oConnection IsNot Nothing Then oConnection.Close()
        End Try
        ' The row count is narrowed from Integer to Short here, outside the Try.
        Return i
    End Function
    ''' <summary>
    ''' Runs stored procedure strSQL with one input parameter named "data" holding par1's text as
    ''' VarChar. Any failure is logged and returns 0.
    ''' </summary>
    Public Function ExecuteProcedureXml(ByVal strSQL As String, ByVal par1 As StringBuilder, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = False) As Short
        Dim oConnection As New MySqlConnection()
        Dim i As Integer
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim connectionString As String = GetConnectionString(DatabaseName)
            If connectionString.Length < 0 Then
                Return Nothing
            End If


            oConnection = New MySqlConnection(connectionString)

            oConnection.Open()
            SQLCmd.Connection = oConnection
            SQLCmd.CommandText = strSQL

            ' The name "data" must match the procedure's parameter name.
            Dim p1 As New MySqlParameter("data", MySql.Data.MySqlClient.MySqlDbType.VarChar)
            p1.Value = par1.ToString()
            p1.Direction = ParameterDirection.Input

            SQLCmd.Parameters.Add(p1)
            SQLCmd.CommandType = Data.CommandType.StoredProcedure
            i = SQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorLogFile(strSQL & vbNewLine & ex.Message, "DBTransactions.vb")
            ' Setting 0 here keeps a partly run call from returning a stale count.
            i = 0

        Finally
            oConnection.Close()
        End Try
        Return i

    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or 0 when the command fails. Unlike the non-query
    ''' methods, it never starts a transaction.
    ''' </summary>
    Public Function ExecuteScalar(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Object
        Dim bolRes As Boolean = True
        Dim objReturn As Object
        ' Starting with an unopened connection lets the Finally call Close even when setup fails
        ' before the real connection is created.
        Dim oConnection As New MySqlConnection()
        Try
            Dim SQLCmd As New MySqlCommand()
            Dim par As New MySqlParameter()
            Dim oSQLDS As New DataSet

            Dim connectionString As String = GetConnectionString(DatabaseName)
            If connectionString.Length < 0 Then
                Return Nothing
            End If

            oConnection = New MySqlConnection(connectionString)

            oConnection.Open()
            SQLCmd.Connection = oConnection
            SQLCmd.CommandText = request.Command
            SQLCmd.CommandType = request.CommandType

            Dim oData As DataParameter
            Dim oParameter As DataParameterCollection
            oParameter = request.Parameters
            For Each oData In oParameter
                par = ToSqlParameter(oData)
                SQLCmd.Parameters.Add(par)
            Next

            Try

                objReturn = SQLCmd.ExecuteScalar()
                bolRes = True
            Catch ex As Exception
                Dim blRes As Boolean = CreateErrorLogFile(SQLCmd.CommandText & vbNewLine & ex.Message, "DBTransactions.vb")
                bolRes = False
            End Try

        Catch ex As Exception
            ' Setup failures are not logged. With ShowErrMsg False, bolRes stays True, so the
            ' still-unset objReturn (Nothing) is returned instead of 0.
            If ShowErrMsg Then bolRes = False
        Finally
            oConnection.Close()
        End Try
        ' For example, a count query returning 12 gives 12; a failed query gives 0, which callers
        ' cannot tell apart from a real 0 result.
        If bolRes Then
            Return objReturn
        Else
            Return 0
        End If
    End Function
    Private Function CreateErrorLogFile(ByVal ErrorMessage As String, ByVal ModuleName As String) As Boolean
        ' The log is written to the root of the system drive. With SystemDirectory
        ' "C:\Windows\system32" the path is "C:\QualeRixLog.txt". True appends to the file. The
        ' writer is opened outside the Try, so a failure to open it reaches the caller.
        Dim FS As StreamWriter = New StreamWriter(Left(Environment.SystemDirectory, 2) & "\QualeRixLog.txt", True)
        Try
            ' Each entry is one line: module name, message, a hyphen, then the current date and
            ' time of day. A failed write is ignored, and Finally still closes the file.
            FS.WriteLine(ModuleName.ToString + " " + ErrorMessage + "-" + Now.Date.Date.ToString + " " + Now.TimeOfDay.ToString)
        Catch exx As Exception

        Finally
            FS.Close()
            FS = Nothing
        End Try
    End Function
End Class
End Namespace
