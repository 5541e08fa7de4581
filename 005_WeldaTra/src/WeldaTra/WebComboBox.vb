' Extends a ComboBox so that focus changes recolour it, Enter, Backspace and the arrow keys step
' between controls instead of editing, and Tab can be swallowed. Entering applies the Enter
' colours; leaving restores the Leave colours and hides the balloon tooltip, which is also hidden
' on any text change or mouse press. Focus moves are made by sending Tab or Shift+Tab through
' SendKeys, so the form's tab order chooses the target. PreProcessMessage handles Tab before the
' form sees it, while KeyDown and KeyPress handle the other keys.
Imports System.ComponentModel

Namespace WeldaTra
Public Class WebComboBox
    Inherits System.Windows.Forms.ComboBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#Region " WebComboBox Parameter Private Vars "
    Private mobjEnterColor As System.Drawing.Color = System.Drawing.Color.White
    Private mobjLeaveColor As System.Drawing.Color = System.Drawing.Color.White
    Private mobjDisableTab As Boolean = False
    Private mobjEnterForeColor As System.Drawing.Color = System.Drawing.Color.Black
    Private mobjLeaveForeColor As System.Drawing.Color = System.Drawing.Color.Black
    Private mobjOnEnterBackMoveFocus As Boolean = True
    Private mobjOnLeftRightMoveFocus As Boolean = True
    ''' <summary>
    ''' These three public lists are never read or written by this class; callers fill and use them.
    ''' </summary>
    Public ItemData As New System.Collections.ArrayList
    Public ItemData1 As New System.Collections.ArrayList
    Public ItemData2 As New System.Collections.ArrayList
    ''' <summary>
    ''' The tooltip is created with each instance and can be replaced through BaloonToolTip; this
    ''' class only ever switches its ShowTooltip off.
    ''' </summary>
    Private mcBaloonToolTip As New CBalloonToolTip
#End Region

    Public Overrides Function PreProcessMessage(ByRef msg As System.Windows.Forms.Message) As Boolean

        ' WParam carries the virtual-key code of a key message, so a Tab press matches Keys.Tab;
        ' returning True marks it as processed, so with DisableTab set the form never gets to move
        ' focus on Tab.
        Select Case msg.WParam.ToInt32
            Case Keys.Tab
                If Me.mobjDisableTab Then
                    Return True
                Else
                    Return MyBase.PreProcessMessage(msg)
                End If

            Case Else
                Return MyBase.PreProcessMessage(msg)
        End Select
    End Function


#Region " WebComboBox Parameters "
    <Description("Determines whether Control accepts TAB key"), _
    DefaultValue(False), _
    Category("BrasaTia Modifications")> _
    Public Property DisableTab() As Boolean
        Get
            Return Me.mobjDisableTab
        End Get
        Set(ByVal Value As Boolean)
            ' The value is only stored here; PreProcessMessage reads it on each key message, so a
            ' change takes effect on the next key.
            Me.mobjDisableTab = Value
        End Set
    End Property

    <Description("Determines the BackColor of the Control When Control Got Focus"), _
    Category("BrasaTia Modifications")> _
    Public Property EnterColor() As System.Drawing.Color
        Get
            Return Me.mobjEnterColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.mobjEnterColor = Value
        End Set
    End Property
    <Category("BrasaTia ToolTip"), _
    Description("Usable External Baloon ToolTip")> _
    Public Property BaloonToolTip() As CBalloonToolTip
        Get
            Return mcBaloonToolTip
        End Get
        Set(ByVal value As CBalloonToolTip)
            mcBaloonToolTip = value
        End Set
    End Property

    <Description("Determines the BackColor of the Control When Control Lost Focus"), _
     Category("BrasaTia Modifications")> _
   Public Property LeaveColor() As System.Drawing.Color
        Get
            Return Me.mobjLeaveColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.mobjLeaveColor = Value
            ' The colour is applied at once as well as on Leave, so the control shows it before it
            ' has ever had focus; LeaveForeColor does the same for the text colour.
            Me.BackColor = Value
        End Set
    End Property

    <Description("Determines the ForeColor of the Control When Control Got Focus"), _
    Category("BrasaTia Modifications")> _
    Public Property EnterForeColor() As System.Drawing.Color
        Get
            Return Me.mobjEnterForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.mobjEnterForeColor = Value
        End Set
    End Property

    <Description("Determines the ForeColor of the Control When Control Lost Focus"), _
    Category("BrasaTia Modifications")> _
  Public Property LeaveForeColor() As System.Drawing.Color
        Get
            Return Me.mobjLeaveForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.mobjLeaveForeColor = Value
            Me.ForeColor = Value
        End Set
    End Property

    <Description("Determines whether next control got focus by pressing ENTER key or not "), _
    Category("BrasaTia Modifications"), _
    DefaultValue(True)> _
    Public Property OnEnterBackMoveFocus() As Boolean
        Get
            Return Me.mobjOnEnterBackMoveFocus
        End Get
        Set(ByVal Value As Boolean)
            Me.mobjOnEnterBackMoveFocus = Value
        End Set
    End Property
    <Description("Determines whether next or Previous control got focus by pressing Right or Left key or not "), _
    Category("BrasaTia Modifications"), _
    DefaultValue(True)> _
       Public Property OnLeftRightMoveFocus() As Boolean
        Get
            Return Me.mobjOnLeftRightMoveFocus
        End Get
        Set(ByVal Value As Boolean)
            Me.mobjOnLeftRightMoveFocus = Value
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

    Private Sub WebComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' The Enter colours are only stored by their setters and take effect here.
        Me.BackColor = Me.mobjEnterColor

        Me.ForeColor = Me.mobjEnterForeColor
    End Sub

    Private Sub WebComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        mcBaloonToolTip.ShowTooltip = False
        Me.BackColor = Me.mobjLeaveColor
        Me.ForeColor = Me.mobjLeaveForeColor
    End Sub

    Private Sub WebComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' With this option off, the arrow keys keep the ComboBox's default handling.
        If Me.mobjOnLeftRightMoveFocus Then
            If e.KeyValue = Keys.Left Or e.KeyValue = Keys.Up Then
                ' Left or Up with the caret at the start and nothing selected goes to the
                ' previous control.
                If Me.SelectionStart = 0 And Me.SelectionLength = 0 Then
                    e.Handled = True
                    System.Windows.Forms.SendKeys.Send("+{Tab}")
                Else
                    ' The key is marked handled even when focus stays, so while this option is on
                    ' these arrows are kept from the control's default handling.
                    e.Handled = True
                End If
            ElseIf e.KeyValue = Keys.Right Or e.KeyValue = Keys.Down Then
                ' Right or Down with the caret after the last character and nothing selected goes to
                ' the next control.
                If Me.SelectionStart = Len(MyBase.Text) And Me.SelectionLength = 0 Then
                    e.Handled = True
                    System.Windows.Forms.SendKeys.Send("{Tab}")
                Else
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub WebComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape clears non-empty text and returns before the Enter and Backspace checks; on empty
        ' text it falls through and matches neither.
        If e.KeyChar = Chr(27) Then
            If MyBase.Text.Length > 0 Then
                e.Handled = True
                MyBase.Text = ""
                Return
            End If
        End If
        If Me.mobjOnEnterBackMoveFocus Then
            If e.KeyChar = Chr(13) Then
                System.Windows.Forms.SendKeys.Send("{Tab}")
                e.Handled = True
            ElseIf e.KeyChar = Chr(8) Then
                ' Backspace moves back when the caret is at the start with nothing selected, or
                ' when the whole text is selected, so on empty text (0 = 0) it always moves back;
                ' otherwise it is consumed, so Backspace deletes nothing while this option is on.
                If (Me.SelectionStart = 0 And Me.SelectionLength = 0) Or Me.SelectionLength = Len(MyBase.Text) Then
                    e.Handled = True
                    System.Windows.Forms.SendKeys.Send("+{Tab}")
                Else
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub WebComboBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        ' Any text change, whether typed or set in code, hides the balloon tooltip.
        mcBaloonToolTip.ShowTooltip = False
    End Sub

    Private Sub WebComboBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        mcBaloonToolTip.ShowTooltip = False
    End Sub
End Class
End Namespace
