' Adds input rules and keyboard navigation on top of a text box. Key presses go through KeyPress.
' It filters numeric input against Max, Min and DecimalPlace, moves focus with Enter and Backspace
' through SendKeys, and prefix-searches an attached ListView. KeyDown either moves focus with the
' arrow keys or steps the list's selection with Up and Down. TextChanged reruns case conversion
' through a WebString helper, and the E_Loading_Data flag stops its own text assignment from
' converting twice. Setting ListView turns on ConnectToListView, whose ListViewOptions switches
' off Enter and Left/Right focus moves so those keys drive the list instead.
Imports Microsoft.VisualBasic.Strings
Imports System.Drawing.Color
Imports Support

Namespace WeldaTra
''' <summary>
''' State lives in the fields below. G_Loop, G_String and g_strDummyText are scratch fields shared
''' by several members, so their values carry no meaning between calls.
''' </summary>
Public Class WebTextBox

    ''' <summary>
    ''' Each tool-tip setter pushes its value into whatever instance this field holds at that
    ''' moment. Values set before BaloonToolTip replaces the instance are not copied onto the new
    ''' one by this code.
    ''' </summary>
    Dim E_Tooltip As New CBalloonToolTip
    ''' <summary>
    ''' Raised only around TextChanged's own assignment to Text, so the nested TextChanged that
    ''' assignment causes returns at once.
    ''' </summary>
    Dim E_Loading_Data As Boolean = False
    Dim E_Style As CBalloonToolTip.ttStyleEnum = CBalloonToolTip.ttStyleEnum.ttStyleStandard
    Dim E_ToolTipIconType As CBalloonToolTip.ttIconType = CBalloonToolTip.ttIconType.ttIconNone
    Dim E_Title As String = "Title"
    Dim E_Text As String = "Sample Text"
    Dim E_PopupOnDemand As Boolean = True
    Dim E_Centered As Boolean = False
    Dim E_ForeColor As System.Drawing.Color = System.Drawing.Color.Black
    Dim E_BackColor As System.Drawing.Color = System.Drawing.Color.LightYellow
    ''' <summary>
    ''' These defaults are read from NumericConstants and ResourceCache at construction. They reach
    ''' E_Tooltip only when the matching property setter runs.
    ''' </summary>
    Dim E_DelayTime As Long = NumericConstants.GetInt32(43048)
    Dim E_VisibleTime As Long = NumericConstants.GetInt32(43052)
    Dim E_Font As New System.Drawing.Font(ResourceCache.GetString(11458), NumericConstants.GetSingle(43056), CType(NumericConstants.GetInt32(43060), System.Drawing.FontStyle))
    Dim G_Counter As Integer = 0
    Dim E_Calculator As New frmCalculator
    ''' <summary>
    ''' Helper whose ConvertCase applies the StringFormat value, both in the StringFormat setter and
    ''' after every text change.
    ''' </summary>
    Dim txtMascara As New WebString
    ''' <summary>
    ''' A Short shared as the loop index of the StringFormat and NumericOnly setters and as the
    ''' saved caret position in TextChanged.
    ''' </summary>
    Dim G_Loop As Short = 0
    ''' <summary>
    ''' Backs Max. KeyPress refuses a digit that would push the value above it, and the Max setter
    ''' clamps existing text down to it.
    ''' </summary>
    Dim NumericMaximum As Double = 999999999999
    ''' <summary>
    ''' Backs Min. KeyPress refuses a typed digit below it only when the result is also negative,
    ''' and the '-' key is refused when this is zero or more.
    ''' </summary>
    Dim NumericMinimum As Double = -999999999999
    ''' <summary>
    ''' Number of digits allowed after the point in KeyPress. Zero refuses the point entirely.
    ''' </summary>
    Dim E_DecimalPlace As Short = 2
    ''' <summary>
    ''' Holds the result of Split on the point in KeyPress, so index 1 is the text after the first
    ''' point.
    ''' </summary>
    Dim E_Arry As Object
    Dim E_ListView As System.Windows.Forms.ListView
    Dim G_String As String = ""
    Dim g_strDummyText As String = ""
    ''' <summary>
    ''' Backs SelectedOnEnter. It is read by the Enter and DoubleClick handlers.
    ''' </summary>
    Dim Background_H_Light As Boolean = True
    Dim Background_MoveFocus As Boolean = True
    Dim Background_Focus As Boolean = False
    Dim Background_Modified As Boolean = False
    ''' <summary>
    ''' Backs AlignRightStrictly. It only has an effect while Background_NumericOnly is True.
    ''' </summary>
    Dim Background_NumericOnly_AlignRight As Boolean = True
    Dim Background_ListView As Boolean = False
    Dim Background_EnterColor As System.Drawing.Color = System.Drawing.Color.White
    Dim Background_LeaveColor As System.Drawing.Color = System.Drawing.Color.White
    Dim Background_EnterFore As System.Drawing.Color = System.Drawing.Color.Black
    Dim Background_LeaveFore As System.Drawing.Color = System.Drawing.Color.Black
    Dim Background_NumericOnly As Boolean = False
    ''' <summary>
    ''' Zero searches each item's own text, and a value above zero searches that SubItems index.
    ''' </summary>
    Dim E_SearchColumnIndex As Integer = 0
    Dim Background_H_Left As Boolean = True
    Dim Background_DisableTab As Boolean = False
    ''' <summary>
    ''' Starts as the enum's zero value, which is also the DefaultValue attribute of StringFormat.
    ''' </summary>
    Dim E_StringFormat As WebString.StringCase = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Raised from KeyPress when Enter is pressed while a list is attached, both focus-move options
    ''' are off and an item is selected. It passes the first selected item.
    ''' </summary>
    Event ListItemFound(ByVal ListItem As ListViewItem)

    ''' <summary>
    ''' Checks WParam against Tab for each message that reaches this override. With DisableTab on,
    ''' returning True marks the message as processed, so the base class never gets to move focus on
    ''' Tab.
    ''' </summary>
    Public Overrides Function PreProcessMessage(ByRef msg As System.Windows.Forms.Message) As Boolean

        Dim key As Integer

        key = msg.WParam.ToInt32

        If key = Keys.Tab Then
            If DisableTab Then
                Return vbTrue
            Else
                Return MyBase.PreProcessMessage(msg)
            End If
        Else
            Return MyBase.PreProcessMessage(msg)
        End If

    End Function

#Region "Fucntionality"

    <System.ComponentModel.Description("Determines the Format and CASE of the String"), _
    System.ComponentModel.Category("BrasaTia Modifications"), _
    System.ComponentModel.DefaultValue(0)> _
    Public Property StringFormat() As WebString.StringCase
        Get
            StringFormat = E_StringFormat
        End Get
        Set(ByVal Value As WebString.StringCase)
            ' Stores the format first, so a swallowed exception below still leaves the new value
            ' in place. IgnoreSymbols strips the current text down to digits and - + * / \ . and
            ' any other format converts the text through ConvertCase.
            Try
                E_StringFormat = Value
                If E_StringFormat = WebString.StringCase.IgnoreSymbols Then
                    g_strDummyText = MyBase.Text
                    ' Each unwanted character is replaced, first occurrence only, by an apostrophe
                    ' marker, which keeps the length fixed so G_Loop stays aligned with Mid.
                    ' Earlier copies of the same character are already markers, so the first
                    ' occurrence is the one at G_Loop. Example: "a1b" becomes "'1b", then "'1'",
                    ' then "1".
                    For G_Loop = 1 To Len(g_strDummyText)
                        G_String = Mid(g_strDummyText, G_Loop, 1)
                        If G_String <> "'" Then
                            If IsNumeric(G_String) = False And G_String <> "-" And G_String <> "+" And G_String <> "*" And G_String <> "/" And G_String <> "\" And G_String <> "." Then
                                g_strDummyText = Replace(g_strDummyText, G_String, "'", 1, 1)
                            End If
                        End If

                    Next
                    ' Removes the markers together with any apostrophes the text already held,
                    ' since the loop passed those over unchanged.
                    MyBase.Text = Replace(g_strDummyText, ("'"), "")
                    G_String = ""
                    g_strDummyText = ""
                Else
                    MyBase.Text = txtMascara.ConvertCase(MyBase.Text, Value)
                End If

            Catch

            End Try
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
   System.ComponentModel.DefaultValue(True), _
   System.ComponentModel.Description("Determines whether the text of the control will be SELECTED or NOT when got focus")> _
    Public Property SelectedOnEnter() As Boolean
        Get
            SelectedOnEnter = Background_H_Light
        End Get
        Set(ByVal Value As Boolean)
            Background_H_Light = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ListView"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Description("Determines whether ListView Is To Be Used Or Not for Searching Purpose")> _
    Public Property ConnectToListView() As Boolean
        Get
            ConnectToListView = Background_ListView
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True calls ListViewOptions, which sets the flag back to False when no
            ' ListView is attached. So ConnectToListView = True before ListView is assigned reads
            ' back False.
            Background_ListView = Value
            If Value = True Then
                ListViewOptions()
            End If
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("Determines whether next control got focus by pressing ENTER key or not ")> _
    Public Property OnEnterBackMoveFocus() As Boolean
        Get
            OnEnterBackMoveFocus = Background_MoveFocus
        End Get
        Set(ByVal Value As Boolean)
            ' ListViewOptions sets this to False, and KeyPress's list search runs only while it
            ' and OnLeftRightMoveFocus are both off.
            Background_MoveFocus = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
      System.ComponentModel.DefaultValue(True), _
      System.ComponentModel.Description("Determines whether next or Previous control got focus by pressing Right or Left key or not ")> _
       Public Property OnLeftRightMoveFocus() As Boolean
        Get
            OnLeftRightMoveFocus = Background_H_Left
        End Get
        Set(ByVal Value As Boolean)
            Background_H_Left = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Numeric Only"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Description("Determines whether Control accepts NUMERIC data only")> _
     Public Property NumericOnly() As Boolean
        Get
            NumericOnly = Background_NumericOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Turning it on strips the text to digits, '-' and '.' with the same apostrophe-marker
            ' pass as StringFormat, then right-aligns if AlignRightStrictly is set. Turning it off
            ' leaves text and alignment as they are.
            Background_NumericOnly = Value
            If Background_NumericOnly = True Then
                g_strDummyText = MyBase.Text
                For G_Loop = 1 To Len(g_strDummyText)
                    G_String = Mid(g_strDummyText, G_Loop, 1)
                    If G_String <> "'" Then
                        If IsNumeric(G_String) = False And G_String <> "-" And G_String <> "." Then
                            g_strDummyText = Replace(g_strDummyText, G_String, "'", 1, 1)
                        End If
                    End If

                Next
                MyBase.Text = Replace(g_strDummyText, ("'"), "")
                G_String = ""
                g_strDummyText = ""
                If Background_NumericOnly_AlignRight Then
                    MyBase.TextAlign = HorizontalAlignment.Right
                End If
            End If
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
     System.ComponentModel.DefaultValue(False), _
     System.ComponentModel.Description("Determines whether Control accepts TAB key")> _
      Public Property DisableTab() As Boolean
        Get
            DisableTab = Background_DisableTab
        End Get
        Set(ByVal Value As Boolean)
            ' Read by PreProcessMessage to swallow Tab.
            Background_DisableTab = Value

        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ListView"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Description("Usable External List View")> _
     Public Property ListView() As System.Windows.Forms.ListView
        Get
            ListView = E_ListView
        End Get
        Set(ByVal Value As System.Windows.Forms.ListView)
            ' A non-Nothing list turns ConnectToListView on, which runs ListViewOptions and
            ' changes the list's view and this box's focus flags. Assigning Nothing leaves
            ' ConnectToListView unchanged.
            E_ListView = Value
            If Value Is Nothing Then
            Else
                Me.ConnectToListView = True
            End If
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.Description("Usable External Baloon ToolTip")> _
     Public Property BaloonToolTip() As CBalloonToolTip
        Get
            BaloonToolTip = E_Tooltip
        End Get
        Set(ByVal Value As CBalloonToolTip)
            ' Replaces the instance that the Leave and MouseDown handlers hide and that the
            ' tool-tip setters write to.
            E_Tooltip = Value

        End Set
    End Property

    <System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Category("BrasaTia Numeric Only"), _
    System.ComponentModel.Description("Determines whether Alignt is Strictly Right for NUMERIC ONLY data")> _
    Public Property AlignRightStrictly() As Boolean
        Get
            AlignRightStrictly = Background_NumericOnly_AlignRight
        End Get
        Set(ByVal Value As Boolean)
            ' Forces right alignment only while NumericOnly is on. Turning it off does not restore
            ' the earlier alignment.
            Background_NumericOnly_AlignRight = Value
            If Value = True And Background_NumericOnly = True Then
                MyBase.TextAlign = HorizontalAlignment.Right
            End If
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Numeric Only"), _
    System.ComponentModel.DefaultValue(999999999999), _
    System.ComponentModel.Description("Maximum Acceptable Value for  NumericOnly data")> _
    Public Property Max() As Double
        Get
            Max = NumericMaximum
        End Get
        Set(ByVal Value As Double)
            ' With NumericOnly on, text whose leading numeric value exceeds the new maximum is
            ' replaced by the maximum. For example, "150" with Max set to 100 becomes "100".
            NumericMaximum = Value
            If Background_NumericOnly = True And Microsoft.VisualBasic.Val(MyBase.Text) > Value Then
                MyBase.Text = Value
            End If
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Numeric Only"), _
    System.ComponentModel.DefaultValue(-999999999999), _
    System.ComponentModel.Description("Minimum Acceptable Value for  NumericOnly data")> _
    Public Property Min() As Double
        Get
            Min = NumericMinimum
        End Get
        Set(ByVal Value As Double)
            ' Mirrors Max. Because Val of empty text is 0, setting Min to 5 on an empty
            ' NumericOnly box writes "5" into it.
            NumericMinimum = Value
            If Background_NumericOnly = True And Microsoft.VisualBasic.Val(MyBase.Text) < Value Then
                MyBase.Text = Value
            End If
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Numeric Only"), _
    System.ComponentModel.DefaultValue(2), _
    System.ComponentModel.Description("Decimal Places after PERIOD")> _
        Public Property DecimalPlace() As Short
        Get
            DecimalPlace = E_DecimalPlace
        End Get
        Set(ByVal Value As Short)
            ' Only KeyPress reads this. Existing text with more decimals is not trimmed.
            E_DecimalPlace = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
    System.ComponentModel.Description("Determines the BackColor of the Control When Control Got Focus")> _
        Public Property EnterColor() As System.Drawing.Color
        Get
            EnterColor = Background_EnterColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Applied by the Enter and MouseDown handlers, not when set.
            Background_EnterColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
    System.ComponentModel.Description("Determines the BackColor of the Control When Control Lost Focus")> _
    Public Property LeaveColor() As System.Drawing.Color
        Get
            LeaveColor = Background_LeaveColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Applied at once as well as on every Leave.
            Background_LeaveColor = Value
            BackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
    System.ComponentModel.Description("Determines the ForeColor of the Control When Control Got Focus")> _
        Public Property EnterForeColor() As System.Drawing.Color
        Get
            EnterForeColor = Background_EnterFore
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Applied by the Enter and MouseDown handlers, not when set.
            Background_EnterFore = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ListView"), _
    System.ComponentModel.Description("Determines the ForeColor of the Control When Control Lost Focus")> _
    Public Property SearchColumnIndex() As Integer
        Get
            SearchColumnIndex = E_SearchColumnIndex
        End Get
        Set(ByVal Value As Integer)
            ' Each assignment calls ListViewOptions. With a list attached this reapplies its view
            ' settings and turns the Enter and Left/Right focus moves off; with none it turns
            ' ConnectToListView off. Searches are skipped when the index is not below the column
            ' count.
            E_SearchColumnIndex = Value
            ListViewOptions()
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia Modifications"), _
    System.ComponentModel.Description("Determines the ForeColor of the Control When Control Lost Focus")> _
    Public Property LeaveForeColor() As System.Drawing.Color
        Get
            LeaveForeColor = Background_LeaveFore
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Applied at once as well as on every Leave.
            Background_LeaveFore = Value
            ForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Either selects all text or puts the caret after the last character, depending on
    ''' SelectedOnEnter.
    ''' </summary>
    Private Sub WebTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        BackColor = Background_EnterColor
        ForeColor = Background_EnterFore
        If Background_H_Light = True Then
            SelectAll()
        Else
            SelectionStart = Len(Text)
        End If
    End Sub

    ''' <summary>
    ''' While NumericOnly and AlignRightStrictly are both on, any other alignment assigned to the
    ''' box is turned back to Right.
    ''' </summary>
    Private Sub WebTextBox_TextAlignChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextAlignChanged
        If Background_NumericOnly = True And Background_NumericOnly = True Then
            If Background_NumericOnly_AlignRight = True Then
                MyBase.TextAlign = HorizontalAlignment.Right
            End If
        End If
    End Sub

#End Region

#Region "ListView"
    ''' <summary>
    ''' Assigns the field directly, unlike the ListView setter. ConnectToListView and
    ''' ListViewOptions are not run, so the list's view and this box's focus flags stay as they
    ''' were.
    ''' </summary>
    Sub GetExternalListView(ByRef ListViewName As System.Windows.Forms.ListView)
        E_ListView = ListViewName
    End Sub

