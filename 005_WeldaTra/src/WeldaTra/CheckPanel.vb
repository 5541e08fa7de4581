' Wraps a check box in a panel and exposes its state as Value, keeping a Boolean copy in step with
' the box. Resizing stretches the panel over the whole control, and entering the control or the
' panel hands focus to the check box. Key presses on the control or the box surface as
' KeyDownFound, and every check change, whether clicked or set through Value, surfaces as
' CheckStateChanged.
Namespace WeldaTra
Public Class CheckPanel
    Inherits System.Windows.Forms.UserControl

    Private mobjCheck As Boolean = False
    Public Event KeyDownFound(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    Public Event CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property Value() As Boolean
        Get
            Return Me.mobjCheck
        End Get
        Set(ByVal Value As Boolean)
            Me.mobjCheck = Value
            ' Assigning a different state fires CheckBox_CheckStateChanged, which rewrites the
            ' field with the same value and raises CheckStateChanged, so changes made in code
            ' notify listeners too.
            Me.CheckBox.Checked = Value
        End Set
    End Property

    Private Sub CheckPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Panel.Top = 0
        Me.Panel.Left = 0
        Me.Panel.Width = Me.Width
        Me.Panel.Height = Me.Height
    End Sub

    Private Sub CheckPanel_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.BackColorChanged

    End Sub

    Private Sub CheckPanel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        RaiseEvent KeyDownFound(sender, e)
    End Sub


    Private Sub CheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox.KeyDown
        RaiseEvent KeyDownFound(sender, e)
    End Sub

    Private Sub CheckPanel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Dim focused As Boolean = Me.CheckBox.Focus
    End Sub

    Private Sub Panel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel.Enter
        Dim focused As Boolean = Me.CheckBox.Focus
    End Sub


    Private Sub CheckBox_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox.CheckStateChanged
        ' The field is updated before the event is raised, so handlers that read Value already see
        ' the new state.
        mobjCheck = Me.CheckBox.Checked
        RaiseEvent CheckStateChanged(sender, e)
    End Sub

    Private Sub CheckBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox.Enter

    End Sub
End Class
End Namespace
