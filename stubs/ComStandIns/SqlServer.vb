' Stand-in for SQL Server's attach of a database file (no SQL Server runs here): it attaches a data file
' only when the file is there, and records each attach in SqlServerAttached.log beside this assembly
' as <server><TAB><database><TAB><full path of the data file>. A path is taken as the program's file opens
' take it: a drive letter such as "c:" is a folder under the working folder on Mono.
Namespace SqlServerStandIn
    Public NotInheritable Class Server
        Public Shared ReadOnly AttachLog As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServerAttached.log")

        ''' <summary>True and recorded when dataFile exists; False, with nothing recorded, when it does not.</summary>
        Public Shared Function AttachDatabase(ByVal serverName As String, ByVal database As String, ByVal dataFile As String) As Boolean
            Dim fullPath As String = IO.Path.GetFullPath(dataFile)
            If Not IO.File.Exists(fullPath) Then Return False
            IO.File.AppendAllText(AttachLog, serverName & vbTab & database & vbTab & fullPath & vbLf)
            Return True
        End Function
    End Class
End Namespace
