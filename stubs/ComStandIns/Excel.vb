' Stand-in for the Excel automation types (COM) that Support/ExcelSession.vb declares. Nothing in the
' program calls a member of them, so they carry none.
Namespace Excel
    Public Class Application
    End Class
    Public Class Workbook
    End Class
    Public Class Worksheet
    End Class
    Public Class Range
    End Class
End Namespace
