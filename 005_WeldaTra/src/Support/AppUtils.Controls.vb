Imports WeldaTra

Namespace Support
Partial Module AppUtils
    ''' <summary>
    ''' The theme every form uses (DefaultTheme).
    ''' </summary>
    Public Function Function_Theme() As Theme
        Return New Theme
    End Function
End Module
End Namespace