#End Region

#Region "WebStringFormat"

    ''' <summary>
    ''' Also runs when ListView_MoveBack or ListView_MoveForward copy an item's text into the box,
    ''' so that text gets the case conversion too.
    ''' </summary>
    Private Sub WebTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        If E_Loading_Data = True Then Exit Sub
        ' Clearing the box clears the attached list's selection.
        If Len(MyBase.Text) = 0 Then
            ListView_DeselectAll()
        End If
        If Len(MyBase.Text) > 0 Then
            ' The caret is saved because assigning Text moves it. It is put back only when it was
            ' past the start; a saved 0 is already where the assignment leaves it.
            G_Loop = SelectionStart
            E_Loading_Data = True
            MyBase.Text = txtMascara.ConvertCase(MyBase.Text, E_StringFormat)
            E_Loading_Data = False
            If G_Loop >= 1 Then
                SelectionStart = G_Loop
            End If
        End If
    End Sub

    Private Sub WebTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' The list search runs only with both focus-move options off and a list attached, which is
        ' the state ListViewOptions sets up. Unless Enter finds a selection, processing continues
        ' to the checks further down.
        If OnEnterBackMoveFocus = False And OnLeftRightMoveFocus = False And Me.ListView Is Nothing = False Then
            If e.KeyChar = Chr(13) Then
                If Me.ListView Is Nothing = False Then
                    If Me.ListView.SelectedItems.Count > 0 Then
                        RaiseEvent ListItemFound(Me.ListView.SelectedItems(0))
                        Exit Sub
                    End If
                End If
            Else
                ' Backspace searches with the text minus its last character. Other keys search
                ' with the key appended, as if typed at the end; if nothing matches, the old text
                ' is searched again to restore the selection and the key is dropped. Example: with
                ' "Apple" listed and "Ap" typed, "x" fails and "Ap" reselects Apple.
                Select Case Asc(e.KeyChar)
                    Case 8
                        If Len(MyBase.Text) > 0 Then
                            Dim E_Bool As Boolean = zListViewMoveByLetter(Strings.Left(MyBase.Text, Len(MyBase.Text) - 1), E_SearchColumnIndex)
                        End If
                    Case Else
                        If zListViewMoveByLetter(MyBase.Text & e.KeyChar, E_SearchColumnIndex) = True Then
                            e.Handled = False
                        Else
                            If Asc(e.KeyChar) <> 9 Then
                                Dim E_Bool As Boolean = zListViewMoveByLetter(MyBase.Text, E_SearchColumnIndex)
                                e.Handled = True
                            End If
                        End If
                End Select
            End If
        End If
        ' Character 127 (DEL) clears the whole box at once and is not passed on.
        If e.KeyChar = Chr(127) Then
            Try
                If MyBase.Text.Length > 0 Then
                    e.Handled = True
                    MyBase.Text = ""
                    Exit Sub
                End If
            Catch ex As Exception

            End Try
        End If

        ' Enter sends a Tab keystroke to move to the next control. Backspace sends Shift+Tab when
        ' the caret is at 0 with no selection, or when the whole text is selected; otherwise the
        ' sub exits, so no rule below ever sees Backspace in this mode.
        If OnEnterBackMoveFocus = True Then
            If e.KeyChar = Chr(13) Then
                SendKeys.Send("{TAB}")
                e.Handled = vbTrue
                Exit Sub
            ElseIf e.KeyChar = Chr(8) Then
                ' And binds tighter than Or here. An empty box also matches, because
                ' SelectionLength 0 equals Len 0.
                If Me.SelectionStart = 0 And Me.SelectionLength = 0 Or Me.SelectionLength = Len(MyBase.Text) Then
                    e.Handled = vbTrue
                    SendKeys.Send("+{TAB}")
                    Exit Sub
                Else
                    e.Handled = vbFalse
                    Exit Sub
                End If
            End If
        End If

        ' Only digits, '.' and '-' get past this test; Backspace is let through and any other key
        ' is refused. Each rule below only ever sets Handled to True, so a key is accepted only if
        ' every rule lets it through.
        If Background_NumericOnly = True Then
            If IsNumeric(e.KeyChar) = True Or e.KeyChar = "." Or e.KeyChar = "-" Then

                If IsNumeric(e.KeyChar) = True Then
                    ' The limit test uses the text as it would be with the digit inserted at the
                    ' caret in place of any selected text. For example, Max 100 with "10" and the
                    ' caret at the end refuses "5", because 105 > 100.
                    Dim typedValue As Double = Val(MyBase.Text.Remove(Me.SelectionStart, Me.SelectionLength).Insert(Me.SelectionStart, e.KeyChar))
                    ' The Min rule refuses only results that are both below Min and negative, so
                    ' digits can be typed toward a positive minimum. Example: with Min 10, typing
                    ' "5" into an empty box is accepted.
                    If typedValue > NumericMaximum Then
                        e.Handled = True
                    End If
                    If typedValue < NumericMinimum And typedValue < 0 Then
                        e.Handled = True
                    End If
                End If

                ' The point is refused when DecimalPlace is 0, when a point already exists, or
                ' when the caret is more than DecimalPlace characters from the end. Example:
                ' DecimalPlace 2, text "12345": caret 2 is refused (2 < 3), and caret 3 gives
                ' "123.45".
                If e.KeyChar = "." Then
                    '' DecimalPlace
                    If E_DecimalPlace > 0 Then
                        If InStr(1, MyBase.Text, ".") > 0 Then
                            e.Handled = True
                        ElseIf Me.SelectionStart < Len(MyBase.Text) - E_DecimalPlace Then
                            e.Handled = True
                        End If
                    Else
                        e.Handled = True
                    End If
                ElseIf InStr(1, MyBase.Text, ".") > 0 Then
                    E_Arry = Split(MyBase.Text, ".")
                    ' E_Arry(1) is the text after the first point. Once it holds DecimalPlace
                    ' digits, a key typed with the caret at or past Len - DecimalPlace is refused. This
                    ' branch also runs for "-".
                    If Len(E_Arry(1)) >= E_DecimalPlace Then
                        If Me.SelectionStart >= Len(MyBase.Text) - E_DecimalPlace Then
                            e.Handled = True
                        End If
                    End If
                End If

                ' The minus sign is accepted only once, only at caret position 0, and only when
                ' Min is negative.
                If e.KeyChar = "-" Then
                    If InStr(1, MyBase.Text, "-") > 0 Then
                        e.Handled = vbTrue
                    Else

                        If Me.SelectionStart > 0 Then
                            e.Handled = vbTrue
                        Else
                            If NumericMinimum >= 0.0F Then
                                e.Handled = True
                            End If
                        End If

                    End If
                End If

            Else

                If e.KeyChar = Chr(8) Then

                    e.Handled = vbFalse
                Else
                    e.Handled = True
                End If
            End If
        Else
            ' Outside NumericOnly, the IgnoreSymbols format accepts the same characters its setter
            ' keeps: digits and + - * / . \ only.
            If E_StringFormat = WebString.StringCase.IgnoreSymbols Then
                If IsNumeric(e.KeyChar) = True Or e.KeyChar = "+" Or e.KeyChar = "-" Or e.KeyChar = "*" Or e.KeyChar = "/" Or e.KeyChar = "." Or e.KeyChar = "\" Then
                Else
                    e.Handled = True
                End If
            End If
        End If

    End Sub

