' Lists the organisations from the Organisation table in a list view and hands the chosen one, or
' a new one, to a Modify.Exe kept under the current organisation's Backup folder. On load, the
' global pop-up flag picks the loader: fillcombo reads through a master connection,
' LoadLvw_OrgList through a company data set, and both fill the same five columns with alternate
' row shading. The select button and a double-click on the list both build the same command line
' from the selected row's name column, launch it without waiting and return to the shared
' organisation list form. When Modify.Exe is missing, adding a company falls back to picking an
' HRIS .mdb file, storing its path and rerunning the load handler.
Imports System.IO
Imports System.Data.OleDb
Imports DBConnect
Imports Support

Namespace WeldaTra
Public Class frm_OrgListDVAT


    Dim param(0 To 64, 0 To 68) As String
    Dim rs As ResizeControls = New ResizeControls
    ''' <summary>
    ''' Shown when Select is pressed with nothing selected, and closed again when the form closes.
    ''' </summary>
    Dim objBaloon As CBalloonToolTip = New CBalloonToolTip


    ''' <summary>
    ''' Every close of this form, whether by Cancel, Escape or launching the editor, passes through
    ''' here and brings the shared organisation list form back into view.
    ''' </summary>
    Private Sub frm_OrgListDVAT_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AppUtils.CloseBalloon(objBaloon)
        AppState.frmOrgList.Show()
    End Sub
    Private Sub frm_OrgListDVAT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape works whichever control has focus, because Load turns on KeyPreview.
        If e.KeyCode = Keys.Escape Then
            AppState.frmOrgList.Show()
            Me.Close()
        End If
    End Sub
    Private Sub frm_OrgListDVAT_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try


            rs.ReadPositions(Me)
            rs.SetPositions(Me)
            AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(AppState.gThemeOption, Theme.ThemeOptions))
            AppUtils.InitForm(Me)
            Me.KeyPreview = True

            ' With no current organisation neither loader runs, so the list stays empty and the
            ' check below hides the new-company button.
            If AppState.gCompanyname = "" Then
                lbl_DVATLocation.Text = "Current Organization Name Is Not Defined."
            Else
                lbl_DVATLocation.Text = "Current Organization : " & AppState.gCompanyname
                AppState.writeErrorLog("gConStr : " & CStr(AppSettings.UseTrialMode))
                ' The pop-up flag only chooses the data source; both loaders produce identical
                ' rows.
                If AppState.gblnIsPopUp = False Then
                    FolderExists(AppState.gCompanyname & "\Backup", "<backup folder>", "<backup file>", "<master connection string>")
                    fillcombo()
                Else
                    AppSettings.fillOrg()
                    AppSettings.LoadConnection()
                    LoadLvw_OrgList()

                End If

            End If

            ' A load that leaves the list empty hides the new-company button. This includes a load
            ' whose query failed inside a loader, since each loader catches and logs its own
            ' errors.
            If Me.LVW_CompanyList.Items.Count <= 0 Then
                Me.btn_NewCompany.Visible = False
            End If
        Catch ex As Exception
            ' Errors are only logged, and the form still opens with whatever had been loaded.
            AppState.writeErrorLog("load: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the organisations through DatabaseTransaction. Items are cleared only when a table
    ''' comes back, so a result with no tables leaves the previous rows in place and hides the
    ''' new-company button.
    ''' </summary>
    Private Sub LoadLvw_OrgList()
        Try


            Dim dsOrg As New DataSet
            Dim objDB As New DatabaseTransaction.DataBaseObject

            dsOrg = objDB.getDataSet("Select OrgCode as 'Company Code',OrgName As 'Company Name', Add As Address,Email,PhoneNo As 'Phone No' from Organisation", False, "<company connection string>")

            If dsOrg.Tables.Count > 0 Then
                Me.LVW_CompanyList.Items.Clear()
                Dim intCounter As Integer = 0
                For Each row As DataRow In dsOrg.Tables(0).Rows
                    Dim lvw As ListViewItem
                    lvw = Me.LVW_CompanyList.Items.Add(AppUtils.checkNull(row("Company Code")))
                    lvw.SubItems.Add(AppUtils.checkNull(row("Company Name")))
                    lvw.SubItems.Add(AppUtils.checkNull(row("Address")))
                    lvw.SubItems.Add(AppUtils.checkNull(row("Email")))
                    lvw.SubItems.Add(AppUtils.checkNull(row("Phone No")))

                    ' Even counter values are shaded light green. With five companies, the first,
                    ' third and fifth rows are shaded and the second and fourth keep the default
                    ' colour.
                    If intCounter Mod 2 = 0 Then
                        lvw.BackColor = Color.FromArgb(221, 239, 228)
                    End If
                    intCounter = intCounter + 1
                Next
            Else
                btn_NewCompany.Visible = False
            End If
        Catch ex As Exception
            AppState.writeErrorLog("LoadLvw_OrgList: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the same list as LoadLvw_OrgList, but opens, queries and closes a connection through
    ''' DALC itself.
    ''' </summary>
    Sub fillcombo()
        Try
            Dim cn As DALC.ConClass = DALC.OpenConnectionMstr("<master connection string>")
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand

            cmd.CommandText = "SELECT OrgCode as 'Company Code',OrgName As 'Company Name', Add As Address,Email,PhoneNo As 'Phone No' from Organisation"
            ' A timeout of zero lets the OleDb command wait indefinitely.
            cmd.CommandTimeout = 0
            cmd.CommandType = CommandType.Text

            DALC.OpenConnection(cn)
            ' If the connection is not established, the list is left unchanged and nothing is
            ' logged.
            If DALC.IsConnected(cn) = True Then
              Try
                Dim dsOrg As New DataSet
                dsOrg = DALC.FillDSUsingSP(cn, cmd)
                If dsOrg.Tables.Count > 0 Then
                    Me.LVW_CompanyList.Items.Clear()
                    Dim intCounter As Integer = 0
                    For Each row As DataRow In dsOrg.Tables(0).Rows
                        Dim lvw As ListViewItem
                        lvw = Me.LVW_CompanyList.Items.Add(AppUtils.checkNull(row("Company Code")))

                        lvw.SubItems.Add(AppUtils.checkNull(row("Company Name")))
                        lvw.SubItems.Add(AppUtils.checkNull(row("Address")))
                        lvw.SubItems.Add(AppUtils.checkNull(row("Email")))
                        lvw.SubItems.Add(AppUtils.checkNull(row("Phone No")))
                        If intCounter Mod 2 = 0 Then
                            lvw.BackColor = Color.FromArgb(221, 239, 228)
                        End If
                        intCounter = intCounter + 1
                    Next
                Else
                    btn_NewCompany.Visible = False
                End If
              Finally
                ' The connection is closed even when filling throws; the outer Catch then logs the
                ' error.
                DALC.CloseConnection(cn)
              End Try
            End If
        Catch ex As Exception
            AppState.writeErrorLog("fillcombo: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the path only when the dialog is confirmed, the file exists and its trimmed,
    ''' lower-cased base name is "hris". For example, D:\Data\HRIS.mdb passes, while
    ''' D:\Data\HRIS2.mdb gives an empty string. Any other outcome, including an exception, also
    ''' gives an empty string.
    ''' </summary>
    Private Function ChooseFileDialog(ByVal ofdialog As OpenFileDialog) As String

        Try
            ofdialog.Title = "Choose HRIS Database Path ..."
            ofdialog.Filter = "Files (.mdb)|*.mdb*"
            ofdialog.FileName = "HRIS"
            If ofdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                If File.Exists(ofdialog.FileName) Then
                    If Path.GetFileNameWithoutExtension(ofdialog.FileName).ToLower.Trim = "hris" Then
                        Return ofdialog.FileName
                    End If
                End If
            End If
        Catch ex As Exception
            AppState.writeErrorLog("ChooseFileDialog: " & ex.Message)
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Runs on a double-click of the list and needs a current organisation. If no row is selected,
    ''' Item(0) throws, and the error is only logged.
    ''' </summary>
    Private Sub btn_EditCompany_Click(sender As Object, e As System.EventArgs) Handles LVW_CompanyList.DoubleClick
        Dim cmd As String = ""
        Try
            If AppState.gCompanyname = "" Then
                lbl_DVATLocation.Text = "Current Organization Name Is Not Defined."
                MsgBox("Current Organization Name Is Not Defined.", MsgBoxStyle.Exclamation, "Company List")
                Exit Sub
            End If
            Dim i As Integer = Me.LVW_CompanyList.SelectedItems.Item(0).Index
            ' Column 1 holds the company name, the same value the select button passes.
            Dim j As String = Me.LVW_CompanyList.Items(i).SubItems(1).Text
            ' Double quotes are stripped from the name so they cannot upset the quotes that the
            ' command line adds around its arguments.
            j = Replace(j, Chr(34), "")
            ' Admin users get the admin parameter appended after the special connection.
            If AppState.gAdmin = True Then
                cmd = AppState.gCompanyname & "\Backup\Modify.Exe Connection=" & j & Chr(34) & " " & AppState.gstrSpecialConnection & Chr(34) & " " & AppState.GetAdminParameter()

            Else
                cmd = AppState.gCompanyname & "\Backup\Modify.Exe Connection=" & j & Chr(34) & " " & AppState.gstrSpecialConnection


            End If
            ' With Wait set to False, Shell returns at once, so this form closes while Modify.Exe
            ' keeps running.
            Shell(cmd, AppWinStyle.MaximizedFocus, False)
            AppState.frmOrgList.Show()
            Me.Close()
        Catch ex As Exception
            AppState.writeErrorLog("btn_EditCompany_Click: " & ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Runs on the Select button. Unlike the double-click path, it warns with a balloon when
    ''' nothing is selected and does not check for a current organisation.
    ''' </summary>
    Private Sub LVW_CompanyList_DoubleClick(sender As System.Object, e As System.EventArgs) Handles btn_Select_Company.Click
        Try

            Dim index As Integer
            Dim company As String

            Dim cmd As String = ""
            If Me.LVW_CompanyList.SelectedItems.Count <= 0 Then
                Me.LVW_CompanyList.Focus()
                AppUtils.ShowBalloonTip(LVW_CompanyList, objBaloon, "Company List ", "Please Select Company to Edit!", CBalloonToolTip.ttIconType.Info, CBalloonToolTip.ttStyleEnum.Office11, True)
                Exit Sub
            End If
            index = Me.LVW_CompanyList.SelectedItems.Item(0).Index
            company = Me.LVW_CompanyList.Items(index).SubItems(1).Text
            company = Replace(company, Chr(34), "")

            If AppState.gAdmin = True Then
                cmd = AppState.gCompanyname & "\Backup\Modify.Exe Connection=" & company & Chr(34) & " " & AppState.gstrSpecialConnection & Chr(34) & " " & AppState.GetAdminParameter()

            Else

                cmd = AppState.gCompanyname & "\Backup\Modify.Exe Connection=" & company & Chr(34) & " " & AppState.gstrSpecialConnection

            End If
            Shell(cmd, AppWinStyle.MaximizedFocus, False)
            AppState.frmOrgList.Show()
            Me.Close()
        Catch ex As Exception
            AppState.writeErrorLog("LVW_CompanyList_DoubleClick: " & ex.Message)
        End Try


    End Sub
    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        AppState.frmOrgList.Show()
        Me.Close()
    End Sub
    Private Sub btn_NewCompany_Click(sender As System.Object, e As System.EventArgs) Handles btn_NewCompany.Click


        If AppState.gCompanyname = "" Then
            lbl_DVATLocation.Text = "Current Organization Name Is Not Defined."
            MsgBox("Current Organization Name Is Not Defined.", MsgBoxStyle.Exclamation, "Company List")
            Exit Sub
        End If
        Dim cmd As String = ""
        If AppState.gAdmin = True Then
            ' Passes the literal text "New Connection" where the other handlers put the selected
            ' company name.
            cmd = AppState.gCompanyname & "\Backup\Modify.Exe Connection=New Connection" & Chr(34) & " " & AppState.gstrSpecialConnection & Chr(34) & " " & AppState.GetAdminParameter()
        Else
            cmd = AppState.gCompanyname & "\Backup\Modify.Exe Connection=New Connection" & Chr(34) & " " & AppState.gstrSpecialConnection
        End If
        Try
            ' If Modify.Exe is not there, the user is asked for the HRIS path instead, with
            ' Nothing passed as the event arguments.
            If File.Exists(AppState.gCompanyname & "\Backup\Modify.Exe") Then
                Shell(cmd, AppWinStyle.MaximizedFocus, False)
                AppState.frmOrgList.Show()
                Me.Close()
            Else
                LinkLabel1_LinkClicked(sender, Nothing)
            End If
        Catch ex As Exception
            AppState.writeErrorLog("btn_NewCompany_Click: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After a valid path is stored, the load handler runs again so the label and list refresh.
    ''' Cancelling or picking a wrongly named file only shows the message.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_SetDVATPath.LinkClicked

        Dim strGrp As String
        Try


            strGrp = ChooseFileDialog(Me.OpenFileDialog1)
            If strGrp = "" Then
                MsgBox("No DVAT Set!!", MsgBoxStyle.Exclamation, "Company List")
            Else
                ' gsub_DVATPath is called only when gbln_DVATPath returns False for the chosen
                ' path.
                If AppState.gbln_DVATPath("", "", strGrp, "", "", "", "") = False Then
                    AppState.gsub_DVATPath("", "", strGrp, "", "", "", 0, "")
                End If
                frm_OrgListDVAT_Load(sender, e)
            End If
        Catch ex As Exception
            AppState.writeErrorLog("LinkLabel1_LinkClicked: " & ex.Message)
        End Try

    End Sub
End Class
End Namespace
