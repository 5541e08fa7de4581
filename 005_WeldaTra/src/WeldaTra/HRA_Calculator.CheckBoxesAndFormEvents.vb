' Recomputes one row of a table of monthly HRA figures whenever that row's check box changes, and
' also handles form load, a close button and a close key. Each of nine handlers reads five text
' boxes for one month and works out two figures. The first is the rounded basic amount times one
' of two constants, chosen by the check box. The second is the third input less a rounded fraction
' of the basic, raised to a constant when it falls to or below a threshold. The smallest of these
' two figures and the rent is written back into the row, and each handler then calls a routine
' specific to its row.
Imports Support

Namespace WeldaTra
Partial Public Class HRA_Calculator
    Inherits Form

    ''' <summary>
    ''' Handles the row whose controls end in Jan15; the other handlers repeat these steps on their
    ''' own controls with their own constants, so a change to the formula must be made in all nine
    ''' alike.
    ''' </summary>
    Private Sub CalculateFirstRow(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        ' Val reads only the leading number of the text, so a blank box gives 0 and "12abc" gives
        ' 12; malformed input turns into numbers instead of raising an error.
        Salary_basic = Val(TextBox_Basic_Jan15.Text)
        ActualRent = Val(TextBox_ActualRent_Jan15.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_Jan15.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_Jan15.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_Jan15.Text)

        ' The check box state only chooses which constant multiplies the basic. Both branches
        ' round the basic first, and Math.Round rounds halves to even, so 10000.5 becomes 10000
        ' before the multiply.
        If CheckBox4.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33556)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33564)
        End If

        ' This rounds the product of the basic and a constant on its own, then subtracts it from
        ' the third input, so the rounding here is independent of the rounding in the branch
        ' above.
        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33572))
        ' A difference at or below the threshold constant is replaced by another constant, which
        ' keeps low or negative differences from driving the minimum below.
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33580) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33588)
        End If

        ' Takes the least of three values. For example, HRA_0x 5000, adjusted figure 3000 and rent
        ' 4000 give 3000, and the paid-by-school box then shows 4000 - 3000 = 1000. A blank rent
        ' box reads as 0, so the result is then at most 0.
        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        ' Assigning a Double to Text converts it implicitly, using the current culture's number
        ' format; Val accepts only a period as the decimal point when these boxes are read again,
        ' so "12,5" would read as 12.
        TextBox_HRA_40_or_85_Jan15.Text = HRA_85or40x
        ' Computed from the freshly taken minimum, not from the allowance box's earlier contents.
        TextBox_PaidBySchool_Jan15.Text = ActualRent - HRA_85or40x
        ' Runs only after both output boxes have been written; each row calls its own follow-up
        ' routine, so moving a call to another handler changes which row's routine runs.
        ApplyGroup4Checks()
    End Sub

    ''' <summary>
    ''' Same calculation as the Jan15 row, applied to the Dec14 controls with a separate set of
    ''' constants.
    ''' </summary>
    Private Sub CalculateSecondRow(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_Dec14.Text)
        ActualRent = Val(TextBox_ActualRent_Dec14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_Dec14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_Dec14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_Dec14.Text)

        ' CheckBox5 decides which of the two constants multiplies this row's rounded basic.
        If CheckBox5.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33596)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33604)
        End If

        ' Like the other rows, the deduction is rounded before it is subtracted from the third
        ' input.
        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33612))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33620) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33628)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_Dec14.Text = HRA_85or40x
        TextBox_PaidBySchool_Dec14.Text = ActualRent - HRA_85or40x
        ApplyGroup5Checks()
    End Sub

    ''' <summary>
    ''' Same calculation, applied to the Nov14 controls and ending with ApplyGroup6Checks.
    ''' </summary>
    Private Sub CalculateThirdRow(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_Nov14.Text)
        ActualRent = Val(TextBox_ActualRent_Nov14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_Nov14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_Nov14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_Nov14.Text)

        If CheckBox6.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33636)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33644)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33652))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33660) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33668)
        End If

        ' With a rent larger than both computed figures, the rent drops out and the smaller
        ' computed figure is shown.
        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_Nov14.Text = HRA_85or40x
        TextBox_PaidBySchool_Nov14.Text = ActualRent - HRA_85or40x
        ApplyGroup6Checks()
    End Sub

    ''' <summary>
    ''' Same calculation, applied to the Aug14 controls; the check box, constants and follow-up
    ''' routine all belong to this row.
    ''' </summary>
    Private Sub CalculateFourthRow(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_Aug14.Text)
        ActualRent = Val(TextBox_ActualRent_Aug14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_Aug14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_Aug14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_Aug14.Text)

        If CheckBox7.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33676)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33684)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33692))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33700) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33708)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_Aug14.Text = HRA_85or40x
        ' The paid box can go negative only if the minimum exceeds the rent, which the Math.Min
        ' above prevents.
        TextBox_PaidBySchool_Aug14.Text = ActualRent - HRA_85or40x
        ApplyGroup7Checks()
    End Sub

    ''' <summary>
    ''' Same calculation, applied to the July14 controls and ending with ApplyGroup8Checks.
    ''' </summary>
    Private Sub CalculateFifthRow(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_July14.Text)
        ActualRent = Val(TextBox_ActualRent_July14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_July14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_July14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_July14.Text)

        If CheckBox8.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33716)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33724)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33732))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33740) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33748)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_July14.Text = HRA_85or40x
        TextBox_PaidBySchool_July14.Text = ActualRent - HRA_85or40x
        ApplyGroup8Checks()
    End Sub

    ''' <summary>
    ''' Same calculation, applied to the June14 controls and ending with ApplyGroup9Checks.
    ''' </summary>
    Private Sub CalculateSixthRow(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_June14.Text)
        ActualRent = Val(TextBox_ActualRent_June14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_June14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_June14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_June14.Text)

        If CheckBox9.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33756)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33764)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33772))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33780) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33788)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_June14.Text = HRA_85or40x
        TextBox_PaidBySchool_June14.Text = ActualRent - HRA_85or40x
        ApplyGroup9Checks()
    End Sub

    ''' <summary>
    ''' Same calculation, applied to the May14 controls and ending with ApplyGroup10Checks.
    ''' </summary>
    Private Sub CalculateSeventhRow(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_May14.Text)
        ActualRent = Val(TextBox_ActualRent_May14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_May14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_May14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_May14.Text)

        If CheckBox10.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33796)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33804)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33812))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33820) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33828)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_May14.Text = HRA_85or40x
        TextBox_PaidBySchool_May14.Text = ActualRent - HRA_85or40x
        ApplyGroup10Checks()
    End Sub

    ''' <summary>
    ''' This row reads and writes the numbered boxes TextBox11, TextBox23, TextBox35, TextBox47 and
    ''' TextBox59, which play the roles that the basic, rent, third-input, allowance and paid boxes
    ''' play in the other rows.
    ''' </summary>
    Private Sub CalculateEighthRow(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        ' The spacing of 12 between the box numbers matches the order basic, rent, third input,
        ' allowance, paid used in every other row.
        Salary_basic = Val(TextBox11.Text)
        ActualRent = Val(TextBox23.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox35.Text)
        HRA_85or40x = Val(TextBox47.Text)
        PaidBySchool = Val(TextBox59.Text)

        If CheckBox11.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33836)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33844)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33852))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33860) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33868)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        ' Only TextBox47 and TextBox59 are overwritten; the three input boxes are left as typed.
        TextBox47.Text = HRA_85or40x
        TextBox59.Text = ActualRent - HRA_85or40x
        ApplyGroup11Checks()
    End Sub

    ''' <summary>
    ''' Same calculation, applied to the Mar14 controls; this is the only row that ends with
    ''' ReadFinalCheckbox instead of an ApplyGroup routine.
    ''' </summary>
    Private Sub CalculateNinthRow(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
        Dim HRA_0x As Double
        Dim HRA_85or40x As Double
        Dim Salary_basic As Double
        Dim ActualRent As Double
        Dim HRA_Less_RentPaidLess10xofBasic As Double
        Dim BasicSalaryTimesSubscribeEPF As Double
        Dim PaidBySchool As Double

        Salary_basic = Val(TextBox_Basic_Mar14.Text)
        ActualRent = Val(TextBox_ActualRent_Mar14.Text)
        HRA_Less_RentPaidLess10xofBasic = Val(TextBox_HRA_Less_10ofBasic_Mar14.Text)
        HRA_85or40x = Val(TextBox_HRA_40_or_85_Mar14.Text)
        PaidBySchool = Val(TextBox_PaidBySchool_Mar14.Text)

        If CheckBox12.Checked = True Then
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33876)
        Else
            HRA_0x = Math.Round(Salary_basic) * NumericConstants.GetDouble(33884)
        End If

        BasicSalaryTimesSubscribeEPF = HRA_Less_RentPaidLess10xofBasic - Math.Round(Salary_basic * NumericConstants.GetDouble(33892))
        If BasicSalaryTimesSubscribeEPF <= NumericConstants.GetDouble(33900) Then
            BasicSalaryTimesSubscribeEPF = NumericConstants.GetDouble(33908)
        End If

        HRA_85or40x = Math.Min(Math.Min(HRA_0x, BasicSalaryTimesSubscribeEPF), ActualRent)
        TextBox_HRA_40_or_85_Mar14.Text = HRA_85or40x
        TextBox_PaidBySchool_Mar14.Text = ActualRent - HRA_85or40x
        ' Runs after this row's two output boxes are updated, as the follow-up calls do in the
        ' other rows.
        ReadFinalCheckbox()
    End Sub

    ''' <summary>
    ''' The form raises KeyDown for keys pressed while a child control has focus only when its
    ''' KeyPreview property is enabled; otherwise this fires only when the form itself holds focus.
    ''' </summary>
    Private Sub HandleKeyDownClose(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The key code is compared with an integer constant, so only that single key closes the
        ' form, whatever modifier keys are held.
        If e.KeyCode = NumericConstants.GetInteger(33916) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on the form's Load event, not on a click, so the theme is in
    ''' place before the form is first shown.
    ''' </summary>
    Private Sub ApplyThemeOnClick(sender As Object, e As EventArgs) Handles MyBase.Load
        ' AppState.gThemeOption is cast with CType to Theme.ThemeOptions; a value outside that
        ' enumeration still converts and is passed on unchanged.
        AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(AppState.gThemeOption, Theme.ThemeOptions))
    End Sub

    ''' <summary>
    ''' Closes the form the same way as the key handler, without recalculating or saving any row.
    ''' </summary>
    Private Sub CloseOnClick(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
End Namespace