#End Region

#Region "KeyUp"

    ''' <summary>
    ''' With OnLeftRightMoveFocus on, Left or Up at position 0 with no selection sends Shift+Tab,
    ''' and Right or Down at the end sends Tab. Otherwise Up and Down step the attached list's
    ''' selection, with wrap-around, and copy the item's text into the box.
    ''' </summary>
    Private Sub WebTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If OnLeftRightMoveFocus = True Then

            If e.KeyValue = Keys.Left Or e.KeyValue = Keys.Up Then

                If Me.SelectionStart = 0 And Me.SelectionLength = 0 Then
                    e.Handled = vbTrue
                    SendKeys.Send("+{TAB}")
                Else
                    e.Handled = vbFalse
                End If

            ElseIf e.KeyValue = Keys.Right Or e.KeyValue = Keys.Down Then

                If Me.SelectionStart = Len(MyBase.Text) And Me.SelectionLength = 0 Then
                    e.Handled = vbTrue
                    SendKeys.Send("{TAB}")
                Else
                    e.Handled = vbFalse
                End If

            End If
        Else
            If e.KeyValue = Keys.Up Then

                If Not Me.ListView Is Nothing Then
                    If Me.ListView.Items.Count > 0 Then
                        e.Handled = vbTrue
                        Dim G_Test As System.Windows.Forms.ListView = Me.ListView
                        Call ListView_MoveBack(G_Test)
                        G_Test.Invalidate()
                    End If
                End If

            ElseIf e.KeyValue = Keys.Down Then
                If Not Me.ListView Is Nothing Then
                    If Me.ListView.Items.Count > 0 Then
                        e.Handled = vbTrue
                        Dim G_Test As System.Windows.Forms.ListView = Me.ListView
                        Call ListView_MoveForward(G_Test)
                        G_Test.Invalidate()
                    End If
                End If
            End If
        End If

        ' Skipped when the leading numeric value is 0, so empty or zero text takes NumPad0 to
        ' NumPad3 as plain digits. Otherwise the text is replaced by frmCalculator.dispalyCal
        ' given the key's digit, the current value and a flag read from NumericConstants.
        If NumericOnly = True Then
            If Microsoft.VisualBasic.Val(MyBase.Text & "") = 0 Then

            Else
                If e.KeyCode = Keys.NumPad0 Then
                    MyBase.Text = frmCalculator.dispalyCal("0"c, CDec(MyBase.Text), NumericConstants.GetInt32(42712) <> 0)
                    e.Handled = True
                ElseIf e.KeyCode = Keys.NumPad1 Then
                    MyBase.Text = frmCalculator.dispalyCal("1"c, CDec(MyBase.Text), NumericConstants.GetInt32(42728) <> 0)
                    e.Handled = True
                ElseIf e.KeyCode = Keys.NumPad2 Then
                    MyBase.Text = frmCalculator.dispalyCal("2"c, CDec(MyBase.Text), NumericConstants.GetInt32(42744) <> 0)
                    e.Handled = True
                ElseIf e.KeyCode = Keys.NumPad3 Then
                    MyBase.Text = frmCalculator.dispalyCal("3"c, CDec(MyBase.Text), NumericConstants.GetInt32(42760) <> 0)
                    e.Handled = True
                End If
            End If
        End If

    End Sub

#End Region

#Region "DOUBLE CLICK"


    ''' <summary>
    ''' Hides the balloon, removes the first occurrence of each of two strings read from
    ''' ResourceCache, restores the leave colours and clears Background_Focus.
    ''' </summary>
    Private Sub WebTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        E_Tooltip.HideBalloon()
        MyBase.Text = Replace(MyBase.Text, ResourceCache.GetString(11418), "", 1, 1)
        MyBase.Text = Replace(MyBase.Text, ResourceCache.GetString(11421), "", 1, 1)
        MyBase.BackColor = Background_LeaveColor
        MyBase.ForeColor = Background_LeaveFore
        Background_Focus = False

    End Sub

    ''' <summary>
    ''' Reapplies the enter colours on a click, which also covers clicks while the box already has
    ''' focus and Enter does not fire.
    ''' </summary>
    Private Sub WebTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        E_Tooltip.HideBalloon()
        Me.BackColor = Background_EnterColor
        Me.ForeColor = Background_EnterFore
    End Sub

    ''' <summary>
    ''' Selects all on double-click only when SelectedOnEnter is set.
    ''' </summary>
    Private Sub WebTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        If Background_H_Light = True Then
            SelectAll()
        End If
    End Sub

