Namespace Support
Partial Module AppUtils
    ''' <summary>A database value with DBNull and Nothing read as 0.</summary>
    Public Function GetIsNull(ByVal value As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        Return value
    End Function
End Module
End Namespace
