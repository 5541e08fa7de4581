Imports Support

Namespace WeldaTra
Partial Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes row one each time TextBox5 changes. TextBox5's own text is never read; it only
    ''' triggers the work. CalculateRow13 and CalculateRow25 read and write these same row-one boxes
    ''' with their own constants, so the row shows whichever handler ran last.
    ''' </summary>
    Private Sub CalculateRow01(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        ' Val returns 0 for empty or non-numeric text and stops at the first character it cannot
        ' parse. So "12,500" reads as 12 while "12 500" reads as 12500. A blank row yields zeros
        ' rather than an error.
        Dim basic As Double = Val(txtbasic.Text)
        Dim DA As Double = Val(txtDA.Text)
        Dim grosssal As Double = Val(txtgross.Text)
        If chck5percent.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30668)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30676)
        End If
        ' The result can be negative when the share of basic exceeds grosssal; the test below
        ' replaces such values.
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30684))
        ' A value equal to the threshold is replaced too, because the test is <=. Only values
        ' strictly above it pass through unchanged.
        If HRAconfirmation <= NumericConstants.GetValue(30692) Then
            HRAconfirmation = NumericConstants.GetValue(30700)
        End If
        ' The exempt amount is the least of the three figures. For example, 4000, 3000 and 5000
        ' give 3000. The Double is turned into text implicitly, so a fractional result keeps its
        ' decimals in the box.
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt1.Text = HRAamt
        ' This cannot go negative, since the exempt amount above is never more than DA.
        txtHRAtaxable1.Text = DA - HRAamt
        ' Copying runs before the total is refreshed. If the total reads any box the copy fills,
        ' it sees the new values only in this order.
        CopyFourthToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row two follows the same steps as CalculateRow01 on the p1 boxes. CalculateRow14 writes the
    ''' same output boxes, so the last of the two to run decides what is shown.
    ''' </summary>
    Private Sub CalculateRow02(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp1basic.Text)
        Dim DA As Double = Val(txtp1DA.Text)
        Dim grosssal As Double = Val(txtp1gross.Text)
        If chck5percent2.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30708)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30716)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30724))
        If HRAconfirmation <= NumericConstants.GetValue(30732) Then
            HRAconfirmation = NumericConstants.GetValue(30740)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt2.Text = HRAamt
        txtHRAtaxable2.Text = DA - HRAamt
        CopyFifthToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row three works on the p2 boxes and shares its output boxes with CalculateRow15.
    ''' </summary>
    Private Sub CalculateRow03(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp2basic.Text)
        Dim DA As Double = Val(txtp2Da.Text)
        Dim grosssal As Double = Val(txtP2Grosssal.Text)
        If chck5percent3.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30748)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30756)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30764))
        If HRAconfirmation <= NumericConstants.GetValue(30772) Then
            HRAconfirmation = NumericConstants.GetValue(30780)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt3.Text = HRAamt
        txtHRAtaxable3.Text = DA - HRAamt

        CopySixthToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row four works on the p3 boxes and shares its output boxes with CalculateRow16.
    ''' </summary>
    Private Sub CalculateRow04(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp3basic.Text)
        Dim DA As Double = Val(txtp3da.Text)
        Dim grosssal As Double = Val(txtp3gross.Text)
        If chck5percent4.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30788)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30796)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30804))
        If HRAconfirmation <= NumericConstants.GetValue(30812) Then
            HRAconfirmation = NumericConstants.GetValue(30820)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt4.Text = HRAamt
        txtHRAtaxable4.Text = DA - HRAamt

        CopySeventhToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row five works on the p4 boxes and shares its output boxes with CalculateRow17.
    ''' </summary>
    Private Sub CalculateRow05(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp4basic.Text)
        Dim DA As Double = Val(txtp4da.Text)
        Dim grosssal As Double = Val(txtp4gross.Text)
        If chck5percent5.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30828)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30836)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30844))
        If HRAconfirmation <= NumericConstants.GetValue(30852) Then
            HRAconfirmation = NumericConstants.GetValue(30860)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt5.Text = HRAamt
        txtHRAtaxable5.Text = DA - HRAamt

        CopyEighthToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row six works on the b5p1, b10p1 and b18p1 boxes and shares its output boxes with
    ''' CalculateRow18.
    ''' </summary>
    Private Sub CalculateRow06(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p1.Text)
        Dim DA As Double = Val(txtb10p1.Text)
        Dim grosssal As Double = Val(txtb18p1.Text)
        If chck5percent6.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30868)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30876)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30884))
        If HRAconfirmation <= NumericConstants.GetValue(30892) Then
            HRAconfirmation = NumericConstants.GetValue(30900)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt6.Text = HRAamt
        txtHRAtaxable6.Text = DA - HRAamt
        CopyNinthToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row seven works on the b18basic, b10da1 and b18grosssal boxes. It shares its output boxes
    ''' with CalculateRow19.
    ''' </summary>
    Private Sub CalculateRow07(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb18basic.Text)
        Dim DA As Double = Val(txtb10da1.Text)
        Dim grosssal As Double = Val(txtb18grosssal.Text)
        If chck6percent7.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30908)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30916)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30924))
        If HRAconfirmation <= NumericConstants.GetValue(30932) Then
            HRAconfirmation = NumericConstants.GetValue(30940)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt7.Text = HRAamt
        txtHRAtaxable7.Text = DA - HRAamt

        CopyTenthToLast()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Row eight shares its output boxes with CalculateRow20 and is the last handler here that
    ''' refreshes column one.
    ''' </summary>
    Private Sub CalculateRow08(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p2.Text)
        Dim DA As Double = Val(txtb10p2.Text)
        Dim grosssal As Double = Val(txtb18p2.Text)
        If chck5percent8.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30948)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30956)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(30964))
        If HRAconfirmation <= NumericConstants.GetValue(30972) Then
            HRAconfirmation = NumericConstants.GetValue(30980)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt8.Text = HRAamt
        txtHRAtaxable8.Text = DA - HRAamt
        NoOp()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' This handler writes the ninth exempt and taxable boxes, yet it refreshes column two rather
    ''' than column one. Rows nine to twelve and CalculateRow13 to CalculateRow20 all refresh column
    ''' two.
    ''' </summary>
    Private Sub CalculateRow09(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p3.Text)
        Dim DA As Double = Val(txtb10p3.Text)
        Dim grosssal As Double = Val(txtb18p3.Text)
        If chck6percent9.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30988)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(30996)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31004))
        If HRAconfirmation <= NumericConstants.GetValue(31012) Then
            HRAconfirmation = NumericConstants.GetValue(31020)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt9.Text = HRAamt
        txtHRAtaxable9.Text = DA - HRAamt
        ' The copy runs before the column-two total so the total can see any box the copy fills.
        CopyTextBox13ToAll()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Row ten shares its output boxes with CalculateRow22.
    ''' </summary>
    Private Sub CalculateRow10(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p4.Text)
        Dim DA As Double = Val(txtb10p4.Text)
        Dim grosssal As Double = Val(txtb18p4.Text)
        If chck6percent10.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31028)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31036)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31044))
        If HRAconfirmation <= NumericConstants.GetValue(31052) Then
            HRAconfirmation = NumericConstants.GetValue(31060)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt10.Text = HRAamt
        txtHRAtaxable10.Text = DA - HRAamt
        CopyTextBox14ToRest()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Row eleven shares its output boxes with CalculateRow23.
    ''' </summary>
    Private Sub CalculateRow11(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p5.Text)
        Dim DA As Double = Val(txtb10p5.Text)
        Dim grosssal As Double = Val(txtb18p5.Text)
        If chck6percent11.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31068)
        Else

            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31076)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31084))
        If HRAconfirmation <= NumericConstants.GetValue(31092) Then
            HRAconfirmation = NumericConstants.GetValue(31100)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt11.Text = HRAamt
        txtHRAtaxable11.Text = DA - HRAamt
        CopyTextBox15ToRest()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Row twelve shares its output boxes with CalculateRow24.
    ''' </summary>
    Private Sub CalculateRow12(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p6.Text)
        Dim DA As Double = Val(txtb10p6.Text)
        Dim grosssal As Double = Val(txtb18p6.Text)
        If chck6percent12.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31108)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31116)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31124))
        If HRAconfirmation <= NumericConstants.GetValue(31132) Then
            HRAconfirmation = NumericConstants.GetValue(31140)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt12.Text = HRAamt
        txtHRAtaxable12.Text = DA - HRAamt

        CopyTextBox16ToRest()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow01, but with its own constants and a column-two total. Its result
    ''' in txtHRAexempt1 replaces whatever CalculateRow01 or CalculateRow25 left there.
    ''' </summary>
    Private Sub CalculateRow13(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtbasic.Text)
        Dim DA As Double = Val(txtDA.Text)
        Dim grosssal As Double = Val(txtgross.Text)
        If chck5percent.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31148)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31156)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31164))
        If HRAconfirmation <= NumericConstants.GetValue(31172) Then
            HRAconfirmation = NumericConstants.GetValue(31180)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt1.Text = HRAamt
        txtHRAtaxable1.Text = DA - HRAamt

        CopyTextBox17ToRest()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow02 with its own constants; writes txtHRAexempt2 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow14(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp1basic.Text)
        Dim DA As Double = Val(txtp1DA.Text)
        Dim grosssal As Double = Val(txtp1gross.Text)
        If chck5percent2.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31188)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31196)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31204))
        If HRAconfirmation <= NumericConstants.GetValue(31212) Then
            HRAconfirmation = NumericConstants.GetValue(31220)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt2.Text = HRAamt
        txtHRAtaxable2.Text = DA - HRAamt

        CopyTextBox18ToRest()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow03 with its own constants; writes txtHRAexempt3 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow15(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp2basic.Text)
        Dim DA As Double = Val(txtp2Da.Text)
        Dim grosssal As Double = Val(txtP2Grosssal.Text)
        If chck5percent3.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31228)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31236)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31244))
        If HRAconfirmation <= NumericConstants.GetValue(31252) Then
            HRAconfirmation = NumericConstants.GetValue(31260)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt3.Text = HRAamt
        txtHRAtaxable3.Text = DA - HRAamt

        CopyTextBox19ToRest()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow04 with its own constants; writes txtHRAexempt4 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow16(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp3basic.Text)
        Dim DA As Double = Val(txtp3da.Text)
        Dim grosssal As Double = Val(txtp3gross.Text)
        If chck5percent4.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31268)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31276)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31284))
        If HRAconfirmation <= NumericConstants.GetValue(31292) Then
            HRAconfirmation = NumericConstants.GetValue(31300)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt4.Text = HRAamt
        txtHRAtaxable4.Text = DA - HRAamt

        PropagateFromSourceValueBoxOne()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow05 with its own constants; writes txtHRAexempt5 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow17(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtp4basic.Text)
        Dim DA As Double = Val(txtp4da.Text)
        Dim grosssal As Double = Val(txtp4gross.Text)
        If chck5percent5.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31308)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31316)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31324))
        If HRAconfirmation <= NumericConstants.GetValue(31332) Then
            HRAconfirmation = NumericConstants.GetValue(31340)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt5.Text = HRAamt
        txtHRAtaxable5.Text = DA - HRAamt

        PropagateFromValueBoxOne()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow06 with its own constants; writes txtHRAexempt6 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow18(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p1.Text)
        Dim DA As Double = Val(txtb10p1.Text)
        Dim grosssal As Double = Val(txtb18p1.Text)
        If chck5percent6.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31348)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31356)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31364))
        If HRAconfirmation <= NumericConstants.GetValue(31372) Then
            HRAconfirmation = NumericConstants.GetValue(31380)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt6.Text = HRAamt
        txtHRAtaxable6.Text = DA - HRAamt


        PropagateFromValueBoxTwo()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow07 with its own constants; writes txtHRAexempt7 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow19(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb18basic.Text)
        Dim DA As Double = Val(txtb10da1.Text)
        Dim grosssal As Double = Val(txtb18grosssal.Text)
        If chck6percent7.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31388)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31396)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31404))
        If HRAconfirmation <= NumericConstants.GetValue(31412) Then
            HRAconfirmation = NumericConstants.GetValue(31420)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt7.Text = HRAamt
        txtHRAtaxable7.Text = DA - HRAamt

        PropagateFromValueBoxThree()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow08 with its own constants; writes txtHRAexempt8 and refreshes
    ''' column two.
    ''' </summary>
    Private Sub CalculateRow20(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p2.Text)
        Dim DA As Double = Val(txtb10p2.Text)
        Dim grosssal As Double = Val(txtb18p2.Text)
        If chck5percent8.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31428)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31436)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31444))
        If HRAconfirmation <= NumericConstants.GetValue(31452) Then
            HRAconfirmation = NumericConstants.GetValue(31460)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt8.Text = HRAamt
        txtHRAtaxable8.Text = DA - HRAamt
        NoOpHandlerOne()
        SumColumnTwoTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow09 with its own constants. From here to CalculateRow25 the
    ''' handlers refresh column three instead.
    ''' </summary>
    Private Sub CalculateRow21(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p3.Text)
        Dim DA As Double = Val(txtb10p3.Text)
        Dim grosssal As Double = Val(txtb18p3.Text)
        If chck6percent9.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31468)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31476)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31484))
        If HRAconfirmation <= NumericConstants.GetValue(31492) Then
            HRAconfirmation = NumericConstants.GetValue(31500)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt9.Text = HRAamt
        txtHRAtaxable9.Text = DA - HRAamt

        PropagateFromSourceValueBoxTwo()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow10 with its own constants; refreshes column three.
    ''' </summary>
    Private Sub CalculateRow22(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox26.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p4.Text)
        Dim DA As Double = Val(txtb10p4.Text)
        Dim grosssal As Double = Val(txtb18p4.Text)
        If chck6percent10.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31508)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31516)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31524))
        If HRAconfirmation <= NumericConstants.GetValue(31532) Then
            HRAconfirmation = NumericConstants.GetValue(31540)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt10.Text = HRAamt
        txtHRAtaxable10.Text = DA - HRAamt
        PropagateFromValueBoxFive()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow11 with its own constants; refreshes column three.
    ''' </summary>
    Private Sub CalculateRow23(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p5.Text)
        Dim DA As Double = Val(txtb10p5.Text)
        Dim grosssal As Double = Val(txtb18p5.Text)
        If chck6percent11.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31548)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31556)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31564))
        If HRAconfirmation <= NumericConstants.GetValue(31572) Then
            HRAconfirmation = NumericConstants.GetValue(31580)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt11.Text = HRAamt
        txtHRAtaxable11.Text = DA - HRAamt
        PropagateFromValueBoxSix()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Same boxes as CalculateRow12 with its own constants; refreshes column three.
    ''' </summary>
    Private Sub CalculateRow24(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtb5p6.Text)
        Dim DA As Double = Val(txtb10p6.Text)
        Dim grosssal As Double = Val(txtb18p6.Text)
        If chck6percent12.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31588)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31596)
        End If
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31604))
        If HRAconfirmation <= NumericConstants.GetValue(31612) Then
            HRAconfirmation = NumericConstants.GetValue(31620)
        End If
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt12.Text = HRAamt
        txtHRAtaxable12.Text = DA - HRAamt
        PropagateFromValueBoxSeven()
        SumColumnThreeTotal()
    End Sub

    ''' <summary>
    ''' Third handler on the row-one boxes, after CalculateRow01 and CalculateRow13. Each uses its
    ''' own constants and a different column total, so the exempt box shows only the last one run.
    ''' </summary>
    Private Sub CalculateRow25(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged
        Dim HRA As Double
        Dim HRAconfirmation As Double
        Dim basic As Double = Val(txtbasic.Text)
        Dim DA As Double = Val(txtDA.Text)
        Dim grosssal As Double = Val(txtgross.Text)
        If chck5percent.Checked = True Then
            'this is for HRA Calculation if employee office is in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31628)
        Else
            'this is for HRA Calculation if employeeoffice is not in metro city
            HRA = Math.Round(basic) * NumericConstants.GetValue(31636)
        End If
        ' As in the other rows, the product is rounded here while HRA above rounds basic first.
        ' The two can differ when basic has a fraction.
        HRAconfirmation = grosssal - Math.Round(basic * NumericConstants.GetValue(31644))
        ' Equality with the threshold also triggers the replacement.
        If HRAconfirmation <= NumericConstants.GetValue(31652) Then
            HRAconfirmation = NumericConstants.GetValue(31660)
        End If
        ' Least of HRA, the floored figure and DA; 2500, 1800 and 2000 give 1800.
        Dim HRAamt As Double = Math.Min(Math.Min(HRA, HRAconfirmation), DA)
        txtHRAexempt1.Text = HRAamt
        txtHRAtaxable1.Text = DA - HRAamt
        PropagateFromValueBoxEight()
        SumColumnThreeTotal()
    End Sub

End Class
End Namespace
