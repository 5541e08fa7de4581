Namespace DBService
    ''' <summary>
    ''' Short forms the callers of DBTransactions use to build a DataRequest: GetRequest makes the
    ''' request, AddField adds one input parameter to it.
    ''' </summary>
    Public NotInheritable Class DBQueryHelper
        Private Sub New()
        End Sub

        Public Shared Function GetRequest(Optional ByVal command As String = "", Optional ByVal type As CommandType = CommandType.Text) As DataRequest
            Return New DataRequest(command, type)
        End Function

        ''' <summary>
        ''' Without a DbType the type follows the value: text as String, whole numbers up to Int32
        ''' and Boolean as Int32, Int64 and Decimal as Decimal, Double/Single as Double, dates as
        ''' DateTime; Nothing is sent as a DBNull String.
        ''' </summary>
        Public Shared Function AddField(ByVal request As DataRequest, ByVal name As String, ByVal value As Object, Optional ByVal type As DbType? = Nothing, Optional ByVal size As Integer = 0) As Boolean
            If value Is Nothing Then value = DBNull.Value
            If Not type.HasValue Then
                Select Case Convert.GetTypeCode(value)
                    Case TypeCode.Boolean, TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32
                        type = DbType.Int32
                    Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Decimal
                        type = DbType.Decimal
                    Case TypeCode.Single, TypeCode.Double
                        type = DbType.Double
                    Case TypeCode.DateTime
                        type = DbType.DateTime
                    Case Else
                        type = DbType.String
                End Select
            End If
            Return request.AddParamter(name, value, type.Value, size)
        End Function
    End Class
End Namespace
