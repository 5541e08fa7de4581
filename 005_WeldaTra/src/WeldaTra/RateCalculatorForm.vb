' A loan instalment calculator form that reads principal, rate and tenure from text boxes and
' shows a rounded payment. Calculate runs on Button1 and turns the frequency chosen in ComboBox1
' into a per-period rate. Changing the frequency clears the previous result. Escape or Button2
' closes the form, and loading it applies the shared theme.
Imports Support

Namespace WeldaTra
Public Class RateCalculatorForm
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
        ' Enter fires each time focus moves into the group, so monthly is set only when no
        ' frequency has been chosen yet.
        If ComboBox1.SelectedIndex = -1 Then ComboBox1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Computes payment = principal / (v + v^2 + ... + v^n), where v = 1/(1+r), r is the rate
    ''' divided by periods per year, and n is Tenure. For example, P=1000, rate 0.12, monthly,
    ''' Tenure 2 gives r=0.01, a sum of 0.990099+0.980296=1.970395, and 507.51, shown as 508.
    ''' </summary>
    Private Sub Calculate()
        Dim Frequency As Integer
        Dim Itno As Object
        Dim PrincipalAmount, Tenure, RateOfInterest As Double
        Dim Frequency_Div As Double
        Dim CheckMonthly_Interest As Double
        Dim Int_Calculation As Double
        Dim Monthly_Emi_Calculation As Double
        Dim Sum_Int As Double
        ' Only emptiness is checked; non-numeric text passes and Val reads it as 0.
        If check_balnk_text() = True Then
            Itno = 1
            PrincipalAmount = Val(TextBox1.Text)
            Tenure = Val(TextBox3.Text)
            RateOfInterest = Val(TextBox2.Text)
            Frequency_Div = 0
            Int_Calculation = 1
            Monthly_Emi_Calculation = 0
            Sum_Int = 0
            ' Index 0 is monthly (divide by 12), 1 is divide by 4, 2 is divide by 2, and 3 is
            ' yearly. When no frequency is selected, no branch runs and TextBox4 is left
            ' unchanged.
            Frequency = ComboBox1.SelectedIndex
            If Frequency = 0 Then
                Frequency_Div = RateOfInterest / 12
                ' v is the discount factor for one period; the rate text is used as entered, not
                ' divided by 100.
                CheckMonthly_Interest = 1 / (1 + Frequency_Div)
                ' The loop runs Tenure times, so Tenure is a count of periods at the chosen
                ' frequency, and each pass adds the next power of v.
                For Itno = 0 To Tenure - 1 Step 1
                    Int_Calculation = CheckMonthly_Interest * Int_Calculation
                    Sum_Int = Val(Sum_Int) + Val(Int_Calculation)
                Next
                ' A Tenure of 0 or less leaves Sum_Int at 0, so the Double division gives Infinity
                ' or NaN rather than an exception.
                Monthly_Emi_Calculation = Val(PrincipalAmount) / Sum_Int
                TextBox4.Text = Math.Round(Monthly_Emi_Calculation)
            ElseIf Frequency = 1 Then
                Frequency_Div = RateOfInterest / 4
                CheckMonthly_Interest = 1 / (1 + Frequency_Div)
                For Itno = 0 To Tenure - 1 Step 1
                    Int_Calculation = CheckMonthly_Interest * Int_Calculation
                    Sum_Int = Val(Sum_Int) + Val(Int_Calculation)
                Next
                Monthly_Emi_Calculation = Val(PrincipalAmount) / Sum_Int
                TextBox4.Text = Math.Round(Monthly_Emi_Calculation)
            ElseIf Frequency = 2 Then
                Frequency_Div = RateOfInterest / 2
                CheckMonthly_Interest = 1 / (1 + Frequency_Div)
                For Itno = 0 To Tenure - 1 Step 1
                    Int_Calculation = CheckMonthly_Interest * Int_Calculation
                    Sum_Int = Val(Sum_Int) + Val(Int_Calculation)
                Next
                Monthly_Emi_Calculation = Val(PrincipalAmount) / Sum_Int
                TextBox4.Text = Math.Round(Monthly_Emi_Calculation)
            ElseIf Frequency = 3 Then
                Frequency_Div = RateOfInterest / 1
                CheckMonthly_Interest = 1 / (1 + Frequency_Div)
                For Itno = 0 To Tenure - 1 Step 1
                    Int_Calculation = CheckMonthly_Interest * Int_Calculation
                    Sum_Int = Val(Sum_Int) + Val(Int_Calculation)
                Next
                Monthly_Emi_Calculation = Val(PrincipalAmount) / Sum_Int
                TextBox4.Text = Math.Round(Monthly_Emi_Calculation)
            End If
        Else
            MsgBox("Please Insert Value In All Field", MsgBoxStyle.OkOnly, "   Calculator")
        End If
    End Sub
    ''' <summary>
    ''' The Integer return values convert to Boolean, so 0 means a field is empty and 1 means all
    ''' three are filled.
    ''' </summary>
    Private Function check_balnk_text() As Boolean
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then
            Return 0
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Clears the shown payment so it never pairs with a frequency it was not computed for.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox4.Text = ""
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Calculate()
    End Sub
    Private Sub RateCalculatorForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub RateCalculatorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored theme option is cast to the ThemeOptions enum before being applied to this
        ' form.
        AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(AppState.gThemeOption, Theme.ThemeOptions))
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
