Imports System.Windows.Forms
Imports Support

Namespace WeldaTra
Public Class frmCalculator

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region " Private Variables "

    Private sonuc As Boolean
    Private Shared msj As String
    Private aritmetikISlem As Boolean = False
    Private Shared mesaj As String
    Private sayi1 As Decimal
    Private sayi2 As Decimal
    Private Shared frm As frmCalculator
    Private Shared withoutFieldMode As Boolean = False
    ' The operator waiting for its second operand (ChrW(0) when none); Calculate applies it.
    Private pendingOperator As Char = ChrW(0)

#End Region


#Region " Public Functions "

    ''' <summary>
    ''' One shared instance serves every call. mesaj is shared and set only by Enter, so a dialog
    ''' closed another way returns what an earlier call left there.
    ''' </summary>
    Public Shared Function dispalyCal(ByVal msg As Char, Optional ByVal value As Decimal = 0, Optional ByVal withoutField As Boolean = False) As String
        ' Stored per call. It decides whether Delete or Space also closes the dialog.
        withoutFieldMode = withoutField

        If Not value = 0 Then frmCalculator.msj = msg

        ' The settings below are applied again on every call because the instance is reused.
        If frm Is Nothing Then
            frm = New frmCalculator
        End If
        frm.WindowState = FormWindowState.Normal
        frm.KeyPreview = True
        frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
        frm.StartPosition = FormStartPosition.CenterScreen

        frm.txtData.Text = value
        frm.sayi1 = Val(frm.txtData.Text)
        frm.sayi2 = frm.sayi1
        frm.ShowDialog()
        Return mesaj
    End Function

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Load is raised only before the first display. Because frm is reused and closing a modal
    ''' dialog only hides it, dispalyCal also seeds sayi1 and sayi2 from the starting amount on
    ''' every call.
    ''' </summary>
    Private Sub frmCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(AppState.gThemeOption, Theme.ThemeOptions))
        sayi1 = Val(txtData.Text)
        sayi2 = sayi1
    End Sub

    Private Sub frmCalculator_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.D0 OrElse e.KeyCode = Keys.NumPad0 Then
            frmCalculator_KeyDown("0"c)
        ElseIf e.KeyCode = Keys.D1 OrElse e.KeyCode = Keys.NumPad1 Then
            frmCalculator_KeyDown("1"c)
        ElseIf e.KeyCode = Keys.D2 OrElse e.KeyCode = Keys.NumPad2 Then
            frmCalculator_KeyDown("2"c)
        ElseIf e.KeyCode = Keys.D3 OrElse e.KeyCode = Keys.NumPad3 Then
            frmCalculator_KeyDown("3"c)
        ElseIf e.KeyCode = Keys.D4 OrElse e.KeyCode = Keys.NumPad4 Then
            frmCalculator_KeyDown("4"c)
        ElseIf e.KeyCode = Keys.D5 OrElse e.KeyCode = Keys.NumPad5 Then
            frmCalculator_KeyDown("5"c)
        ElseIf e.KeyCode = Keys.D6 OrElse e.KeyCode = Keys.NumPad6 Then
            frmCalculator_KeyDown("6"c)
        ElseIf e.KeyCode = Keys.D7 OrElse e.KeyCode = Keys.NumPad7 Then
            frmCalculator_KeyDown("7"c)
        ElseIf e.KeyCode = Keys.D8 OrElse e.KeyCode = Keys.NumPad8 Then
            frmCalculator_KeyDown("8"c)
        ElseIf e.KeyCode = Keys.D9 OrElse e.KeyCode = Keys.NumPad9 Then
            frmCalculator_KeyDown("9"c)
        ElseIf e.KeyCode = Keys.Decimal Or e.KeyCode = Keys.OemPeriod Then
            frmCalculator_KeyDown("."c)
        ElseIf e.KeyCode = Keys.Enter Then
            mesaj = sayi2

            Me.Text = "BrasaTia Calculator-Seçildiği için kapatıldı."
            Me.Close()
        ElseIf e.KeyCode = Keys.Add OrElse e.KeyCode = Keys.Oemplus OrElse e.Shift AndAlso e.KeyCode = Keys.Oemplus Then
            sonuc = True
            ' Each operator key passes sayi1 and the displayed value to Calculate, then resets the
            ' display to "0" for the next operand.
            Calculate(sayi1, Val(txtData.Text), "+"c)
            txtData.Text = "0"
            aritmetikISlem = False
        ElseIf e.KeyCode = Keys.Divide OrElse e.KeyCode = Keys.OemQuestion OrElse e.KeyCode = Keys.Oem2 Then
            sonuc = True
            'bölme
            Calculate(sayi1, Val(txtData.Text), "/"c)
            txtData.Text = "0"
            aritmetikISlem = False
        ElseIf e.KeyCode = Keys.Multiply OrElse e.KeyCode = Keys.Oem8 OrElse e.Shift AndAlso e.KeyCode = Keys.OemMinus Then
            sonuc = True
            'çarpı
            Calculate(sayi1, Val(txtData.Text), "*"c)
            txtData.Text = "0"
            aritmetikISlem = False
        ElseIf e.KeyCode = Keys.Subtract OrElse e.KeyCode = Keys.Tab Then
            sonuc = True
            'çıkartma
            Calculate(sayi1, Val(txtData.Text), "-"c)
            txtData.Text = "0"
            aritmetikISlem = False
        ElseIf e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Space Then
            Calculate(sayi1, Val(txtData.Text), "="c)
            If withoutFieldMode = False Then
                Me.Close()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            'back tuşuna basınca
            If txtData.Text.Length > 1 Then
                ' Drops the last character only when more than one is shown and the value is
                ' non-zero. For example, "125" becomes "12", while "7" and "0.0" both reset to
                ' "0".
                If (Val(txtData.Text) = 0) = False Then
                    txtData.Text = Microsoft.VisualBasic.Left$(txtData.Text, txtData.Text.Length - 1)
                    Exit Sub
                End If
            End If
            aritmetikISlem = False
            txtData.Text = "0"
        End If
    End Sub

#End Region

#Region " Keypad "

    ''' <summary>
    ''' The on-screen keys go through the same routine as the keyboard: each button stands for its
    ''' key; % has no key and goes straight to Calculate.
    ''' </summary>
    Private Sub Keypad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c0.Click, c1.Click, c2.Click, c3.Click, c4.Click, c5.Click, c6.Click, c7.Click, c8.Click, c9.Click, cDot.Click, cPlus.Click, cSub.Click, cMul.Click, cDiv.Click, cPer.Click
        Dim key As Keys
        If sender Is cPer Then
            Calculate(sayi1, Val(txtData.Text), "%"c)
            aritmetikISlem = False
            Exit Sub
        ElseIf sender Is cDot Then
            key = Keys.Decimal
        ElseIf sender Is cPlus Then
            key = Keys.Add
        ElseIf sender Is cSub Then
            key = Keys.Subtract
        ElseIf sender Is cMul Then
            key = Keys.Multiply
        ElseIf sender Is cDiv Then
            key = Keys.Divide
        Else
            key = Keys.D0 + CInt(CType(sender, Button).Text)
        End If
        frmCalculator_KeyDown(sender, New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Each call of dispalyCal starts afresh from the amount it shows (Load runs only before the
    ''' first display of the shared instance): no operator waiting, the next digit starts a new entry.
    ''' </summary>
    Private Sub frmCalculator_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        pendingOperator = ChrW(0)
        aritmetikISlem = False
        sayi1 = Val(txtData.Text)
        sayi2 = sayi1
    End Sub

    ''' <summary>
    ''' A digit or "." typed: a new entry starts after an operator or over "0"; one "." at most and
    ''' no more than MaxLength characters. sayi2 (what Enter returns) follows: the display itself,
    ''' or the waiting operator applied to sayi1 and the display.
    ''' </summary>
    Private Sub frmCalculator_KeyDown(ByVal key As Char)
        If aritmetikISlem = False OrElse txtData.Text = "0" Then
            txtData.Text = If(key = "."c, "0.", CStr(key))
            aritmetikISlem = True
        ElseIf key = "."c AndAlso txtData.Text.Contains(".") Then
            Exit Sub
        ElseIf txtData.Text.Length < txtData.MaxLength Then
            txtData.Text &= key
        End If
        sayi2 = Apply(sayi1, Val(txtData.Text))
    End Sub

    ''' <summary>
    ''' The waiting operator applied to a and b (b alone when none waits). Division by zero gives 0.
    ''' </summary>
    Private Function Apply(ByVal a As Decimal, ByVal b As Decimal) As Decimal
        Select Case pendingOperator
            Case "+"c
                Return a + b
            Case "-"c
                Return a - b
            Case "*"c
                Return a * b
            Case "/"c
                Return If(b = 0, 0D, a / b)
        End Select
        Return b
    End Function

    ''' <summary>
    ''' Pending-operator arithmetic: b is the displayed operand, a the running result. The waiting
    ''' operator (if any) is applied and the result goes to sayi1 and sayi2; "=" shows it and clears
    ''' the waiting operator, any other operator becomes the waiting one. "%" turns the display into
    ''' b percent of a (b / 100 with no operator waiting), for the next operator, "=" or Enter.
    ''' </summary>
    Private Sub Calculate(ByVal a As Decimal, ByVal b As Decimal, ByVal op As Char)
        If op = "%"c Then
            b = If(pendingOperator = ChrW(0), b / 100, a * b / 100)
            txtData.Text = b.ToString(Globalization.CultureInfo.InvariantCulture)
            sayi2 = Apply(a, b)
            Exit Sub
        End If
        Dim result As Decimal = Apply(a, b)
        sayi1 = result
        sayi2 = result
        If op = "="c Then
            txtData.Text = result.ToString(Globalization.CultureInfo.InvariantCulture)
            pendingOperator = ChrW(0)
            aritmetikISlem = False
        Else
            pendingOperator = op
        End If
    End Sub

#End Region

End Class
End Namespace
