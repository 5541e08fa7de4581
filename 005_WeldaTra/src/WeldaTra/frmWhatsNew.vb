' The main window after the licence (AppState.frmWhatsNew). The list forms return to it under the
' names AppState.frmOrgList, FrmCompany, frmMainService, AppState.WelcomeForm and frm_TDSSelection
' (Support/AppState.Forms.vb). One button per list, calculator and setup form: the window hides itself, opens
' the form, and is shown again when that form closes.
Namespace WeldaTra
Public Class frmWhatsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>Button caption and form class name (Namespace WeldaTra), in menu order.</summary>
    Public Shared ReadOnly MenuForms As String(,) = { _
        {"Tax", "frm_OrgListTax"}, {"TDS", "frm_TDSCompanyList"}, {"DVAT", "frm_OrgListDVAT"}, _
        {"MVAT", "frm_OrgListMVAT"}, {"Service Tax", "frm_OrgListServiceTax"}, _
        {"HRA Calculator", "HRA_Calculator"}, {"Rate Calculator", "RateCalculatorForm"}, _
        {"Calculator", "frmCalculator"}, {"Conversion", "ConversionForm"}, _
        {"Instalments", "Frm_GetNoInstallment"}, {"VAT Setting", "frm_VAT_Setting"}, _
        {"Clients", "frm_Clients"}, {"Connection Info", "frm_Database_Setup"}, {"Drive", "Frm_DriveList"}, _
        {"Export / Import", "frmExportImport"}, {"Links", "frm_Links"}, _
        {"Installation Type", "Frm_SoftwareSetup"}, {"Registration Notice", "Frm_NotifyRegistration"}, _
        {"Banner", "frm_PopUp"}}

    Public Sub New()
        Me.Text = "WeldaTra"
        Me.StartPosition = FormStartPosition.CenterScreen
        Dim panel As New FlowLayoutPanel
        panel.Dock = DockStyle.Fill
        panel.FlowDirection = FlowDirection.TopDown
        For i As Integer = 0 To MenuForms.GetUpperBound(0)
            Dim btn As New Button
            btn.Name = "btn_" & MenuForms(i, 1)
            btn.Text = MenuForms(i, 0)
            btn.Tag = MenuForms(i, 1)
            btn.Width = 160
            AddHandler btn.Click, AddressOf MenuButton_Click
            panel.Controls.Add(btn)
        Next
        Me.Controls.Add(panel)
        Me.ClientSize = New Size(180, 30 * (MenuForms.GetUpperBound(0) + 1) + 10)
    End Sub

    Private Sub MenuButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        OpenForm(CStr(CType(sender, Control).Tag))
    End Sub

    ''' <summary>Opens the named form and hides this window until it closes; returns the form.</summary>
    Public Function OpenForm(ByVal formName As String) As Form
        Dim t As Type = GetType(frmWhatsNew).Assembly.GetType("WeldaTra." & formName)
        If t Is Nothing Then
            MsgBox(formName & " is not part of this build.", MsgBoxStyle.Exclamation, Me.Text)
            Return Nothing
        End If
        Dim frm As Form = CType(Activator.CreateInstance(t), Form)
        AddHandler frm.FormClosed, AddressOf ChildClosed
        If Me.Modal Then
            ' Hiding a modal window would end its ShowDialog (frmSplash), so it stays behind the form.
            frm.Show(Me)
        Else
            Me.Hide()
            frm.Show()
        End If
        Return frm
    End Function

    Private Sub ChildClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        If Not Me.IsDisposed Then Me.Show()
    End Sub
End Class
End Namespace
