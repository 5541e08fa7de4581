Imports WeldaTra.DALC
Imports WeldaTra.CL_Link_List1
Imports System.Data.OleDb
Imports RegistrationCommn
Imports Support

Namespace WeldaTra
''' <summary>
''' Lists the service tax companies, read from the server or from the local company file, and runs a
''' command for the company the user picks (or for a new one) before returning to frmMainService.
''' </summary>
Public Class frm_OrgListServiceTax
    Private SQL_String(999, 999) As String
    Private ResCtl As New ResizeControls
    Private ttTip As CBalloonToolTip = New CBalloonToolTip
    ''' <summary>
    ''' Holds the dataset from whichever fetch ran last; only its first table is shown in the list.
    ''' </summary>
    Private fpBuilder As DataSet

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        frmMainService.Show()
        Me.Close()
    End Sub

    Private Sub frm_OrgListServiceTax_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        modMain.HideToolTip(Me.ttTip)
        frmMainService.Show()
    End Sub

    Private Sub frm_SelectOrg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This reaches the form before its controls only because Load sets KeyPreview, so Escape
        ' closes the form from any focused control.
        If e.KeyCode = Keys.Escape Then frmMainService.Show() : Me.Close()
    End Sub

    Private Sub frm_OrgListServiceTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ResCtl.ReadPositions(Me)
            ResCtl.SetPositions(Me)

            AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(gThemeOption, Theme.ThemeOptions))
            AppUtils.InitForm(Me)

            Me.KeyPreview = True

            ' With no path assigned, nothing is fetched, so the list stays empty and the New
            ' button is shown further down.
            If MainPathMDB = "" Then
                MessageBox.Show(sErrNotAssignedService, sTitleMsgWrnBlue, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                lbl_Main.Text = (sErrNotAssignedService)
            Else
                lbl_Main.Text = sMsgSelectedOrgServiceTax & MainPathMDB
                If (IsServerConnected) Then
                    ' The server channel must be registered before the remote fetch, and the local
                    ' connection is restored right after it, so the server fetch sits between
                    ' these calls.
                    RemotingChannelStore.CloseLocalConnectionOLD()
                    RemotingChannelStore.RegisterServerChannel()

                    'Service Through Server 
                    fpBuilder = FP_DATA_With_SERVER_FETCH()

                    RemotingChannelStore.GetLoacalConnection()

                    ' The server fetch returns Nothing after it has already shown a warning, so
                    ' this check skips filling the list.
                    If Not fpBuilder Is Nothing Then
                        If fpBuilder.Tables.Count > 0 Then
                            'ASSESSEE FETCH
                            FillUpListView(fpBuilder.Tables(0))
                        End If
                    End If

                Else
                    CheckTaxPathIsNothing(MainPathMDB & "\ServiceTax.acc", "", "", sCmpServiceTax)
                    'Service in Vfp
                    fpBuilder = FP_DATA_FETCH()
                    ' The local fetch returns an empty DataSet rather than Nothing when the
                    ' connection does not open, so the table count is what decides whether to
                    ' fill.
                    If Not fpBuilder Is Nothing Then
                        If fpBuilder.Tables.Count > 0 Then
                            'ASSESSEE FETCH
                            FillUpListView(fpBuilder.Tables(0))
                        End If
                    End If
                End If

            End If


            ' The New button is offered only when no company was loaded, so a user with an empty
            ' list can create the first one.
            If Me.LVW_AsseceseeList.Items.Count > 0 Then
                btn_NewOrg.Visible = False
            Else
                btn_NewOrg.Visible = True
            End If

        Catch ex As Exception
            WarningMessage(sMsgNoFileErrServiceTax & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the remote assessee dataset, or Nothing after a warning on any exception; the
    ''' Finally block disposes the remote object on both paths.
    ''' </summary>
    Private Function FP_DATA_With_SERVER_FETCH() As DataSet
        Dim OleDB As DBService.GetRemotClassObject = Nothing
        Try
            Dim dataset As DataSet = New DataSet()

            OleDB = New DBService.GetRemotClassObject()
            dataset = OleDB.Assessee_GetDataAssessee()

            Return dataset
        Catch ex As Exception
            WarningMessage(sMsgServerAssesseeErr + ex.Message)
        Finally
            If OleDB IsNot Nothing Then OleDB.Dispose()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Clearing first keeps a reload from duplicating rows. A row with ID 7 becomes the columns
    ''' "7", name, "", address. The empty sub-item keeps the address in the fourth column.
    ''' </summary>
    Private Sub FillUpListView(ByVal myTable As DataTable)
        Dim item As ListViewItem
        Dim FetchRow As DataRow
        LVW_AsseceseeList.Items.Clear()
        If myTable.Rows.Count > 0 Then
            For Each FetchRow In myTable.Rows
                item = LVW_AsseceseeList.Items.Add(FetchRow(colSrvCmpID))
                item.SubItems.Add(FetchRow(colSrvCmpName))
                item.SubItems.Add("")
                item.SubItems.Add(FetchRow(colSrvCmpAdd))
            Next
        End If
    End Sub

    ''' <summary>
    ''' CommandTimeout 0 lets the query wait without limit. If the connection never opens or an
    ''' exception is caught, the caller gets a DataSet with no tables.
    ''' </summary>
    Private Function FP_DATA_FETCH() As DataSet
        Dim DsTempVFP As New DataSet
        Dim FProConn As DALC.conClassAccessServiceTax = Nothing
        Try
            Dim cmd As New OleDbCommand

            FProConn = New DALC.conClassAccessServiceTax(sCmpServiceTax)
            cmd.CommandText = strServiceTaxCompanyFetchQuery
            cmd.CommandTimeout = 0
            cmd.CommandType = System.Data.CommandType.Text
            FProConn.Open()

            If (FProConn.ConOpened) Then
                DsTempVFP = FProConn.GetDataSet(cmd)
                FProConn.Close()
            End If
        Catch ex As Exception
            ' Closes only a connection that actually opened, so a failure in the constructor or in
            ' Open does not trigger a second close.
            If FProConn IsNot Nothing AndAlso FProConn.ConOpened Then FProConn.Close()
            WarningMessage(sErrFoxProInst + ex.Message)
        End Try
        Return DsTempVFP
    End Function

    Private Sub LVW_AsseceseeList_DoubleClick(sender As Object, e As EventArgs) Handles LVW_AsseceseeList.DoubleClick
        Dim st As String = ""
        Dim ItmIndex As Integer
        Dim SelOrgPath As String
        Try
            If MainPathMDB = "" Then
                lbl_Main.Text = sErrNotAssignedService
                MsgBox(sErrNotAssignedService, vbApplicationModal, sMsgWarning)
                Exit Sub
            End If

            ' With nothing selected, SelectedItems(0) raises, and the catch below shows the grid
            ' warning instead of running anything.
            ItmIndex = LVW_AsseceseeList.SelectedItems(0).Index
            ' SubItems(0) is the item's own text, which is the company ID column filled by
            ' FillUpListView.
            SelOrgPath = LVW_AsseceseeList.Items(ItmIndex).SubItems(0).Text

            ' The command is the configured path, the ID marker, the ID and the user name; the
            ' server password is appended only under server authentication.
            If serverAuth = True Then
                st = MainPathMDB & strAm_OrgID & SelOrgPath & strWithSpaceU & userName & strWithSpaceU & GetServerPass()
            Else
                st = MainPathMDB & strAm_OrgID & SelOrgPath & strWithSpaceU & userName
            End If

            ' Wait is False, so Shell returns at once and this form closes while the launched
            ' process keeps running.
            Shell(st, AppWinStyle.NormalFocus, False, 0)
            frmMainService.Show()
            Me.Close()
        Catch ex As Exception
            WarningMessage(sErrGridClick & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as a double-click, but passes 0 as the company ID in place of a selected one.
    ''' </summary>
    Private Sub btn_EditOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewOrg.Click
        Dim st As String = ""
        Try
            If MainPathMDB = "" Then
                lbl_Main.Text = sErrNotAssignedService
                MsgBox(sErrNotAssignedService, vbApplicationModal, sMsgWarning)
                Exit Sub
            End If

            If serverAuth = True Then
                st = MainPathMDB & strAm_OrgID & 0 & strWithSpaceU & userName & strWithSpaceU & GetServerPass()
            Else
                st = MainPathMDB & strAm_OrgID & 0 & strWithSpaceU & userName
            End If
            Shell(st, AppWinStyle.NormalFocus, False, 0)
            frmMainService.Show()
            Me.Close()
        Catch ex As Exception
            WarningMessage(sErrGridClick & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the chosen full path only if the file exists and its name, ignoring case and spaces,
    ''' is servicetax.acc. For example, SERVICETAX.ACC in any folder passes and other.acc returns
    ''' "". Cancel or any error also returns "".
    ''' </summary>
    Private Function BrowseOrgFile(ByVal cmd As System.Windows.Forms.OpenFileDialog) As String
        Try
            cmd.Title = sMSSGBrowseMDBFile
            cmd.Filter = "Access Company Files (*.acc)|*.acc"
            cmd.FileName = "ServiceTax.acc"

            If cmd.ShowDialog = DialogResult.OK Then
                If IO.File.Exists(cmd.FileName) Then
                    If ((New System.IO.FileInfo(cmd.FileName)).Name.ToLower.Trim = "servicetax.acc") Then
                        Return cmd.FileName
                    End If
                End If
            End If
        Catch ex As Exception
            WarningMessage(sErrServiceTax & ex.Message)
        End Try
        Return ""
    End Function

    Private Sub lnk_SetTaxPath_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_SetTaxPath.LinkClicked
        Try
            Dim Selected_ServiceTaxPath As String
            Selected_ServiceTaxPath = BrowseOrgFile(OpenFileDialog1)
            If Selected_ServiceTaxPath = "" Then
                MsgBox(sMsgServiceTaxCheckPath, vbOKOnly, sMsgWarning)
                Exit Sub
            End If

            ' Tries to write the path into the existing configuration first; only if that returns
            ' False is a new config file created, with the path in its fourth argument.
            If Not WriteServiceTaxPathIn_CFG("", Selected_ServiceTaxPath, "", "", "", "", "") Then
                CreateServiceTaxCfgFile("", "", "", Selected_ServiceTaxPath, "", "", 0, "")
            End If

            ' Reruns the Load handler to rebuild the label, the list and the New button's
            ' visibility after the path change.
            frm_OrgListServiceTax_Load(sender, e)
        Catch ex As Exception
            WarningMessage(sErrServiceTax & ex.Message)
        End Try

    End Sub
End Class
End Namespace
