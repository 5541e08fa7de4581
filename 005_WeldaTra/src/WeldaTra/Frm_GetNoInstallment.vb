' Estimates how long a loan takes to pay off. The button handler reads an amount, a per-period
' instalment and an interest rate, then repeatedly adds rounded interest to the running balance
' and subtracts the instalment until the balance is zero or below. Each period adds a fixed number
' of days chosen by the combo box. The day total goes to txt_noofinstallment, or 0 with a message
' when the instalment cannot cover the interest.
Option Strict Off
Option Explicit On
Namespace WeldaTra


Partial Public Class Frm_GetNoInstallment

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    Private Sub Frm_GetNoInstallment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_GetNoInstallment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Support.AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(Support.AppState.gThemeOption, Theme.ThemeOptions))
        ' Selecting index 0 on load means a period of 30 days per step is set before the first
        ' click.
        cmb_selectinstallment.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' The four blocks below repeat the same loop and differ only in the days added per step;
    ''' SelectedIndex has one value, so at most one block runs. When the amount is 0 or less, no
    ''' block writes a result and the old text stays.
    ''' </summary>
    Private Sub btn_get_of_instalment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_get_of_instalment.Click
        Dim newbalance_amt, amt, ins, amt_int, pre_amt, app_int As Double
        amt = 0
        ins = 0
        pre_amt = 0
        app_int = 0
        ' The text boxes are read with Val, so empty or non-numeric text counts as 0.
        ins = Val(txt_amount.Text)
        pre_amt = Val(txt_Instalment.Text)
        app_int = Val(txt_interestrate.Text)
        If cmb_selectinstallment.SelectedIndex = 0 Then
            If ins > 0 Then

                ' From here on, ins holds the running balance, so each pass charges interest on
                ' what is left after the previous instalment.
                newbalance_amt = ins
                While (newbalance_amt > 0)
                    If newbalance_amt > 0 Then
                        ' Math.Round with no mode rounds halves to even, so 2.5 becomes 2 and 3.5
                        ' becomes 4.
                        amt_int = Math.Round(Val(ins) * Val(app_int) / 100)
                        newbalance_amt = Val(ins) + amt_int - Val(pre_amt)
                        ' Stops when one period's interest eats the whole instalment, because the
                        ' balance would then never fall and the loop would not end. Example:
                        ' amount 1000, rate 10, instalment 100 gives interest 100, so the message
                        ' asks for at least 100 and 0 is shown. A zero instalment at rate 0 also
                        ' lands here.
                        If amt_int >= pre_amt Then
                            Dim result As MsgBoxResult = MsgBox("Given amount not sufficient to pay interest. Minimum Amount Should be " & amt_int, , "")
                            txt_noofinstallment.Text = 0
                            Exit Sub
                        Else
                            ins = newbalance_amt
                            ' amt totals days, not payments: 30 per period here, counting the
                            ' period that takes the balance to zero or below.
                            amt = amt + 30
                        End If
                    End If
                End While
                If amt > 0 Then
                    ' Example: amount 1000, instalment 300, rate 10, 30 days. The balances run
                    ' 800, 580, 338, 72, then -221, so 150 days are counted and shown. At
                    ' rate 0 the count is shown as is too.
                    If app_int = 0 Then
                        txt_noofinstallment.Text = amt
                    Else
                        txt_noofinstallment.Text = amt
                    End If
                Else
                    txt_noofinstallment.Text = 0
                End If
            End If
        End If
        ' Same loop with 7 days per period, so amount 1000, instalment 300 and rate 10 take five
        ' periods and show 35.
        If cmb_selectinstallment.SelectedIndex = 1 Then
            If ins > 0 Then

                newbalance_amt = ins
                While (newbalance_amt > 0)
                    If newbalance_amt > 0 Then
                        amt_int = Math.Round(Val(ins) * Val(app_int) / 100)
                        newbalance_amt = Val(ins) + amt_int - Val(pre_amt)
                        If amt_int >= pre_amt Then
                            Dim result As MsgBoxResult = MsgBox("Given amount not sufficient to pay interest. Minimum Amount Should be " & amt_int, , "")
                            txt_noofinstallment.Text = 0
                            Exit Sub
                        Else
                            ins = newbalance_amt
                            amt = amt + 7
                        End If
                    End If
                End While
                If amt > 0 Then
                    If app_int = 0 Then
                        txt_noofinstallment.Text = amt
                    Else
                        txt_noofinstallment.Text = amt
                    End If
                Else
                    txt_noofinstallment.Text = 0
                End If
            End If
        End If
        ' Same loop with 15 days per period; that case shows 75.
        If cmb_selectinstallment.SelectedIndex = 2 Then
            If ins > 0 Then

                newbalance_amt = ins
                While (newbalance_amt > 0)
                    If newbalance_amt > 0 Then
                        amt_int = Math.Round(Val(ins) * Val(app_int) / 100)
                        newbalance_amt = Val(ins) + amt_int - Val(pre_amt)
                        If amt_int >= pre_amt Then
                            MsgBox("Given amount not sufficient to pay interest. Minimum Amount Should be " & amt_int, , "")
                            txt_noofinstallment.Text = 0
                            Exit Sub
                        Else
                            ins = newbalance_amt
                            amt = amt + 15
                        End If
                    End If
                End While
                If amt > 0 Then
                    If app_int = 0 Then
                        txt_noofinstallment.Text = amt
                    Else
                        txt_noofinstallment.Text = amt
                    End If
                Else
                    txt_noofinstallment.Text = 0
                End If
            End If
        End If
        ' Index 3 adds 30 days per period, as index 0 does, so both give the same count.
        If cmb_selectinstallment.SelectedIndex = 3 Then
            If ins > 0 Then

                newbalance_amt = ins
                While (newbalance_amt > 0)
                    If newbalance_amt > 0 Then
                        amt_int = Math.Round(Val(ins) * Val(app_int) / 100)
                        newbalance_amt = Val(ins) + amt_int - Val(pre_amt)
                        If amt_int >= pre_amt Then
                            Dim result As MsgBoxResult = MsgBox("Given amount not sufficient to pay interest. Minimum Amount Should be " & amt_int, , "")
                            txt_noofinstallment.Text = 0
                            Exit Sub
                        Else
                            ins = newbalance_amt
                            amt = amt + 30
                        End If
                    End If
                End While
                If amt > 0 Then
                    If app_int = 0 Then
                        txt_noofinstallment.Text = amt
                    Else
                        txt_noofinstallment.Text = amt
                    End If
                Else
                    txt_noofinstallment.Text = 0
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Closes the form without writing any field, as Escape does.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click

        Me.Close()
    End Sub
End Class
End Namespace
