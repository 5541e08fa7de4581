Namespace Support
''' <summary>
''' Hidden lookup: the program keeps its strings (file names, log texts, captions, resource names)
''' in a table that is not part of this project. The values are hidden, so every member returns
''' its type's default (Nothing). No table, no values, no decoder.
''' </summary>
Public Module ResourceCache
    Public Function GetString(ByVal id As Integer) As String
        Return Nothing
    End Function

    Public Function eji(ByVal id As Integer) As String
        Return Nothing
    End Function
End Module
End Namespace
