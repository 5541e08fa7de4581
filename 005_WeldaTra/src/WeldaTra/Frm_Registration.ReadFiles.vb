' Reads registration and activation values from small comma-separated text files and handles the
' registration form's key entry, online activation and submit button. Each reader builds a folder
' path, checks that a file exists, reads only its first line, and returns either the second comma
' field or the whole trimmed line. A missing file, or a parse error caught inside the reader,
' yields an empty string. The first two readers look under the start path joined with
' CommFun.CON_PATH. The others take only the first three characters of that path, add
' CommFun.Nirav, and try an activation-key file when the registration-key file is absent.
Imports System.IO
Imports System.Management
Imports Scripting
Imports Support

Namespace WeldaTra
Partial Public Class Frm_Registration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns field index 1 of the first line of DES_REG_FILE. A line with no comma, or an empty
    ''' file where ReadLine gives Nothing, throws inside the Try and leaves the result as an empty
    ''' string.
    ''' </summary>
    Private Function ReadFirstToken() As String
        Dim BillitContent As String = ""
        Dim filepath As String = ""
        filepath = AppState.Start_Path & CommFun.CON_PATH
        If Trim(filepath) = "" Or filepath Is Nothing = True Then
            Dim MyApp1 As New FileSystemObjectClass
            filepath = AppState.Start_Path & CommFun.CON_PATH
        End If

        ' The existence check makes a missing file return an empty string without raising an
        ' exception.
        If IO.File.Exists(filepath & CommFun.DES_REG_FILE) = True Then
            Try
                Dim Sr1 As New StreamReader(filepath & CommFun.DES_REG_FILE)
                Dim T1 As String = Sr1.ReadLine()
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = T1.Split(charark)
                ' For a first line "abc,XYZ9,1", Split on the comma gives {"abc","XYZ9","1"} and
                ' "XYZ9" is returned.
                BillitContent = row_data(1)
            Catch ex As Exception
            End Try
        End If
        Return BillitContent
    End Function
    ''' <summary>
    ''' Parses the first line of AC_KEY_FILE the same way as ReadFirstToken, taking the second comma
    ''' field. The reader is closed on both the success path and the failure path, so the file
    ''' handle is released either way.
    ''' </summary>
    Private Function ReadFirstTokenFallback() As String
        Dim BillitContent As String = ""
        Dim filepath As String = ""
        filepath = AppState.Start_Path & CommFun.CON_PATH
        If Trim(filepath) = "" Or filepath Is Nothing = True Then
            Dim MyApp1 As New FileSystemObjectClass
            filepath = AppState.Start_Path & CommFun.CON_PATH
        End If
        If IO.File.Exists(filepath & CommFun.AC_KEY_FILE) = True Then
            ' The StreamReader is created outside the Try, so a failure while opening the file
            ' reaches the caller instead of producing an empty string.
            Dim Sr1 As New StreamReader(filepath & CommFun.AC_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = Temp.Split(charark)
                BillitContent = row_data(1)
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        End If
        Return BillitContent
    End Function
    ''' <summary>
    ''' Unlike the first two readers, returns the whole first line trimmed rather than a single
    ''' field. BC_REG_KEY_FILE takes priority over BC_ACTIVATION_KEY_FILE, and only one file is ever
    ''' read.
    ''' </summary>
    Private Function ReadTrimmedLine() As String
        Dim BillitKey As String = ""
        Dim filepath As String = ""
        ' If the combined path starts with "D:\Apps\", Left keeps "D:\", so the files are looked
        ' up under the drive root plus CommFun.Nirav.
        filepath = Microsoft.VisualBasic.Left(AppState.Start_Path & CommFun.CON_PATH, 3) & CommFun.Nirav
        If IO.File.Exists(filepath & CommFun.BC_REG_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.BC_REG_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                ' If the file is empty, ReadLine returns Nothing and the Split call above throws
                ' first. The catch then leaves the result as an empty string.
                BillitKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        ElseIf IO.File.Exists(filepath & CommFun.BC_ACTIVATION_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.BC_ACTIVATION_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                BillitKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        End If
        Return BillitKey
    End Function
    ''' <summary>
    ''' Same lookup and trim pattern as ReadTrimmedLine, but over the T_REG_KEY_FILE /
    ''' T_ACTIVATION_KEY_FILE pair.
    ''' </summary>
    Private Function ReadTrimmedLineFallback() As String
        Dim TaxKey As String = ""
        Dim filepath As String = ""
        filepath = Microsoft.VisualBasic.Left(AppState.Start_Path & CommFun.CON_PATH, 3) & CommFun.Nirav
        If IO.File.Exists(filepath & CommFun.T_REG_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.T_REG_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                TaxKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        ElseIf IO.File.Exists(filepath & CommFun.T_ACTIVATION_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.T_ACTIVATION_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                TaxKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        End If
        Return TaxKey
    End Function
    ''' <summary>
    ''' Same pattern over the RS_REG_KEY_FILE / RS_ACTIVATION_KEY_FILE pair. The registration file
    ''' wins whenever it exists.
    ''' </summary>
    Private Function ReadTrimmedSplitLine() As String
        Dim ReskeyKey As String = ""
        Dim filepath As String = ""
        filepath = Microsoft.VisualBasic.Left(AppState.Start_Path & CommFun.CON_PATH, 3) & CommFun.Nirav
        If IO.File.Exists(filepath & CommFun.RS_REG_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.RS_REG_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                ReskeyKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        ElseIf IO.File.Exists(filepath & CommFun.RS_ACTIVATION_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.RS_ACTIVATION_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                ReskeyKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        End If
        Return ReskeyKey
    End Function
    ''' <summary>
    ''' Same pattern over the CR_REG_KEY_FILE / CR_ACTIVATION_KEY_FILE pair.
    ''' </summary>
    Private Function ReadTrimmedSplitLineFallback() As String
        Dim CrKey As String = ""
        Dim filepath As String = ""
        filepath = Microsoft.VisualBasic.Left(AppState.Start_Path & CommFun.CON_PATH, 3) & CommFun.Nirav
        If IO.File.Exists(filepath & CommFun.CR_REG_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.CR_REG_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                CrKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        ElseIf IO.File.Exists(filepath & CommFun.CR_ACTIVATION_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.CR_ACTIVATION_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                CrKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        End If
        Return CrKey
    End Function
    ''' <summary>
    ''' Same pattern over the SUBS_REG_KEY_FILE / SUBS_ACTIVATION_KEY_FILE pair.
    ''' </summary>
    Private Function ReadTrimmedSplitLineSecond() As String
        Dim SubsKey As String = ""
        Dim filepath As String = ""
        filepath = Microsoft.VisualBasic.Left(AppState.Start_Path & CommFun.CON_PATH, 3) & CommFun.Nirav
        If IO.File.Exists(filepath & CommFun.SUBS_REG_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.SUBS_REG_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                SubsKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        ElseIf IO.File.Exists(filepath & CommFun.SUBS_ACTIVATION_KEY_FILE) = True Then
            Dim Sr1 As New StreamReader(filepath & CommFun.SUBS_ACTIVATION_KEY_FILE)
            Try
                Dim Temp As String = Sr1.ReadLine()
                Dim strs = Temp
                Dim charark As Char() = New Char(0) {}
                charark(0) = ","c
                Dim row_data As String() = strs.Split(charark)
                SubsKey = Temp.Trim
                Sr1.Close()
                Sr1 = Nothing
            Catch ex As Exception
                Sr1.Close()
                Sr1 = Nothing
            End Try
        End If
        Return SubsKey
    End Function
    Private Sub OnTextChangedUpperCase(sender As Object, e As System.EventArgs) Handles txt_CdKey3.TextChanged
        'UPER CASE CONVERT TEXT FOR COMBO CDKEY--------------------------------------------------------------------------
        If txt_CdKey3.SelectionStart <> 0 Then
            ' Assigning Text moves the caret back to the start, so the position is saved and
            ' restored to let typing continue where it was. Upper-casing is skipped while the
            ' caret sits at position 0.
            Dim selStart = txt_CdKey3.SelectionStart
            txt_CdKey3.Text = txt_CdKey3.Text.ToUpper()
            txt_CdKey3.SelectionStart = selStart
        End If
        'Cursors will jump automatically to next combo box ------------------------

        If txt_CdKey3.Text.Length = txt_CdKey3.MaxLength Then
            ' Once the box holds MaxLength characters, focus jumps to txt_ActKey1 so entry flows
            ' into the next key box.
            txt_ActKey1.Focus()
        End If
    End Sub
    Private Function CheckConnection() As Boolean
        ' Obtains the remote registration object, which must be passed to both DALC_Combo calls
        ' below.
        Dim objclass As RemoteClass.DALC_Combo.GetRemotClassObject = RemoteClass.DALC_Combo.GetRemote()
        If RemoteClass.DALC_Combo.Grant_Reg_Access(objclass, "", Application.StartupPath) = False Then
            CheckConnection = False
        Else
            ' Val reads the leading number from TextBox25: "42abc" gives 42 and an empty box gives
            ' 0.
            Dim registered As Boolean = RemoteClass.DALC_Combo.RegistrationComboInternet(objclass, CInt(Val(Me.TextBox25.Text)), "")
        End If
    End Function
    ''' <summary>
    ''' Deletes any existing output file, writes a string built around the numeric value of
    ''' TextBox25, and then passes the output path and AppState.GetFileKey() to AppUtils.fxn.
    ''' </summary>
    Private Function WriteRegistrationFile() As Boolean
        Dim strData As String
        Try
            If IO.File.Exists(AppState.Start_Path & "") Then
                Dim MyFso As New FileSystemObjectClass
                ' The True argument of FileSystemObject.DeleteFile forces deletion even of
                ' read-only files.
                MyFso.DeleteFile(AppState.Start_Path & "", True)
                GC.Collect()
            ElseIf IO.File.Exists(AppState.Start_Path & "") Then
                Dim MyFso As New FileSystemObjectClass
                MyFso.DeleteFile(AppState.Start_Path & "", True)
                GC.Collect()
            End If
        Catch ex As Exception
            ' A failed delete is only logged, and execution continues to the write below.
            AppState.LogError("" & ex.Message)
        End Try
        strData = ""
        Dim Sw1 As New StreamWriter(AppState.Start_Path & "")
        strData = ""
        ' Trimming comes first and Val then drops leading zeros, so "  0012 " is written as "12".
        strData = strData & "" & CStr(Val(Me.TextBox25.Text.Trim())) & ""
        strData &= ""
        strData &= ""
        strData &= ""
        strData &= ""
        Sw1.Write(strData)
        Sw1.Close()
        Sw1.Dispose()
        AppUtils.fxn(AppState.Start_Path & "", AppState.Start_Path & "", AppState.GetFileKey())
    End Function
    Private Sub OnLoadRequested(sender As System.Object, e As System.EventArgs) Handles btn_get_activation1.Click
        ' Online registration runs only when a session starts; otherwise the user gets the offline
        ' message.
        If AppState.pubStartSession() = True Then
            Try

                AppState.fmFrmReg = clsMsg.GetSharedClass()
                AppState.fmFrmReg.Show()
                AppState.fmFrmReg.Refresh()
                ' DoEvents lets the shared message form and this form repaint before the
                ' web-service call blocks the UI thread.
                System.Windows.Forms.Application.DoEvents()
                Me.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Dim actKey As String
                Dim XMLdoc As New Xml.XmlDocument
                Dim obj = clsWS.New_WS1
                actKey = GetFirstValidSetting()
                ' A key shorter than 7 characters skips the request. RegOnline then still runs,
                ' but with an empty XmlDocument.
                If actKey.Length >= 7 Then
                    XMLdoc.LoadXml(clsWS.GetRegistrationXml(obj, actKey, CommFun.strnew))
                End If
                clsRegMain.RegOnline(Me, XMLdoc)
            Catch ex As Exception
                ' On any exception the shared message form is closed so it is not left on screen.
                AppState.fmFrmReg.Close()
            End Try
        Else
            MsgBox("You are Work In Offline....", MsgBoxStyle.Information, "")
        End If
    End Sub
    Private Sub OnFormLoad2(sender As System.Object, e As System.EventArgs) Handles grp_main.Enter

    End Sub
    ''' <summary>
    ''' Submits directly when every one of the three boxes is shorter than 8 characters after
    ''' trimming. If any box reaches 8, a Yes/No confirmation is shown instead; for example, "ABC",
    ''' "" and "ABCDEFGH" take the confirmation path.
    ''' </summary>
    Private Sub OnSubmitClick(sender As System.Object, e As System.EventArgs) Handles Btn_PreYear.Click
        If txt_hosp1.Text.Trim.Length < 8 And txt_report1.Text.Trim.Length < 8 And txt_cdkey3.Text.Trim.Length < 8 Then
            Dim result As Object = SubmitRegistration2()
        Else
            Dim result1 As MsgBoxResult = MsgBox("Are you Sure Are Register Application??", MsgBoxStyle.YesNo, "")
        End If
    End Sub
End Class
End Namespace
