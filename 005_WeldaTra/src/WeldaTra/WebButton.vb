Namespace WeldaTra
''' <summary>
''' Button that moves focus with Enter and the arrow keys instead of keeping it.
''' </summary>
Public Class WebButton
    Inherits System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub WebButton_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter sends Shift+Tab, moving focus to the previous control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("+{Tab}")
        End If

    End Sub

    Private Sub WebButton_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Right and Down move to the next control; Left and Up move to the
        ' previous one.
        If e.KeyValue = Keys.Right Or e.KeyValue = Keys.Down Then
            System.Windows.Forms.SendKeys.Send("{Tab}")
            e.Handled = True
        ElseIf e.KeyValue = Keys.Left Or e.KeyValue = Keys.Up Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("+{Tab}")
        End If
    End Sub
End Class
End Namespace
