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
        frm.KeyPreview = False
        frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
        frm.StartPosition = FormStartPosition.CenterScreen

        frm.txtData.Text = value
        Dim rslt As DialogResult = frm.ShowDialog()
        Return mesaj
    End Function

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Load is raised only before the first display. Because frm is reused and closing a modal
    ''' dialog only hides it, sayi1 and sayi2 are seeded from the starting amount on the first call
    ''' only.
    ''' </summary>
    Private Sub frmCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppUtils.DefaultTheme.ApplyTo(Me, CType(GetSetting("UseTheme"), Theme.ThemeOptions))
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

End Class
End Namespace
