Imports WeldaTra

Namespace Support
Partial Module AppUtils
    Public Sub setFocus(ByVal ctl As Control, ByVal frm As Form)
        frm.ActiveControl = ctl
    End Sub

    ''' <summary>Paints the form's background with a linear gradient from c1 to c2.</summary>
    Public Sub SetFormGradient(ByVal frm As Form, ByVal c1 As Color, ByVal c2 As Color, ByVal angle As Single)
        AddHandler frm.Paint, Sub(sender As Object, e As PaintEventArgs)
                                  If frm.ClientRectangle.Width = 0 OrElse frm.ClientRectangle.Height = 0 Then Exit Sub
                                  Using b As New Drawing2D.LinearGradientBrush(frm.ClientRectangle, c1, c2, angle)
                                      e.Graphics.FillRectangle(b, frm.ClientRectangle)
                                  End Using
                              End Sub
        frm.Invalidate()
    End Sub
End Module
End Namespace
