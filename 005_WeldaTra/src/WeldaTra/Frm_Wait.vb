' Declares the Frm_Wait form class; its body adds no members here.
Namespace WeldaTra
Public Class Frm_Wait

End Class
End Namespace
