Namespace DBService
    ''' <summary>
    ''' Object a network client creates on the server (.NET Remoting) to read the service-tax
    ''' assessee list (frm_OrgListServiceTax). The list is the organisation table of the database
    ''' the server names in AssesseeDatabase (a connection registered through CreateConnection).
    ''' </summary>
    Public Class GetRemotClassObject
        Inherits MarshalByRefObject
        Implements IDisposable

        Public Shared AssesseeDatabase As String = ""

        Public Function Assessee_GetDataAssessee() As DataSet
            Dim request As New DataRequest("SELECT * FROM tbl_Organisation WHERE Deleted_Flag = 0 ORDER BY ID", CommandType.Text)
            Return New DBTransactions().GetData(request, AssesseeDatabase, False)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
