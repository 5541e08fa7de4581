' Works out, for each row of a salary grid on a Windows form, how much of the row's HRA value is
' exempt and how much is left over, and writes both back into that row's text boxes. Each row
' handler runs when that row's salary box changes. It reads salary, HRA and rent from boxes 12, 24
' and 36 numbers above the salary box, and writes the exempt and remaining amounts to boxes 36 and
' 48 above it. It then calls a copy routine tied to that row and afterwards SumColumnOneTotal, so
' the total is recomputed after the copy has run.
Imports Support

Namespace WeldaTra
Partial Public Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One checkbox per row; its Checked state decides which of two NumericConstants values scales
    ''' that row's salary when the first exemption candidate is formed.
    ''' </summary>
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents total_salary As System.Windows.Forms.TextBox
    Friend WithEvents total_taxable As System.Windows.Forms.TextBox
    Friend WithEvents total_exempted As System.Windows.Forms.TextBox
    Friend WithEvents total_rentpaid As System.Windows.Forms.TextBox
    Friend WithEvents total_hra As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Row one uses TextBox1 for salary, TextBox13 for HRA, TextBox25 for rent, TextBox37 for the
    ''' exempt amount and TextBox49 for the HRA left over.
    ''' </summary>
    Private Sub RecalculateFirstRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim salaryD As Double
        Dim hraD As Double
        Dim leftAmt As Double
        Dim exemptAmt As Double
        Dim rentD As Double
        Dim exemptD As Double

        ' Val reads only the leading number in the text, so an empty or non-numeric box gives 0
        ' and "1200abc" gives 1200; an empty salary therefore still runs the whole calculation
        ' with zero.
        salaryD = Val(TextBox1.Text)
        hraD = Val(TextBox13.Text)
        rentD = Val(TextBox25.Text)
        exemptD = Val(TextBox37.Text)

        If CheckBox1.Checked = True Then
            ' Math.Round defaults to banker's rounding, so a salary of 2.5 rounds to 2 before it
            ' is scaled.
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30508)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30516)
        End If

        ' Second candidate: rent minus a rounded share of salary. When the share is larger than
        ' the rent, the result is negative and is then caught by the clamp below.
        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(30524))
        ' Replaces any result at or below one NumericConstants value with another, so the
        ' rent-based candidate cannot fall through that floor.
        If leftAmt <= NumericConstants.GetValue(30532) Then
            leftAmt = NumericConstants.GetValue(30540)
        End If
        ' The exempt amount is the smallest of the three candidates. For example, salary-based
        ' 5000, rent-based 3000 and HRA 4000 give an exempt amount of 3000, and the box below then
        ' shows 4000 - 3000 = 1000.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ' The Double is turned into text implicitly here, so the box shows the number in the
        ' current culture's default format.
        TextBox37.Text = exemptD
        ' exemptD now holds the exempt amount just written to that box.
        TextBox49.Text = hraD - exemptD
        ' Runs before the total so that any boxes it fills are already up to date when
        ' SumColumnOneTotal reads them.
        CopyMasterToAll()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Same calculation as row one, applied to TextBox2, 14, 26, 38 and 50 with CheckBox2 and its
    ''' own set of NumericConstants keys.
    ''' </summary>
    Private Sub RecalculateSecondRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim salaryD As Double
        Dim hraD As Double
        Dim leftAmt As Double
        Dim exemptAmt As Double
        Dim rentD As Double
        Dim exemptD As Double

        salaryD = Val(TextBox2.Text)
        hraD = Val(TextBox14.Text)
        rentD = Val(TextBox26.Text)
        exemptD = Val(TextBox38.Text)

        If CheckBox2.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30548)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30556)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(30564))
        If leftAmt <= NumericConstants.GetValue(30572) Then
            leftAmt = NumericConstants.GetValue(30580)
        End If
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        TextBox38.Text = exemptD
        TextBox50.Text = hraD - exemptD
        ' Each row calls a different copy routine; this one is CopyFirstToRest, the routine named
        ' one step ahead of the row's position.
        CopyFirstToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row three follows the same pattern over TextBox3, 15, 27, 39 and 51, guided by CheckBox3.
    ''' </summary>
    Private Sub RecalculateThirdRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim salaryD As Double
        Dim hraD As Double
        Dim leftAmt As Double
        Dim exemptAmt As Double
        Dim rentD As Double
        Dim exemptD As Double

        salaryD = Val(TextBox3.Text)
        hraD = Val(TextBox15.Text)
        rentD = Val(TextBox27.Text)
        exemptD = Val(TextBox39.Text)

        If CheckBox3.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30588)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30596)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(30604))
        If leftAmt <= NumericConstants.GetValue(30612) Then
            leftAmt = NumericConstants.GetValue(30620)
        End If
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        TextBox39.Text = exemptD
        TextBox51.Text = hraD - exemptD
        CopySecondToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row four follows the same pattern over TextBox4, 16, 28, 40 and 52, guided by CheckBox4.
    ''' Changing its HRA or rent box does not start this handler; only the salary box is wired to
    ''' it.
    ''' </summary>
    Private Sub RecalculateFourthRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim salaryD As Double
        Dim hraD As Double
        Dim leftAmt As Double
        Dim exemptAmt As Double
        Dim rentD As Double
        Dim exemptD As Double

        salaryD = Val(TextBox4.Text)
        hraD = Val(TextBox16.Text)
        rentD = Val(TextBox28.Text)
        exemptD = Val(TextBox40.Text)

        If CheckBox4.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30628)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(30636)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(30644))
        If leftAmt <= NumericConstants.GetValue(30652) Then
            leftAmt = NumericConstants.GetValue(30660)
        End If
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        TextBox40.Text = exemptD
        TextBox52.Text = hraD - exemptD
        ' As with the other rows, the copy runs before the column total is summed.
        CopyThirdToRest()
        SumColumnOneTotal()
    End Sub

End Class
End Namespace
