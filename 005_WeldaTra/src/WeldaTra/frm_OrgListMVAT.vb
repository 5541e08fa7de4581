Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports Support

Namespace WeldaTra
Public Class frm_OrgListMVAT
    Private lvwColumnSorter As ShortListView
    Private BalloonTip As New CBalloonToolTip()
    Private DBGet As RemoteClass.DALC_Combo.GetRemotClassObject
    Private DBGet2 As RemoteClass.DALC_Combo.GetRemotClassObject = New RemoteClass.DALC_Combo.GetRemotClassObject()
    Private ReSizeControl As New ResizeControls()
    Public Sub New()
        InitializeComponent()
        lvwColumnSorter = New ShortListView()
        Me.LVW_CompanyList.ListViewItemSorter = lvwColumnSorter
    End Sub


    Private Sub frm_OrgListMVAT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call AppUtils.CloseBalloon(BalloonTip)
        FrmCompany.Show()
    End Sub

    Private Sub frm_OrgListMVAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form only because KeyPreview is switched on in the Load handler;
        ' without it, the key would go to the focused control instead.
        If e.KeyCode = Keys.Escape Then
            FrmCompany.Show()
            MyBase.Close()
        End If
    End Sub

    ''' <summary>
    ''' Also called again from lnk_SetTaxPath_LinkClicked, so the theme, layout and list are rebuilt
    ''' each time it runs, not only when the form first opens.
    ''' </summary>
    Private Sub frm_OrgListMVAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DefaultTheme.ApplyThemeToForm(Me, CType(gThemeOption, Theme.ThemeOptions))
            AppUtils.InitForm(Me)
            ReSizeControl.ReadPositions(Me)
            ReSizeControl.SetPositions(Me)
            Me.KeyPreview = True
            If CoverID = "" Then
                lbl_TaxLocation.Text = "No Cover has been selected"
            Else
                ' LoadOrganisationList returns False only when the database connection fails or an
                ' exception escapes its outer handler; in that case the new-organisation path is
                ' offered at once.
                If Not LoadOrganisationList() Then
                    btn_NewOrg_Click(sender, e)
                End If
                ' The label is set after loading because a failed load may already have started
                ' the new-organisation flow.
                lbl_TaxLocation.Text = "Support Centre | " & CoverID

            End If
            ' An empty list hides the new-organisation button, whether no cover was chosen or the
            ' database gave no rows.
            If LVW_CompanyList.Items.Count <= 0 Then
                btn_NewOrg.Visible = False
            End If

        Catch ex As Exception
            LogException("Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        FrmCompany.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Launches the program named by CoverID for the chosen organisation, then returns to
    ''' FrmCompany.
    ''' </summary>
    Private Sub btn_SelectOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectOrg.Click
        Try

            If LVW_CompanyList.SelectedItems.Count <= 0 Then
                Me.LVW_CompanyList.Focus()
                Call AppUtils.ShowBalloonTip(LVW_CompanyList, BalloonTip, "Select Company", "No Company has been selected ...", CBalloonToolTip.ttIconType.Warning, CBalloonToolTip.ttStyleEnum.Balloon, False)
                Exit Sub
            End If
            ' The organisation ID is read from the first column, which LoadOrganisationList fills
            ' with NewOrg.ID.
            Dim Selected_ID As Integer = LVW_CompanyList.SelectedItems(0).Index
            Dim Selected_OrgId As String = LVW_CompanyList.Items(Selected_ID).SubItems(0).Text
            Dim NextForm As String = ""
            'Determine which extension file TO CALL
            If DLLOrEXEPresent = True Then
                ' A five-slot array, since VB declares bounds 0 to 4. With CoverID "C:\Tax", ID
                ' "12", query text Q and extract text X, the result is "C:\Tax OrgId=12 Q X".
                Dim arrParameters(4) As String
                arrParameters(0) = CoverID
                arrParameters(1) = " OrgId=" & Selected_OrgId & " "
                arrParameters(2) = GetQueryString
                arrParameters(3) = " "
                arrParameters(4) = CleanExtractText
                NextForm = String.Concat(arrParameters)
            Else
                NextForm = CoverID & " OrgId=" & Selected_OrgId & " " & GetQueryString
            End If
            Dim MainWinAction As Integer
            ' With Wait False, Shell returns straight away; MainWinAction gets the process ID but
            ' is not read again.
            MainWinAction = Shell(NextForm, AppWinStyle.NormalFocus, False, -1)
            FrmCompany.Show()
            Me.Close()

        Catch ex As Exception
            LogException("btn_SelectOrg_Click : " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same launch as btn_SelectOrg_Click, but it also checks CoverID. With no selection,
    ''' SelectedItems(0) throws, and the catch below logs it.
    ''' </summary>
    Private Sub LVW_CompanyList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVW_CompanyList.DoubleClick
        Dim NextForm As String = ""
        Try
            If CoverID = "" Then
                lbl_TaxLocation.Text = "No Cover has been selected"
                MsgBox("No Cover has been selected", MsgBoxStyle.Exclamation, ThisVersion)
                Exit Sub
            End If

            Dim Selected_ID As Integer = LVW_CompanyList.SelectedItems(0).Index
            Dim Selected_OrgId As String = LVW_CompanyList.Items(Selected_ID).SubItems(0).Text

            If DLLOrEXEPresent Then
                ' Builds the same command line as the array form in btn_SelectOrg_Click, with the
                ' extract text appended only when DLLOrEXEPresent is set.
                NextForm = String.Concat(CoverID, _
                                        " OrgId=", Selected_OrgId, _
                                        " ", GetQueryString, _
                                        " ", CleanExtractText)
            Else
                NextForm = CoverID & " OrgId=" & Selected_OrgId & " " & GetQueryString

            End If

            Shell(NextForm, AppWinStyle.NormalFocus, False, -1)
            FrmCompany.Show()
            Me.Close()

        Catch ex As Exception
            LogException("DoubleClick : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Asks the user to pick Light.exe, records its path through a shortcut helper, then reloads
    ''' the form.
    ''' </summary>
    Private Sub lnk_SetTaxPath_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_SetTaxPath.LinkClicked
        Try
            Dim selectedPath As String = OpenFileDialog(OpenFileDialog1)
            If selectedPath = "" Then
                MsgBox("Light.exe has not been selected", MsgBoxStyle.Exclamation, "Set Tax Software Path")
                Exit Sub
            End If

            ' CreateShortCut is tried only when CreateShortcutGeneric reports failure, so at most
            ' one shortcut helper succeeds per call.
            If Not CreateShortcutGeneric("", "", "", selectedPath, "", "", "") Then
                CreateShortCut("", "", "", "", selectedPath, "", 1, "")
            End If
            ' Rerunning the Load handler reloads the organisation list once the path has been set.
            frm_OrgListMVAT_Load(sender, e)
        Catch ex As Exception
            LogException("lnk_SetTaxPath_LinkClicked : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the chosen path only when the dialog is confirmed, the file exists, and its name is
    ''' Light.exe in any letter case. Any other outcome, including an exception, gives "".
    ''' </summary>
    Private Function OpenFileDialog(ByVal OpenFileDialog1 As System.Windows.Forms.OpenFileDialog) As String
        Try
            With OpenFileDialog1
                .Title = "Select Light.exe file"
                .Filter = "TaxSoftware Exe File(*.exe)|*.exe"
                .FileName = "Light.exe"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If IO.File.Exists(OpenFileDialog1.FileName) = True Then
                        Dim fi As FileInfo
                        fi = New FileInfo(OpenFileDialog1.FileName)
                        ' Comparing both sides in lower case makes "LIGHT.EXE" match; Trim removes
                        ' surrounding spaces from the file name.
                        If fi.Name.ToLower.Trim = "Light.exe".ToLower Then
                            Return OpenFileDialog1.FileName
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            LogException("OpenFileDialog : " & ex.Message)
        End Try
        Return ""
    End Function
#Region "Create New Company"

    ''' <summary>
    ''' Also called from the Load handler when loading fails, so the CoverID check has to work
    ''' without any list.
    ''' </summary>
    Private Sub btn_NewOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewOrg.Click
        If CoverID = "" Then
            lbl_TaxLocation.Text = "No Cover has been selected"
            MsgBox("No Cover has been selected", MsgBoxStyle.Exclamation, ThisVersion)
            Exit Sub
        End If

        Dim NextForm As String = ""
        If DLLOrEXEPresent Then
            NextForm = String.Concat(CoverID, _
                                    " ", GetQueryString, _
                                    " ", CleanExtractText)
        Else
            ' No OrgId argument is added here, unlike the launches for an existing organisation.
            NextForm = CoverID & " " & GetQueryString
        End If

        Try

            ' The launch happens only if IssueList.exe sits in the CoverID folder; otherwise the
            ' user is sent to choose Light.exe instead.
            If IO.File.Exists(CoverID & "\IssueList.exe") Then
                Shell(NextForm, AppWinStyle.NormalFocus, False, -1)
                FrmCompany.Show()

                Me.Close()
            Else
                ' Nothing is passed as the event arguments; the link handler does not read them
                ' except to pass them on to the Load handler.
                lnk_SetTaxPath_LinkClicked(sender, Nothing)
            End If

        Catch ex As Exception
            LogException("Handles : " & ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Fills the list view from VATTaxFile.mdb and keeps an encrypted XML copy of the organisations
    ''' in CoverID\payload.log.
    ''' </summary>
    Private Function LoadOrganisationList() As Boolean
        Try
            LogException("Locating Organisations...")
            ' A missing log file is only reported; the search goes on regardless.
            If Not IO.File.Exists(Application.StartupPath & "\ComboExeLog.txt") Then
                LogNewError(CoverID, "ComboExeLog.txt is Missing")
            End If

            LogException("Performing Search......")
            Dim OrgListArray As New ArrayList
            Dim NewOrg As RemoteClass.Entity.Organisation
            Dim i As Double = 0
            Dim XMLString As New StringBuilder
            If Not DBTools.Connect(DBConn, "VATTaxFile.mdb", Application.StartupPath) Then
                Return False
            End If

            DBGet = DBTools.DBConn
            Dim OrgList As New ArrayList
            ' GetRecords returns a list whose first element is the organisation list. If it is
            ' empty, the swallowed exception leaves OrgListArray as the empty list made above.
            OrgList = DBTools.GetRecords(DBTools.SQLConn(DBGet), "VATTaxFile.mdb")
            Try
                OrgListArray = OrgList(0)
            Catch
            End Try

            i = 0

            Try
                ' Reading index 0 of an empty list throws, and the empty Catch ignores it; the
                ' loop below then adds nothing.
                NewOrg = OrgListArray.Item(i)
            Catch
            End Try

            ' The payload size is sent only for two or more organisations; zero or one leaves it
            ' unchanged.
            If OrgListArray.Count > 1 Then
                DBTools.setpayloadSize(DBTools.SQLConn(DBGet), OrgListArray.Count)
            End If
            LVW_CompanyList.Items.Clear()

            XMLString.Append("<root>")
            Try
                ' Each organisation adds one list row (ID, name, address, email, first phone) and
                ' one XML fragment under <root>. An exception stops the loop, but the rows and
                ' fragments added so far are kept.
                For i = 0 To OrgListArray.Count - 1
                    NewOrg = OrgListArray.Item(i)
                    Dim Lvi As ListViewItem = LVW_CompanyList.Items.Add(CStr(NewOrg.ID))
                    Lvi.SubItems.Add(NewOrg.OrgName)
                    Lvi.SubItems.Add(NewOrg.OrgAdd)
                    Lvi.SubItems.Add(NewOrg.Email)
                    Lvi.SubItems.Add(NewOrg.Phone1)
                    XMLString.Append(ClsTaxList.GetOrgXmlValue(NewOrg))

                Next

            Catch ex As Exception
                LogException("PEO list : " & ex.Message)
            End Try
            XMLString.Append("</root>")
            ' On first run, the plain XML goes to payload.nlog, is encrypted into payload.log, and
            ' the plaintext file is deleted. Any failure is ignored and the load still counts as
            ' successful.
            If (IO.File.Exists(CoverID & "\payload.log")) = False Then
                Try
                    Dim writer As New StreamWriter(CoverID & "\payload.nlog")
                    writer.Write(XMLString.ToString)
                    writer.Close()
                    EncryptFile(CoverID & "\payload.nlog", CoverID & "\payload.log", "CHANGEME")
                    IO.File.Delete(CoverID & "\payload.nlog")
                Catch ex As Exception

                End Try
            Else
                Try
                    ' A leftover ccswrite.tmp is removed so the decrypted output starts from an
                    ' empty file.
                    If IO.File.Exists(CoverID & "\ccswrite.tmp") = True Then
                        IO.File.Delete(CoverID & "\ccswrite.tmp")
                    End If
                    DecryptFile(CoverID & "\payload.log", CoverID & "\ccswrite.tmp", "CHANGEME")
                    Dim XMLdoc As New XmlDocument
                    XMLdoc.Load(CoverID & "\ccswrite.tmp")
                    ' The stored payload is rebuilt only when its child-node count equals the
                    ' current organisation count and that count is above five. For example, 6 and
                    ' 6 rewrites it, while 6 and 4, or 3 and 3, leaves it as it is.
                    If (OrgListArray.Count = XMLdoc.DocumentElement.ChildNodes.Count) = True And OrgListArray.Count > 5 Then
                        GC.Collect()
                        ' payload.log is deleted first because EncryptFile opens its output with
                        ' OpenOrCreate, which does not truncate an existing file.
                        IO.File.Delete(CoverID & "\payload.log")
                        Dim writer As New StreamWriter(CoverID & "\payload.nlog")
                        writer.Write(XMLString.ToString)
                        writer.Close()
                        EncryptFile(CoverID & "\payload.nlog", CoverID & "\payload.log", "CHANGEME")
                        IO.File.Delete(CoverID & "\payload.nlog")
                    End If
                    IO.File.Delete(CoverID & "\ccswrite.tmp")
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            LogException("PEO : " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Makes a random DES key and turns its 8 bytes into an 8-character ASCII string, so it
    ''' re-encodes to 8 bytes as these methods require. Bytes above 127 become '?', so the string
    ''' may not match the generated key.
    ''' </summary>
    Public Function GenerateKey() As String
        Dim desCrypto As DESCryptoServiceProvider = DESCryptoServiceProvider.Create
        GenerateKey = Encoding.ASCII.GetString(desCrypto.Key)
    End Function

    ''' <summary>
    ''' Returns the decrypted contents of a file as text. On any failure, it logs the error and
    ''' returns Nothing, the function's default value.
    ''' </summary>
    Public Function DecryptFile(ByVal sInputFilename As String, ByVal sKey As String) As String
        Try
            Dim DES As New DESCryptoServiceProvider
            'Set the secret key for the DES algorithm
            DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
            'Set the initialization vector for the DES algorithm
            DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)

            'Create the file stream to read the encrypted file back.
            Using fsInput As FileStream = New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)

                'Create the stream cryptography and a block decryptor to perform the stream decryption.
                Dim desdecrypt As ICryptoTransform = DES.CreateDecryptor()
                ' The key string is used for both the key and the IV, so it must encode to exactly
                ' 8 ASCII bytes, or setting either property throws.
                Dim cryptostreamDecr As CryptoStream = New CryptoStream(fsInput, desdecrypt, CryptoStreamMode.Read)

                'Read the decrypted data out from the crypto stream.
                Using srDecr As New StreamReader(cryptostreamDecr)
                    DecryptFile = srDecr.ReadToEnd
                End Using
            End Using

        Catch ex As Exception
            LogException("Error while decrypting the file : " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Encrypts one file into another with DES, using the same 8-byte string as key and IV. The
    ''' whole input is read into memory first.
    ''' </summary>
    Public Sub EncryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)
        Dim fsInput As FileStream = Nothing
        Dim fsOutput As FileStream = Nothing
        Try


            'Create the file streams to handle the input and output files.
            fsInput = New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
            ' OpenOrCreate keeps any bytes past the new ciphertext if the output already exists,
            ' so callers remove the old output first.
            fsOutput = New FileStream(sOutputFilename, FileMode.OpenOrCreate, FileAccess.Write)

            'Create variables to help with read and write.
            Dim bytesRead As Integer

            'Set the secret key and initialization vector for the DES algorithm.
            Dim DES As New DESCryptoServiceProvider
            DES.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
            DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)

            'Create the stream cryptography and the block encryptor.
            Dim cryptostream As CryptoStream = New CryptoStream(fsOutput, DES.CreateEncryptor(), CryptoStreamMode.Write)

            'Read the data from the file stream
            'and write the data to the stream cryptography.
            Dim bytIn(fsInput.Length - 1) As Byte
            ' A single Read fills the buffer sized to the file length. The full buffer is then
            ' written even if bytesRead is smaller.
            bytesRead = fsInput.Read(bytIn, 0, bytIn.Length)
            cryptostream.Write(bytIn, 0, bytIn.Length)

            'Close all the streams.
            cryptostream.Close()
            ' Closing the CryptoStream first writes the final padded block; closing the file
            ' streams before it would lose the tail.
            fsInput.Close()
            fsOutput.Close()

            Exit Sub

        Catch ex As Exception
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()
            ' On failure, the payload files under CoverID are deleted whatever file names were
            ' passed in, so no half-written payload is left behind.
            If IO.File.Exists(CoverID & "\payload.nlog") Then
                Try
                    IO.File.Delete(CoverID & "\payload.nlog")
                Catch ex1 As Exception

                End Try
            End If
            If IO.File.Exists(CoverID & "\payload.log") Then
                Try
                    IO.File.Delete(CoverID & "\payload.log")
                Catch ex2 As Exception

                End Try
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Overload of DecryptFile, told apart by its three parameters, that writes the plaintext to
    ''' sOutputFilename instead of returning it. LoadOrganisationList uses it to get readable XML
    ''' out of payload.log.
    ''' </summary>
    Private Sub DecryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)
        Try


            Dim DES As New DESCryptoServiceProvider
            'Set the secret key for the DES algorithm
            DES.key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
            'Set the initialization vector for the DES algorithm
            DES.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)

            'Create the file stream to read the encrypted file back.
            Using fsInput As FileStream = New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
                'Create the stream cryptography and a block decryptor to perform the stream decryption.
                Dim cryptostreamDecr As CryptoStream = New CryptoStream(fsInput, DES.CreateDecryptor(), CryptoStreamMode.Read)
                'Read the decrypted data out from the crypto stream
                'and write it out to the decryption file.
                Using fsOutput As StreamWriter = New StreamWriter(sOutputFilename)
                    ' The whole plaintext is read into one string before writing; a wrong key or
                    ' damaged file throws here, before anything is written.
                    fsOutput.Write(New StreamReader(cryptostreamDecr).ReadToEnd)
                    fsOutput.Flush()
                    fsOutput.Close()
                End Using

                'Close the streams.
                fsInput.Close()
                cryptostreamDecr.Close()
            End Using

            Exit Sub

        Catch ex As Exception
            ' Any partly written output is deleted, so a caller that checks for the output file
            ' does not load a truncated decryption. The error itself is not logged.
            If IO.File.Exists(sOutputFilename) Then
                Try
                    IO.File.Delete(sOutputFilename)
                Catch ex2 As Exception

                End Try
            End If
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Round-trips ComboExeLog.txt through encryption and decryption with a freshly made key. The
    ''' relative paths resolve against the current working directory, not the startup folder.
    ''' </summary>
    Public Sub tMain()
        Dim KeyString As String = GenerateKey()
        ' The key string is pinned for the length of the round trip and released once decryption
        ' returns.
        Dim gch As GCHandle = GCHandle.Alloc(KeyString, GCHandleType.Pinned)

        EncryptFile("ComboExeLog.txt", "ccswrite.log", KeyString)

        Call DecryptFile("ccswrite.log", "ccswrite.txt", KeyString)
        gch.Free()
    End Sub

End Class
End Namespace
