' Drives the registration window. On load it fills the identifier box, makes sure lic.dat exists
' in the startup folder and remembers an access count; on close or cancel it writes that count
' back and ends the process. Submitting routes the first key block by its numeric range to one of
' two encoders, sets varUniqueId, and hands the three encoded blocks to AddCodesLIc on frmScan or
' clsLicChk. Text handlers uppercase each key box and move focus on when a box fills. The online
' link looks up an identifier from a chain of local sources, fetches registration XML from a web
' service and passes it to RegOnline.
Imports System.IO
Imports Support

Namespace WeldaTra
Partial Public Class Frm_Registration
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Encodes the three code boxes and registers them. The numeric value of the first box chooses
    ''' both the encoder and the target.
    ''' </summary>
    Private Sub SubmitRegistration() Handles btn_ok.Click
        Dim strKey, strKey1, strKey2 As String
        ' Branches are tested top to bottom and the first match wins. Each range includes its
        ' lower bound and excludes its upper bound, so where ranges overlap the earlier branch
        ' takes the value: 2705 goes to the 2661 branch, not the 2701 one. Val reads only the
        ' leading number, so "2600x" counts as 2600, and non-numeric text counts as 0 and reaches
        ' the Else branch.
        If (Val(txt_CdKey1.Text) >= 2591) = True And Val(txt_CdKey1.Text) < 2660 Then
            frmstring("FRM_LICENSE_KEY")
            ' Only this range uses EncodeKeyLegacy and frmScan; every later branch uses EncodeKey
            ' and clsLicChk. SetSharedValue receives the raw first box text, not its encoded form.
            strKey = EncodeKeyLegacy(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKeyLegacy(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKeyLegacy(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            frmScan.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2661) = True And Val(txt_CdKey1.Text) < 2710 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            Dim dr = clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2701) = True And Val(txt_CdKey1.Text) < 2720 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            Dim dr = clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2041) = True And Val(txt_CdKey1.Text) < 2090 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            Dim dr = clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2121) = True And Val(txt_CdKey1.Text) < 2170 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2201) = True And Val(txt_CdKey1.Text) < 2250 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            Dim dr = clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2261) = True And Val(txt_CdKey1.Text) < 2280 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2301) = True And Val(txt_CdKey1.Text) < 2320 Then
            frmstring("FRM_LICENSE_KEY")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2471) = True And Val(txt_CdKey1.Text) < 2472 Or (Val(txt_CdKey1.Text) >= 2481) = True And Val(txt_CdKey1.Text) < 2511 Or (Val(txt_CdKey1.Text) >= 2511) = True And Val(txt_CdKey1.Text) < 2531 Then
            frmstring("icon_entry")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            Dim dr = clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2401) = True And Val(txt_CdKey1.Text) < 2420 Then
            frmstring("icon_entry")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2431) = True And Val(txt_CdKey1.Text) < 2480 Then
            frmstring("icon_entry")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            AppUtils.SetSharedValue(txt_CdKey1.Text)
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2531) = True And Val(txt_CdKey1.Text) < 2532 Then
            frmstring("icon_entry")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            Dim dr = clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2541) = True And Val(txt_CdKey1.Text) < 2551 Then
            frmstring("icon_entry")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        ElseIf (Val(txt_CdKey1.Text) >= 2551) = True And Val(txt_CdKey1.Text) < 2561 Then
            frmstring("icon_entry")
            strKey = EncodeKey(txt_CdKey1.Text, 2, 2)
            strKey1 = EncodeKey(txt_CdKey2.Text, 2, 2)
            strKey2 = EncodeKey(txt_CdKey3.Text, 2, 2)
            varUniqueId = txt_ID.Text.Trim
            clsLicChk.AddCodesLIc(strKey, strKey1, strKey2)
        Else
            ' Any value not matched above, including 0 from empty text, shows msg with caption
            ' msgcap and returns focus to the first box. Nothing is encoded or registered.
            frmstring("icon_entry")
            Dim result As MsgBoxResult = MsgBox(msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, msgcap)
            Dim hasFocus As Boolean = txt_CdKey1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies lic.dat to Tlic.dat, overwriting because 1 = 1 is True, and deletes the original only
    ''' after gnb.stringcall returns; if stringcall throws, lic.dat stays. Then lic1.dat is copied
    ''' to Tlic1.dat and kept. The two Try blocks are separate, so a failure in the first does not
    ''' stop the second, and all errors are swallowed.
    ''' </summary>
    Private Sub MigrateLegacyFiles()

        Try
            If IO.File.Exists(Application.StartupPath + "\lic.dat") Then
                System.IO.File.Copy(Application.StartupPath + "\lic.dat", Application.StartupPath + "\Tlic.dat", 1 = 1)
                gnb.stringcall()
                System.IO.File.Delete(Application.StartupPath + "\lic.dat")
            End If

        Catch ex As Exception


        End Try
        Try
            If IO.File.Exists(Application.StartupPath + "\lic1.dat") Then
                IO.File.Copy(Application.StartupPath + "\lic1.dat", Application.StartupPath + "\Tlic1.dat", 1 = 1)
                cv.stringcall()
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Writes back the count saved in _licenseSeed at load. End then terminates the whole process,
    ''' not just this form.
    ''' </summary>
    Private Sub SaveWindowStateOnClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GetaccessKey(Default_path, CInt(_licenseSeed))
        End
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmstring("Frm_Registration_Load")
        ' The user-type radio buttons are shown only when test is set.
        If test Then
            Rdo_SingleUser.Visible = True
            Rdo_MultiUser.Visible = True
            Rdo_workGroupServer.Visible = True
        Else
            Rdo_SingleUser.Visible = False
            Rdo_MultiUser.Visible = False
            Rdo_workGroupServer.Visible = False
        End If
        ' Saves the current count before the calls below can change it; close and cancel both
        ' write this saved value back.
        _licenseSeed = GetaccesscountGet(Default_path)
        ' With user_type set, the count becomes 1 when saveUserType is False and 0 when it is
        ' True; otherwise it is left alone.
        If saveUserType = False And user_type = True Then
            Call GetaccessKey(Default_path, 1)
        ElseIf saveUserType = True And user_type = True Then
            Call GetaccessKey(Default_path, 0)
        End If
        If Pcstatus Then
            AppUtils.SetFormGradient(Me, Color.FromArgb(255, 255, 255), Color.FromArgb(176, 196, 222), 90)
        End If
        ' KeyPreview lets the form see keystrokes before the focused control does.
        Me.KeyPreview = True
        cdhe.ToUpCaseTextbox(txt_ActKey1, WebString.StringCase.CapsFirst)
        cdhe.ToUpCaseTextbox(txt_ActKey2, WebString.StringCase.CapsFirst)
        cdhe.ToUpCaseTextbox(txt_ActKey3, WebString.StringCase.CapsFirst)
        frmstring("Frm_Registration_Load Delete File")
        ' A missing lic.dat is created empty and its handle is closed at once, so later copy or
        ' delete calls on it are not blocked by an open stream.
        If Not IO.File.Exists(Application.StartupPath + "\lic.dat") Then

            Dim F = IO.File.Create(Application.StartupPath + "\lic.dat")
            F.Close()
        End If
        frmstring("Frm_Registration_Load Delete File" & DateTime.Now.ToString())

        If IO.File.Exists(Application.StartupPath + "\lic.dat") Then
            ' The identifier box is filled from BasicAuth.getHashType, built from a 41-slot array
            ' (aa(40) has indices 0 to 40) with only the first slot set.
            Dim aa(40) As String
            aa(0) = "YOUR_LICENSE_KEY"
            Dim jj = New ExtExpress.BasicAuth(aa)
            txt_ID.Text = jj.getHashType()
        End If
        frmstring("Frm_Registration_Load Delete File" & DateTime.Now.ToString())
    End Sub

    ''' <summary>
    ''' Cancel writes the count back, then deletes lic.dat only when the log scan below approves it.
    ''' </summary>
    Private Sub CleanupAndExit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        GetaccessKey(Default_path, CInt(_licenseSeed))
        If IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\lic.dat") Then
            Try
                Dim bl As Boolean = False
                ' Scans the log folder on the drive of DBFilePath. bl ends True only if at least
                ' one file name contains info_aic and every such file is at least 1024 bytes with
                ' a number below the fixed limit at characters 9 to 16 of its name. The first
                ' failing file sets bl to False and stops the scan.
                If IO.Directory.Exists(Strings.Left(DBFilePath & "TData\", 2) & "\логи") = True Then

                    Dim di As New IO.DirectoryInfo(Strings.Left(DBFilePath & "TData\", 3) & "\логи")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo

                    For Each fi In aryFi

                        If fi.Name.Contains("info_aic") Then

                            ' Substring(9, 8) throws for names shorter than 17 characters, and the
                            ' Catch then skips the deletion even if bl was already True. Example:
                            ' a 2048-byte file whose characters 9 to 16 hold a number below the
                            ' limit keeps bl True.
                            If fi.Length >= 1024 AndAlso Val(fi.Name.Substring(9, 8)) < 20190704 Then
                                bl = True
                            Else
                                bl = False
                                Exit For
                            End If

                        End If
                    Next
                End If
                If bl = True Then
                    IO.File.Delete(System.Windows.Forms.Application.StartupPath + "\lic.dat")
                    Threading.Thread.Sleep(900)
                End If
            Catch

            End Try
        End If
        ' Close raises FormClosing, whose handler writes the count a second time and calls End.
        Me.Close()
        End
    End Sub

    Private Sub OnEmptyHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_CdKey1.Leave
    End Sub

    Private Sub ApplyFieldLimits(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_CdKey1.TextChanged
        ' Any text of exactly four characters gets the same limits (19, 19, 8, 4, 2) and moves
        ' focus to the second code box, since both branches apply identical settings. Other
        ' lengths change nothing.
        If txt_CdKey1.Text.Length = 4 And Val(txt_CdKey1.Text) >= 1171 And Val(txt_CdKey1.Text) <= 2660 Then
            txt_CdKey2.MaxLength = 19
            txt_CdKey3.MaxLength = 19
            txt_ActKey1.MaxLength = 8
            txt_ActKey2.MaxLength = 4
            txt_ActKey3.MaxLength = 2
            txt_CdKey2.Focus()
        ElseIf txt_CdKey1.Text.Length = 4 Then
            txt_CdKey2.MaxLength = 19
            txt_CdKey3.MaxLength = 19
            txt_ActKey1.MaxLength = 8
            txt_ActKey2.MaxLength = 4
            txt_ActKey3.MaxLength = 2
            txt_CdKey2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Assigning Text moves the caret to the start, so its position is saved and restored. The
    ''' SelectionStart &lt;&gt; 0 guard also skips the TextChanged raised by that assignment, where
    ''' the caret is at 0, which keeps the handler from recursing. A box filled to MaxLength sends
    ''' focus to the third code box.
    ''' </summary>
    Private Sub UpperCaseFirstField(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_CdKey2.TextChanged
        If txt_CdKey2.SelectionStart <> 0 Then
            Dim cursorpos As Integer = txt_CdKey2.SelectionStart
            Me.txt_CdKey2.Text = txt_CdKey2.Text.ToUpper()
            txt_CdKey2.SelectionStart = cursorpos
        End If
        If txt_CdKey2.Text.Length = txt_CdKey2.MaxLength Then
            txt_CdKey3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same uppercase-and-advance pattern as the second code box; a full box sends focus to
    ''' txt_ActKey2.
    ''' </summary>
    Private Sub UpperCaseSecondField(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ActKey1.TextChanged
        If txt_ActKey1.SelectionStart <> 0 Then
            Dim cursorpos As Integer = txt_ActKey1.SelectionStart
            Me.txt_ActKey1.Text = txt_ActKey1.Text.ToUpper()
            txt_ActKey1.SelectionStart = cursorpos
        End If
        If txt_ActKey1.Text.Length = txt_ActKey1.MaxLength Then
            txt_ActKey2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern; a full box sends focus to txt_ActKey3.
    ''' </summary>
    Private Sub UpperCaseThirdField(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ActKey2.TextChanged
        If txt_ActKey2.SelectionStart <> 0 Then
            Dim cursorpos As Integer = txt_ActKey2.SelectionStart
            Me.txt_ActKey2.Text = txt_ActKey2.Text.ToUpper()
            txt_ActKey2.SelectionStart = cursorpos
        End If
        If txt_ActKey2.Text.Length = txt_ActKey2.MaxLength Then
            Dim a As Boolean = txt_ActKey3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern; a full last box sends focus to the OK button, ending the chain of boxes.
    ''' </summary>
    Private Sub UpperCaseFourthField(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ActKey3.TextChanged
        If txt_ActKey3.SelectionStart <> 0 Then
            Dim cursorpos As Integer = txt_ActKey3.SelectionStart
            Me.txt_ActKey3.Text = txt_ActKey3.Text.ToUpper()
            txt_ActKey3.SelectionStart = cursorpos
        End If
        If txt_ActKey3.Text.Length = txt_ActKey3.MaxLength Then
            Dim a As Boolean = btn_ok.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs online registration only when AppState.CheckDemoResult returns True; otherwise it only
    ''' shows a message.
    ''' </summary>
    Private Sub OnHelpLinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        If AppState.CheckDemoResult() Then
            Try
                ' The wait form is shown and DoEvents is pumped twice so that both it and this
                ' form repaint before the blocking web call.
                obj = New Frm_Wait()

                obj.Show()
                obj.Refresh()
                Application.DoEvents()
                Me.Refresh()
                Application.DoEvents()

                Dim ds As New System.Xml.XmlDocument
                Dim xx As SmsWebService.Service1 = clsWS.New_WS1
                Dim aa As String = GetFirstValidSetting()

                If aa.Length >= 0 Then
                    ' The XML returned by GetRegistrationXml for the "Register" action is loaded
                    ' into ds, which RegOnline receives along with this form.
                    ds.LoadXml(clsWS.GetRegistrationXml(xx, aa, "Register"))
                End If
                clsRegMain.RegOnline(Me, ds)
            Catch ex As Exception
                ' On any failure only the wait form is closed; the error is not reported.
                obj.Close()
            End Try
        Else
            Dim result As MsgBoxResult = MsgBox("Me On Line", MsgBoxStyle.Information, "Registration")
        End If

    End Sub

    ''' <summary>
    ''' Tries each identifier source in a fixed order and returns the first whose trimmed result has
    ''' at least four characters; "  12 " trims to "12" and is skipped. If none qualifies, the
    ''' result is Nothing, not an empty string, because the return variable is never assigned.
    ''' </summary>
    Private Function GetFirstValidSetting() As String
        Dim hdd_id As String = ReadSettingLineA().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadSettingLineB().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadSettingLineC().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadTrimmedSplitLineSecond().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadTrimmedSplitLineFallback().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadTrimmedSplitLine().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadTrimmedLineFallback().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadTrimmedLine().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadFirstTokenFallback().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadFirstToken().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
            Exit Function
        End If
        hdd_id = ReadSettingLineD().Trim
        If hdd_id.Length >= 4 Then
            GetFirstValidSetting = hdd_id
        End If
    End Function

    ''' <summary>
    ''' Returns the third field of the first line of NamesID.dll in the TData folder under
    ''' DBFilePath, splitting fields on character code 1; for fields x, y and z it returns z. A
    ''' missing file gives an empty string, as does any exception, such as an empty file (ReadLine
    ''' gives Nothing) or a line with fewer than three fields.
    ''' </summary>
    Private Function ReadSettingLineA() As String
        Dim strVolumeSerialNumber As String = ""
        Dim realPath As String = ""
        realPath = DBFilePath & "TData\"
        If Trim(realPath) = "" Or realPath Is Nothing Then
            Dim FSO2 As New Scripting.FileSystemObjectClass
            realPath = DBFilePath & "TData\"
        End If
        If IO.File.Exists(realPath & "NamesID.dll") Then
            Try

                Dim streamReader__1 As New StreamReader(realPath & "NamesID.dll")
                Dim srLinetmp As String = streamReader__1.ReadLine()
                Dim pom As String() = srLinetmp.Split(New Char() {ChrW(1)})

                strVolumeSerialNumber = pom(2)
            Catch ex As Exception
            End Try
        End If
        Return strVolumeSerialNumber

    End Function

    ''' <summary>
    ''' Same read as ReadSettingLineA from NamesID1.dll; this is the second source tried.
    ''' </summary>
    Private Function ReadSettingLineB() As String
        Dim strVolumeSerialNumber As String = ""
        Dim realPath As String = ""
        realPath = DBFilePath & "TData\"
        If Trim(realPath) = "" Or realPath Is Nothing Then
            Dim FSO2 As New Scripting.FileSystemObjectClass
            realPath = DBFilePath & "TData\"
        End If
        If IO.File.Exists(realPath & "NamesID1.dll") Then
            Try

                Dim streamReader__1 As New StreamReader(realPath & "NamesID1.dll")
                Dim srLinetmp As String = streamReader__1.ReadLine()
                Dim pom As String() = srLinetmp.Split(New Char() {ChrW(1)})

                strVolumeSerialNumber = pom(2)
            Catch ex As Exception
            End Try
        End If
        Return strVolumeSerialNumber
    End Function

    ''' <summary>
    ''' Same read from NamesID2.dll; this is the third source tried.
    ''' </summary>
    Private Function ReadSettingLineC() As String
        Dim strVolumeSerialNumber As String = ""
        Dim realPath As String = ""
        realPath = DBFilePath & "TData\"

        If Trim(realPath) = "" Or realPath Is Nothing Then
            Dim FSO2 As New Scripting.FileSystemObjectClass
            realPath = DBFilePath & "TData\"
        End If
        If IO.File.Exists(realPath & "NamesID2.dll") Then
            Try

                Dim streamReader__1 As New StreamReader(realPath & "NamesID2.dll")
                Dim srLinetmp As String = streamReader__1.ReadLine()
                Dim pom As String() = srLinetmp.Split(New Char() {ChrW(1)})
                strVolumeSerialNumber = pom(2)

            Catch ex As Exception
            End Try
        End If
        Return strVolumeSerialNumber
    End Function

    ''' <summary>
    ''' Same read from NamesID7.dll; this is the last source GetFirstValidSetting tries.
    ''' </summary>
    Private Function ReadSettingLineD() As String
        Dim strVolumeSerialNumber As String = ""
        Dim realPath As String = ""
        realPath = DBFilePath & "TData\"

        If Trim(realPath) = "" Or realPath Is Nothing Then
            Dim FSO2 As New Scripting.FileSystemObjectClass
            realPath = DBFilePath & "TData\"
        End If
        If IO.File.Exists(realPath & "NamesID7.dll") Then
            Try

                Dim streamReader__1 As New StreamReader(realPath & "NamesID7.dll")
                Dim srLinetmp As String = streamReader__1.ReadLine()
                Dim pom As String() = srLinetmp.Split(New Char() {ChrW(1)})

                strVolumeSerialNumber = pom(2)
            Catch ex As Exception
            End Try
        End If
        Return strVolumeSerialNumber
    End Function
End Class
End Namespace
