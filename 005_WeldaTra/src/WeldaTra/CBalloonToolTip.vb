Namespace WeldaTra
''' <summary>
''' Balloon tooltip used by the controls and forms (the project's own class, missing from the
''' first commit): a thin wrapper over System.Windows.Forms.ToolTip. A control's handle is
''' attached with CreateTip, ShowBalloon shows TipText with Title and Icon at a point of that
''' control for VisibleTime ms, HideBalloon hides it. The designers' other property names are the
''' same values under the names they use; the look-only settings are kept as given.
''' </summary>
Public Class CBalloonToolTip
    Implements IDisposable

    ''' <summary>
    ''' Values are those of System.Windows.Forms.ToolTipIcon (None, Info, Warning, Error).
    ''' </summary>
    Public Enum ttIconType
        ttIconNone = 0
        NoIcon = 0
        None = 0
        Info = 1
        TTIconInfo = 1
        Warning = 2
        [Error] = 3
        TT_ICON_ERROR = 3
    End Enum

    ''' <summary>
    ''' ttStyleStandard is a rectangular tip, the Balloon names a balloon; Office11, Orange and
    ''' lefttop are looks of a balloon the ToolTip cannot draw, so they leave IsBalloon as set.
    ''' </summary>
    Public Enum ttStyleEnum
        ttStyleStandard = 0
        ttBalloon = 1
        Balloon = 1
        BalloonStyle = 1
        TT_STYLE_BALLOON = 1
        Office11 = 2
        Orange = 3
        lefttop = 4
    End Enum

    Private ReadOnly m_Tip As New ToolTip
    Private m_Owner As Control
    Private m_Shown As Boolean = False
    Private m_Style As ttStyleEnum = ttStyleEnum.ttStyleStandard
    Private m_Icon As ttIconType = ttIconType.ttIconNone
    Private m_Text As String = ""
    Private m_Font As Font

    Public Property Style() As ttStyleEnum
        Get
            Return m_Style
        End Get
        Set(ByVal value As ttStyleEnum)
            m_Style = value
            If value = ttStyleEnum.ttStyleStandard Then
                m_Tip.IsBalloon = False
            ElseIf value = ttStyleEnum.ttBalloon Then
                m_Tip.IsBalloon = True
            End If
        End Set
    End Property

    Public Property defaultStyle() As ttStyleEnum
        Get
            Return Style
        End Get
        Set(ByVal value As ttStyleEnum)
            Style = value
        End Set
    End Property

    Public Property IsBalloon() As Boolean
        Get
            Return m_Tip.IsBalloon
        End Get
        Set(ByVal value As Boolean)
            m_Tip.IsBalloon = value
        End Set
    End Property

    Public Property Icon() As ttIconType
        Get
            Return m_Icon
        End Get
        Set(ByVal value As ttIconType)
            m_Icon = value
            m_Tip.ToolTipIcon = CType(CInt(value), ToolTipIcon)
        End Set
    End Property

    Public Property IconType() As ttIconType
        Get
            Return Icon
        End Get
        Set(ByVal value As ttIconType)
            Icon = value
        End Set
    End Property

    Public Property balloonIcon() As ttIconType
        Get
            Return Icon
        End Get
        Set(ByVal value As ttIconType)
            Icon = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return m_Tip.ToolTipTitle
        End Get
        Set(ByVal value As String)
            m_Tip.ToolTipTitle = value
        End Set
    End Property

    Public Property HeaderText() As String
        Get
            Return Title
        End Get
        Set(ByVal value As String)
            Title = value
        End Set
    End Property

    Public Property TipText() As String
        Get
            Return m_Text
        End Get
        Set(ByVal value As String)
            m_Text = value
        End Set
    End Property

    Public Property message() As String
        Get
            Return TipText
        End Get
        Set(ByVal value As String)
            TipText = value
        End Set
    End Property

    Public Property TipFont() As Font
        Get
            Return m_Font
        End Get
        Set(ByVal value As Font)
            m_Font = value
        End Set
    End Property

    Public Property font() As Font
        Get
            Return TipFont
        End Get
        Set(ByVal value As Font)
            TipFont = value
        End Set
    End Property

    Public Property TitleFont() As Font
        Get
            Return TipFont
        End Get
        Set(ByVal value As Font)
            TipFont = value
        End Set
    End Property

    ''' <summary>
    ''' OLE colour (BGR integer) as the designers give it.
    ''' </summary>
    Public Property BackColor() As Integer
        Get
            Return ColorTranslator.ToOle(m_Tip.BackColor)
        End Get
        Set(ByVal value As Integer)
            m_Tip.BackColor = ColorTranslator.FromOle(value)
        End Set
    End Property

    Public Property ForeColor() As Integer
        Get
            Return ColorTranslator.ToOle(m_Tip.ForeColor)
        End Get
        Set(ByVal value As Integer)
            m_Tip.ForeColor = ColorTranslator.FromOle(value)
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds before the tip shows (the ToolTip's InitialDelay).
    ''' </summary>
    Public Property DelayTime() As Long
        Get
            Return m_Tip.InitialDelay
        End Get
        Set(ByVal value As Long)
            m_Tip.InitialDelay = CInt(value)
        End Set
    End Property

    Public Property InitialDelay() As Integer
        Get
            Return CInt(DelayTime)
        End Get
        Set(ByVal value As Integer)
            DelayTime = value
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds the tip stays visible (the ToolTip's AutoPopDelay; ShowBalloon uses it too).
    ''' </summary>
    Public Property VisibleTime() As Long
        Get
            Return m_Tip.AutoPopDelay
        End Get
        Set(ByVal value As Long)
            m_Tip.AutoPopDelay = CInt(value)
        End Set
    End Property

    Public Property AutoPopDelay() As Integer
        Get
            Return CInt(VisibleTime)
        End Get
        Set(ByVal value As Integer)
            VisibleTime = value
        End Set
    End Property

    Public Property ReshowDelay() As Integer
        Get
            Return m_Tip.ReshowDelay
        End Get
        Set(ByVal value As Integer)
            m_Tip.ReshowDelay = value
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return m_Tip.Active
        End Get
        Set(ByVal value As Boolean)
            m_Tip.Active = value
        End Set
    End Property

    Public Property balloonEnabled() As Boolean
        Get
            Return Enabled
        End Get
        Set(ByVal value As Boolean)
            Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Centered shows the tip at the middle of the control instead of the given x.
    ''' </summary>
    Public Property Centered() As Boolean
    Public Property PopupOnDemand() As Boolean
    Public Property Multiline() As Boolean
    Public Property Persistent() As Boolean
    Public Property ShowCloseButton() As Boolean
    Public Property closeOnMouseDown() As Boolean
    Public Property MaxWidth() As Integer
    Public Property Width() As Integer
    Public Property Duration() As Integer
    Public Property HideDelay() As Integer
    Public Property balloonFadeTime() As Integer
    Public Property balloonCloseAnimation() As Integer
    Public Property balloonHeight() As Integer
    Public Property ToolTipOwner() As Object
    Public Property ToolTipParent() As Object

    ''' <summary>
    ''' True while a balloon is shown; writing False hides it, True shows it again on the last
    ''' control.
    ''' </summary>
    Public Property ShowTooltip() As Boolean
        Get
            Return m_Shown
        End Get
        Set(ByVal value As Boolean)
            If value Then
                If m_Owner IsNot Nothing Then ShowBalloon(0, m_Owner.Height, m_Owner.Handle.ToInt32)
            Else
                HideBalloon()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Attaches the tip to the control owning the window handle; False when no control has it.
    ''' </summary>
    Public Function CreateTip(ByVal hwnd As Integer) As Boolean
        Dim ctl As Control = Control.FromHandle(New IntPtr(hwnd))
        If ctl Is Nothing Then Return False
        m_Owner = ctl
        Return True
    End Function

    ''' <summary>
    ''' Shows TipText at (x, y) of the control owning hwnd for VisibleTime ms.
    ''' </summary>
    Public Sub ShowBalloon(ByVal x As Integer, ByVal y As Integer, ByVal hwnd As Integer)
        If Not CreateTip(hwnd) Then Exit Sub
        If Centered Then x = m_Owner.Width \ 2
        If VisibleTime > 0 Then
            m_Tip.Show(m_Text, m_Owner, x, y, CInt(VisibleTime))
        Else
            m_Tip.Show(m_Text, m_Owner, x, y)
        End If
        m_Shown = True
    End Sub

    Public Sub HideBalloon()
        If m_Owner IsNot Nothing Then m_Tip.Hide(m_Owner)
        m_Shown = False
    End Sub

    ''' <summary>
    ''' Hides the tip and empties its text and title.
    ''' </summary>
    Public Shared Sub ClearTip(ByVal tt As CBalloonToolTip)
        If tt Is Nothing Then Exit Sub
        tt.HideBalloon()
        tt.TipText = ""
        tt.Title = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        HideBalloon()
        m_Tip.Dispose()
    End Sub
End Class
End Namespace
