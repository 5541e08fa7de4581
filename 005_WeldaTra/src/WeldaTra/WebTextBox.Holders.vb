Namespace WeldaTra
' One-member wrappers WebTextBox calls (missing from the first commit); each is the member
' access its name says on the box, its WebString or its CBalloonToolTip.

Friend NotInheritable Class SingletonHolder2603
    Public Shared Function GetListView(ByVal tb As WebTextBox) As ListView
        Return tb.ListView
    End Function
End Class

Friend NotInheritable Class SingletonHolder3133
    Public Shared Function ApplyCase(ByVal ws As WebString, ByVal text As String, ByVal fmt As WebString.StringCase) As String
        Return ws.ConvertCase(text, fmt)
    End Function
End Class

Friend NotInheritable Class SingletonHolder1262
    Public Shared Sub SubclassListView(ByVal tb As WebTextBox, ByVal flag As Boolean)
        tb.ConnectToListView = flag
    End Sub
End Class

Friend NotInheritable Class SingletonHolder4094
    Public Shared Sub InvalidateControl(ByVal tb As WebTextBox, ByVal lv As ListView)
        lv.Invalidate()
    End Sub
End Class

Friend NotInheritable Class SingletonHolder2985
    ''' <summary>
    ''' The keypad calculator: frmCalculator.dispalyCal has this very signature. It opens with the
    ''' box's value and the digit pressed, and its result becomes the box's text.
    ''' </summary>
    Public Shared Function FormatDigit(ByVal digit As Char, ByVal value As Decimal, ByVal flag As Boolean) As String
        Return frmCalculator.dispalyCal(digit, value, flag)
    End Function
End Class

Friend NotInheritable Class SingletonHolder3803
    Public Shared Sub HideBalloon(ByVal tt As CBalloonToolTip)
        tt.HideBalloon()
    End Sub
End Class

Friend NotInheritable Class SingletonHolder1802
    Public Shared Sub SetStyle(ByVal tt As CBalloonToolTip, ByVal value As CBalloonToolTip.ttStyleEnum)
        tt.Style = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder0764
    Public Shared Sub SetIconType(ByVal tt As CBalloonToolTip, ByVal value As CBalloonToolTip.ttIconType)
        tt.IconType = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder1523
    Public Shared Sub SetPopupOnDemand(ByVal tt As CBalloonToolTip, ByVal value As Boolean)
        tt.PopupOnDemand = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder1874
    Public Shared Sub SetCentered(ByVal tt As CBalloonToolTip, ByVal value As Boolean)
        tt.Centered = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder2993
    Public Shared Sub SetTitle(ByVal tt As CBalloonToolTip, ByVal value As String)
        tt.Title = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder2334
    Public Shared Sub SetText(ByVal tt As CBalloonToolTip, ByVal value As String)
        tt.TipText = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder0563
    Public Shared Sub SetFont(ByVal tt As CBalloonToolTip, ByVal value As Font)
        tt.TipFont = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder2193
    Public Shared Sub SetDelayTime(ByVal tt As CBalloonToolTip, ByVal value As Long)
        tt.DelayTime = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder0023
    Public Shared Sub SetVisibleTime(ByVal tt As CBalloonToolTip, ByVal value As Long)
        tt.VisibleTime = value
    End Sub
End Class

Friend NotInheritable Class SingletonHolder3422
    Public Shared Function CreateTip(ByVal tt As CBalloonToolTip, ByVal hwnd As Integer) As Boolean
        Return tt.CreateTip(hwnd)
    End Function
End Class

Friend NotInheritable Class SingletonHolder3152
    Public Shared Sub ShowBalloon(ByVal tt As CBalloonToolTip, ByVal x As Integer, ByVal y As Integer, ByVal hwnd As Integer)
        tt.ShowBalloon(x, y, hwnd)
    End Sub
End Class
End Namespace
