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
    ''' Recalculates the first month each time its box changes, so it runs on every keystroke. Val
    ''' gives 0 for blank or non-numeric text, so an empty field counts as zero rather than failing.
    ''' </summary>
    Private Sub RecalculateFirstRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim Number1 As Double
        Dim Number4 As Double
        Dim Number5 As Double
        Dim Number6 As Double
        Dim Number20 As Double
        Dim Number40 As Double
        Dim Number60 As Double

        ' Val stops at the first character it cannot parse, so "12,000" reads as 12.
        Number1 = Val(InstanceHolder040.GetControl(Me).Text)
        Number4 = Val(InstanceHolder064.GetControl(Me).Text)
        Number20 = Val(InstanceHolder328.GetControl(Me).Text)
        Number40 = Val(Slot24.GetControl(Me).Text)
        Number60 = Val(SingletonHolder173.GetControl(Me).Text)

        ' The checkbox picks which of the two city-type rates applies to salary.
        If InstanceHolder263.GetCheckBox(Me).Checked = True Then
            ' Salary is rounded before the rate is applied. Math.Round rounds halves to even, so
            ' 2.5 becomes 2 and 3.5 becomes 4.
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30508)
        Else
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30516)
        End If

        ' Here the product is rounded instead, after multiplying. Keep the two rounding orders as
        ' they are, or results shift by a unit.
        Number5 = Number20 - Math.Round(Number1 * NumericConstants.GetValue(30524))
        ' Rent left over at or below this threshold is replaced by a fixed value, so this
        ' candidate never falls below it.
        If Number5 <= NumericConstants.GetValue(30532) Then
            Number5 = NumericConstants.GetValue(30540)
        End If
        ' The exempt amount is the smallest of the three candidates. For example, 12000, 9000 and
        ' 10000 give 9000. Assigning a Double to Text formats it with the current culture.
        Number40 = Math.Min(Math.Min(Number6, Number5), Number4)
        Slot24.GetControl(Me).Text = Number40
        ' Number40 now holds the exempt amount just written to that box.
        SingletonHolder173.GetControl(Me).Text = Number4 - Number40
        ' The later months are updated before the column total is summed, so the sum includes
        ' them.
        CopyMasterToAll()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Same calculation for the second month. It reads its own controls and constants and copies
    ''' onward from this row.
    ''' </summary>
    Private Sub RecalculateSecondRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim Number1 As Double
        Dim Number4 As Double
        Dim Number5 As Double
        Dim Number6 As Double
        Dim Number20 As Double
        Dim Number40 As Double
        Dim Number60 As Double

        Number1 = Val(SingletonHolder2322.GetControl(Me).Text)
        Number4 = Val(InstanceHolder160.GetControl(Me).Text)
        Number20 = Val(InstanceHolder184.GetControl(Me).Text)
        Number40 = Val(InstanceHolder095.GetControl(Me).Text)
        Number60 = Val(InstanceHolder359.GetControl(Me).Text)

        If InstanceHolder405.GetCheckBox(Me).Checked = True Then
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30548)
        Else
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30556)
        End If

        Number5 = Number20 - Math.Round(Number1 * NumericConstants.GetValue(30564))
        If Number5 <= NumericConstants.GetValue(30572) Then
            Number5 = NumericConstants.GetValue(30580)
        End If
        Number40 = Math.Min(Math.Min(Number6, Number5), Number4)
        InstanceHolder095.GetControl(Me).Text = Number40
        InstanceHolder359.GetControl(Me).Text = Number4 - Number40
        CopyFirstToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Same calculation for the third month. Each row has its own constants, so changing one
    ''' month's rate does not change the others.
    ''' </summary>
    Private Sub RecalculateThirdRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim Number1 As Double
        Dim Number4 As Double
        Dim Number5 As Double
        Dim Number6 As Double
        Dim Number20 As Double
        Dim Number40 As Double
        Dim Number60 As Double

        Number1 = Val(SingletonHolder094.GetControl(Me).Text)
        Number4 = Val(SingletonHolder059.GetControl(Me).Text)
        Number20 = Val(InstanceHolder376.GetControl(Me).Text)
        Number40 = Val(SingletonHolder2584.GetControl(Me).Text)
        Number60 = Val(InstanceHolder119.GetControl(Me).Text)

        If SingletonHolder135.GetCheckBox(Me).Checked = True Then
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30588)
        Else
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30596)
        End If

        Number5 = Number20 - Math.Round(Number1 * NumericConstants.GetValue(30604))
        If Number5 <= NumericConstants.GetValue(30612) Then
            Number5 = NumericConstants.GetValue(30620)
        End If
        Number40 = Math.Min(Math.Min(Number6, Number5), Number4)
        SingletonHolder2584.GetControl(Me).Text = Number40
        InstanceHolder119.GetControl(Me).Text = Number4 - Number40
        CopySecondToRest()
        SumColumnOneTotal()
    End Sub

    ''' <summary>
    ''' Same calculation for the fourth month. The copy step after it covers only the months that
    ''' follow this one.
    ''' </summary>
    Private Sub RecalculateFourthRow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim Number1 As Double
        Dim Number4 As Double
        Dim Number5 As Double
        Dim Number6 As Double
        Dim Number20 As Double
        Dim Number40 As Double
        Dim Number60 As Double

        Number1 = Val(SingletonHolder3324.GetControl(Me).Text)
        Number4 = Val(InstanceHolder136.GetControl(Me).Text)
        Number20 = Val(SingletonHolder039.GetControl(Me).Text)
        Number40 = Val(ControlAccessor40.GetControl(Me).Text)
        Number60 = Val(InstanceHolder311.GetControl(Me).Text)

        If SingletonHolder1182.GetCheckBox(Me).Checked = True Then
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30628)
        Else
            Number6 = Math.Round(Number1) * NumericConstants.GetValue(30636)
        End If

        Number5 = Number20 - Math.Round(Number1 * NumericConstants.GetValue(30644))
        If Number5 <= NumericConstants.GetValue(30652) Then
            Number5 = NumericConstants.GetValue(30660)
        End If
        Number40 = Math.Min(Math.Min(Number6, Number5), Number4)
        ControlAccessor40.GetControl(Me).Text = Number40
        InstanceHolder311.GetControl(Me).Text = Number4 - Number40
        CopyThirdToRest()
        SumColumnOneTotal()
    End Sub

End Class
End Namespace
