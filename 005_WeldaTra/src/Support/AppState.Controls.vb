Imports WeldaTra

Namespace Support
Partial Public Module AppState
    ''' <summary>
    ''' The one shared Global_Declartion (run-time settings: theme number, text case, resize
    ''' ratios); Theme.vb and cls_Center read it.
    ''' </summary>
    Public Initial As New Global_Declartion

    ''' <summary>
    ''' Run mode of this terminal; ServerMode True keeps typed text as entered (WebString).
    ''' </summary>
    Public CurrentTerminal As New Terminal

    Public Class Terminal
        Public ServerMode As Boolean
    End Class
End Module
End Namespace
