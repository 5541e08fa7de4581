' Recomputes six parallel rows of the form and propagates entered values along two runs of
' numbered text boxes. Each slab handler reads four boxes of its row, writes a capped amount into
' that row's TextBox43–48 box and a difference into the box whose TextChanged raised it, then
' calls a row routine and SumAllRowValues. The copy routines fill a run of boxes from one source,
' so a value in an early box of TextBox1–12 or TextBox13–24 overwrites every later box in that
' run. TextBox7–12 and TextBox19–24 are also inputs that the slab handlers read.
Namespace WeldaTra
Partial Public Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles edits to TextBox55 for the first row, whose inputs are TextBox7, 19, 31 and 43. The
    ''' handler assigns TextBox55.Text itself, so any change to that text raises TextChanged again
    ''' and re-enters this method. An assignment that leaves the text unchanged raises nothing.
    ''' </summary>
    Private Sub RecalculateFirstSlab(sender As Object, e As EventArgs) Handles TextBox55.TextChanged
        Dim BASIC As Double

        Dim Earned_Basic As Double

        ' Val reads the leading numeric part of each box and yields 0 for empty or non-numeric
        ' text, so blank inputs enter the formulas as zero.
        Dim basic_a As Double = Val(TextBox7.Text)
        Dim retirel_a As Double = Val(TextBox19.Text)

        Dim bf1_a As Double = Val(TextBox31.Text)
        ' oh keeps TextBox43 as it was before this run. The subtraction further down uses this
        ' earlier value, not the amount this method writes to TextBox43.
        Dim oh As Double = Val(TextBox43.Text)


        ' The radio button picks the rate: 50% of the rounded basic when checked, otherwise 40%.
        ' Math.Round sends halves to the even integer, so 2500.5 becomes 2500 before the
        ' multiplication.
        If RadioButton5.Checked = True Then


            BASIC = Math.Round(basic_a) * 0.5
        Else


            BASIC = Math.Round(basic_a) * 0.4
        End If

        ' Subtracts a rounded tenth of basic from bf1 and floors the result at zero. For example,
        ' bf1 3000 and basic 10000 give 3000 - 1000 = 2000, while bf1 500 gives 0.
        Earned_Basic = bf1_a - Math.Round(basic_a * 0.1)
        If Earned_Basic <= 0 Then
            Earned_Basic = 0
        End If
        ' Writes the smallest of the rated basic, the earned figure and retirel_a, converting the
        ' Double to text implicitly. Continuing the example with the button checked and retirel_a
        ' 2500: min(5000, 2000, 2500) = 2000.
        TextBox43.Text = Math.Min(Math.Min(BASIC, Earned_Basic), retirel_a)

        ' retirel_a minus the earlier TextBox43 value is written without clamping, so a negative
        ' difference appears as is.
        TextBox55.Text = retirel_a - oh

        ' Runs the row-specific routine first, then totals all rows.
        SpreadFromTextBox55()
        SumAllRowValues()

    End Sub
    ''' <summary>
    ''' Same calculation as the first row, for the second row: inputs TextBox8, 20, 32 and 44, rate
    ''' chosen by RadioButton9, results into TextBox44 and TextBox56.
    ''' </summary>
    Private Sub RecalculateSecondSlab(sender As Object, e As EventArgs) Handles TextBox56.TextChanged

        Dim BASIC As Double

        Dim Earned_Basic As Double

        Dim basic_a As Double = Val(TextBox8.Text)
        Dim retirel_a As Double = Val(TextBox20.Text)

        Dim bf1_a As Double = Val(TextBox32.Text)
        Dim oh As Double = Val(TextBox44.Text)


        If RadioButton9.Checked = True Then


            BASIC = Math.Round(basic_a) * 0.5
        Else


            BASIC = Math.Round(basic_a) * 0.4
        End If

        Earned_Basic = bf1_a - Math.Round(basic_a * 0.1)
        If Earned_Basic <= 0 Then
            Earned_Basic = 0
        End If
        TextBox44.Text = Math.Min(Math.Min(BASIC, Earned_Basic), retirel_a)

        TextBox56.Text = retirel_a - oh

        SpreadFromTextBox56()
        SumAllRowValues()

    End Sub
    ''' <summary>
    ''' Third row: inputs TextBox9, 21, 33 and 45, rate chosen by RadioButton10, results into
    ''' TextBox45 and TextBox57.
    ''' </summary>
    Private Sub RecalculateThirdSlab(sender As Object, e As EventArgs) Handles TextBox57.TextChanged
        Dim BASIC As Double

        Dim Earned_Basic As Double

        Dim basic_a As Double = Val(TextBox9.Text)
        Dim retirel_a As Double = Val(TextBox21.Text)

        Dim bf1_a As Double = Val(TextBox33.Text)
        Dim oh As Double = Val(TextBox45.Text)


        If RadioButton10.Checked = True Then


            BASIC = Math.Round(basic_a) * 0.5
        Else


            BASIC = Math.Round(basic_a) * 0.4
        End If

        Earned_Basic = bf1_a - Math.Round(basic_a * 0.1)
        If Earned_Basic <= 0 Then
            Earned_Basic = 0
        End If
        TextBox45.Text = Math.Min(Math.Min(BASIC, Earned_Basic), retirel_a)

        TextBox57.Text = retirel_a - oh

        SpreadFromTextBox57()
        SumAllRowValues()

    End Sub
    ''' <summary>
    ''' Fourth row: inputs TextBox10, 22, 34 and 46, rate chosen by RadioButton8, results into
    ''' TextBox46 and TextBox58.
    ''' </summary>
    Private Sub RecalculateFourthSlab(sender As Object, e As EventArgs) Handles TextBox58.TextChanged
        Dim BASIC As Double

        Dim Earned_Basic As Double

        Dim basic_a As Double = Val(TextBox10.Text)
        Dim retirel_a As Double = Val(TextBox22.Text)

        Dim bf1_a As Double = Val(TextBox34.Text)
        Dim oh As Double = Val(TextBox46.Text)

        If RadioButton8.Checked = True Then


            BASIC = Math.Round(basic_a) * 0.5
        Else


            BASIC = Math.Round(basic_a) * 0.4
        End If

        Earned_Basic = bf1_a - Math.Round(basic_a * 0.1)
        If Earned_Basic <= 0 Then
            Earned_Basic = 0
        End If
        TextBox46.Text = Math.Min(Math.Min(BASIC, Earned_Basic), retirel_a)

        TextBox58.Text = retirel_a - oh

        SpreadFromTextBox58()
        SumAllRowValues()
    End Sub
    ''' <summary>
    ''' Fifth row: inputs TextBox11, 23, 35 and 47, rate chosen by RadioButton18, results into
    ''' TextBox47 and TextBox59.
    ''' </summary>
    Private Sub RecalculateFifthSlab(sender As Object, e As EventArgs) Handles TextBox59.TextChanged
        Dim BASIC As Double

        Dim Earned_Basic As Double

        Dim basic_a As Double = Val(TextBox11.Text)
        Dim retirel_a As Double = Val(TextBox23.Text)

        Dim bf1_a As Double = Val(TextBox35.Text)
        Dim oh As Double = Val(TextBox47.Text)


        If RadioButton18.Checked = True Then


            BASIC = Math.Round(basic_a) * 0.5
        Else


            BASIC = Math.Round(basic_a) * 0.4
        End If

        Earned_Basic = bf1_a - Math.Round(basic_a * 0.1)
        If Earned_Basic <= 0 Then
            Earned_Basic = 0
        End If
        TextBox47.Text = Math.Min(Math.Min(BASIC, Earned_Basic), retirel_a)

        TextBox59.Text = retirel_a - oh

        SpreadFromTextBox59()
        SumAllRowValues()

    End Sub
    ''' <summary>
    ''' Sixth row: inputs TextBox12, 24, 36 and 48, rate chosen by RadioButton16, results into
    ''' TextBox48 and TextBox60.
    ''' </summary>
    Private Sub RecalculateSixthSlab(sender As Object, e As EventArgs) Handles TextBox60.TextChanged
        Dim BASIC As Double

        Dim Earned_Basic As Double

        Dim basic_a As Double = Val(TextBox12.Text)
        Dim retirel_a As Double = Val(TextBox24.Text)

        Dim bf1_a As Double = Val(TextBox36.Text)
        Dim oh As Double = Val(TextBox48.Text)


        If RadioButton16.Checked = True Then


            BASIC = Math.Round(basic_a) * 0.5
        Else


            BASIC = Math.Round(basic_a) * 0.4
        End If

        Earned_Basic = bf1_a - Math.Round(basic_a * 0.1)
        If Earned_Basic <= 0 Then
            Earned_Basic = 0
        End If
        TextBox48.Text = Math.Min(Math.Min(BASIC, Earned_Basic), retirel_a)

        TextBox60.Text = retirel_a - oh

        ' Unlike the other five rows, this one calls NoOp2 rather than a SpreadFrom routine before
        ' totalling.
        NoOp2()
        SumAllRowValues()
    End Sub
    ''' <summary>
    ''' Copies TextBox1 into all eleven boxes TextBox2–12. Each target receives Val's result turned
    ''' back into text, so "12abc" is stored as "12" and a blank source writes "0".
    ''' </summary>
    Private Sub CopyMasterToAll()
        TextBox2.Text = Val(TextBox1.Text)
        TextBox3.Text = Val(TextBox1.Text)
        TextBox4.Text = Val(TextBox1.Text)
        TextBox5.Text = Val(TextBox1.Text)
        TextBox6.Text = Val(TextBox1.Text)
        TextBox7.Text = Val(TextBox1.Text)
        TextBox8.Text = Val(TextBox1.Text)
        TextBox9.Text = Val(TextBox1.Text)
        TextBox10.Text = Val(TextBox1.Text)
        TextBox11.Text = Val(TextBox1.Text)
        TextBox12.Text = Val(TextBox1.Text)

    End Sub
    ''' <summary>
    ''' Begins a cascade in which each routine copies one box of TextBox2–11 into every
    ''' higher-numbered box up to TextBox12, leaving lower boxes untouched. Calling the routine for
    ''' an earlier box makes all later boxes equal to it. CopyTenthToLast, at the end, writes only
    ''' TextBox12.
    ''' </summary>
    Private Sub CopyFirstToRest()
        TextBox3.Text = Val(TextBox2.Text)
        TextBox4.Text = Val(TextBox2.Text)
        TextBox5.Text = Val(TextBox2.Text)
        TextBox6.Text = Val(TextBox2.Text)
        TextBox7.Text = Val(TextBox2.Text)
        TextBox8.Text = Val(TextBox2.Text)
        TextBox9.Text = Val(TextBox2.Text)
        TextBox10.Text = Val(TextBox2.Text)
        TextBox11.Text = Val(TextBox2.Text)
        TextBox12.Text = Val(TextBox2.Text)

    End Sub
    Private Sub CopySecondToRest()
        TextBox4.Text = Val(TextBox3.Text)
        TextBox5.Text = Val(TextBox3.Text)
        TextBox6.Text = Val(TextBox3.Text)
        TextBox7.Text = Val(TextBox3.Text)
        TextBox8.Text = Val(TextBox3.Text)
        TextBox9.Text = Val(TextBox3.Text)
        TextBox10.Text = Val(TextBox3.Text)
        TextBox11.Text = Val(TextBox3.Text)
        TextBox12.Text = Val(TextBox3.Text)

    End Sub
    Private Sub CopyThirdToRest()
        TextBox5.Text = Val(TextBox4.Text)
        TextBox6.Text = Val(TextBox4.Text)
        TextBox7.Text = Val(TextBox4.Text)
        TextBox8.Text = Val(TextBox4.Text)
        TextBox9.Text = Val(TextBox4.Text)
        TextBox10.Text = Val(TextBox4.Text)
        TextBox11.Text = Val(TextBox4.Text)
        TextBox12.Text = Val(TextBox4.Text)

    End Sub
    Private Sub CopyFourthToRest()
        TextBox6.Text = Val(TextBox5.Text)
        TextBox7.Text = Val(TextBox5.Text)
        TextBox8.Text = Val(TextBox5.Text)
        TextBox9.Text = Val(TextBox5.Text)
        TextBox10.Text = Val(TextBox5.Text)
        TextBox11.Text = Val(TextBox5.Text)
        TextBox12.Text = Val(TextBox5.Text)
    End Sub
    Private Sub CopyFifthToRest()
        TextBox7.Text = Val(TextBox6.Text)
        TextBox8.Text = Val(TextBox6.Text)
        TextBox9.Text = Val(TextBox6.Text)
        TextBox10.Text = Val(TextBox6.Text)
        TextBox11.Text = Val(TextBox6.Text)
        TextBox12.Text = Val(TextBox6.Text)
    End Sub

    Private Sub CopySixthToRest()
        TextBox8.Text = Val(TextBox7.Text)
        TextBox9.Text = Val(TextBox7.Text)
        TextBox10.Text = Val(TextBox7.Text)
        TextBox11.Text = Val(TextBox7.Text)
        TextBox12.Text = Val(TextBox7.Text)
    End Sub
    Private Sub CopySeventhToRest()
        TextBox9.Text = Val(TextBox8.Text)
        TextBox10.Text = Val(TextBox8.Text)
        TextBox11.Text = Val(TextBox8.Text)
        TextBox12.Text = Val(TextBox8.Text)
    End Sub
    Private Sub CopyEighthToRest()
        TextBox10.Text = Val(TextBox9.Text)
        TextBox11.Text = Val(TextBox9.Text)
        TextBox12.Text = Val(TextBox9.Text)

    End Sub
    Private Sub CopyNinthToRest()
        TextBox11.Text = Val(TextBox10.Text)
        TextBox12.Text = Val(TextBox10.Text)
    End Sub
    Private Sub CopyTenthToLast()
        TextBox12.Text = Val(TextBox11.Text)
    End Sub

    Private Sub NoOp()
    End Sub
    ''' <summary>
    ''' Starts a second cascade over TextBox13–24: TextBox13 fills all of TextBox14–24, and each
    ''' later routine copies its own box into the higher-numbered ones. TextBox19–24 are the
    ''' retirel_a inputs of the six slab rows, so these copies change the values those handlers
    ''' read.
    ''' </summary>
    Private Sub CopyTextBox13ToAll()
        TextBox14.Text = Val(TextBox13.Text)
        TextBox15.Text = Val(TextBox13.Text)
        TextBox16.Text = Val(TextBox13.Text)
        TextBox17.Text = Val(TextBox13.Text)
        TextBox18.Text = Val(TextBox13.Text)
        TextBox19.Text = Val(TextBox13.Text)
        TextBox20.Text = Val(TextBox13.Text)
        TextBox21.Text = Val(TextBox13.Text)
        TextBox22.Text = Val(TextBox13.Text)
        TextBox23.Text = Val(TextBox13.Text)
        TextBox24.Text = Val(TextBox13.Text)
    End Sub
    Private Sub CopyTextBox14ToRest()
        TextBox15.Text = Val(TextBox14.Text)
        TextBox16.Text = Val(TextBox14.Text)
        TextBox17.Text = Val(TextBox14.Text)
        TextBox18.Text = Val(TextBox14.Text)
        TextBox19.Text = Val(TextBox14.Text)
        TextBox20.Text = Val(TextBox14.Text)
        TextBox21.Text = Val(TextBox14.Text)
        TextBox22.Text = Val(TextBox14.Text)
        TextBox23.Text = Val(TextBox14.Text)
        TextBox24.Text = Val(TextBox14.Text)
    End Sub
    Private Sub CopyTextBox15ToRest()
        TextBox16.Text = Val(TextBox15.Text)
        TextBox17.Text = Val(TextBox15.Text)
        TextBox18.Text = Val(TextBox15.Text)
        TextBox19.Text = Val(TextBox15.Text)
        TextBox20.Text = Val(TextBox15.Text)
        TextBox21.Text = Val(TextBox15.Text)
        TextBox22.Text = Val(TextBox15.Text)
        TextBox23.Text = Val(TextBox15.Text)
        TextBox24.Text = Val(TextBox15.Text)
    End Sub
    Private Sub CopyTextBox16ToRest()
        TextBox17.Text = Val(TextBox16.Text)
        TextBox18.Text = Val(TextBox16.Text)
        TextBox19.Text = Val(TextBox16.Text)
        TextBox20.Text = Val(TextBox16.Text)
        TextBox21.Text = Val(TextBox16.Text)
        TextBox22.Text = Val(TextBox16.Text)
        TextBox23.Text = Val(TextBox16.Text)
        TextBox24.Text = Val(TextBox16.Text)
    End Sub
    Private Sub CopyTextBox17ToRest()
        TextBox18.Text = Val(TextBox17.Text)
        TextBox19.Text = Val(TextBox17.Text)
        TextBox20.Text = Val(TextBox17.Text)
        TextBox21.Text = Val(TextBox17.Text)
        TextBox22.Text = Val(TextBox17.Text)
        TextBox23.Text = Val(TextBox17.Text)
        TextBox24.Text = Val(TextBox17.Text)
    End Sub
    Private Sub CopyTextBox18ToRest()
        TextBox19.Text = Val(TextBox18.Text)
        TextBox20.Text = Val(TextBox18.Text)
        TextBox21.Text = Val(TextBox18.Text)
        TextBox22.Text = Val(TextBox18.Text)
        TextBox23.Text = Val(TextBox18.Text)
        TextBox24.Text = Val(TextBox18.Text)
    End Sub
    ''' <summary>
    ''' Last routine of this cascade: TextBox19 is the source, and only TextBox20–24 are written.
    ''' </summary>
    Private Sub CopyTextBox19ToRest()
        TextBox20.Text = Val(TextBox19.Text)
        TextBox21.Text = Val(TextBox19.Text)
        TextBox22.Text = Val(TextBox19.Text)
        TextBox23.Text = Val(TextBox19.Text)
        TextBox24.Text = Val(TextBox19.Text)
    End Sub

End Class
End Namespace
