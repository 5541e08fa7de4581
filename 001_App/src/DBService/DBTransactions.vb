' Wraps MySQL access behind a shared registry of connection strings keyed by upper-cased database
' name. A caller first registers a database through CreateConnection or SetGlobalConnection, which
' test-open the connection before storing its string. Each query method then looks the string up
' by name through StrConnVal, opens a fresh connection, binds DataRequest parameters through
' BuildParameterMySql and ConvertDbTypeMysql, and closes the connection before returning. Query
' errors are mostly caught and appended to a log file by ShowError, and the method returns an
' empty or default result instead. Because the registry is Shared, a name registered through one
' instance can be used from any other.
Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Windows.Forms

Namespace DBService
    Public Class DBTransactions
        ''' <summary>
        ''' Holds the last connection string built by CreateConnection; the query methods read
        ''' strings from htDBConData, not from this field.
        ''' </summary>
        Private strConnection As String
        ''' <summary>
        ''' Shared by every instance: each key is an upper-cased database name and each value is the
        ''' connection string registered for it.
        ''' </summary>
        Private Shared htDBConData As New Hashtable()
        Public Enum DatabaseType
            SQLServer = 1
            MySQLServer = 2
            MSAccess = 3
        End Enum
        Sub New()
        End Sub
        ''' <summary>
        ''' Builds a MySQL connection string with pooling on and a pool limit of 20, then registers
        ''' it under DataSource. For example, ServerName "db1", DataSource "sales" and a port file
        ''' holding 3306 give "Server=db1;Database=sales;...;Port=3306; Max Pool size = 20", stored
        ''' under "SALES".
        ''' </summary>
        Public Function CreateConnection(ByVal DataSource As String, ByVal UserName As String, ByVal Password As String, ByVal ServerName As String) As Boolean
            strConnection = "Server=" + ServerName + ";Database=" + DataSource + ";User ID=" + UserName + ";Password=" + Password + ";Pooling=true;Port=" + ReadPort() + "; Max Pool size = 20"
            Return SetGlobalConnection(strConnection, DataSource)
        End Function

        ''' <summary>
        ''' Reads the port from Config\PortSetting.xml beside the executable. When the file is
        ''' absent, the result is an empty string, so the connection string carries an empty Port
        ''' value.
        ''' </summary>
        Private Function ReadPort() As String
            Dim XmlDoc As New XmlDocument()
            ' Setting no resolver means external DTDs or entities named in the file are not
            ' fetched while it loads.
            XmlDoc.XmlResolver = Nothing
            If File.Exists(Application.StartupPath + "\Config\PortSetting.xml") Then
                XmlDoc.Load(Application.StartupPath + "\Config\PortSetting.xml")
                Dim XmlNod As XmlNode
                ' The port is the text of the port element directly under the root element.
                XmlNod = XmlDoc.SelectSingleNode("root/port")
                Return XmlNod.InnerText
            Else
                Return ""
            End If
        End Function

        ''' <summary>
        ''' The first registration of a name wins. A later call for the same name returns True
        ''' without testing or storing the new string. ShowErrMsg is not read here.
        ''' </summary>
        Public Function SetGlobalConnection(ByVal conString As String, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Boolean
            Dim Con As MySql.Data.MySqlClient.MySqlConnection
            Try
                ' This check keeps Hashtable.Add from throwing on a duplicate key.
                If IsConInGlobalPool(DatabaseName) = False Then
                    Con = New MySql.Data.MySqlClient.MySqlConnection(conString)
                    ' Opening and closing right away only proves that the server and credentials
                    ' work, before the string is stored.
                    Con.Open()
                    Con.Close()
                    ' The key is upper-cased so lookups can match names in any case.
                    htDBConData.Add(DatabaseName.ToUpper(), conString)
                End If
                Return True
            Catch ex As Exception
                ' A failed open is logged, and the name stays unregistered, so the caller can
                ' retry with a corrected string.
                ShowError("SetGlobalConnection", "Could not open connection.  -- " + ex.Message)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Runs request.Command and returns every result set it produces. The DataSet comes back
        ''' empty when the fill fails or when no usable string is registered. An unregistered name
        ''' makes StrConnVal return Nothing, so str.Length throws, and the outer handler logs the
        ''' error and returns the empty DataSet.
        ''' </summary>
        Public Function GetData(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As DataSet

            Dim objCon As MySql.Data.MySqlClient.MySqlConnection
            Dim objDa As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsResult As New DataSet()
            Try

                Dim SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand
                Dim objParam As New MySql.Data.MySqlClient.MySqlParameter
                Dim str As String = StrConnVal(DatabaseName)
                ' A stored string shorter than 10 characters is treated as no connection, and the
                ' call returns the empty DataSet without touching the server.
                If str.Length >= 10 Then
                    objCon = New MySql.Data.MySqlClient.MySqlConnection(str)
                    objCon.Open()

                    SqlCmnd.Connection = objCon
                    SqlCmnd.CommandText = request.Command
                    SqlCmnd.CommandType = request.CommandType

                    ' Each DataParameter is converted in request order; a conversion failure is
                    ' rethrown by BuildParameterMySql and lands in the outer handler.
                    For Each prm As DataParameter In request.Parameter
                        objParam = BuildParameterMySql(prm)
                        SqlCmnd.Parameters.Add(objParam)
                    Next
                    objDa = New MySql.Data.MySqlClient.MySqlDataAdapter(SqlCmnd)

                    Try
                        objDa.Fill(dsResult)

                    Catch ex As Exception
                        ' Only this exact provider message is kept out of the log. Any other fill
                        ' error is logged with the command text, and whatever was filled before
                        ' the error is returned.
                        If ex.Message <> "There is already an open DataReader associated with this Connection which must be closed first." Then

                            ShowError(SqlCmnd.CommandText & "Error : " + ex.Message, "GetData")
                        End If
                    Finally
                        ' The connection is closed here on both success and failure, so the outer
                        ' handler's Close only matters for errors raised before the fill.
                        objCon.Close()
                        objDa.Dispose()
                    End Try
                Else

                End If
            Catch ex As Exception
                If objCon IsNot Nothing Then
                    objCon.Close()
                End If
                ShowError("123Error : " + ex.Message, "GetData")
            End Try
            Return dsResult

        End Function
        ''' <summary>
        ''' Works like GetData, but returns Nothing when the stored string is shorter than 10
        ''' characters or when an error escapes the inner block. A fill error still returns the new,
        ''' possibly empty, DataSet.
        ''' </summary>
        Public Function GetDataset(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As DataSet
            Dim objCon As MySql.Data.MySqlClient.MySqlConnection
            Try
                Dim SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand
                Dim objParam As New MySql.Data.MySqlClient.MySqlParameter
                Dim str As String = StrConnVal(DatabaseName)
                If str.Length >= 10 Then
                    objCon = New MySql.Data.MySqlClient.MySqlConnection(str)
                    objCon.Open()

                    SqlCmnd.Connection = objCon
                    SqlCmnd.CommandText = request.Command
                    SqlCmnd.CommandType = request.CommandType

                    For Each prm As DataParameter In request.Parameter
                        objParam = BuildParameterMySql(prm)
                        SqlCmnd.Parameters.Add(objParam)
                    Next
                    If request.Transactional = True Then
                        Dim objTrans As MySql.Data.MySqlClient.MySqlTransaction = objCon.BeginTransaction
                    End If
                    Dim ds As New DataSet
                    Try
                        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(SqlCmnd)
                        da.Fill(ds)

                    Catch ex As Exception
                        ShowError(SqlCmnd.CommandText & "Error : " + ex.Message, "GetDataset")
                    Finally
                        objCon.Close()
                    End Try
                    Return ds
                End If
            Catch ex As Exception
                If objCon IsNot Nothing Then
                    objCon.Close()
                End If
                ShowError("Error : " + ex.Message, "GetDataset")
            End Try
        End Function

        ''' <summary>
        ''' Replaces the registered string for a name with the ConnectionString of the given
        ''' connection. Hashtable.Remove ignores a missing key, so this also adds a new entry. Any
        ''' exception, such as a Nothing connection, returns False, and the registry may be left
        ''' without the entry.
        ''' </summary>
        Public Function ReSetGlobalConnection(ByVal DatabaseName As String, ByVal Con As SqlClient.SqlConnection) As Boolean
            Try
                htDBConData.Remove(DatabaseName.ToUpper())
                htDBConData.Add(DatabaseName.ToUpper(), Con.ConnectionString)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' A case-insensitive linear scan of the registry keys; because keys are stored
        ''' upper-cased, this matches what an exact upper-cased lookup would find.
        ''' </summary>
        Private Function IsConInGlobalPool(ByVal strDBName As String) As Boolean
            Dim dEnum As IDictionaryEnumerator
            dEnum = htDBConData.GetEnumerator
            Do While dEnum.MoveNext
                If dEnum.Key.ToString().ToUpper = strDBName.ToUpper Then
                    Return True
                End If
            Loop
            Return False
        End Function
        ''' <summary>
        ''' Returns the string registered for the name in any case, or Nothing when no key matches,
        ''' because the function ends without an assignment.
        ''' </summary>
        Private Function StrConnVal(ByVal strDBName As String) As String

            Dim dEnum As IDictionaryEnumerator
            dEnum = htDBConData.GetEnumerator
            Do While dEnum.MoveNext
                If dEnum.Key.ToString().ToUpper = strDBName.ToUpper Then
                    Return CStr(dEnum.Value)
                End If
            Loop
        End Function
        ''' <summary>
        ''' Only DIGITALSIG and BRASATIA are looked up per row. The key is the name, a dash and the
        ''' row id; for example "digitalsig" with RowID 7 matches "DIGITALSIG-7". Every other name
        ''' returns False.
        ''' </summary>
        Private Function IsConInGlobalPool(ByVal strDBName As String, ByVal RowID As Integer) As Boolean
            Dim dEnum As IDictionaryEnumerator
            dEnum = htDBConData.GetEnumerator
            If strDBName.ToUpper = "DIGITALSIG" Then
                Do While dEnum.MoveNext
                    If dEnum.Key.ToString().ToUpper = strDBName.ToUpper + "-" + CStr(RowID) Then
                        Return True
                    End If
                Loop
            ElseIf strDBName.ToUpper = "BRASATIA" Then
                Do While dEnum.MoveNext
                    If dEnum.Key.ToString().ToUpper = strDBName.ToUpper + "-" + CStr(RowID) Then
                        Return True
                    End If
                Loop
            End If
            Return False
        End Function
        ''' <summary>
        ''' DbType.Byte becomes a LongBlob parameter with no size. Every other type goes through
        ''' ConvertDbTypeMysql and takes the size from the DataParameter. Errors are logged with the
        ''' parameter name and then rethrown, so the calling query method aborts in its own handler.
        ''' </summary>
        Private Function BuildParameterMySql(ByVal dp As DataParameter) As MySql.Data.MySqlClient.MySqlParameter
            Dim prm As MySql.Data.MySqlClient.MySqlParameter
            Try
                If dp.DBType = DbType.Byte Then
                    Dim blobParam As MySql.Data.MySqlClient.MySqlParameter = New MySql.Data.MySqlClient.MySqlParameter(dp.Name, MySql.Data.MySqlClient.MySqlDbType.LongBlob)
                    blobParam.Value = dp.value
                    blobParam.Direction = dp.direction
                    Return blobParam
                Else
                    prm = New MySql.Data.MySqlClient.MySqlParameter(dp.Name, ConvertDbTypeMysql(dp.DBType), dp.Size)
                    prm.Value = dp.value
                    prm.Direction = dp.direction
                    Return prm
                End If
            Catch ex As Exception
                ShowError(dp.Name + "Error : " + ex.Message, "BuildParameterMySql")
                Throw
            End Try
        End Function
        ''' <summary>
        ''' A DbType not listed here reaches the end without a Return and yields the zero value of
        ''' MySqlDbType. Double is sent as Decimal, and both string kinds are sent as VarChar.
        ''' </summary>
        Private Function ConvertDbTypeMysql(ByVal dt As DbType) As MySql.Data.MySqlClient.MySqlDbType
            Select Case dt
                Case DbType.AnsiString
                    Return MySql.Data.MySqlClient.MySqlDbType.VarChar
                Case DbType.String
                    Return MySql.Data.MySqlClient.MySqlDbType.VarChar
                Case DbType.DateTime
                    Return MySql.Data.MySqlClient.MySqlDbType.DateTime
                Case DbType.Decimal
                    Return MySql.Data.MySqlClient.MySqlDbType.Decimal
                Case DbType.Double
                    Return MySql.Data.MySqlClient.MySqlDbType.Decimal
                Case DbType.Int32
                    Return MySql.Data.MySqlClient.MySqlDbType.Int32
                Case DbType.VarNumeric
                    Return MySql.Data.MySqlClient.MySqlDbType.Decimal
                Case DbType.Byte
                    Return MySql.Data.MySqlClient.MySqlDbType.LongBlob
                Case DbType.Boolean
                    Return MySql.Data.MySqlClient.MySqlDbType.Bit
                Case DbType.Date
                    Return MySql.Data.MySqlClient.MySqlDbType.Date
                Case DbType.Guid
                    Return MySql.Data.MySqlClient.MySqlDbType.Guid
                Case DbType.Int64
                    Return MySql.Data.MySqlClient.MySqlDbType.Int64
            End Select
        End Function
        ''' <summary>
        ''' Runs a command that returns no rows, inside a transaction committed right after
        ''' execution. An execution error leaves the count at 0, so 0 is returned. The outer handler
        ''' has no Return, so an unregistered name or a parameter error also yields 0.
        ''' </summary>
        Public Function ExecuteNonQuery(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Short
            Dim objCon As MySql.Data.MySqlClient.MySqlConnection
            Try
                Dim SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand
                Dim objParam As New MySql.Data.MySqlClient.MySqlParameter
                Dim ds As New DataSet()
                Dim str As String = StrConnVal(DatabaseName)
                objCon = New MySql.Data.MySqlClient.MySqlConnection(str)
                objCon.Open()


                SqlCmnd.Connection = objCon
                SqlCmnd.CommandText = request.Command
                SqlCmnd.CommandType = request.CommandType


                For Each prm As DataParameter In request.Parameter
                    objParam = BuildParameterMySql(prm)
                    SqlCmnd.Parameters.Add(objParam)
                Next

                ' The flag is forced to True, so every call uses a transaction whatever the caller
                ' set.
                request.Transactional = True
                If request.Transactional = True Then
                    ' The command must be bound to the transaction before execution; the commit
                    ' below reads it back through SqlCmnd.Transaction.
                    SqlCmnd.Transaction = objCon.BeginTransaction
                End If

                Dim ExecNonQ As Integer

                Try
                    ExecNonQ = SqlCmnd.ExecuteNonQuery()
                    If request.Transactional = True Then SqlCmnd.Transaction.Commit()

                Catch ex As Exception
                    ' Closing the connection here ends the uncommitted transaction before the
                    ' error is logged.
                    objCon.Close()
                    ShowError(SqlCmnd.CommandText + "Error : " + ex.Message, "ExecuteNonQuery")
                Finally
                    If request.Transactional = True Then

                        objCon.Close()

                    Else

                        objCon.Close()
                    End If
                    ' The Finally block resets the flag on the caller's request object, so it
                    ' reads False after every call.
                    request.Transactional = False
                    SqlCmnd.Dispose()
                End Try
                ' A count above 32767 does not fit Short, so it is reported as 32767.
                Return CType(Math.Min(ExecNonQ, Short.MaxValue), Int16)
            Catch ex As Exception
                ShowError("Error : " + ex.Message, "ExecuteNonQuery")
                objCon.Close()
            End Try
        End Function
        ''' <summary>
        ''' Matches ExecuteNonQuery, but signals any failure, whether in lookup, parameter building
        ''' or execution, by returning -1. Success still returns the affected count, capped at
        ''' 32767.
        ''' </summary>
        Public Function ExecuteNonQuerySpecial(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Short

            Dim objCon As MySql.Data.MySqlClient.MySqlConnection
            Dim ExecNonQ As Integer
            ' The flag is cleared by either handler; it is the only thing that separates a failure
            ' from a genuine count of 0.
            Dim flag As Boolean = True
            Try
                Dim SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand
                Dim objParam As New MySql.Data.MySqlClient.MySqlParameter
                Dim ds As New DataSet()
                Dim str As String = StrConnVal(DatabaseName)
                objCon = New MySql.Data.MySqlClient.MySqlConnection(str)
                objCon.Open()
                SqlCmnd.Connection = objCon
                SqlCmnd.CommandText = request.Command
                SqlCmnd.CommandType = request.CommandType
                For Each prm As DataParameter In request.Parameter
                    objParam = BuildParameterMySql(prm)
                    SqlCmnd.Parameters.Add(objParam)
                Next

                request.Transactional = True
                If request.Transactional = True Then
                    SqlCmnd.Transaction = objCon.BeginTransaction
                End If

                Try
                    ExecNonQ = SqlCmnd.ExecuteNonQuery()
                    If request.Transactional = True Then SqlCmnd.Transaction.Commit()

                Catch ex As Exception
                    flag = False
                    objCon.Close()
                    ShowError(SqlCmnd.CommandText + "Error : " + ex.Message, "ExecuteNonQuery")
                Finally
                    If request.Transactional = True Then

                        objCon.Close()
                    Else
                        objCon.Close()
                    End If
                    request.Transactional = False
                    SqlCmnd.Dispose()
                End Try
            Catch ex As Exception
                objCon.Close()
                flag = False
            End Try
            If flag = False Then
                Return -1
            Else
                Return CType(Math.Min(ExecNonQ, Short.MaxValue), Int16)
            End If

        End Function
        ''' <summary>
        ''' strSQL is run as plain text, not as a stored procedure name. Errors are logged, and a
        ''' short string or a failure returns 0.
        ''' </summary>
        Public Function ExecuteProcedure(ByVal strSQL As String, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Short

            ' SqlCmnd is created outside the Try so the Finally block can dispose it on every
            ' path, including the early Exit Function.
            Dim SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand
            Dim objCon As MySql.Data.MySqlClient.MySqlConnection

            Try
                Dim str As String = StrConnVal(DatabaseName)
                If str.Length >= 10 Then
                    objCon = New MySql.Data.MySqlClient.MySqlConnection(str)

                    objCon.Open()
                    SqlCmnd.Connection = objCon
                    SqlCmnd.CommandText = strSQL
                    SqlCmnd.CommandType = CommandType.Text
                    Dim no As Integer
                    no = SqlCmnd.ExecuteNonQuery()

                    ' A count above 32767 makes this conversion throw an OverflowException; the
                    ' handler logs it, and the function returns 0.
                    Return CType(no, Int16)
                Else
                    Exit Function
                End If
            Catch ex As Exception
                ShowError(strSQL + "Error : " + ex.Message, "ExecuteProcedure")
            Finally
                ' The Finally block runs after the Return above as well, so the connection is
                ' closed on success too.
                If objCon IsNot Nothing Then
                    objCon.Close()
                End If
                SqlCmnd.Dispose()
            End Try

        End Function
        Public Function ExecuteProcedureXml(ByVal strSQL As String, ByVal par1 As StringBuilder, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = False) As Short
            ' The connection starts as an empty object so the Finally block's Close has something
            ' to act on even when no string is registered.
            Dim Con As New MySql.Data.MySqlClient.MySqlConnection()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand()
            Try
                Dim str As String = StrConnVal(DatabaseName)
                If str.Length >= 10 Then
                    Con = New MySql.Data.MySqlClient.MySqlConnection(str)
                    Con.Open()
                    cmd.Connection = Con
                    cmd.CommandText = strSQL
                    ' The parameter name is fixed, so the procedure must declare a parameter that
                    ' matches @doc.
                    Dim DocXml As MySql.Data.MySqlClient.MySqlParameter = New MySql.Data.MySqlClient.MySqlParameter("@doc", MySql.Data.MySqlClient.MySqlDbType.String)
                    DocXml.Value = par1.ToString()
                    DocXml.Direction = ParameterDirection.Input
                    cmd.Parameters.Add(DocXml)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim no As Integer
                    no = cmd.ExecuteNonQuery()
                    Return CType(no, Int16)
                Else
                    Exit Function
                End If
            Catch ex As Exception
                ShowError(strSQL + "Error : " + ex.Message, "ExecuteProcedureXml")
                Return 0
            Finally
                Con.Close()
                cmd.Dispose()
            End Try
        End Function

        ''' <summary>
        ''' Returns the first column of the first row produced by the command. A query error or an
        ''' escaped exception returns the boxed Integer 0. A stored string shorter than 10
        ''' characters returns Nothing through Exit Function, because the result is an Object.
        ''' </summary>
        Public Function ExecuteScalar(ByVal request As DataRequest, ByVal DatabaseName As String, Optional ByVal ShowErrMsg As Boolean = True) As Object
            Dim SucResult As Boolean = False
            Dim Con As New MySql.Data.MySqlClient.MySqlConnection()
            Dim objScalar As Object
            Try
                Dim objCon As MySql.Data.MySqlClient.MySqlConnection
                Dim SqlCmnd As New MySql.Data.MySqlClient.MySqlCommand
                Dim objParam As New MySql.Data.MySqlClient.MySqlParameter
                Dim ds As New DataSet()
                Dim str As String = StrConnVal(DatabaseName)
                If str.Length >= 10 Then
                    objCon = New MySql.Data.MySqlClient.MySqlConnection(str)
                    ' Con keeps a reference to the live connection so the outer handler can close
                    ' it after a failure raised once the connection is open.
                    Con = objCon
                    objCon.Open()

                    SqlCmnd.Connection = objCon
                    SqlCmnd.CommandText = request.Command
                    SqlCmnd.CommandType = request.CommandType

                    For Each prm As DataParameter In request.Parameter
                        objParam = BuildParameterMySql(prm)
                        SqlCmnd.Parameters.Add(objParam)
                    Next

                    Try
                        objScalar = SqlCmnd.ExecuteScalar()
                        ' SucResult is only set after ExecuteScalar returns, so a Nothing result
                        ' from a query with no rows is still returned as Nothing, not as 0.
                        SucResult = True
                    Catch ex As Exception
                        ShowError(SqlCmnd.CommandText + "Error : " + ex.Message, "ExecuteScalar")
                        SucResult = False
                    Finally
                        objCon.Close()
                        SqlCmnd.Dispose()

                    End Try

                Else
                    Exit Function
                End If
            Catch ex As Exception
                Con.Close()
                ' SucResult is already False on this path, so the result is 0 whatever ShowErrMsg
                ' holds.
                If ShowErrMsg Then
                    SucResult = False
                End If
            End Try

            If SucResult = True Then
                Return objScalar
            Else
                Return 0
            End If
        End Function

        ''' <summary>
        ''' Appends one line to Web-e-TaxLog.txt in the startup folder: strMsg, then " Proc :" and
        ''' strQuery, then the date and the time of day. A failed write is swallowed, but a failure
        ''' to open the file throws to the caller. The Boolean result is never assigned, so it is
        ''' always False.
        ''' </summary>
        Private Function ShowError(ByVal strQuery As String, ByVal strMsg As String) As Boolean

            Dim logFile As StreamWriter = New StreamWriter(Application.StartupPath + "\Web-e-TaxLog.txt", True)
            Try
                ' The second argument is written first; call sites in this class pass the method
                ' name and the error text in either position.
                logFile.WriteLine(strMsg.ToString() + " Proc :" + strQuery + " Date :" + Now.Date.Date.ToString() + " Time : " + Now.TimeOfDay.ToString())
            Catch ex As Exception
            Finally
                ' Closing in Finally releases the file on every path, so the next call can append
                ' to it.
                logFile.Close()
                logFile = Nothing
            End Try

        End Function


    End Class
End Namespace
