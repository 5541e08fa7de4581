' Holds global switches and text settings, each starting off or empty.
Namespace Support
Partial Module AppSettings
    Public EnableLogging As Boolean = False
    Public UseTrialMode As Boolean = False
    Public ActiveProfile As String = ""
    Public ExportFolder As String = ""
End Module
End Namespace
