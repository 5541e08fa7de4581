' Splits an amount typed into TextBox1 into six percentage shares, using one of three rate sets
' picked in ComboBox1. Each share is shown rounded in TextBox2 to TextBox7, their sum goes in
' TextBox8, and the amount plus that sum goes in TextBox9. Every edit of the amount and every
' change of rate set reruns Calculate, so the outputs always match the current input. Button1
' clears everything, and Button2 or Escape closes the form.
Imports Express
Imports Support
Imports System.Math

Namespace WeldaTra
Public Class ConversionForm
    Private Sub ConversionForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(AppState.gThemeOption, Theme.ThemeOptions))
        ' Moving the selection from none to index 0 raises SelectedIndexChanged, which fills the
        ' outputs for the current amount.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ConversionForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close
    End Sub

    ''' <summary>
    ''' Blanks the outputs before recalculating, so an index outside 0 to 2 (such as -1) leaves them
    ''' empty.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        TextBox2.Text = ""

        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""

        TextBox6.Text = ""

        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""


        Calculate()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Calculate()
    End Sub

    ''' <summary>
    ''' Val reads leading digits and gives 0 for empty or non-numeric text. Math.Round rounds half
    ''' to even, so 2.5 becomes 2. For example, amount 1000 with index 0 gives shares 15, 120, 130,
    ''' 60, 40 and 15, a sum of 380, and a total of 1380.
    ''' </summary>
    Private Sub Calculate()
        Dim temp As Integer
        temp = ComboBox1.SelectedIndex
        If temp = 0 Then
            Dim amount, share1, share2, share3, share4, share5, share6 As Double
            amount = Val(TextBox1.Text)

            share1 = amount * 1.5 / 100
            TextBox2.Text = Round(share1)

            share2 = amount * 12 / 100
            TextBox3.Text = Round(share2)

            share3 = amount * 13 / 100
            TextBox4.Text = Round(share3)

            share4 = amount * 6 / 100
            TextBox5.Text = Round(share4)

            share5 = amount * 4 / 100
            TextBox6.Text = Round(share5)

            share6 = amount * 1.5 / 100
            TextBox7.Text = Round(share6)
            ' Adds the rounded shares, not the raw ones, so the sum matches the six boxes shown.
            TextBox8.Text = Round(share1) + Round(share2) + Round(share3) + Round(share4) + Round(share5) + Round(share6)
            ' Reads back the sum just written to TextBox8, so the total is built from the
            ' displayed figures.
            TextBox9.Text = Round(Val(TextBox8.Text)) + Round(Val(TextBox1.Text))
        ElseIf temp = 1 Then
            Dim amount, share1, share2, share3, share4, share5, share6 As Double
            amount = Val(TextBox1.Text)

            share1 = amount * 1.2 / 100
            TextBox2.Text = Round(share1)

            share2 = amount * 9 / 100
            TextBox3.Text = Round(share2)

            share3 = amount * 7 / 100
            TextBox4.Text = Round(share3)

            share4 = amount * 8 / 100
            TextBox5.Text = Round(share4)

            share5 = amount * 4 / 100
            TextBox6.Text = Round(share5)

            share6 = amount * 1.2 / 100
            TextBox7.Text = Round(share6)
            TextBox8.Text = Round(share1) + Round(share2) + Round(share3) + Round(share4) + Round(share5) + Round(share6)
            TextBox9.Text = Round(Val(TextBox8.Text)) + Round(Val(TextBox1.Text))
        ElseIf temp = 2 Then
            Dim amount, share1, share2, share3, share4, share5, share6 As Double
            amount = Val(TextBox1.Text)

            share1 = amount * 1.1 / 100
            TextBox2.Text = Round(share1)

            share2 = amount * 4 / 100
            TextBox3.Text = Round(share2)

            share3 = amount * 10 / 100
            TextBox4.Text = Round(share3)

            share4 = amount * 5 / 100
            TextBox5.Text = Round(share4)

            share5 = amount * 4 / 100
            TextBox6.Text = Round(share5)

            share6 = amount * 1.1 / 100
            TextBox7.Text = Round(share6)
            TextBox8.Text = Round(share1) + Round(share2) + Round(share3) + Round(share4) + Round(share5) + Round(share6)
            TextBox9.Text = Round(Val(TextBox8.Text)) + Round(Val(TextBox1.Text))
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing TextBox1 fires Calculate, which writes zeros into the outputs. The lines below
        ' then blank them, so they must stay after this one.
        TextBox1.Text = ""
        TextBox2.Text = ""

        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""

        TextBox6.Text = ""

        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
