Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports Support

Namespace WeldaTra
Public Class frm_OrgListTax
    ''' <summary>
    ''' Sorts LVW_CompanyList; it is wired to the list in the constructor and set up there with the
    ''' list and its column-order type.
    ''' </summary>
    Private lvwSorter As ShortListView
    Dim _oResize As New ResizeControls
    Dim _oBalloonToolTip As New CBalloonToolTip
    Dim _oGetDal_Tax As RemoteClass.DALC_Combo.GetRemotClassObject
    Dim _oGetDal As New RemoteClass.DALC_Combo.GetRemotClassObject

    Public Sub New()
        InitializeComponent()
        ' The sorter must be created after InitializeComponent, because it is handed
        ' LVW_CompanyList, which exists only once the designer code has run.
        lvwSorter = New ShortListView
        Me.LVW_CompanyList.ListViewItemSorter = lvwSorter
        lvwSorter.SetProperty(Me.LVW_CompanyList)
        lvwSorter.SetTypeOrderColumn(lvwSorter)
    End Sub

    ''' <summary>
    ''' Fills the list from the serialized organisation file and keeps an encrypted XML copy in
    ''' AppState.TaxLocation. It returns False only when that file is missing or an unexpected error
    ''' reaches the outer catch. Failures in the inner steps are logged and it still returns True,
    ''' so Companies_Load does not open the new-organisation path for them.
    ''' </summary>
    Private Function LoadOrgTaxList() As Boolean
        Try
            'to check tax application is present or not
            If Not File.Exists(Application.StartupPath & ClsHC.sentinelFileName) Then
                ' Only logs an event; loading continues even when the sentinel file is absent.
                AppState.WriteEvent(AppState.TaxLocation, "application.xml file not found")
            End If

            AppState.WriteLog("Reading tax File...")

            Dim objColl As ArrayList = New ArrayList
            Dim oCOrgTax As RemoteClass.Entity.Organisation
            Dim loop_i As Double = 0.0
            Dim sbFinal As New StringBuilder

            'read the file before populating----
            If Not ClsRTM.CheckIfFileExists(_oGetDal.Organization_DALC_Object(), ClsHC.TaxOrgFileName, Application.StartupPath) Then
                AppState.WriteLog("No Orgnasation TAx File Found...")
                Return False
            End If

            'Load from File object-----
            _oGetDal_Tax = New RemoteClass.DALC_Combo.GetRemotClassObject

            'reading the file in object -----
            Dim arrColl2 As ArrayList = New ArrayList
            arrColl2 = Sentinel01.ReadAcctObj(_oGetDal_Tax.Organization_DALC_Object(), ClsHC.TaxOrgFileName)

            Try
                objColl = CType(arrColl2.Item(0), ArrayList)
            Catch ex As Exception
                AppState.WriteLog("Organisation File Cannt be Loaded " & ex.Message)
            End Try

            loop_i = 0
            Try
                oCOrgTax = CType(objColl.Item(CInt(loop_i)), RemoteClass.Entity.Organisation)
            Catch ex As Exception
                AppState.WriteLog("Organisation File Cannt be Loaded " & ex.Message)
            End Try

            ' The collection test runs only when there are two or more organisations; a single one
            ' skips it.
            If objColl.Count > 1 Then
                ClsTaxList.TestDateCollection(_oGetDal_Tax.Organization_DALC_Object(), objColl.Count)
            End If

            LVW_CompanyList.Items.Clear()

            sbFinal.Append(ClsTaxList.GetOrgColNamesXML())

            Try
                ' Each row holds ID as the item text, then OrgName, OrgAdd, Email and Phone1. That
                ' makes OrgName SubItems(1), which the select and double-click handlers read.
                For loop_i = 0.0 To objColl.Count - 1
                    oCOrgTax = CType(objColl.Item(CInt(loop_i)), RemoteClass.Entity.Organisation)
                    Dim item As ListViewItem = Me.LVW_CompanyList.Items.Add(CStr(oCOrgTax.ID))
                    item.SubItems.Add(oCOrgTax.OrgName)
                    item.SubItems.Add(oCOrgTax.OrgAdd)
                    item.SubItems.Add(oCOrgTax.Email)
                    item.SubItems.Add(oCOrgTax.Phone1)
                    sbFinal.Append(ClsTaxList.GetOrgXmlValue(oCOrgTax))
                Next
            Catch ex As Exception
                AppState.WriteLog("Organisation File Cannt be Loaded " & ex.Message)
            End Try
            sbFinal.Append(ClsTaxList.GetOrgXmlValueLast())
            ' When no encrypted XML exists yet, the plain text goes to a temp file, is encrypted
            ' into the final name, and the temp file is removed. The writer is closed first so
            ' that EncryptFile can open the temp file.
            If Not File.Exists(AppState.TaxLocation & ClsHC.TaxOrgFileNameXml) Then
                Try
                    'write in clear file first
                    Dim objWriteFile2 As New StreamWriter(AppState.TaxLocation & ClsHC.TaxOrgFileNameXmlTemp)
                    objWriteFile2.Write(sbFinal.ToString())
                    objWriteFile2.Close()
                    EncryptFile(AppState.TaxLocation & ClsHC.TaxOrgFileNameXmlTemp, AppState.TaxLocation & ClsHC.TaxOrgFileNameXml, "CHANGEME")
                    File.Delete(AppState.TaxLocation & ClsHC.TaxOrgFileNameXmlTemp)
                Catch ex As Exception
                    AppState.WriteLog("Organisation File Cannt be Loaded " & ex.Message)
                End Try
            Else
                Try
                    If File.Exists(AppState.TaxLocation & ClsHC.DeletetaxOrgfileXml) Then
                        File.Delete(AppState.TaxLocation & ClsHC.DeletetaxOrgfileXml)
                    End If
                    DecryptFileMod(AppState.TaxLocation & ClsHC.TaxOrgFileNameXml, AppState.TaxLocation & ClsHC.DeletetaxOrgfileXml, "CHANGEME")
                    Dim objXrdr As New XmlDocument
                    objXrdr.Load(AppState.TaxLocation & ClsHC.DeletetaxOrgfileXml)
                    ' The stored XML is replaced only when its root has as many child nodes as
                    ' there are organisations, and that count is not zero. For example, 3
                    ' organisations against 3 nodes rewrites the file, while 3 against 4 nodes
                    ' leaves it unchanged.
                    If (objColl.Count = objXrdr.DocumentElement.ChildNodes.Count) = True And objColl.Count <> 0 Then
                        System.GC.Collect()
                        File.Delete(AppState.TaxLocation & ClsHC.TaxOrgFileNameXml)
                        Dim objWriteFile2 As New StreamWriter(AppState.TaxLocation & ClsHC.TaxOrgFileNameXmlTemp)
                        objWriteFile2.Write(sbFinal.ToString())
                        objWriteFile2.Close()
                        EncryptFile(AppState.TaxLocation & ClsHC.TaxOrgFileNameXmlTemp, AppState.TaxLocation & ClsHC.TaxOrgFileNameXml, "CHANGEME")
                        File.Delete(AppState.TaxLocation & ClsHC.TaxOrgFileNameXmlTemp)
                    End If
                    ' Removes the decrypted plain copy once the count comparison is done.
                    File.Delete(AppState.TaxLocation & ClsHC.DeletetaxOrgfileXml)
                Catch ex As Exception
                    AppState.WriteLog("Organisation File Cannt be Loaded " & ex.Message)
                End Try
            End If
            Return True
        Catch ex As Exception
            AppState.WriteLog("Organisation File Cannt be Loaded " & ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the whole decrypted file as one string. On any error it logs and falls through, so
    ''' the function returns Nothing.
    ''' </summary>
    Public Function DecryptFile(ByVal sInputFilename As String, ByVal sKey As String) As String
        Try

            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider
            'Put the input key into the byte array
            DES.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
            'Set the initialization vector to the key value.
            DES.IV = ASCIIEncoding.ASCII.GetBytes(sKey)

            'Create a file stream for reading the encrypted file back
            Using fsread As New System.IO.FileStream(sInputFilename, IO.FileMode.Open, IO.FileAccess.Read)
                'Create a DES decryptor from the DES instance
                Dim desdecrypt As System.Security.Cryptography.ICryptoTransform
                desdecrypt = DES.CreateDecryptor()

                Dim cryptostreamDecr As New System.Security.Cryptography.CryptoStream(fsread, desdecrypt, System.Security.Cryptography.CryptoStreamMode.Read)
                Using srDecr As New System.IO.StreamReader(cryptostreamDecr)
                    Return srDecr.ReadToEnd
                End Using
            End Using

        Catch ex As Exception
            AppState.WriteLog("Error DecryptFiles :" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the provider's random 8-byte key as an 8-character string, because ASCII maps each
    ''' byte to one character.
    ''' </summary>
    Public Function GenerateKey() As String
        'Here we use .net to generate a random key.
        Dim DESkey As System.Security.Cryptography.DESCryptoServiceProvider = CType(System.Security.Cryptography.DES.Create(), System.Security.Cryptography.DESCryptoServiceProvider)
        'We return the random key as a string for use later
        Return System.Text.Encoding.ASCII.GetString(DESkey.Key)

    End Function

    ''' <summary>
    ''' Reads the whole input into one buffer and writes it through a DES encrypting stream into a
    ''' newly created output file. Closing the crypto stream flushes the final padded block, so it
    ''' must close before fsEncrypted.
    ''' </summary>
    Public Sub EncryptFile(ByVal sInputFilename As String, _
                           ByVal sOutputFilename As String, _
                           ByVal sKey As String)

        Dim fsInput As System.IO.FileStream = Nothing
        Dim fsEncrypted As System.IO.FileStream = Nothing
        Try

            fsInput = New System.IO.FileStream(sInputFilename, IO.FileMode.Open, IO.FileAccess.Read)
            fsEncrypted = New System.IO.FileStream(sOutputFilename, IO.FileMode.Create, IO.FileAccess.Write)


            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider

            'Put the input key into the byte array
            DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
            'Set the initialization vector to the key value.
            DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)


            Dim desencrypt As System.Security.Cryptography.ICryptoTransform
            desencrypt = DES.CreateEncryptor()
            Dim cryptostream As New System.Security.Cryptography.CryptoStream(fsEncrypted, desencrypt, System.Security.Cryptography.CryptoStreamMode.Write)

            ' Sizes the buffer to the file length, so an empty input gives a zero-length buffer
            ' and the output holds only the padding block.
            Dim bytearrayinput(fsInput.Length - 1) As Byte


            fsInput.Read(bytearrayinput, 0, bytearrayinput.Length)


            cryptostream.Write(bytearrayinput, 0, bytearrayinput.Length)
            cryptostream.Close()
            fsInput.Close()
            fsEncrypted.Close()

        Catch ex As Exception
            ' On failure both streams are closed and any partial output is deleted before the
            ' exception is rethrown. LoadOrgTaxList catches it and logs it, which also skips
            ' deleting the temp file.
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsEncrypted IsNot Nothing Then fsEncrypted.Close()

            If System.IO.File.Exists(sOutputFilename) Then
                Try
                    System.IO.File.Delete(sOutputFilename)
                Catch
                End Try
            End If
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Decrypts an encrypted file into a plain-text file using the same key/IV rule as EncryptFile.
    ''' Unlike DecryptFile, it rethrows failures after removing any partial output.
    ''' </summary>
    Private Sub DecryptFileMod(ByVal sInputFilenameEncrypted As String, _
                           ByVal sOutputFilename As String, _
                           ByVal sKey As String)
        Dim fsread As IO.FileStream = Nothing
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider

            'Put the input key into the byte array
            DES.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
            'Set the initialization vector to the key value.
            DES.IV = ASCIIEncoding.ASCII.GetBytes(sKey)

            'Create a file stream for reading the encrypted file back
            fsread = New IO.FileStream(sInputFilenameEncrypted, IO.FileMode.Open, IO.FileAccess.Read)
            'Create a DES decryptor from the DES instance
            Dim desdecrypt As ICryptoTransform
            desdecrypt = DES.CreateDecryptor()

            Dim cryptostreamDecr As New System.Security.Cryptography.CryptoStream(fsread, desdecrypt, System.Security.Cryptography.CryptoStreamMode.Read)
            sw = New System.IO.StreamWriter(sOutputFilename)
            ' The whole decrypted content is read as text and then written in one call; a wrong
            ' key or damaged data usually throws here during padding removal.
            sw.Write(New System.IO.StreamReader(cryptostreamDecr).ReadToEnd)
            sw.Flush()
            sw.Close()
            fsread.Close()
            cryptostreamDecr.Close()

        Catch ex As Exception
            If fsread IsNot Nothing Then fsread.Close()
            If sw IsNot Nothing Then sw.Close()
            If System.IO.File.Exists(sOutputFilename) Then
                Try
                    System.IO.File.Delete(sOutputFilename)
                Catch
                End Try
            End If
            Throw
        End Try

    End Sub


#Region "Encrytion Public Methods"
    'Example usage:
    'You'd call the method like so
    Public Sub tMain()
        ' Demonstrates a round trip with a freshly generated key: the temp XML is encrypted into
        ' the XML file, which is then decrypted into the separate delete-file copy.
        Dim sKey As String

        'Retrieve my key from GenerateKey()
        sKey = GenerateKey()

        'Better to have it allocated on the heap so the garbage collector doesn't 
        'move it and forget to zero it out.
        Dim GCH As System.Runtime.InteropServices.GCHandle = System.Runtime.InteropServices.GCHandle.Alloc(sKey, System.Runtime.InteropServices.GCHandleType.Pinned)

        'Use the pinned key
        EncryptFile(Application.StartupPath & ClsHC.TaxOrgFileNameXmlTemp, Application.StartupPath & ClsHC.TaxOrgFileNameXml, sKey)
        ' Decryption has to use the same sKey as the encryption call above, or the padding check
        ' fails and DecryptFileMod throws.
        DecryptFileMod(Application.StartupPath & ClsHC.TaxOrgFileNameXml, Application.StartupPath & ClsHC.DeletetaxOrgfileXml, sKey)
        'De-alloc the GC handle
        GCH.Free()

    End Sub
#End Region

#Region " Win Form"


    ''' <summary>
    ''' Runs on every close path, including Escape and Cancel, so the tooltip is always released and
    ''' the welcome form shown again.
    ''' </summary>
    Private Sub Accounts_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ClsRTM.DisposeToolTip(_oBalloonToolTip)
        AppState.WelcomeForm.Show()

    End Sub

    ''' <summary>
    ''' Handles KeyDown despite its name. KeyPreview is set in Companies_Load so that Escape reaches
    ''' the form even while the list has focus.
    ''' </summary>
    Private Sub Companies_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            AppState.WelcomeForm.Show()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Applies the theme and restores saved positions, then loads the list only when a tax location
    ''' is configured. The link handler calls this again after a new location is saved.
    ''' </summary>
    Private Sub Companies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AppUtils.DefaultTheme.ApplyThemeToForm(Me, CType(AppState.gThemeOption, Theme.ThemeOptions))
            AppUtils.InitForm(Me)
            _oResize.ReadPositions(Me)
            _oResize.SetPositions(Me)
            Me.KeyPreview = True
            If AppState.TaxLocation = "" Then
                lbl_TaxLocation.Text = "Sorry, No Client is present in the software!"
            Else
                If Not LoadOrgTaxList() Then
                    ' A failed load sends the user to the new-organisation flow, which may launch
                    ' the external program or ask for the file location.
                    btn_NewOrg_Click(sender, e)
                End If
                lbl_TaxLocation.Text = "Welcome to IntelliTax " & AppState.TaxLocation
            End If

            ' With an empty list, the New Org button is hidden.
            If Me.LVW_CompanyList.Items.Count <= 0 Then
                Me.btn_NewOrg.Visible = False
            End If

        Catch ex As Exception
            AppState.WriteLog("Error while loading form::" & ex.Message)
        End Try
    End Sub
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        AppState.WelcomeForm.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Launches the external program for the selected organisation and then returns to the welcome
    ''' form. The command is TaxLocation, DatabaseFolder and the OrgName, then the separator and
    ''' version, plus the account name in beta mode.
    ''' </summary>
    Private Sub btn_SelectOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectOrg.Click
        Try
            Dim itemindex As Integer
            Dim itemText As String
            Dim task As String
            ' With nothing selected, the user gets a balloon tip and nothing is launched.
            If Me.LVW_CompanyList.SelectedItems.Count <= 0 Then
                Me.LVW_CompanyList.Focus()
                AppUtils.ShowBalloonTip(Me.LVW_CompanyList, _oBalloonToolTip, "Information", "No account name is selected from the list. Select account name from the list to login.", CBalloonToolTip.ttIconType.Info, CBalloonToolTip.ttStyleEnum.Balloon, False)
                Exit Sub
            End If


            itemindex = Me.LVW_CompanyList.SelectedItems(0).Index
            itemText = Me.LVW_CompanyList.Items(itemindex).SubItems(1).Text

            task = ""
            If AppState.IsBeta Then
                task = AppState.TaxLocation & ClsHC.DatabaseFolder & itemText & ClsHC.fileSeparator & AppState.Version & ClsHC.fileSeparator & AppState.GetAccountName()
            Else
                task = AppState.TaxLocation & ClsHC.DatabaseFolder & itemText & ClsHC.fileSeparator & AppState.Version
            End If
            Shell(task, AppWinStyle.NormalFocus, True, 0)
            AppState.WelcomeForm.Show()
            Me.Close()
        Catch ex As Exception
            AppState.WriteLog("Error while loading form::" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Does the same as Select, but has no selection check. With nothing selected, SelectedItems(0)
    ''' throws and the catch only logs it.
    ''' </summary>
    Private Sub LVW_CompanyList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVW_CompanyList.DoubleClick
        'on double click also company details sshould open
        Try
            If AppState.TaxLocation = "" Then
                lbl_TaxLocation.Text = "Sorry, No Client is present in the software!"
                MsgBox("Sorry, No Client is present in the software!", MsgBoxStyle.Information, "Select Organisation")
                Exit Sub
            End If
            Dim itemindex As Integer = Me.LVW_CompanyList.SelectedItems(0).Index
            Dim itemText As String = Me.LVW_CompanyList.Items(itemindex).SubItems(1).Text
            Dim task As String = String.Empty
            If AppState.IsBeta Then
                Dim CTaxkShLOC As String = AppState.TaxLocation + ClsHC.DatabaseFolder
                ' CTaxkShLOC is not used; the full path is put together in the Shell call below.
                task = itemText + ClsHC.fileSeparator + AppState.Version + ClsHC.fileSeparator + AppState.GetAccountName()
            Else
                Dim CTaxkShLOC As String = AppState.TaxLocation + ClsHC.DatabaseFolder
                task = itemText + ClsHC.fileSeparator + AppState.Version
            End If
            Shell(AppState.TaxLocation + ClsHC.DatabaseFolder + task, AppWinStyle.NormalFocus, True, 0)
            AppState.WelcomeForm.Show()
            Me.Close()
        Catch ex As Exception
            AppState.WriteLog("Account::edit_account" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for the organisation XML file, saves its path as a setting only if it is not already
    ''' stored, and reruns the form load so the list picks up the new location.
    ''' </summary>
    Private Sub lnk_SetTaxPath_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_SetTaxPath.LinkClicked
        Try
            'checks the file location
            Dim objTaxFolder As String = GetFile(Me.OpenFileDialog1)

            If objTaxFolder = "" Then
                MsgBox("The folder dialog was cancelled, IntelliTax output location has not been set!", MsgBoxStyle.Information, "IntelliTax")
                Exit Sub
            End If
            ' A path that is already stored is not written again; the list is reloaded in either
            ' case.
            If Not AppState.SettingExists(objTaxFolder, "", "", "", "", "", "") Then
                AppState.WriteSetting(objTaxFolder, "", "", "", "", "", CShort(0), "")
            End If
            ' Reloading can lead back through btn_NewOrg_Click to this handler if loading fails.
            ' The chain ends when the dialog returns an empty path or a load succeeds.
            Companies_Load(sender, e)
        Catch ex As Exception
            AppState.WriteLog("error :" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the chosen path only if the dialog is confirmed, the file exists and its name
    ''' matches ClsHC.TaxOrgFileNameXml ignoring case. Any other case, or an exception, yields an
    ''' empty string.
    ''' </summary>
    Private Function GetFile(ByVal objFOpen As OpenFileDialog) As String
        Try
            objFOpen.Title = "Point towards Organisation Tax file"
            objFOpen.Filter = "Tax XML Files (*.xml)|*.xml"
            objFOpen.FileName = "ORG.xml"
            If objFOpen.ShowDialog() = DialogResult.OK Then
                If File.Exists(objFOpen.FileName) Then
                    If New FileInfo(objFOpen.FileName).Name.ToUpper().Trim() = ClsHC.TaxOrgFileNameXml.ToUpper Then
                        Return objFOpen.FileName
                    End If
                End If
            End If
        Catch ex As Exception
            AppState.WriteLog("Error while Serialising attributes :" & ex.Message)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Starts the external program with the combo file argument when that file exists in the tax
    ''' location; otherwise it falls back to asking for the file location.
    ''' </summary>
    Private Sub btn_NewOrg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_NewOrg.Click
        If AppState.TaxLocation = "" Then
            lbl_TaxLocation.Text = "Sorry, No Client is present in the software!"
            MsgBox("Sorry, No Client is present in the software!", MsgBoxStyle.Information, "Select Organisation")
            Exit Sub
        End If
        Dim task As String = ""
        If AppState.IsBeta Then
            task = AppState.TaxLocation & ClsHC.DatabaseFolder & ClsHC.fileSeparator & ClsHC.ComboFilename & ClsHC.fileSeparator & AppState.Version & ClsHC.fileSeparator & AppState.GetAccountName()
        Else
            task = AppState.TaxLocation & ClsHC.DatabaseFolder & ClsHC.fileSeparator & ClsHC.ComboFilename & ClsHC.fileSeparator & AppState.Version
        End If
        Try
            If File.Exists(AppState.TaxLocation & ClsHC.ComboFilename) Then
                Shell(task, AppWinStyle.NormalFocus, True, 0)
                AppState.WelcomeForm.Show()
                Me.Close()
            Else
                ' Passes Nothing for the event args; the link handler passes them on to
                ' Companies_Load, which does not use them.
                lnk_SetTaxPath_LinkClicked(sender, Nothing)
            End If
        Catch ex As Exception
            AppState.WriteLog("Error while opening organisation :" & ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
