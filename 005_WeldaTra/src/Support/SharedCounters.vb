' Exposes two public integer counters as shared module-level state.
Namespace Support
Partial Module SharedCounters
    Public Counter1 As Integer
    Public Counter2 As Integer

End Module
End Namespace
