' Slides this notification form up from below the bottom-right of the screen's working area, then
' back down. Load starts Timer1, which raises it; Timer1 hands off to Timer3, which starts Timer2,
' which lowers it and stops both timers. Clicking the picture closes it.
Imports Microsoft.Win32
Namespace WeldaTra
Public Class Frm_NotifyRegistration
    ''' <summary>
    ''' Replaced on Load by the working-area size and used as the form's right and bottom reference.
    ''' </summary>
    Dim gW As Integer = 350
    Dim gH As Integer = 150
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub Frm_NotifyRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        gW = System.Windows.Forms.Screen.GetWorkingArea(Me).Width
        gH = System.Windows.Forms.Screen.GetWorkingArea(Me).Height
        ' Y = gH puts the top edge at the working-area bottom, so the form starts hidden.
        Me.Location = New System.Drawing.Point(gW - Me.Width, gH - 0)

        NotifyIcon1.Text = ""
        Timer1.Start()



    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim y As Integer = Me.Location.Y
        ' Example: with gH 1040 and Height 150, the form rises 5 pixels per tick until Y reaches
        ' 890.
        If y > (gH - Me.Height) Then

            Me.Location = New System.Drawing.Point(gW - Me.Width, y - 5)
        Else
            Timer1.Stop()
            Timer1.Enabled = False
            Timer3.Start()
            Timer3.Enabled = True
        End If


    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim y As Integer = Me.Location.Y
        If y < gH Then
            Me.Location = New System.Drawing.Point(gW - Me.Width, y + 2)
        Else
            Timer2.Stop()
            Timer2.Enabled = False
            Timer3.Stop()
            Timer3.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Timer3 stays on until Timer2 finishes, so later ticks restart a Timer2 that is already
    ''' running.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer2.Start()
        Timer2.Enabled = True
    End Sub
End Class
End Namespace
