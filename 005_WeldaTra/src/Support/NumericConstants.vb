Namespace Support
''' <summary>
''' Hidden lookup: the program keeps its numbers (timer switches, thread priorities, licence levels,
''' tier codes, result indexes …) in a table that is not part of this project. The values are
''' hidden, so every member returns its type's default (0); callers written as GetInt32(n) &lt;&gt; 0
''' therefore read False. No table, no values.
''' </summary>
Public Module NumericConstants
    Public Function GetValue(ByVal id As Integer) As Double
        Return 0
    End Function

    Public Function GetDouble(ByVal id As Integer) As Double
        Return 0
    End Function

    Public Function GetInt32(ByVal id As Integer) As Integer
        Return 0
    End Function

    Public Function GetInteger(ByVal id As Integer) As Integer
        Return 0
    End Function

    Public Function GetSingle(ByVal id As Integer) As Single
        Return 0
    End Function

    Public Function ejg(ByVal id As Integer) As Integer
        Return 0
    End Function

    Public Function pdw(ByVal id As Integer) As Double
        Return 0
    End Function
End Module
End Namespace
