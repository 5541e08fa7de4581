' Lets the user build a checklist of upper-cased path entries in lvw_databases and toggle every
' item in lvw_exportimport at once through ckb_all. The add handler skips any entry already
' listed, comparing case-insensitively after trimming, and checks each entry it adds. The
' test-connection button forwards its click to the execute handler, so both buttons run one code
' path. The list, load, clear and execute handlers have empty bodies.
Imports Support
Imports DBServiceSrv
Namespace WeldaTra
Public Class frmExportImport
    Dim GROUP_DIRECTORY_STRUCTURE As String = ""
    Dim GROUP_DEFAULT_FILENAMES As String = ""
    Dim GROUP_DEFAULT_IMPORTED_FOLDER_STRUCTURE As String = ""
    Dim GROUP_DEFAULT_ERR_FOLDER_STRUCTURE As String = ""

    Dim Default_Importdir As String = ""
    Dim DefaultProgramFolder_importDir As String = ""

    Dim DefaultImportedMove As String = ""

    Dim DefaultFileNames As String = ""

    Dim DefaultProgramFolder As String = ""

    Dim DefaultProgramFolderXXX As String = ""
    Dim DefaultMoveToFolderXXX As String = ""
    Dim DefaultProgramFileXXX As String = ""
    Dim DefaultProgramFileXXX_2 As String = ""

    Dim DefaultImportedMove_BAK As String = ""

    Dim DefaultProgramFolderXXX_BAK As String = ""
    Dim DefaultMoveToFolderXXX_BAK As String = ""
    Dim DefaultProgramFileXXX_BAK As String = ""
    Dim DefaultProgramFileXXX_2_BAK As String = ""

    Dim DefaultIsAssemblyFile As Boolean = False
    Dim DefaultIsAssemblyFileXXX As Boolean = False
    Dim DefaultExportImportMove As Boolean = False
    Dim DefaultUseXMLmetaFile As Boolean = False
    Dim DefaultExportImportDeleteCompanies As Boolean = False

    ''' <summary>
    ''' These two flags start True, while every other Boolean field declared here starts False.
    ''' </summary>
    Dim DefaultExportImportSetErrDirUnChecked As Boolean = True
    Dim DefaultExportImportFullLog As Boolean = True

    ''' <summary>
    ''' Passing the same sender and event arguments means any code placed in btn_exec_Click also
    ''' runs for this button.
    ''' </summary>
    Private Sub Btn_TestConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_TestConnection.Click
        btn_exec_Click(sender, e)
    End Sub

    Private Sub lvw_databases_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvw_databases.ItemCheck
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both sides are upper-cased and the typed text is trimmed, so "c:\data " matches an existing
    ''' "C:\DATA" and nothing is added.
    ''' </summary>
    Private Sub btn_export_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_export.Click
        Dim i As Integer
        With lvw_databases
            For i = 0 To .Items.Count - 1
                If .Items(i).Text.ToUpper = txt_xmlpath.Text.ToUpper.Trim Then
                    Exit Sub
                End If
            Next
        End With
        ' When no match is found the loop runs to completion and leaves i equal to Items.Count,
        ' which is the index Add gives the new item. With 3 items i ends at 3, and with an empty
        ' list it stays 0, so the next line checks exactly the item just added.
        lvw_databases.Items.Add(txt_xmlpath.Text.Trim.ToUpper)
        lvw_databases.Items(i).Checked = True
    End Sub

    Private Sub lvw_databases_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frmExportImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btn_clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_clear.Click
    End Sub

    Private Sub lvw_exportimport_SelectedIndexChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles lvw_exportimport.SelectedIndexChanged
    End Sub


    Private Sub Ckb_All_LostFocus(sender As Object, e As System.EventArgs) Handles ckb_all.LostFocus
    End Sub

    ''' <summary>
    ''' Every item in lvw_exportimport is set to the checkbox's new state, so unchecking ckb_all
    ''' clears all rows as well.
    ''' </summary>
    Private Sub ckb_all_Checked(sender As Object, e As System.EventArgs) Handles ckb_all.CheckedChanged
        Dim Cantidad_Filas As Integer = 0
        Dim HightLigth As Boolean = ckb_all.Checked
        With lvw_exportimport
            For i As Integer = 0 To .Items.Count - 1
                .Items(i).Checked = HightLigth
            Next
        End With
    End Sub

    Private Sub btn_exec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_exec.Click

    End Sub
End Class
End Namespace
