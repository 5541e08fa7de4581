' Keeps a twelve-month grid of salary, received, rent and exemption boxes in step on the form. The
' three CheckedChanged handlers each recompute one row's exemption and remainder, the Sum methods
' total each column, and the Spread methods copy one remainder box into every later box. Every
' value passes through Val, so text is read only up to the first character Val cannot parse,
' blanks count as zero, and results go back into the boxes as Doubles turned into text. Changing a
' row's checkbox also resets every later row's checkbox from NumericConstants. Setting Checked
' raises CheckedChanged when the value actually changes, so one click can run the next row's
' handler, which resets the boxes after it in turn. All state lives in the controls, so each
' method sees whatever earlier calls left there.
Imports Support

Namespace WeldaTra
Partial Public Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies TextBox50 into every later box, TextBox51 to TextBox60, and overwrites anything typed
    ''' there. Calling an earlier Spread method after a later one undoes the later month's copy.
    ''' Text passed through Val is stored as its number, so non-numeric input becomes "0".
    ''' </summary>
    Private Sub SpreadFromTextBox50()
        ' Val stops at the first character it cannot read, so "1,500" is copied as 1 and "12abc"
        ' as 12, and the Double it returns is turned back into text for each target box.
        TextBox51.Text = Val(TextBox50.Text)
        TextBox52.Text = Val(TextBox50.Text)
        TextBox53.Text = Val(TextBox50.Text)
        TextBox54.Text = Val(TextBox50.Text)
        TextBox55.Text = Val(TextBox50.Text)
        TextBox56.Text = Val(TextBox50.Text)
        TextBox57.Text = Val(TextBox50.Text)
        TextBox58.Text = Val(TextBox50.Text)
        TextBox59.Text = Val(TextBox50.Text)
        TextBox60.Text = Val(TextBox50.Text)
    End Sub

    ''' <summary>
    ''' Same copy as SpreadFromTextBox50, starting one box later with TextBox51 as the source.
    ''' </summary>
    Private Sub SpreadFromTextBox51()
        TextBox52.Text = Val(TextBox51.Text)
        TextBox53.Text = Val(TextBox51.Text)
        TextBox54.Text = Val(TextBox51.Text)
        TextBox55.Text = Val(TextBox51.Text)
        TextBox56.Text = Val(TextBox51.Text)
        TextBox57.Text = Val(TextBox51.Text)
        TextBox58.Text = Val(TextBox51.Text)
        TextBox59.Text = Val(TextBox51.Text)
        TextBox60.Text = Val(TextBox51.Text)
    End Sub

    ''' <summary>
    ''' Same copy with TextBox52 as the source. Each Spread method in this run fills only the boxes
    ''' after its own source.
    ''' </summary>
    Private Sub SpreadFromTextBox52()
        TextBox53.Text = Val(TextBox52.Text)
        TextBox54.Text = Val(TextBox52.Text)
        TextBox55.Text = Val(TextBox52.Text)
        TextBox56.Text = Val(TextBox52.Text)
        TextBox57.Text = Val(TextBox52.Text)
        TextBox58.Text = Val(TextBox52.Text)
        TextBox59.Text = Val(TextBox52.Text)
        TextBox60.Text = Val(TextBox52.Text)
    End Sub

    ''' <summary>
    ''' Running the run in order from SpreadFromTextBox50 leaves every box from TextBox51 to
    ''' TextBox60 equal to TextBox50's number, because each later source already holds that copied
    ''' value and passes it on unchanged.
    ''' </summary>
    Private Sub SpreadFromTextBox53()
        TextBox54.Text = Val(TextBox53.Text)
        TextBox55.Text = Val(TextBox53.Text)
        TextBox56.Text = Val(TextBox53.Text)
        TextBox57.Text = Val(TextBox53.Text)
        TextBox58.Text = Val(TextBox53.Text)
        TextBox59.Text = Val(TextBox53.Text)
        TextBox60.Text = Val(TextBox53.Text)
    End Sub

    Private Sub SpreadFromTextBox54()
        TextBox55.Text = Val(TextBox54.Text)
        TextBox56.Text = Val(TextBox54.Text)
        TextBox57.Text = Val(TextBox54.Text)
        TextBox58.Text = Val(TextBox54.Text)
        TextBox59.Text = Val(TextBox54.Text)
        TextBox60.Text = Val(TextBox54.Text)
    End Sub

    Private Sub SpreadFromTextBox55()
        TextBox56.Text = Val(TextBox55.Text)
        TextBox57.Text = Val(TextBox55.Text)
        TextBox58.Text = Val(TextBox55.Text)
        TextBox59.Text = Val(TextBox55.Text)
        TextBox60.Text = Val(TextBox55.Text)
    End Sub

    Private Sub SpreadFromTextBox56()
        TextBox57.Text = Val(TextBox56.Text)
        TextBox58.Text = Val(TextBox56.Text)
        TextBox59.Text = Val(TextBox56.Text)
        TextBox60.Text = Val(TextBox56.Text)
    End Sub

    Private Sub SpreadFromTextBox57()
        TextBox58.Text = Val(TextBox57.Text)
        TextBox59.Text = Val(TextBox57.Text)
        TextBox60.Text = Val(TextBox57.Text)
    End Sub

    ''' <summary>
    ''' Only two targets remain here, so a value typed into TextBox59 or TextBox60 survives every
    ''' Spread method that starts at TextBox59 or later.
    ''' </summary>
    Private Sub SpreadFromTextBox58()
        TextBox59.Text = Val(TextBox58.Text)
        TextBox60.Text = Val(TextBox58.Text)
    End Sub

    ''' <summary>
    ''' Last of the run. TextBox60 has no later box, so it is never a source.
    ''' </summary>
    Private Sub SpreadFromTextBox59()
        TextBox60.Text = Val(TextBox59.Text)
    End Sub

    Private Sub NoOp2()
    End Sub

    Private Sub SumColumnOneTotal()
        ' Each of the twelve boxes is read with Val, so a blank month adds 0: for example, 20000
        ' in eleven months and an empty twelfth gives 220000.
        TotalBasic.Text = Val(BasicSalary1.Text) + Val(BasicSalary2.Text) + Val(BasicSalary3.Text) + Val(BasicSalary4.Text) + Val(BasicSalary5.Text) + Val(BasicSalary6.Text) + Val(BasicSalary7.Text) + Val(BasicSalary8.Text) + Val(BasicSalary9.Text) + Val(BasicSalary10.Text) + Val(BasicSalary11.Text) + Val(BasicSalary12.Text)
    End Sub

    Private Sub SumColumnTwoTotal()
        ' The sum is a Double written as text, so whole amounts show with no decimal places: 5000
        ' + 5000 shows as 10000.
        TotalHraReceived.Text = Val(HraReceived1.Text) + Val(HraReceived2.Text) + Val(HraReceived3.Text) + Val(HraReceived4.Text) + Val(HraReceived5.Text) + Val(HraReceived6.Text) + Val(HraReceived7.Text) + Val(HraReceived8.Text) + Val(HraReceived9.Text) + Val(HraReceived10.Text) + Val(HraReceived11.Text) + Val(HraReceived12.Text)
    End Sub

    Private Sub SumColumnThreeTotal()
        ' A rent typed with a thousands separator, such as "12,000", is read by Val as 12, and the
        ' total falls by that much.
        TotalRentPaid.Text = Val(RentPaid1.Text) + Val(RentPaid2.Text) + Val(RentPaid3.Text) + Val(RentPaid4.Text) + Val(RentPaid5.Text) + Val(RentPaid6.Text) + Val(RentPaid7.Text) + Val(RentPaid8.Text) + Val(RentPaid9.Text) + Val(RentPaid10.Text) + Val(RentPaid11.Text) + Val(RentPaid12.Text)
    End Sub

    Private Sub SumColumnFourTotal()
        ' It reads whatever text the exemption boxes hold when it is called, so it gives current
        ' totals only after the panel handlers have rewritten those boxes.
        TotalHraExempt.Text = Val(HraExempt1.Text) + Val(HraExempt2.Text) + Val(HraExempt3.Text) + Val(HraExempt4.Text) + Val(HraExempt5.Text) + Val(HraExempt6.Text) + Val(HraExempt7.Text) + Val(HraExempt8.Text) + Val(HraExempt9.Text) + Val(HraExempt10.Text) + Val(HraExempt11.Text) + Val(HraExempt12.Text)
    End Sub

    Private Sub SumAllRowValues()
        ' TextBox49 to TextBox60 hold each month's allowance less exemption, as the panel handlers
        ' write them. Val reads blank months as zero, so a missing month adds nothing to the
        ' total.
        TotalTaxableHra.Text = Val(TextBox49.Text) + Val(TextBox50.Text) + Val(TextBox51.Text) + Val(TextBox52.Text) + Val(TextBox53.Text) + Val(TextBox54.Text) + Val(TextBox55.Text) + Val(TextBox56.Text) + Val(TextBox57.Text) + Val(TextBox58.Text) + Val(TextBox59.Text) + Val(TextBox60.Text)
    End Sub

    Private Sub ApplyGroup1Checks()
        ' CheckBox1's state at the moment of the call picks which of two constant sets is applied,
        ' and each later box ends up checked exactly when its constant is nonzero.
        If CheckBox1.Checked = True Then
            ' Setting CheckBox2 raises its CheckedChanged event when the value changes, which runs
            ' RecalculateMiddlePanel and, through ApplyGroup2Checks, can reset CheckBox3 onward
            ' before this method reaches the next line. The lines below then set CheckBox3 to
            ' CheckBox12 again, so for those boxes the values chosen here are the last ones this
            ' chain writes.
            CheckBox2.Checked = NumericConstants.GetInt32(32908) <> 0
            CheckBox3.Checked = NumericConstants.GetInt32(32912) <> 0
            CheckBox4.Checked = NumericConstants.GetInt32(32916) <> 0
            CheckBox5.Checked = NumericConstants.GetInt32(32920) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(32924) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(32928) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(32932) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(32936) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(32940) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(32944) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(32948) <> 0
        Else
            CheckBox2.Checked = NumericConstants.GetInt32(32952) <> 0
            CheckBox3.Checked = NumericConstants.GetInt32(32956) <> 0
            CheckBox4.Checked = NumericConstants.GetInt32(32960) <> 0
            CheckBox5.Checked = NumericConstants.GetInt32(32964) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(32968) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(32972) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(32976) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(32980) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(32984) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(32988) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(32992) <> 0
        End If
    End Sub

    Private Sub ApplyGroup2Checks()
        ' Setting CheckBox3 here can run RecalculateRightPanel, which recomputes row three and
        ' calls ApplyGroup3Checks before this method goes on to CheckBox4.
        If CheckBox2.Checked = True Then
            CheckBox3.Checked = NumericConstants.GetInt32(32996) <> 0
            CheckBox4.Checked = NumericConstants.GetInt32(33000) <> 0
            CheckBox5.Checked = NumericConstants.GetInt32(33004) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(33008) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33012) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33016) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33020) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33024) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33028) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33032) <> 0
        Else
            CheckBox3.Checked = NumericConstants.GetInt32(33036) <> 0
            CheckBox4.Checked = NumericConstants.GetInt32(33040) <> 0
            CheckBox5.Checked = NumericConstants.GetInt32(33044) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(33048) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33052) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33056) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33060) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33064) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33068) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33072) <> 0
        End If
    End Sub

    Private Sub ApplyGroup3Checks()
        ' Boxes four to twelve are set in order. Any CheckedChanged handling that one of them has
        ' runs in the middle of this method, before the boxes after it are set.
        If CheckBox3.Checked = True Then
            CheckBox4.Checked = NumericConstants.GetInt32(33076) <> 0
            CheckBox5.Checked = NumericConstants.GetInt32(33080) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(33084) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33088) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33092) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33096) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33100) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33104) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33108) <> 0
        Else
            CheckBox4.Checked = NumericConstants.GetInt32(33112) <> 0
            CheckBox5.Checked = NumericConstants.GetInt32(33116) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(33120) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33124) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33128) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33132) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33136) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33140) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33144) <> 0
        End If
    End Sub

    ''' <summary>
    ''' CheckBox4 selects the constant set for CheckBox5 to CheckBox12, and CheckBox1 to CheckBox4
    ''' are left untouched. The same holds one row later in each group method below.
    ''' </summary>
    Private Sub ApplyGroup4Checks()
        If CheckBox4.Checked = True Then
            CheckBox5.Checked = NumericConstants.GetInt32(33148) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(33152) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33156) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33160) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33164) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33168) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33172) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33176) <> 0
        Else
            CheckBox5.Checked = NumericConstants.GetInt32(33180) <> 0
            CheckBox6.Checked = NumericConstants.GetInt32(33184) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33188) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33192) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33196) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33200) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33204) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33208) <> 0
        End If
    End Sub

    ''' <summary>
    ''' Seven boxes follow CheckBox5, and each gets one constant from the branch that CheckBox5
    ''' selects.
    ''' </summary>
    Private Sub ApplyGroup5Checks()
        If CheckBox5.Checked = True Then
            CheckBox6.Checked = NumericConstants.GetInt32(33212) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33216) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33220) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33224) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33228) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33232) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33236) <> 0
        Else
            CheckBox6.Checked = NumericConstants.GetInt32(33240) <> 0
            CheckBox7.Checked = NumericConstants.GetInt32(33244) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33248) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33252) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33256) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33260) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33264) <> 0
        End If
    End Sub

    Private Sub ApplyGroup6Checks()
        If CheckBox6.Checked = True Then
            CheckBox7.Checked = NumericConstants.GetInt32(33268) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33272) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33276) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33280) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33284) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33288) <> 0
        Else
            CheckBox7.Checked = NumericConstants.GetInt32(33292) <> 0
            CheckBox8.Checked = NumericConstants.GetInt32(33296) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33300) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33304) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33308) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33312) <> 0
        End If
    End Sub

    ''' <summary>
    ''' Whatever the user had ticked in CheckBox8 to CheckBox12 is overwritten in either branch,
    ''' because the method never reads those boxes' earlier values.
    ''' </summary>
    Private Sub ApplyGroup7Checks()
        If CheckBox7.Checked = True Then
            CheckBox8.Checked = NumericConstants.GetInt32(33316) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33320) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33324) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33328) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33332) <> 0
        Else
            CheckBox8.Checked = NumericConstants.GetInt32(33336) <> 0
            CheckBox9.Checked = NumericConstants.GetInt32(33340) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33344) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33348) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33352) <> 0
        End If
    End Sub

    Private Sub ApplyGroup8Checks()
        If CheckBox8.Checked = True Then
            CheckBox9.Checked = NumericConstants.GetInt32(33356) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33360) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33364) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33368) <> 0
        Else
            CheckBox9.Checked = NumericConstants.GetInt32(33372) <> 0
            CheckBox10.Checked = NumericConstants.GetInt32(33376) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33380) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33384) <> 0
        End If
    End Sub

    ''' <summary>
    ''' With CheckBox9 as the selector, only CheckBox10 to CheckBox12 remain to be set.
    ''' </summary>
    Private Sub ApplyGroup9Checks()
        If CheckBox9.Checked = True Then
            CheckBox10.Checked = NumericConstants.GetInt32(33388) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33392) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33396) <> 0
        Else
            CheckBox10.Checked = NumericConstants.GetInt32(33400) <> 0
            CheckBox11.Checked = NumericConstants.GetInt32(33404) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33408) <> 0
        End If
    End Sub

    Private Sub ApplyGroup10Checks()
        If CheckBox10.Checked = True Then
            CheckBox11.Checked = NumericConstants.GetInt32(33412) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33416) <> 0
        Else
            CheckBox11.Checked = NumericConstants.GetInt32(33420) <> 0
            CheckBox12.Checked = NumericConstants.GetInt32(33424) <> 0
        End If
    End Sub

    ''' <summary>
    ''' CheckBox12 is the only box after CheckBox11, so it gets one of two constants depending on
    ''' CheckBox11.
    ''' </summary>
    Private Sub ApplyGroup11Checks()
        If CheckBox11.Checked = True Then
            CheckBox12.Checked = NumericConstants.GetInt32(33428) <> 0
        Else
            CheckBox12.Checked = NumericConstants.GetInt32(33432) <> 0
        End If
    End Sub

    Private Sub ReadFinalCheckbox()
        Dim isChecked As Boolean
        isChecked = CheckBox12.Checked
    End Sub

    ''' <summary>
    ''' This handler runs whenever CheckBox1 changes, whether the user clicks it or code sets it. It
    ''' recomputes row one from its four boxes and then resets the later checkboxes, which can
    ''' cascade into the next row's handler.
    ''' </summary>
    Private Sub RecalculateLeftPanel(sender As Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim maxCityBasic, balanceHraBasic As Double
        ' Blank or non-numeric boxes read as 0, so an empty row gives an exemption no greater than
        ' 0, because the received amount caps the result.
        Dim basic As Double = Val(BasicSalary1.Text)
        Dim hraReceived As Double = Val(HraReceived1.Text)
        Dim rentPaid As Double = Val(RentPaid1.Text)
        Dim exempt As Double = Val(HraExempt1.Text)

        ' CheckBox1 picks which multiplier sets the cap. The salary is rounded before it is
        ' multiplied, and Math.Round rounds halves to the even neighbour, so 12344.5 becomes 12344
        ' and 12345.5 becomes 12346.
        If CheckBox1.Checked = True Then
            maxCityBasic = Math.Round(basic) * NumericConstants.GetDouble(33436)
        Else
            maxCityBasic = Math.Round(basic) * NumericConstants.GetDouble(33444)
        End If
        ' Here the product is rounded after multiplying, unlike the cap above, so the two terms
        ' round at different stages.
        balanceHraBasic = rentPaid - Math.Round(basic * NumericConstants.GetDouble(33452))

        ' A balance at or below the first constant is replaced by the second, so when rent is
        ' blank or small this term takes that fixed value instead of the computed difference.
        If balanceHraBasic <= NumericConstants.GetDouble(33460) Then
            balanceHraBasic = NumericConstants.GetDouble(33468)
        End If
        ' The exemption is the smallest of the cap, the balance and the received amount, so with
        ' 3000 received the result never exceeds 3000, whatever the other two terms are.
        HraExempt1.Text = Math.Min(Math.Min(maxCityBasic, balanceHraBasic), hraReceived)
        ' The exempt value was read from HraExempt1 at the top, before the line above rewrote that
        ' box, so this difference uses the value the box held on entry. SumAllRowValues adds this
        ' box into its total.
        TextBox49.Text = hraReceived - exempt
        ' This runs last so that row one's outputs are already written before any handler
        ' triggered by the checkbox resets reads the form.
        ApplyGroup1Checks()
    End Sub

    ''' <summary>
    ''' Row two works the same way and is fired by CheckBox2, including when ApplyGroup1Checks
    ''' changes CheckBox2. It writes HraExempt2 and TextBox50.
    ''' </summary>
    Private Sub RecalculateMiddlePanel(sender As Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim maxCityBasic, balanceHraBasic As Double
        Dim basic As Double = Val(BasicSalary2.Text)
        Dim hraReceived As Double = Val(HraReceived2.Text)
        Dim rentPaid As Double = Val(RentPaid2.Text)
        Dim exempt As Double = Val(HraExempt2.Text)

        If CheckBox2.Checked = True Then
            maxCityBasic = Math.Round(basic) * NumericConstants.GetDouble(33476)
        Else
            maxCityBasic = Math.Round(basic) * NumericConstants.GetDouble(33484)
        End If
        balanceHraBasic = rentPaid - Math.Round(basic * NumericConstants.GetDouble(33492))

        If balanceHraBasic <= NumericConstants.GetDouble(33500) Then
            balanceHraBasic = NumericConstants.GetDouble(33508)
        End If
        HraExempt2.Text = Math.Min(Math.Min(maxCityBasic, balanceHraBasic), hraReceived)
        ' As in row one, this uses the exemption read on entry. TextBox50 is also the source box
        ' that SpreadFromTextBox50 copies to the later months.
        TextBox50.Text = hraReceived - exempt
        ApplyGroup2Checks()
    End Sub

    ''' <summary>
    ''' Row three is fired by CheckBox3, whether it is clicked or set from ApplyGroup1Checks or
    ''' ApplyGroup2Checks. Both of those methods can change CheckBox3 during a single click on
    ''' CheckBox1, so this handler can run more than once for that click.
    ''' </summary>
    Private Sub RecalculateRightPanel(sender As Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim maxCityBasic, balanceHraBasic As Double
        Dim basic As Double = Val(BasicSalary3.Text)
        Dim hraReceived As Double = Val(HraReceived3.Text)
        Dim rentPaid As Double = Val(RentPaid3.Text)
        Dim exempt As Double = Val(HraExempt3.Text)

        If CheckBox3.Checked = True Then
            maxCityBasic = Math.Round(basic) * NumericConstants.GetDouble(33516)
        Else
            maxCityBasic = Math.Round(basic) * NumericConstants.GetDouble(33524)
        End If
        balanceHraBasic = rentPaid - Math.Round(basic * NumericConstants.GetDouble(33532))

        If balanceHraBasic <= NumericConstants.GetDouble(33540) Then
            balanceHraBasic = NumericConstants.GetDouble(33548)
        End If
        ' This row writes the same two outputs as the other panels, but takes its multipliers,
        ' threshold and replacement value from its own constant keys, so a row can follow
        ' different figures from the others.
        HraExempt3.Text = Math.Min(Math.Min(maxCityBasic, balanceHraBasic), hraReceived)
        TextBox51.Text = hraReceived - exempt
        ' This resets CheckBox4 to CheckBox12 from the row-three constant set that CheckBox3
        ' selects.
        ApplyGroup3Checks()
    End Sub

End Class
End Namespace
