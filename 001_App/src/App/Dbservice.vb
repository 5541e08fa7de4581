#Region "Using directives"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DBService
Imports System.Reflection
Imports MySql.Data.MySqlClient

#End Region

<Assembly: AssemblyVersion("1.0.0.6")>
Namespace App
#Region " Assembly attributes "

    Friend Class AssemblyInfoAttribute
        Inherits System.Attribute

        ''' <summary>
        ''' The argument is not stored.
        ''' </summary>
        Public Sub New(ByVal str As String)
        End Sub
    End Class

#End Region

End Namespace

Namespace DBService
''' <summary>
''' Describes one database request: the command text, how to run it, its parameters and the dataset
''' that holds the results.
''' </summary>
Public Class DataRequest
    ''' <summary>
    ''' Starts as an empty DataSet, so DST is not Nothing unless Nothing is assigned.
    ''' </summary>
    Private dst_ As New DataSet
    Private Executetransaction As Boolean
    Private CommandType_ As CommandType
    Private Command_ As String
    Private Parameter_ As New ArrayList
    Public Sub New()
        Parameter_ = New ArrayList
    End Sub

    Public Sub New(ByVal command As String, ByVal c1Type As CommandType)
        Parameter_ = New ArrayList
        Me.Command = command
        ' With the parameterless constructor, CommandType stays 0 until assigned, and 0 matches
        ' none of Text, StoredProcedure or TableDirect.
        CommandType = c1Type
    End Sub
    ''' <summary>
    ''' Transaction process.
    ''' </summary>
    Public Property Transactional() As Boolean
        Get
            Return Executetransaction
        End Get
        Set(ByVal Value As Boolean)
            Executetransaction = Value
        End Set
    End Property
    ''' <summary>
    ''' this associative list stores the parameters
    ''' </summary>
    Public Property Parameter() As ArrayList
        Get
            ' Returns the live list, so items added or removed through it change this request's
            ' parameters.
            Return Parameter_
        End Get
        Set(ByVal value As ArrayList)
            Parameter_ = value
        End Set
    End Property
    ''' <summary>
    ''' Sql command or stoored procedure name.
    ''' </summary>
    Public Property Command() As String
        Get
            Return Command_
        End Get
        Set(ByVal Value As String)
            Command_ = Value
        End Set
    End Property
    ''' <summary>
    ''' Hold the data returned from the stored procedure
    ''' </summary>
    Public Property DST() As DataSet
        Get
            Return dst_
        End Get
        Set(ByVal value As DataSet)
            dst_ = value
        End Set
    End Property
    ''' <summary>
    ''' Whether command is SQL or stored procedures
    ''' </summary>
    Public Property CommandType() As CommandType
        Get
            Return CommandType_
        End Get
        Set(ByVal value As CommandType)
            CommandType_ = value
        End Set
    End Property
    ''' <summary>
    ''' for adding paramter while sending request
    ''' </summary>
    ''' <param name="inName">Parameter name that refer as to the name it should passed to stored procedure</param>
    ''' <param name="inValue">Value against that parameter</param>
    ''' <param name="inDBType">Type of paramter that will pass</param>
    ''' <param name="inSize">Size of parameter in case of that value is string</param>
    ''' <returns>always returns TRUE</returns>
    Public Function AddParamter(ByVal inName As String, ByVal inValue As Object, ByVal inDBType As DbType, ByVal inSize As Integer) As Boolean
        ' Add the parameter
        Dim newpar As New DataParameter(inName, inValue, inDBType, ParameterDirection.Input, CType(inSize, Short))
        ' Parameters keep the order they were added in, and duplicate names are not checked.
        Parameter_.Add(newpar)
        Return True

    End Function
    ''' <summary>
    ''' For adding paramter while executing stored procedure.
    ''' </summary>
    ''' <param name="inName">Parameter name to store procedure with which to recognize</param>
    ''' <param name="inValue">Value for the parameter</param>
    ''' <param name="inDBType">Type of parameter</param>
    ''' <param name="inDirection">Direction of parameter whether IN or OUT</param>
    ''' <param name="inSize">Size of parameter if the value is string</param>
    ''' <returns>always returns TRUE</returns>
    ''' <remarks>inDirection Enum Value: Input=1 Output = 2 </remarks>
    Public Function AddParamter(ByVal inName As String, ByVal inValue As Object, ByVal inDBType As DbType, ByVal inDirection As ParameterDirection, ByVal inSize As Short) As Boolean
        ' Add the parameter
        Dim newpar As New DataParameter(inName, inValue, inDBType, inDirection, inSize)
        ' No name or direction check is made, so the same name can be added more than once.
        Parameter_.Add(newpar)
        Return True
    End Function
End Class
''' <summary>
''' One typed parameter. The parameterless constructor gives an Input String parameter with an empty
''' name, size 0 and a DBNull value.
''' </summary>
Public Class DataParameter
    Private size_ As Short = 0
    Private Name_ As String = ""
    Private Value_ As Object = System.DBNull.Value
    Private DbType_ As DbType = DbType.String
    Private Direction_ As ParameterDirection = ParameterDirection.Input
    Public Sub New()
    End Sub
    Public Sub New(ByVal inName As String, ByVal inValue As Object, ByVal inDbType As DbType, ByVal inDirection As ParameterDirection, ByVal inSize As Short)
        Name_ = inName
        ' The value is stored as passed, so Nothing stays Nothing and is not turned into DBNull.
        Value_ = inValue
        DbType_ = inDbType
        Direction_ = inDirection
        size_ = inSize
    End Sub
    Public Property Size() As Short
        Get
            Return size_
        End Get
        Set(ByVal value As Short)
            size_ = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return Name_
        End Get
        Set(ByVal value As String)
            Name_ = value
        End Set
    End Property
    Public Property value() As Object
        Get
            Return Value_
        End Get
        Set(ByVal value_v As Object)
            Value_ = value_v
        End Set
    End Property
    Public Property DBType() As DbType
        Get
            Return DbType_
        End Get
        Set(ByVal value As DbType)
            DbType_ = value
        End Set
    End Property
    Public Property direction() As ParameterDirection
        Get
            Return Direction_
        End Get
        Set(ByVal value_v As ParameterDirection)
            Direction_ = value_v
        End Set
    End Property

End Class
End Namespace
