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
        ' Right (39) and Down (40) move to the next control; Left (37) and Up (38) move to the
        ' previous one.
        If e.KeyValue = 39 Or e.KeyValue = 40 Then
            System.Windows.Forms.SendKeys.Send("{Tab}")
            e.Handled = True
        ElseIf e.KeyValue = 37 Or e.KeyValue = 38 Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("+{Tab}")
        End If
    End Sub
End Class
End Namespace
