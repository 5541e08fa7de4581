' Bundles what one database call needs: command text, command type, a transaction flag, an ordered
' list of DataParameter objects and a DataSet that starts empty for each instance. A caller
' creates it with or without command text and type. Parameters are then appended through
' AddParamter, which wraps each argument set in a new DataParameter and keeps insertion order.
' Transactional starts False and is only a flag stored here.
Imports System.Data.SqlClient
Namespace DBService
Public Class DataRequest
    Private m_DST As New DataSet
    Private m_Transactional As Boolean
    Private m_CommandType As CommandType
    Private m_SQL As String
    Private m_Params As New ArrayList

    Public Sub New()
        ' Replaces the list already created by the field initializer, so every instance starts
        ' with its own empty list.
        m_params = New ArrayList
    End Sub
    Public Sub New(ByVal command As String, ByVal c1Type As CommandType)
        m_params = New ArrayList
        ' Goes through the properties, which only store the values; the default constructor leaves
        ' Command as Nothing.
        Me.Command = command
        Me.CommandType = c1Type
    End Sub
    ''' <summary>
    ''' Transaction or nonTransaction charged.
    ''' </summary>
    ''' <value></value>
    ''' <returns>
    ''' </returns>
    ''' <remarks>
    ''' </remarks>
    Public Property Transactional() As Boolean
        'Get: Transactional
        Get
            Return m_Transactional
        End Get
        'Set: Transactional
        Set(ByVal Value As Boolean)
            m_Transactional = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposes the live list, so items added through the getter land in the same list AddParamter
    ''' appends to. Assigning Nothing here makes later AddParamter calls fail when Add is called on
    ''' it.
    ''' </summary>
    Public Property Parameter() As ArrayList
        'Get: mParamter
        Get
            Return m_params
        End Get
        'Set: mParamter
        Set(ByVal Value As ArrayList)
            m_params = Value
        End Set
    End Property
    ''' <summary>
    ''' SQL
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Property Command() As String
        'Get: mSQL
        Get
            Return m_SQL
        End Get
        'Set: mSQL
        Set(ByVal Value As String)
            m_SQL = Value
        End Set
    End Property
    Public Property DST() As DataSet
        'Get: mDST
        Get
            Return m_DST
        End Get
        'Set: mDST
        Set(ByVal Value As DataSet)
            m_DST = Value
        End Set
    End Property
    ''' <summary>
    ''' Command type
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Property CommandType() As CommandType
        'Get: mCommand
        Get
            Return m_CommandType
        End Get
        'Set: mCommand
        Set(ByVal Value As CommandType)
            m_CommandType = Value
        End Set
    End Property
    ''' <summary>
    ''' Always adds an Input parameter and returns True. Names are not checked, so adding the same
    ''' name twice gives two entries in order.
    ''' </summary>
    Public Function AddParamter(ByVal inName As String, ByVal inValue As Object, ByVal inDBType As DbType, ByVal inSize As Short) As Boolean
        Dim oDataParameter As New DataParameter(inName, inValue, inDBType, ParameterDirection.Input, inSize)
        m_params.Add(oDataParameter)
        AddParamter = True
    End Function
    Public Function AddParamter(ByVal inName As String, ByVal inValue As Object, ByVal inDBType As DbType, ByVal inDirection As ParameterDirection, ByVal inSize As Short) As Boolean
        Dim intIndex As Integer
        Dim oDataParameter As New DataParameter(inName, inValue, inDBType, inDirection, inSize)
        ' Add returns the zero-based position of the new item, e.g. 2 when two parameters were
        ' already added.
        intIndex = m_params.Add(oDataParameter)
        AddParamter = True
    End Function


End Class
End Namespace