#End Region

#Region "E_Functions"

    ''' <summary>
    ''' Returns quietly when no list is attached or it has no items; otherwise clears Selected on
    ''' every item.
    ''' </summary>
    Private Sub ListView_DeselectAll()
        If Me.ListView Is Nothing Then
            Exit Sub
        End If
        If Me.ListView.Items.Count = 0 Then
            Exit Sub
        End If

        For G_Index As Integer = 0 To Me.ListView.Items.Count - 1
            Me.ListView.Items.Item(G_Index).Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Clears the list's selection, then matches the search text case-insensitively against the
    ''' start of each item's text, or of its SearchColumnIndex subitem. Only the first match is
    ''' selected and scrolled into view, and the result is True when one was found. With no list, an
    ''' index at or above the column count, or a negative index, the result stays False.
    ''' </summary>
    Private Function zListViewMoveByLetter(ByVal stringForSearch As String, ByVal SearchColumnIndex As Integer) As Boolean
        Dim OtherUsableBoolean As Boolean
        OtherUsableBoolean = False

        If Not Me.ListView Is Nothing Then
            If Me.ListView.Columns.Count - 1 >= SearchColumnIndex Then
                ListView_DeselectAll()
                zListViewMoveByLetter = False
                For G_Index As Integer = 0 To Me.ListView.Items.Count - 1
                    If SearchColumnIndex = 0 Then
                        ' An empty search string makes Left return "", so the first item matches.
                        ' For example, Backspace on a one-character text selects item 0.
                        If UCase(Strings.Left(Me.ListView.Items(G_Index).Text, Len(stringForSearch))) = UCase(stringForSearch) Then
                            ' The loop runs through every item, but this flag lets only the first
                            ' match be selected.
                            If OtherUsableBoolean = False Then
                                zListViewMoveByLetter = True
                                Me.ListView.Items.Item(G_Index).Selected = True
                                Me.ListView.Items.Item(G_Index).EnsureVisible()
                                OtherUsableBoolean = True
                            End If
                        End If
                    ElseIf SearchColumnIndex > 0 Then
                        If UCase(Strings.Left(Me.ListView.Items.Item(G_Index).SubItems(SearchColumnIndex).Text, Len(stringForSearch))) = UCase(stringForSearch) Then
                            If OtherUsableBoolean = False Then
                                zListViewMoveByLetter = True
                                Me.ListView.Items.Item(G_Index).Selected = True
                                Me.ListView.Items.Item(G_Index).EnsureVisible()
                                OtherUsableBoolean = True
                            End If
                        End If
                    End If

                Next
            End If
        End If
    End Function

