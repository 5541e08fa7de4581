' Lets the user switch the active VAT type among three radio choices. On load the form records the
' current type and preselects its button. On OK it checks the choice and asks for the matching
' file. It then writes the type name to a marker file, copies that file to the upload folder,
' deletes the local copy, registers the chosen file and refreshes the global VAT state.
Imports System.IO
Imports Support

Namespace WeldaTra
Public Class frm_VAT_Setting
    Dim Balloon As New CBalloonToolTip

    ''' <summary>
    ''' Holds the value of gCurrentAvail taken at load; OK compares the new choice against it and
    ''' refuses a change to the same type.
    ''' </summary>
    Dim VatType As String = ""

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Dim MyVatFileName As String = ""
        Dim MyVatFilePath As String = ""

        Try

            ' If none of the three buttons is checked, a balloon on GroupBox1 asks for a choice
            ' and nothing else runs.
            If rdo_WBVAT.Checked = False And rdo_MVAT.Checked = False And rdo_DVAT.Checked = False Then
                ShowBalloonTip(GroupBox1, Balloon, "Please select VAT file..", "", [CBalloonToolTip].ttIconType.Error, [CBalloonToolTip].ttStyleEnum.Orange, False)
                Exit Sub
            Else
                If rdo_WBVAT.Checked = True Then
                    MyVatFileName = "BrasatiaBillVAT"
                    MyVatFilePath = AdminVATFilePath(StoreKind.BrasaTiaBillVat)
                ElseIf rdo_MVAT.Checked = True Then
                    MyVatFileName = "MicroVAT"
                    MyVatFilePath = AdminVATFilePath(StoreKind.MicroVat)
                ElseIf rdo_DVAT.Checked = True Then
                    MyVatFileName = "DailyPocketVAT"
                    MyVatFilePath = AdminVATFilePath(StoreKind.DailyPocketVat)
                End If
            End If

            LogFunction("From Open File Dialog Click")
            ' If the chosen type is already active, the handler ends here. Otherwise the dialog
            ' result replaces the path set above, so a cancelled or mismatched pick returns empty
            ' and stops at the next check.
            If VatType <> MyVatFileName Then
                MyVatFilePath = OpenFileDialogVAT(OFD, MyVatFileName)
                LogFunction("File Select => ")
            Else
                MessageBox.Show("Old VAT type and New VAT type are same ! File not change. ", VATTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If MyVatFilePath = "" Then
                Dim vatrevert = MessageBox.Show("No Revert of VAT File. This VAT keep default.", VATTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Passing False overwrites the marker file with just the type name; the file is then
            ' copied to the upload folder and deleted locally.
            Dim VType As New StreamWriter(System.Windows.Forms.Application.StartupPath & VATType_FileName, False)
            LogFunction("File Write Start ==> ")
            VType.WriteLine(MyVatFileName)
            LogFunction("File Write Complete ")
            VType.Close()
            VType.Dispose()

            CopyFilefromSource_DestDirectory(System.Windows.Forms.Application.StartupPath & VATType_FileName, System.Windows.Forms.Application.StartupPath & VatUploadFolderName, VATTitle)

            LogFunction("Delete file start ==> ")
            File.Delete(System.Windows.Forms.Application.StartupPath & VATType_FileName)

            ' Each type puts the path into a different argument slot and pairs it with 0, 1 or 2:
            ' the bill type uses the fifth slot, Micro the fourth and Daily the third.
            If rdo_WBVAT.Checked = True Then
                RegisterUnRegisterCopyToSyatemCurrentVat("", "", "", "", MyVatFilePath, "", 0, "")
            ElseIf rdo_MVAT.Checked = True Then
                RegisterUnRegisterCopyToSyatemCurrentVat("", "", "", MyVatFilePath, "", "", 1, "")
            ElseIf rdo_DVAT.Checked = True Then
                RegisterUnRegisterCopyToSyatemCurrentVat("", "", MyVatFilePath, "", "", "", 2, "")
            End If


            LogFunction("Write file complete !=> ")

            ' This is set only after registration, so an exception earlier jumps to the Catch and
            ' leaves the global value unchanged.
            gCurrentAvail = MyVatFileName

            Dim Result = MessageBox.Show("Other VAT setting successfully completed. Do you want to open directory to select VAT file to this !", VATTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            gRefreshVATSetting()

            Me.Close()
        Catch ex As Exception
            LogFunction("Error => " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the chosen path only when the dialog is confirmed, the file exists and its name
    ''' matches the expected name, ignoring case and surrounding spaces; otherwise it returns an
    ''' empty string. Only MicroVAT and DailyPocketVAT set an expected name.
    ''' </summary>
    Private Function OpenFileDialogVAT(ByVal dlg As OpenFileDialog, ByVal VatTypeName As String) As String
        Dim FileName As String = ""

        If VatTypeName = "MicroVAT" Then
            FileName = MicroVatFileName
        ElseIf VatTypeName = "DailyPocketVAT" Then
            FileName = DailyPocketFileName
        End If

        dlg.Title = "Select VAT File !"
        dlg.Filter = VATSelectmsg
        dlg.FileName = FileName
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            If System.IO.File.Exists(dlg.FileName) Then
                If (New IO.FileInfo(dlg.FileName).Name.ToLower.Trim = FileName.ToLower.Trim) Then
                    Return dlg.FileName
                End If
            End If
        End If
        Return ""

    End Function

    Private Sub frm_VAT_Setting_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CloseBalloon(Balloon)
    End Sub

    Private Sub frm_VAT_Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Not (System.IO.File.Exists(System.Windows.Forms.Application.StartupPath)) Then

                RegisterUnRegisterCopyToSyatemCurrentVat("", "", "", "", "", "", "")
            End If

            gDailyVATAvailable()

            VatType = gCurrentAvail

            ' Only the Daily and Micro types preselect a button; any other value leaves all three
            ' unchecked, so OK then demands a choice.
            If gCurrentAvail = "DailyPocketVAT" Then
                rdo_DVAT.Checked = True
            ElseIf gCurrentAvail = "MicroVAT" Then
                rdo_MVAT.Checked = True
            End If
        Catch ex As Exception
            LogFunction("Error => " & ex.Message)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
