Imports WeldaTra

Namespace Support
Partial Module AppUtils
    ''' <summary>
    ''' Shows a titled balloon with an icon on the control (the 7-argument balloon routine; what the
    ''' last flag switched is not known, so it changes nothing).
    ''' </summary>
    Public Sub ShowBalloonTip(ByVal ctl As Control, ByVal tt As CBalloonToolTip, ByVal title As String, ByVal text As String, ByVal icon As CBalloonToolTip.ttIconType, ByVal style As CBalloonToolTip.ttStyleEnum, ByVal flag As Boolean)
        tt.Title = title
        tt.TipText = text
        tt.IconType = icon
        tt.Style = style
        tt.ShowBalloon(0, ctl.Height, ctl.Handle.ToInt32())
    End Sub

    Public Sub CloseBalloon(ByVal tt As CBalloonToolTip)
        tt.HideBalloon()
    End Sub
End Module
End Namespace