#End Region

#Region "LISTVIEW"

    ''' <summary>
    ''' With no list view found, ConnectToListView is switched back off. Otherwise the list view is
    ''' put in tile view with full-row select. HideSelection is turned off so the match stays
    ''' highlighted while this box has focus. Enter stops moving focus, and Left/Right movement is
    ''' switched off.
    ''' </summary>
    Private Function ListViewOptions()

        ' With no list, ConnectToListView is switched back off. Otherwise the list gets tile view
        ' with full-row select, and Enter and Left/Right stop moving focus so KeyPress and KeyDown
        ' can drive the list.
        If Me.ListView Is Nothing Then
            Background_ListView = False
        Else
            Me.ListView.View = View.Tile
            Background_H_Left = False
            Background_MoveFocus = False
            Me.ListView.HideSelection = False
            Me.ListView.GridLines = False
            Me.ListView.FullRowSelect = True
        End If
    End Function

    ''' <summary>
    ''' Selects the item above the current one and wraps from the first to the last; with nothing
    ''' selected it picks item 0. Example: with 3 items and index 0 selected, index 2 becomes
    ''' selected. The searched column's text is then copied into the box with the caret at the end.
    ''' </summary>
    Private Function ListView_MoveBack(ByRef ListViewName As System.Windows.Forms.ListView)
        If ListViewName.Items.Count > 0 Then
            If ListViewName.SelectedItems.Count > 0 Then
                Dim G_Index As Integer = ListViewName.SelectedItems.Item(0).Index
                If G_Index > 0 Then
                    ' Deselects through Me.ListView, which is the same list KeyDown passes in as
                    ' ListViewName.
                    ListView_DeselectAll()
                    ListViewName.Items.Item(G_Index - 1).Selected = True
                    ListViewName.Items.Item(G_Index - 1).EnsureVisible()
                Else
                    ListView_DeselectAll()
                    ListViewName.Items.Item(ListViewName.Items.Count - 1).Selected = True
                    ListViewName.Items.Item(ListViewName.Items.Count - 1).EnsureVisible()
                End If
            Else
                ListViewName.Items.Item(0).Selected = True
                ListViewName.Items.Item(0).EnsureVisible()
            End If
            If E_SearchColumnIndex = 0 Then
                Me.Text = ListViewName.SelectedItems.Item(0).Text
            Else
                Me.Text = ListViewName.SelectedItems.Item(0).SubItems(E_SearchColumnIndex).Text
            End If
            Me.SelectionStart = Me.Text.Length

        End If
    End Function

    ''' <summary>
    ''' Selects the item below the current one and wraps from the last to item 0; with nothing
    ''' selected it picks item 0. The searched column's text is then copied into the box with the
    ''' caret at the end.
    ''' </summary>
    Private Function ListView_MoveForward(ByRef ListViewName As System.Windows.Forms.ListView)
        Dim G_ListViewCount As Integer = ListViewName.Items.Count
        If G_ListViewCount > 0 Then

            If ListViewName.SelectedItems.Count > 0 Then
                Dim G_Index As Integer = ListViewName.SelectedItems.Item(0).Index
                If G_Index < G_ListViewCount - 1 Then
                    ListView_DeselectAll()
                    ListViewName.Items.Item(G_Index + 1).Selected = True
                    ListViewName.Items.Item(G_Index + 1).EnsureVisible()
                Else
                    ListView_DeselectAll()
                    ListViewName.Items.Item(0).Selected = True
                    ListViewName.Items.Item(0).EnsureVisible()
                End If
            Else
                ListViewName.Items.Item(0).Selected = True
                ListViewName.Items.Item(0).EnsureVisible()
            End If
            If E_SearchColumnIndex = 0 Then
                Me.Text = ListViewName.SelectedItems.Item(0).Text
            Else
                Me.Text = ListViewName.SelectedItems.Item(0).SubItems(E_SearchColumnIndex).Text
            End If
            Me.SelectionStart = Me.Text.Length
        End If
    End Function

