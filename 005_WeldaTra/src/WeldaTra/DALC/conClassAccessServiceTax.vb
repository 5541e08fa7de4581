Option Compare Text

Imports System.Data.OleDb
Imports Support

Namespace WeldaTra.DALC
''' <summary>
''' Sets up Database connectivity
''' </summary>
Public Class conClassAccessServiceTax

    Dim myCon As OleDbConnection
    Dim myTran As OleDbTransaction
    Dim myConString As String = ""
    Dim cmdTimeout As Integer = 30
    Dim _TransactionStarted As Boolean = False
    Dim _ConnectionExist As Boolean = False
    Dim _ConOpened As Boolean = False

    ''' <summary>
    ''' Holds connection strings keyed by upper-cased database name, shared by every instance of
    ''' this class only.
    ''' </summary>
    Shared SQLCON As New Hashtable

    Public Shared Function CreateSQLConnection(ByVal DataSource As String, _
                                            ByVal UserName As String, _
                                            ByVal Password As String, _
                                            ByVal ServerName As String) As Boolean
        ' The catalog name DataSource is the registration key; ServerName goes into Data Source.
        Return setConnection("Provider=SQLOLEDB.1;Persist Security Info=True;" _
                             & "Data Source=" & ServerName & ";" _
                             & "Initial Catalog=" & DataSource & ";" _
                             & "User ID=" & UserName & ";" _
                             & "Password=" & Password & ";", DataSource)
    End Function


    ''' <summary>
    ''' Creates the access connection.
    ''' </summary>
    ''' <param name="Path">To path of the access file</param>
    ''' <param name="UserName">Name of the user.</param>
    ''' <param name="Password">The password.</param>
    ''' <param name="DatabaseName">Name of the database.</param>
    Public Shared Function CreateAccessConnection(ByVal Path As String, _
                                                  ByVal UserName As String, _
                                                  ByVal Password As String, _
                                                  ByVal DatabaseName As String) As Boolean
        ' The key is DatabaseName, not the file path.
        Return setConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;" _
                                & "Data Source=" & Path & ";" _
                                & "Initial Catalog=" & DatabaseName & ";" _
                                & "User ID=" & UserName & ";" _
                                & "Jet OLEDB:Database Password=" & Password & ";", DatabaseName)
    End Function

    ''' <summary>
    ''' Sets the connection.
    ''' </summary>
    ''' <param name="ConStr">The cn STR.</param>
    ''' <param name="DatabaseName">Name of the database.</param>
    Private Shared Function setConnection(ByVal ConStr As String, _
                                          ByVal DatabaseName As String) As Boolean
        Dim ret As Boolean = False
        Try
            ' An already registered name keeps its first string and still reports True.
            If Not keyExits(DatabaseName) Then

                ' Initialize the connection with the given parameters.
                Dim conStr1 As New System.Data.OleDb.OleDbConnection(ConStr)

                ' Check that a connection can be made.
                conStr1.Open()

                ' Close the connection after testing.
                conStr1.Close()

                ' Add the Connection string to the hashtable.
                SQLCON.Add(DatabaseName.ToUpper(), ConStr)
            End If

            ret = True
        Catch ex As Exception
            ' Failures here are neither logged nor shown; the only sign is the False result.
            ret = False
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Gets the connection.
    ''' </summary>
    ''' <param name="DatabaseName">Name of the database.</param>
    Private Function getConnection(ByVal DatabaseName As String) As String
        Dim Enumerator As IDictionaryEnumerator = SQLCON.GetEnumerator
        While Enumerator.MoveNext
            If Enumerator.Key.ToString.ToUpper = DatabaseName.ToUpper Then
                Return CType(Enumerator.Value, String)
            End If
        End While
        Return ""
    End Function

    ''' <summary>
    ''' Keys the exits.
    ''' </summary>
    ''' <param name="DatabaseName">Name of the database.</param>
    Private Shared Function keyExits(ByVal DatabaseName As String) As Boolean
        Dim Enumerator As IDictionaryEnumerator = SQLCON.GetEnumerator
        While Enumerator.MoveNext
            If Enumerator.Key.ToString.ToUpper = DatabaseName.ToUpper Then
                Return True
            End If
        End While
        Return False
    End Function

    ''' <summary>
    ''' Initializes a new instance of the <see cref="conClassAccessServiceTax" /> class.
    ''' </summary>
    ''' <param name="DatabaseName">Name of the database.</param>
    Public Sub New(ByVal DatabaseName As String)
        Try
            myConString = getConnection(DatabaseName)

            ' An unregistered name leaves IsConnectionExist False, and Open then returns False.
            If myConString Is Nothing Or myConString.Length < 5 Then
                _ConnectionExist = False
            Else
                _ConnectionExist = True
            End If
        Catch ex As Exception
            _ConnectionExist = False
            FileLog(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Gets a value indicating whether this instance is connection exist.
    ''' </summary>
    ''' <value>
    '''   <c>true</c>, if this instance is connection exist; otherwise, <c>false</c>.
    ''' </value>
    Public ReadOnly Property IsConnectionExist() As Boolean
        Get
            Return _ConnectionExist
        End Get
    End Property

    ''' <summary>
    ''' Opens this instance.
    ''' </summary>
    Function Open() As Boolean
        Dim Result As Boolean = False
        ' Strings of five characters or fewer, including the empty string from an unknown name,
        ' are not opened.
        If myConString.Length > 5 Then
            Try
                myCon = New OleDbConnection(myConString)
                myCon.Open()
                Result = True
            Catch ex As Exception
                FileLog(ex.Message)
            End Try
        End If
        _ConOpened = Result
        Return Result
    End Function
    ''' <summary>
    ''' Begins the transaction.
    ''' </summary>
    Public Function BeginTransaction() As Boolean
        Dim Result As Boolean = False
        Try
            ' When ConOpened is False no transaction is created, yet the result
            ' and TransactionStarted are True.
            If ConOpened Then
                myTran = myCon.BeginTransaction
                Result = True
            Else
                Result = True
            End If
        Catch ex As Exception
            FileLog(ex.Message)
        End Try
        _TransactionStarted = Result
        Return Result
    End Function
    ''' <summary>
    ''' Commits this instance.
    ''' </summary>
    Public Function Commit() As Boolean
        Dim Result As Boolean = False
        Try
            If ConOpened Then
                ' Commit runs only when TransactionStarted is True;
                ' otherwise the result stays False.
                If TransactionStarted Then
                    Try
                        myTran.Commit()
                        _TransactionStarted = False
                        Result = True
                    Catch ex As Exception
                        ' A failed commit returns False and leaves TransactionStarted True.
                        FileLog(ex.Message)
                    End Try
                End If
            Else
                Result = True
            End If
        Catch ex As Exception
            FileLog(ex.Message)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Rollbacks this instance.
    ''' </summary>
    Public Function RollBack() As Boolean
        Dim Result As Boolean = False
        Try
            If ConOpened Then
                If TransactionStarted Then
                    Try
                        myTran.Rollback()
                        _TransactionStarted = False
                        Result = True
                    Catch ex As Exception
                        ' A failed rollback returns False and leaves TransactionStarted True.
                        FileLog(ex.Message)
                    End Try
                End If
            Else
                Result = True
            End If
        Catch ex As Exception
            FileLog(ex.Message)
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Closes this instance.
    ''' </summary>
    Function Close() As Boolean
        Dim Result As Boolean = False
        ' When Pool returns False nothing is closed and the result is False.
        If ConOpened Then
            Try
                myCon.Close()
                myCon.Dispose()
                Result = True
                _ConOpened = False
            Catch ex As Exception
                FileLog(ex.Message)
            End Try
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Sets the command timeout.
    ''' </summary>
    Public WriteOnly Property CommandTimeOut() As Integer
        Set(ByVal value As Integer)
            ' Seconds, default 30; GetDataSet does not use it.
            cmdTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Gets a value indicating whether [transaction started].
    ''' </summary>
    ''' <value>
    '''   <c>true</c> if [transaction started]; otherwise, <c>false</c>.
    ''' </value>
    Public ReadOnly Property TransactionStarted() As Boolean
        Get
            Return _TransactionStarted
        End Get
    End Property

    ''' <summary>
    ''' Gets a value indicating whether [con opened].
    ''' </summary>
    ''' <value>
    '''   <c>true</c> if [con opened]; otherwise, <c>false</c>.
    ''' </value>
    Public ReadOnly Property ConOpened() As Boolean
        Get
            Return _ConOpened
        End Get
    End Property

    ''' <summary>
    ''' Gets the data set.
    ''' </summary>
    ''' <param name="Command">The command.</param>
    Public Function GetDataSet(ByVal Command As OleDbCommand) As DataSet
        Dim ds As New DataSet
        ' When the pool check fails an empty DataSet is returned without running the command.
        If ConOpened Then
            Try
                ' Zero means no time limit for the fill.
                Command.CommandTimeout = 0
                Command.Connection = myCon
                If TransactionStarted Then
                    ' A command on a connection with a pending transaction must be enlisted in it,
                    ' or OleDb refuses to run it.
                    Command.Transaction = myTran
                End If

                Dim da As New OleDbDataAdapter(Command)
                da.Fill(ds)
            Catch ex As Exception
                AppState.Errorlog("Error in GetDataSet " & ex.Message)
                FileLog(ex.Message)
                Throw
            End Try
        End If
        Return ds
    End Function

    ''' <summary>
    ''' Executes the non query.
    ''' </summary>
    ''' <param name="Command">The command.</param>
    Public Function ExecuteNonQuery(ByVal Command As OleDbCommand) As Integer
        Dim ret As Integer = 0

        Try
            Command.CommandTimeout = cmdTimeout
            Command.Connection = myCon
            ' This runs without the pool check that GetDataSet makes.
            If TransactionStarted Then
                Command.Transaction = myTran
            End If

            ' A failed command is logged and passed on to the caller.
            ret = Command.ExecuteNonQuery

        Catch ex As Exception
            FileLog(ex.Message)
            Throw
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Executes the scalar.
    ''' </summary>
    ''' <param name="Command">The command.</param>
    Public Function ExecuteScalar(ByVal Command As OleDbCommand) As Object
        ' If the command throws, the exception is logged and passed on; a query with no rows returns
        ' Nothing.
        Dim ret As Object = New Object
        Try
            Command.CommandTimeout = cmdTimeout
            Command.Connection = myCon
            If TransactionStarted Then
                Command.Transaction = myTran
            End If

            ret = Command.ExecuteScalar
        Catch ex As Exception
            FileLog(ex.Message)
            Throw
        End Try
        Return ret
    End Function

    Private Sub FileLog(ByVal Msg As String)
    End Sub

End Class
End Namespace
