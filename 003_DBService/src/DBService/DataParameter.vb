' Carries the description of one command parameter (its name, value, DbType, direction and size)
' as plain settable fields, so a caller can build it before any database command exists. The
' no-argument constructor gives an input parameter with an empty name, a DBNull value, AnsiString
' type and size 0. The five-argument constructor takes every field at once.
Imports System.Data.SqlClient

Namespace DBService
Public Class DataParameter

    Private m_Name As String
    Private m_Value As Object
    Private m_dbtype As System.Data.DbType
    Private m_Direction As ParameterDirection
    ''' <summary>
    ''' Initialized here rather than in a constructor, so both constructors start from 0 and only
    ''' the five-argument one overwrites it.
    ''' </summary>
    Private m_Size As Short = 0

    Public Sub New()
        m_Name = ""
        ' DBNull rather than Nothing, so an unset parameter already holds the database null value.
        m_Value = DBNull.Value
        m_dbtype = System.Data.DbType.AnsiString
        m_Direction = ParameterDirection.Input
    End Sub
    Public Sub New(ByVal inName As String, ByVal inValue As Object, ByVal inDbType As DbType, ByVal inDirection As ParameterDirection, ByVal inSize As Int16)
        m_Name = inName
        m_Value = inValue
        m_dbtype = inDbType
        m_Direction = inDirection
        m_Size = inSize
    End Sub

    ''' <summary>
    ''' Parameter size
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Property Size() As Short
        'Get : mSize
        Get
            Return m_Size
        End Get
        'Set : mSize
        Set(ByVal Value As Short)
            m_Size = Value
        End Set
    End Property
    Public Property Name() As String
        'Get: mName
        Get
            Return m_Name
        End Get
        'Set: mName
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property
    ''' <summary>
    ''' Stores and returns the object exactly as given; nothing here checks it against DBType or
    ''' Size.
    ''' </summary>
    Public Property value() As Object
        'Get: mValue
        Get
            Return m_Value
        End Get
        'Set: mValue
        Set(ByVal Value As Object)
            m_Value = Value
        End Set
    End Property
    Public Property DBType() As DbType
        Get
            Return m_dbtype
        End Get
        Set(ByVal Value As DbType)
            m_dbtype = Value
        End Set
    End Property
    ''' <summary>
    ''' Type of paramter : Input, output, inputoutput
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Property direction() As ParameterDirection
        'Get: mDirection
        Get
            Return m_Direction
        End Get
        'Set: mDirection
        Set(ByVal Value As ParameterDirection)
            m_Direction = Value
        End Set
    End Property


End Class
End Namespace