#End Region

#Region "TOOL TIP"

    ''' <summary>
    ''' Each tool-tip setter from here on stores the value and also forwards it to E_Tooltip, except
    ''' ToolTipBackColor and ToolTipForeColor, which are only stored.
    ''' </summary>
    <System.ComponentModel.Category("BrasaTia ToolTip"), _
     System.ComponentModel.Description("Get Or Sets The Tool Tip Style"), _
     System.ComponentModel.DefaultValue(CBalloonToolTip.ttStyleEnum.ttStyleStandard)> _
    Public Property ToolTipStyle() As CBalloonToolTip.ttStyleEnum
        Get
            ToolTipStyle = E_Style
        End Get
        Set(ByVal Value As CBalloonToolTip.ttStyleEnum)
            E_Style = Value
            E_Tooltip.Style = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.Description("Get Or Sets The Tool Tip Icon Type"), _
    System.ComponentModel.DefaultValue(CBalloonToolTip.ttIconType.ttIconNone)> _
    Public Property ToolTipIconType() As CBalloonToolTip.ttIconType
        Get
            ToolTipIconType = E_ToolTipIconType
        End Get
        Set(ByVal Value As CBalloonToolTip.ttIconType)
            E_ToolTipIconType = Value
            E_Tooltip.IconType = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("Get Or Sets The PopupOnDemand Property")> _
    Public Property PopupOnDemand() As Boolean
        Get
            PopupOnDemand = E_PopupOnDemand
        End Get
        Set(ByVal Value As Boolean)
            E_PopupOnDemand = Value
            E_Tooltip.PopupOnDemand = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Description("Get Or Sets The Center Alignment")> _
    Public Property Centered() As Boolean
        Get
            Centered = E_Centered
        End Get
        Set(ByVal Value As Boolean)
            E_Centered = Value
            E_Tooltip.Centered = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.DefaultValue("Title"), _
    System.ComponentModel.Description("Get Or Sets The Title of ToolTip")> _
    Public Property ToolTipTitle() As String
        Get
            ToolTipTitle = E_Title
        End Get
        Set(ByVal Value As String)
            E_Title = Value
            E_Tooltip.Title = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
     System.ComponentModel.DefaultValue("Sample Text"), _
     System.ComponentModel.Description("Get Or Sets The Title of ToolTip")> _
  Public Property ToolTipText() As String
        Get
            ToolTipText = E_Text
        End Get
        Set(ByVal Value As String)
            E_Text = Value
            E_Tooltip.TipText = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.Description("Get Or Sets The Back Color of ToolTip")> _
    Public Property ToolTipBackColor() As System.Drawing.Color
        Get
            ToolTipBackColor = E_BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Only stored; nothing here passes it to E_Tooltip.
            E_BackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.Description("Get Or Sets The Fore Color of ToolTip")> _
    Public Property ToolTipForeColor() As System.Drawing.Color
        Get
            ToolTipForeColor = E_ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Only stored; nothing here passes it to E_Tooltip.
            E_ForeColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
   System.ComponentModel.Description("Get Or Sets The Font of ToolTip")> _
    Public Property ToolTipFont() As System.Drawing.Font
        Get
            ToolTipFont = E_Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            E_Font = Value
            E_Tooltip.TipFont = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.Description("Get Or Sets The Delay Time of ToolTip in MiliSeconds")> _
    Public Property ToolTipDelayTime() As Long
        Get
            ToolTipDelayTime = E_DelayTime
        End Get
        Set(ByVal Value As Long)
            E_DelayTime = Value
            E_Tooltip.DelayTime = Value
        End Set
    End Property

    <System.ComponentModel.Category("BrasaTia ToolTip"), _
    System.ComponentModel.Description("Get Or Sets The Delay Time of ToolTip in MiliSeconds")> _
    Public Property ToolTipVisibleTime() As Long
        Get
            ToolTipVisibleTime = E_VisibleTime
        End Get
        Set(ByVal Value As Long)
            E_VisibleTime = Value
            E_Tooltip.VisibleTime = Value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Colours of a suggestion list, set by Theme; kept for it, nothing draws a list.
    ''' </summary>
    Public Property SuggestionBackColor() As System.Drawing.Color
    Public Property SuggestionBorderColor() As System.Drawing.Color
    Public Property SuggestionControlBackColor() As System.Drawing.Color
    Public Property SuggestionForeColor() As System.Drawing.Color

    ''' <summary>
    ''' Settings the forms' designers give the box that no code of the box acts on; kept as given.
    ''' </summary>
    Public Property Required() As Boolean
    Public Property Personalize() As Boolean
    Public Property RaiseErrorMessage() As Boolean
    Public Property EndAllWithComa() As Boolean
    Public Property EnglishCharacterOnly() As Boolean
    Public Property OnlyLetters() As Boolean
    Public Property DigitGrouping() As Boolean
    Public Property OverColor() As Boolean
    Public Property ChangeColorOnFocus() As Boolean
    Public Property HighlightBackColor() As System.Drawing.Color
    Public Property HighlightForeColor() As System.Drawing.Color
    Public Property ReadOnlyBackColor() As System.Drawing.Color
    Public Property ReadOnlyForeColor() As System.Drawing.Color
    Public Property RoundDecimals() As Integer
    Public Property SearchMinLength() As Integer
    Public Property RoundCornerRadius() As Integer
    Public Property ToolTipCloseAnimation() As Integer
    Public Property BorderWidth() As Integer
    Public Property ToolTipWidth() As Integer
    Public Property FixedLength() As Short
    Public Property ErrLocation() As Short
    Public Property InputMask() As String

    ''' <summary>
    ''' Works on the tool tip passed in, not necessarily E_Tooltip. It creates the tip on this box's
    ''' window handle and shows the balloon, passing 0 and Height + Top, the box's bottom edge in
    ''' its parent's coordinates, as the position.
    ''' </summary>
    Function ShowTip(ByRef ToolTipName As CBalloonToolTip)
        ToolTipName.CreateTip(Me.Handle.ToInt32)
        ToolTipName.ShowBalloon(0, Me.Height + Me.Top, Me.Handle.ToInt32)
    End Function

    ''' <summary>
    ''' Only hides the balloon of the tool tip passed in. Nothing here undoes CreateTip.
    ''' </summary>
    Function DestroyTip(ByRef ToolTipName As CBalloonToolTip)
        ToolTipName.HideBalloon()
    End Function

End Class
End Namespace
