' Recomputes one row of a tabular calculation each time one of the controls TextBox30 to TextBox54
' changes its text. Each handler reads four numbers from a numbered set of boxes and picks a
' salary multiplier according to the matching MetroRadio button. It then derives a second
' candidate, rent minus a salary share with a floor, and writes the smallest of the two candidates
' and the received amount into the exemption box, with the remainder going into the taxable box.
' After that it calls one per-row follow-up and one total routine: rows 01–07 finish with
' SumColumnThreeTotal, rows 08–19 with SumColumnFourTotal, and rows 20–25 with SumAllRowValues.
' Handlers 13–24 reuse box sets 01–12, and handler 25 reuses set 01, each with its own
' NumericConstants keys.
Imports Support

Namespace WeldaTra
Partial Public Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever TextBox30's text changes. The trigger box's own text is never read, so the
    ''' event only starts a recompute from box set 01, which writes back into ExemptionBox01 and
    ''' TaxableHraBox01.
    ''' </summary>
    Private Sub RecalculateRow01(sender As System.Object, e As System.EventArgs) Handles TextBox30.TextChanged
        Dim exemptAmt, leftAmt As Double

        ' Val reads the leading numeric part of the text and returns 0 for empty or non-numeric
        ' text, so a blank box yields 0 rather than an exception. It stops at a comma, so "12,500"
        ' reads as 12, but it skips spaces, so "12 500" reads as 12500.
        Dim salaryD As Double = Val(SalaryBox01.Text)
        Dim hraD As Double = Val(HraReceivedBox01.Text)
        Dim rentD As Double = Val(RentPaidBox01.Text)
        Dim exemptD As Double = Val(ExemptionBox01.Text)

        ' The radio button only selects which of two constant multipliers applies to the salary.
        ' When it is unchecked, for example because another option in its group is selected, the
        ' Else constant is used.
        If MetroRadio01.Checked = True Then
            ' Salary is rounded before multiplying. Math.Round defaults to round-half-to-even, so
            ' 50000.5 becomes 50000 and 50001.5 becomes 50002.
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31668)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31676)
        End If

        ' Here the product is rounded rather than the salary, so this candidate is the rent minus
        ' a rounded share of the unrounded salary.
        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31684))

        ' Any leftAmt at or below the threshold constant is swapped for the replacement constant
        ' before the comparison. Values above the threshold pass through unchanged.
        If leftAmt <= NumericConstants.GetValue(31692) Then
            leftAmt = NumericConstants.GetValue(31700)
        End If

        ' The exemption is the smallest of three candidates. With 24000 from the salary, 18000
        ' from the rent and a received amount of 20000, the result is 18000. Because hraD is one
        ' of the candidates, the exemption can never exceed the received amount.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ' Assigning a Double to Text converts it implicitly using the current culture's number
        ' format, with no fixed decimal places, so the box shows 18000 or 1234.5 as the value
        ' dictates.
        ExemptionBox01.Text = exemptD

        ' Continuing the example, 20000 − 18000 = 2000. Since the exemption is at most hraD, this
        ' difference is not negative for finite inputs.
        TaxableHraBox01.Text = hraD - exemptD

        ' Both result boxes are already written when this follow-up and the total routine run, so
        ' either one that reads them sees this row's new values.
        PropagateFromValueBoxNine()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Same calculation as RecalculateRow01, but its Handles clause ties it only to TextBox31, it
    ''' works on box set 02, and it uses its own NumericConstants keys. Changing a key here affects
    ''' only this row.
    ''' </summary>
    Private Sub RecalculateRow02(sender As System.Object, e As System.EventArgs) Handles TextBox31.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox02.Text)
        Dim hraD As Double = Val(HraReceivedBox02.Text)
        Dim rentD As Double = Val(RentPaidBox02.Text)
        Dim exemptD As Double = Val(ExemptionBox02.Text)

        ' MetroRadio02 is read at the moment of recompute, so a change to the radio is reflected
        ' here only the next time this handler runs.
        If MetroRadio02.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31708)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31716)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31724))

        ' Example: rent of 30000 minus a rounded share of 12000 leaves 18000. That value is kept
        ' if it is above the threshold constant and replaced otherwise.
        If leftAmt <= NumericConstants.GetValue(31732) Then
            leftAmt = NumericConstants.GetValue(31740)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox02.Text = exemptD

        TaxableHraBox02.Text = hraD - exemptD

        PropagateFromValueBoxTen()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox32 and works on box set 03. Its follow-up is
    ''' PropagateFromValueBoxEleven, followed by the column-three total.
    ''' </summary>
    Private Sub RecalculateRow03(sender As System.Object, e As System.EventArgs) Handles TextBox32.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox03.Text)
        Dim hraD As Double = Val(HraReceivedBox03.Text)
        Dim rentD As Double = Val(RentPaidBox03.Text)
        Dim exemptD As Double = Val(ExemptionBox03.Text)

        If MetroRadio03.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31748)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31756)
        End If

        ' Rounding the product also uses half-to-even, so a share of 2500.5 rounds to 2500 and
        ' 2501.5 rounds to 2502.
        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31764))

        If leftAmt <= NumericConstants.GetValue(31772) Then
            leftAmt = NumericConstants.GetValue(31780)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox03.Text = exemptD

        TaxableHraBox03.Text = hraD - exemptD

        PropagateFromValueBoxEleven()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox33 and works on box set 04, with the same steps and its own constant
    ''' keys.
    ''' </summary>
    Private Sub RecalculateRow04(sender As System.Object, e As System.EventArgs) Handles TextBox33.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox04.Text)
        Dim hraD As Double = Val(HraReceivedBox04.Text)
        Dim rentD As Double = Val(RentPaidBox04.Text)
        Dim exemptD As Double = Val(ExemptionBox04.Text)

        If MetroRadio04.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31788)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31796)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31804))

        If leftAmt <= NumericConstants.GetValue(31812) Then
            leftAmt = NumericConstants.GetValue(31820)
        End If

        ' The inner Min compares the salary and rent candidates, and the outer Min caps the
        ' smaller one at hraD. The nesting order does not affect the result, which is simply the
        ' minimum of all three.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox04.Text = exemptD

        TaxableHraBox04.Text = hraD - exemptD

        PropagateFromValueBoxTwelve()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox34 and works on box set 05, followed by PropagateFromValueBoxThirteen
    ''' and the column-three total.
    ''' </summary>
    Private Sub RecalculateRow05(sender As System.Object, e As System.EventArgs) Handles TextBox34.TextChanged
        Dim exemptAmt, leftAmt As Double

        ' Text such as "$5000" reads as 0, because Val stops at the first character it cannot
        ' parse. Then exemptAmt is 0 times the multiplier, which is 0, and leftAmt starts as the
        ' full rent.
        Dim salaryD As Double = Val(SalaryBox05.Text)
        Dim hraD As Double = Val(HraReceivedBox05.Text)
        Dim rentD As Double = Val(RentPaidBox05.Text)
        Dim exemptD As Double = Val(ExemptionBox05.Text)

        If MetroRadio05.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31828)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31836)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31844))

        If leftAmt <= NumericConstants.GetValue(31852) Then
            leftAmt = NumericConstants.GetValue(31860)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox05.Text = exemptD

        TaxableHraBox05.Text = hraD - exemptD

        PropagateFromValueBoxThirteen()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox35 and works on box set 06, the last set whose follow-up is a
    ''' PropagateFromValueBox routine before the column-three total.
    ''' </summary>
    Private Sub RecalculateRow06(sender As System.Object, e As System.EventArgs) Handles TextBox35.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox06.Text)
        Dim hraD As Double = Val(HraReceivedBox06.Text)
        Dim rentD As Double = Val(RentPaidBox06.Text)
        Dim exemptD As Double = Val(ExemptionBox06.Text)

        If MetroRadio06.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31868)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31876)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31884))

        If leftAmt <= NumericConstants.GetValue(31892) Then
            leftAmt = NumericConstants.GetValue(31900)
        End If

        ' If hraD is 0, for example because the received box is blank, the exemption becomes 0 or
        ' less, whatever the other two candidates are.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox06.Text = exemptD

        TaxableHraBox06.Text = hraD - exemptD

        PropagateFromValueBoxFourteen()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox36 and works on box set 07. Its follow-up call is NoOpHandlerTwo rather
    ''' than a PropagateFrom routine, and it still finishes with the column-three total like rows
    ''' 01–06.
    ''' </summary>
    Private Sub RecalculateRow07(sender As System.Object, e As System.EventArgs) Handles TextBox36.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox07.Text)
        Dim hraD As Double = Val(HraReceivedBox07.Text)
        Dim rentD As Double = Val(RentPaidBox07.Text)
        Dim exemptD As Double = Val(ExemptionBox07.Text)

        If MetroRadio07.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31908)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31916)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31924))

        If leftAmt <= NumericConstants.GetValue(31932) Then
            leftAmt = NumericConstants.GetValue(31940)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox07.Text = exemptD

        TaxableHraBox07.Text = hraD - exemptD

        NoOpHandlerTwo()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' First of the handlers that finish with SumColumnFourTotal. Triggered by TextBox37, it works
    ''' on box set 08 and calls PropagateFromSourceValueBoxFour first.
    ''' </summary>
    Private Sub RecalculateRow08(sender As System.Object, e As System.EventArgs) Handles TextBox37.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox08.Text)
        Dim hraD As Double = Val(HraReceivedBox08.Text)
        Dim rentD As Double = Val(RentPaidBox08.Text)
        Dim exemptD As Double = Val(ExemptionBox08.Text)

        If MetroRadio08.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31948)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31956)
        End If

        ' A negative salary from text such as "-100" makes the rounded share negative, so
        ' subtracting it raises leftAmt above the rent.
        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(31964))

        If leftAmt <= NumericConstants.GetValue(31972) Then
            leftAmt = NumericConstants.GetValue(31980)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox08.Text = exemptD

        TaxableHraBox08.Text = hraD - exemptD

        PropagateFromSourceValueBoxFour()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox38 and works on box set 09, followed by PropagateFromSourceValueBoxThree
    ''' and the column-four total.
    ''' </summary>
    Private Sub RecalculateRow09(sender As System.Object, e As System.EventArgs) Handles TextBox38.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox09.Text)
        Dim hraD As Double = Val(HraReceivedBox09.Text)
        Dim rentD As Double = Val(RentPaidBox09.Text)
        Dim exemptD As Double = Val(ExemptionBox09.Text)

        If MetroRadio09.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31988)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(31996)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32004))

        If leftAmt <= NumericConstants.GetValue(32012) Then
            ' The replacement applies only when the test succeeds. A leftAmt just above the
            ' threshold keeps its own value, so this candidate can jump between the two near the
            ' boundary.
            leftAmt = NumericConstants.GetValue(32020)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox09.Text = exemptD

        TaxableHraBox09.Text = hraD - exemptD

        PropagateFromSourceValueBoxThree()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox39 and works on box set 10, followed by PropagateFromValueBoxSixteen.
    ''' </summary>
    Private Sub RecalculateRow10(sender As System.Object, e As System.EventArgs) Handles TextBox39.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox10.Text)
        Dim hraD As Double = Val(HraReceivedBox10.Text)
        Dim rentD As Double = Val(RentPaidBox10.Text)
        Dim exemptD As Double = Val(ExemptionBox10.Text)

        If MetroRadio10.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32028)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32036)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32044))

        If leftAmt <= NumericConstants.GetValue(32052) Then
            leftAmt = NumericConstants.GetValue(32060)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ' Writing this box replaces whatever the user typed there, because the value read from it
        ' earlier is overwritten before use.
        ExemptionBox10.Text = exemptD

        TaxableHraBox10.Text = hraD - exemptD

        PropagateFromValueBoxSixteen()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox40 and works on box set 11, followed by PropagateFromValueBoxSeventeen
    ''' and the column-four total.
    ''' </summary>
    Private Sub RecalculateRow11(sender As System.Object, e As System.EventArgs) Handles TextBox40.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox11.Text)
        Dim hraD As Double = Val(HraReceivedBox11.Text)
        Dim rentD As Double = Val(RentPaidBox11.Text)
        Dim exemptD As Double = Val(ExemptionBox11.Text)

        If MetroRadio11.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32068)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32076)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32084))

        If leftAmt <= NumericConstants.GetValue(32092) Then
            leftAmt = NumericConstants.GetValue(32100)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox11.Text = exemptD

        ' Example: with a received amount of 15000 and an exemption of 9000, the taxable box shows
        ' 6000.
        TaxableHraBox11.Text = hraD - exemptD

        PropagateFromValueBoxSeventeen()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox41 and works on box set 12, the highest-numbered set any handler uses.
    ''' </summary>
    Private Sub RecalculateRow12(sender As System.Object, e As System.EventArgs) Handles TextBox41.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox12.Text)
        Dim hraD As Double = Val(HraReceivedBox12.Text)
        Dim rentD As Double = Val(RentPaidBox12.Text)
        Dim exemptD As Double = Val(ExemptionBox12.Text)

        If MetroRadio12.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32108)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32116)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32124))

        If leftAmt <= NumericConstants.GetValue(32132) Then
            leftAmt = NumericConstants.GetValue(32140)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox12.Text = exemptD

        TaxableHraBox12.Text = hraD - exemptD

        PropagateFromValueBoxEighteen()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox42, but it reads and writes box set 01, the same boxes RecalculateRow01
    ''' uses, with a different group of constant keys. Whichever of the two handlers ran last
    ''' decides what ExemptionBox01 and TaxableHraBox01 show.
    ''' </summary>
    Private Sub RecalculateRow13(sender As System.Object, e As System.EventArgs) Handles TextBox42.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox01.Text)
        Dim hraD As Double = Val(HraReceivedBox01.Text)
        Dim rentD As Double = Val(RentPaidBox01.Text)
        Dim exemptD As Double = Val(ExemptionBox01.Text)

        If MetroRadio01.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32148)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32156)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32164))

        If leftAmt <= NumericConstants.GetValue(32172) Then
            leftAmt = NumericConstants.GetValue(32180)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox01.Text = exemptD

        TaxableHraBox01.Text = hraD - exemptD

        ' The follow-up here is PropagateFromValueBoxTwentyFive, not the routine that row 01
        ' calls, even though the outputs land in the same boxes.
        PropagateFromValueBoxTwentyFive()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox43 and works on box set 02, shared with RecalculateRow02, then calls
    ''' PropagateFromValueBoxNineteen.
    ''' </summary>
    Private Sub RecalculateRow14(sender As System.Object, e As System.EventArgs) Handles TextBox43.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox02.Text)
        Dim hraD As Double = Val(HraReceivedBox02.Text)
        Dim rentD As Double = Val(RentPaidBox02.Text)
        Dim exemptD As Double = Val(ExemptionBox02.Text)

        If MetroRadio02.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32188)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32196)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32204))

        If leftAmt <= NumericConstants.GetValue(32212) Then
            leftAmt = NumericConstants.GetValue(32220)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox02.Text = exemptD

        TaxableHraBox02.Text = hraD - exemptD

        PropagateFromValueBoxNineteen()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox44 and works on box set 03, shared with RecalculateRow03, then calls
    ''' PropagateFromValueBoxTwenty.
    ''' </summary>
    Private Sub RecalculateRow15(sender As System.Object, e As System.EventArgs) Handles TextBox44.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox03.Text)
        Dim hraD As Double = Val(HraReceivedBox03.Text)
        Dim rentD As Double = Val(RentPaidBox03.Text)
        Dim exemptD As Double = Val(ExemptionBox03.Text)

        If MetroRadio03.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32228)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32236)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32244))

        If leftAmt <= NumericConstants.GetValue(32252) Then
            leftAmt = NumericConstants.GetValue(32260)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox03.Text = exemptD

        TaxableHraBox03.Text = hraD - exemptD

        PropagateFromValueBoxTwenty()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox45 and works on box set 04, shared with RecalculateRow04, then calls
    ''' PropagateFromValueBoxTwentyOne.
    ''' </summary>
    Private Sub RecalculateRow16(sender As System.Object, e As System.EventArgs) Handles TextBox45.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox04.Text)
        Dim hraD As Double = Val(HraReceivedBox04.Text)
        Dim rentD As Double = Val(RentPaidBox04.Text)
        Dim exemptD As Double = Val(ExemptionBox04.Text)

        If MetroRadio04.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32268)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32276)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32284))

        If leftAmt <= NumericConstants.GetValue(32292) Then
            leftAmt = NumericConstants.GetValue(32300)
        End If

        ' Because every handler writing set 04 takes the minimum with the same HraReceivedBox04
        ' value, ExemptionBox04 never ends up above that received amount, whichever handler wrote
        ' it last.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox04.Text = exemptD

        TaxableHraBox04.Text = hraD - exemptD

        PropagateFromValueBoxTwentyOne()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox46 and works on box set 05, shared with RecalculateRow05, then calls
    ''' PropagateFromValueBoxTwentyTwo.
    ''' </summary>
    Private Sub RecalculateRow17(sender As System.Object, e As System.EventArgs) Handles TextBox46.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox05.Text)
        Dim hraD As Double = Val(HraReceivedBox05.Text)
        Dim rentD As Double = Val(RentPaidBox05.Text)
        Dim exemptD As Double = Val(ExemptionBox05.Text)

        If MetroRadio05.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32308)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32316)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32324))

        If leftAmt <= NumericConstants.GetValue(32332) Then
            leftAmt = NumericConstants.GetValue(32340)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox05.Text = exemptD

        TaxableHraBox05.Text = hraD - exemptD

        PropagateFromValueBoxTwentyTwo()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox47 and works on box set 06, shared with RecalculateRow06, then calls
    ''' PropagateFromValueBoxTwentyThree.
    ''' </summary>
    Private Sub RecalculateRow18(sender As System.Object, e As System.EventArgs) Handles TextBox47.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox06.Text)
        Dim hraD As Double = Val(HraReceivedBox06.Text)
        Dim rentD As Double = Val(RentPaidBox06.Text)
        Dim exemptD As Double = Val(ExemptionBox06.Text)

        If MetroRadio06.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32348)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32356)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32364))

        If leftAmt <= NumericConstants.GetValue(32372) Then
            leftAmt = NumericConstants.GetValue(32380)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox06.Text = exemptD

        TaxableHraBox06.Text = hraD - exemptD

        PropagateFromValueBoxTwentyThree()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox48 and works on box set 07. Like row 07, its follow-up is a NoOpHandler
    ''' routine, here NoOpHandlerThree, before the column-four total.
    ''' </summary>
    Private Sub RecalculateRow19(sender As System.Object, e As System.EventArgs) Handles TextBox48.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox07.Text)
        Dim hraD As Double = Val(HraReceivedBox07.Text)
        Dim rentD As Double = Val(RentPaidBox07.Text)
        Dim exemptD As Double = Val(ExemptionBox07.Text)

        If MetroRadio07.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32388)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32396)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32404))

        If leftAmt <= NumericConstants.GetValue(32412) Then
            leftAmt = NumericConstants.GetValue(32420)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox07.Text = exemptD

        TaxableHraBox07.Text = hraD - exemptD

        NoOpHandlerThree()
        SumColumnFourTotal()
    End Sub

    ''' <summary>
    ''' First of the handlers that finish with SumAllRowValues instead of a column total. Triggered
    ''' by TextBox49, it works on box set 08.
    ''' </summary>
    Private Sub RecalculateRow20(sender As System.Object, e As System.EventArgs) Handles TextBox49.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox08.Text)
        Dim hraD As Double = Val(HraReceivedBox08.Text)
        Dim rentD As Double = Val(RentPaidBox08.Text)
        Dim exemptD As Double = Val(ExemptionBox08.Text)

        If MetroRadio08.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32428)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32436)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32444))

        If leftAmt <= NumericConstants.GetValue(32452) Then
            leftAmt = NumericConstants.GetValue(32460)
        End If

        ' Example: with candidates of 12000 from the salary, 0 from the rent after the
        ' replacement, and 10000 received, the exemption is 0 and the taxable amount is 10000,
        ' assuming the replacement constant is 0.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox08.Text = exemptD

        TaxableHraBox08.Text = hraD - exemptD

        PropagateFromSourceValueBoxSix()
        SumAllRowValues()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox50 and works on box set 09. Its follow-up is SpreadFromTextBox50, named
    ''' after its own trigger box, and then SumAllRowValues.
    ''' </summary>
    Private Sub RecalculateRow21(sender As System.Object, e As System.EventArgs) Handles TextBox50.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox09.Text)
        Dim hraD As Double = Val(HraReceivedBox09.Text)
        Dim rentD As Double = Val(RentPaidBox09.Text)
        Dim exemptD As Double = Val(ExemptionBox09.Text)

        If MetroRadio09.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32468)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32476)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32484))

        If leftAmt <= NumericConstants.GetValue(32492) Then
            leftAmt = NumericConstants.GetValue(32500)
        End If

        ' When all three candidates are equal, Math.Min returns that shared value, so ties do not
        ' change the outcome.
        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox09.Text = exemptD

        TaxableHraBox09.Text = hraD - exemptD

        SpreadFromTextBox50()
        SumAllRowValues()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox51 and works on box set 10, followed by SpreadFromTextBox51 and
    ''' SumAllRowValues.
    ''' </summary>
    Private Sub RecalculateRow22(sender As System.Object, e As System.EventArgs) Handles TextBox51.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox10.Text)
        Dim hraD As Double = Val(HraReceivedBox10.Text)
        Dim rentD As Double = Val(RentPaidBox10.Text)
        Dim exemptD As Double = Val(ExemptionBox10.Text)

        If MetroRadio10.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32508)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32516)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32524))

        If leftAmt <= NumericConstants.GetValue(32532) Then
            leftAmt = NumericConstants.GetValue(32540)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox10.Text = exemptD

        TaxableHraBox10.Text = hraD - exemptD

        SpreadFromTextBox51()
        SumAllRowValues()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox52 and works on box set 11, followed by SpreadFromTextBox52 and
    ''' SumAllRowValues.
    ''' </summary>
    Private Sub RecalculateRow23(sender As System.Object, e As System.EventArgs) Handles TextBox52.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox11.Text)
        Dim hraD As Double = Val(HraReceivedBox11.Text)
        Dim rentD As Double = Val(RentPaidBox11.Text)
        Dim exemptD As Double = Val(ExemptionBox11.Text)

        If MetroRadio11.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32548)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32556)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32564))

        If leftAmt <= NumericConstants.GetValue(32572) Then
            leftAmt = NumericConstants.GetValue(32580)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox11.Text = exemptD

        TaxableHraBox11.Text = hraD - exemptD

        SpreadFromTextBox52()
        SumAllRowValues()
    End Sub

    ''' <summary>
    ''' Triggered by TextBox53 and works on box set 12, followed by SpreadFromTextBox53 and
    ''' SumAllRowValues.
    ''' </summary>
    Private Sub RecalculateRow24(sender As System.Object, e As System.EventArgs) Handles TextBox53.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox12.Text)
        Dim hraD As Double = Val(HraReceivedBox12.Text)
        Dim rentD As Double = Val(RentPaidBox12.Text)
        Dim exemptD As Double = Val(ExemptionBox12.Text)

        If MetroRadio12.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32588)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32596)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32604))

        If leftAmt <= NumericConstants.GetValue(32612) Then
            leftAmt = NumericConstants.GetValue(32620)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ' Both result boxes for set 12 are written before the two calls below, so SumAllRowValues
        ' runs after this row's values are in place.
        ExemptionBox12.Text = exemptD

        TaxableHraBox12.Text = hraD - exemptD

        SpreadFromTextBox53()
        SumAllRowValues()
    End Sub

    ''' <summary>
    ''' Last handler, triggered by TextBox54. It is the third handler, after RecalculateRow01 and
    ''' RecalculateRow13, that reads set 01 and writes ExemptionBox01 and TaxableHraBox01, each with
    ''' its own constant keys.
    ''' </summary>
    Private Sub RecalculateRow25(sender As System.Object, e As System.EventArgs) Handles TextBox54.TextChanged
        Dim exemptAmt, leftAmt As Double

        Dim salaryD As Double = Val(SalaryBox01.Text)
        Dim hraD As Double = Val(HraReceivedBox01.Text)
        Dim rentD As Double = Val(RentPaidBox01.Text)
        Dim exemptD As Double = Val(ExemptionBox01.Text)

        If MetroRadio01.Checked = True Then
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32628)
        Else
            exemptAmt = Math.Round(salaryD) * NumericConstants.GetValue(32636)
        End If

        leftAmt = rentD - Math.Round(salaryD * NumericConstants.GetValue(32644))

        If leftAmt <= NumericConstants.GetValue(32652) Then
            leftAmt = NumericConstants.GetValue(32660)
        End If

        exemptD = Math.Min(Math.Min(exemptAmt, leftAmt), hraD)
        ExemptionBox01.Text = exemptD

        ' The taxable amount is computed from the hraD read at the start of this handler, so it is
        ' consistent with the exemption written just above.
        TaxableHraBox01.Text = hraD - exemptD

        SpreadFromTextBox54()
        SumAllRowValues()
    End Sub
End Class
End Namespace
