' Validates a registration entered on the form. The license count, engineer ID and user name are
' joined into a colon-separated key and sent to the SMS web service, and its reply goes with three
' per-field keys into getHScramble_Service. That method tries up to three machine-derived hashing
' keys in turn, derives three values from each and compares them with the fields split from its
' fourth argument. A match fills the text boxes, runs FreeLibrary and ProcessEntries and closes
' the form; a mismatch shows a message box. The underscore-prefixed key fields are overwritten on
' every attempt and keep the last attempt's values.
Imports System.Math
Imports System.Management
Imports Microsoft.Win32
Imports System.IO
Namespace WeldaTra
Partial Public Class Frm_Registration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the lookup key from the three text boxes and asks the web service for the matching
    ''' registration. It then picks a license-count band and hands the per-field keys plus the
    ''' service reply to getHScramble_Service. The Boolean that method returns is not used here; the
    ''' caller sees the outcome only as the form closing or a message box appearing.
    ''' </summary>
    Private Function SubmitRegistration2()
        Dim ActivationId, ActKey, RegId As String
        Dim NOU As Short
        RegId = ""
        ActivationId = ""
        NOU = 0
        ' Joins count, engineer ID and user name with colons, so the inputs 10, ENG1 and bob give
        ' the key "10:ENG1:bob".
        Dim activelicensearray(0 To 4) As String
        activelicensearray(0) = txt_NumberOfLicense.Text
        activelicensearray(1) = ":"
        activelicensearray(2) = txt_EngId.Text
        activelicensearray(3) = ":"
        activelicensearray(4) = txt_Username.Text
        ActKey = String.Concat(activelicensearray)
        Dim obj As New SmsWebService.Service1
        Dim objh As New SmsWebService.AuthHeader

        objh.Username = "Demo1"
        objh.Password = "Demo1234$#@!"
        obj.AuthHeaderValue = objh
        Dim cll As SmsWebService.ManInfo
        ' The RegId, RegScd and NumberOfUsers fields of the reply are read straight after this
        ' call, so the call must return an object.
        cll = obj.checkactivationid(ActKey)

        RegId = cll.RegId
        ActivationId = cll.RegScd
        NOU = cll.NumberOfUsers

        Try
            ' Any exception from deleting web.tmp is swallowed, so the registration carries on
            ' whether or not the file could be removed.
            System.IO.File.Delete(Application.StartupPath & "\web.tmp")
        Catch ex As Exception
        End Try
        ' When jienable is False, counts from 1 to 999 are accepted. Otherwise only 1 to 24 and
        ' 1000 to 3799 are accepted, and every other value falls through to the invalid-info
        ' message.
        If Express.LicenseKey.jienable = False Then
            ' Val yields 0 for text that does not start with a number, such as "abc", and 0
            ' matches no band. Fractional text like "4.5" is compared as 4.5, so it still lands in
            ' the 1 to 4 band.
            If Val(txt_NumberOfLicense.Text) >= 1 And Val(txt_NumberOfLicense.Text) < 5 Then

                LogCls.writetoLog("2-6 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                ' Arguments are positional: RegId fills the parameter named ActKey_todo and
                ' ActivationId fills RegID_todo. Only that fourth argument is split and compared
                ' inside getHScramble_Service.
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val(txt_NumberOfLicense.Text) >= 5 And Val(txt_NumberOfLicense.Text) < 25 Then

                LogCls.writetoLog("5-24 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val(txt_NumberOfLicense.Text) >= 25 And Val(txt_NumberOfLicense.Text) < 100 Then

                LogCls.writetoLog("25 to 99 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val(txt_NumberOfLicense.Text) >= 100 And Val(txt_NumberOfLicense.Text) < 125 Then

                LogCls.writetoLog("100 to 124 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val(txt_NumberOfLicense.Text) >= 125 And Val(txt_NumberOfLicense.Text) < 150 Then

                LogCls.writetoLog("125 to 149 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 150 And Val(txt_NumberOfLicense.Text) < 200 Then

                LogCls.writetoLog("150 to 199 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 200 And Val(txt_NumberOfLicense.Text) < 250 Then

                LogCls.writetoLog("200 to 249 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 250 And Val(txt_NumberOfLicense.Text) < 300 Then
                LogCls.writetoLog("250 to 299 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 300 And Val(txt_NumberOfLicense.Text) < 350 Or Val(txt_NumberOfLicense.Text) >= 350 And Val(txt_NumberOfLicense.Text) < 400 Or Val(txt_NumberOfLicense.Text) >= 400 And Val(txt_NumberOfLicense.Text) < 450 Then

                ' And binds tighter than Or in VB, so this condition is the union of 300–349,
                ' 350–399 and 400–449; a count of 420 takes this branch.
                LogCls.writetoLog("Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 450 And Val(txt_NumberOfLicense.Text) < 500 Then

                LogCls.writetoLog("450 to 499 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 500 And Val(txt_NumberOfLicense.Text) < 800 Then

                LogCls.writetoLog("500 to 799 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 800 And Val(txt_NumberOfLicense.Text) < 1000 Then

                LogCls.writetoLog("Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, 76, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)
            Else
                LogCls.writetoLog("Invalid Lic info")
                ' Nothing is submitted on this path. Focus returns to the license-count box so the
                ' user can correct the value and retry.
                MsgBox("Invalid Info found,Plesae Contact Brasatia Admin.", vbOKOnly + vbCritical + vbDefaultButton1, "Message")
                txt_NumberOfLicense.Focus()
            End If
        Else

            ' Both sub-ranges join into one test for counts 1 to 24; OrElse and AndAlso stop
            ' evaluating once the outcome is known.
            If ((Val(txt_NumberOfLicense.Text)) >= 1 AndAlso Val(txt_NumberOfLicense.Text) < 5) OrElse ((Val(txt_NumberOfLicense.Text)) >= 5 AndAlso Val(txt_NumberOfLicense.Text) < 25) Then

                LogCls.writetoLog("1-6 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                ' Unlike the other branch, the second argument to cl here is the NOU value
                ' returned by the web service rather than the constant 76.
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val(txt_NumberOfLicense.Text) >= 1000 And Val(txt_NumberOfLicense.Text) < 1200 Then

                ' Covers 1000 to 1199; the following bands step by 200 up to 3799.
                LogCls.writetoLog("100 to 124 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)
            ElseIf Val(txt_NumberOfLicense.Text) >= 1200 And Val(txt_NumberOfLicense.Text) < 1400 Then

                LogCls.writetoLog("125 to 149 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 1400 And Val(txt_NumberOfLicense.Text) < 1600 Then

                LogCls.writetoLog("150 to 199 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 1600 And Val(txt_NumberOfLicense.Text) < 1800 Then

                LogCls.writetoLog("200 to 249 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)
            ElseIf Val((txt_NumberOfLicense.Text)) >= 1800 And Val(txt_NumberOfLicense.Text) < 2000 Then
                LogCls.writetoLog("250 to 299 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 2000 And Val(txt_NumberOfLicense.Text) < 2200 Then

                LogCls.writetoLog("300 to 349 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 2200 And Val(txt_NumberOfLicense.Text) < 2400 Then

                LogCls.writetoLog("350 to 399 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 2400 And Val(txt_NumberOfLicense.Text) < 2600 Or Val(txt_NumberOfLicense.Text) >= 2600 And Val(txt_NumberOfLicense.Text) < 2800 Or Val(txt_NumberOfLicense.Text) >= 2800 And Val(txt_NumberOfLicense.Text) < 3000 Then

                ' As with the earlier combined test, And takes precedence over Or, so this covers
                ' 2400 to 2999 in one branch.
                LogCls.writetoLog("Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 3000 And Val(txt_NumberOfLicense.Text) < 3400 Then

                LogCls.writetoLog("Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)

            ElseIf Val((txt_NumberOfLicense.Text)) >= 3400 And Val(txt_NumberOfLicense.Text) < 3600 Then

                LogCls.writetoLog("800 to 899 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)
            ElseIf Val((txt_NumberOfLicense.Text)) >= 3600 And Val(txt_NumberOfLicense.Text) < 3800 Then

                LogCls.writetoLog("900 to 999 Lic")
                Dim Key1 As String = cl(txt_NumberOfLicense.Text, 68, 71)
                Dim Key2 As String = cl(txt_EngId.Text, 72, 75)
                Dim Key3 As String = cl(txt_Username.Text, NOU, 79)
                getHScramble_Service(Key1, Key2, Key3, RegId, ActivationId, NOU)
            Else
                ' Reached for 0, 25 to 999 and anything from 3800 upward when jienable is True.
                LogCls.writetoLog("Invalid Lic info")
                MsgBox("Invalid Info found,Plesae Contact Brasatia Admin.", vbOKOnly + vbCritical + vbDefaultButton1, "Message")
                txt_NumberOfLicense.Focus()
            End If

        End If

    End Function

    ''' <summary>
    ''' Returns True only when one of the tried hashing keys produces three derived values equal to
    ''' the colon-separated fields of ActKey_todo. The scdKey arguments are the per-field keys built
    ''' by the caller. RegID_todo and NOU_todo are not read in this body.
    ''' </summary>
    Public Function getHScramble_Service(ByVal scdKey1 As String, ByVal scdKey2 As String, ByVal scdKey3 As String, ByVal ActKey_todo As String, ByVal RegID_todo As String, ByVal NOU_todo As Int16) As Boolean
        getHScramble_Service = False
        Dim i As Short
        Dim dectKey1Str, HashingKey As String
        Dim Actk, RegI, NOU As String
        Dim x As Int16
        Dim SPArray
        ' Any text longer than one character after trimming must contain at least two colons, or
        ' reading SPArray(1) or SPArray(2) raises an error. Shorter text leaves Actk, RegI and NOU
        ' unset, so no attempt can match them.
        If ActKey_todo.Trim.Length > 1 Then
            SPArray = ActKey_todo.Split(":")
            Actk = SPArray(0)
            RegI = SPArray(1)
            NOU = SPArray(2)
        End If
        x = 3
        ' Tries the sources in order 0, 1, 2 and keeps x equal to the current index, so x ends up
        ' as the index that matched or 2 after a full failed pass.
        For i = 0 To 2
            x = i
            Select Case i
                Case 0
                    ' The device ID is used only when web.jasonopt exists next to the executable.
                    ' HashingKey is declared outside the loop, so a missing file or a swallowed
                    ' error leaves the previous iteration's value in place.
                    If File.Exists(Application.StartupPath + "\web.jasonopt") Then

                        Try
                            HashingKey = System_Infe.getDeviceID()
                        Catch ex As Exception
                        End Try

                    End If
                Case 1
                    ' This source reads the hard disk number, trims and upper-cases it, then
                    ' passes it through cis.decyrpt1 with this form. It is gated on web.lcnopt
                    ' existing.
                    If File.Exists(Application.StartupPath + "\web.lcnopt") Then
                        Try
                            Dim DiskObj As New DllHardDiskNumber.HardDiskNumberClass
                            HashingKey = cis.decyrpt1(Me, UCase(Trim(DiskObj.getHardDiskNumber())))
                        Catch ex As Exception
                        End Try

                    End If
                Case 2           ''Classic Express.BasicAuth
                    Try
                        ' Runs unconditionally and wraps the device ID in a one-element array for
                        ' Express.BasicAuth, then takes its hash type as the key.
                        HashingKey = (New Express.BasicAuth(New String() {System_Infe.getDeviceID()}).getHashType())
                    Catch ex As Exception
                    End Try

                Case 3
                    Try
                        HashingKey = (New ExtExpress.BasicAuth(New String() {System_Infe.getDeviceID()}).getHashType())

                    Catch ex As Exception
                    End Try
            End Select

            ' The decrypted text is cut into three seven-character slices at 1-based positions 1,
            ' 8 and 15. A 21-character result "AAAAAAABBBBBBBCCCCCCC" gives "AAAAAAA", "BBBBBBB"
            ' and "CCCCCCC". Mid returns a shorter or empty slice when the text runs out.
            dectKey1Str = decrypt(HashingKey)
            _cdKeyValue1 = Mid(dectKey1Str, 1, 7)
            _cdKeyValue2 = Mid(dectKey1Str, 8, 7)
            _cdKeyValue3 = Mid(dectKey1Str, 15, 7)

            _cdKeyValue1 = cl(_cdKeyValue1)
            _cdKeyValue2 = cl(_cdKeyValue2)
            _cdKeyValue3 = cl(_cdKeyValue3)

            ' These copies keep the three processed slices in the registration and activation
            ' fields, overwritten on each loop pass.
            _regKeyValue = _cdKeyValue1
            _actKeyValue1 = _cdKeyValue2
            _actKeyValue2 = _cdKeyValue3

            Dim key1, key2, key3 As String
            ' A customer ID of exactly one character selects e for combining each slice with its
            ' per-field key; any other length, including empty, selects DeriveKeyA.
            If txt_CustomerId.Text.Length = 1 Then
                key1 = e(_cdKeyValue1, scdKey1)
                key2 = e(_cdKeyValue2, scdKey2)
                key3 = e(_cdKeyValue3, scdKey3)
            Else
                key1 = DeriveKeyA(_cdKeyValue1, scdKey1)
                key2 = DeriveKeyA(_cdKeyValue2, scdKey2)
                key3 = DeriveKeyA(_cdKeyValue3, scdKey3)

            End If
            _actKeyValue3 = key1
            _matchedPart2 = key2
            _hardDiskIdValue = key3

            ' All three derived values must be non-empty before comparing. An attempt where
            ' derivation produced an empty string is skipped, even if the matching split field is
            ' also empty.
            If _actKeyValue3 <> "" And _matchedPart2 <> "" And _hardDiskIdValue <> "" Then
                ' Order matters: the first derived value pairs with the first colon field, the
                ' second with the second, the third with the third.
                If _actKeyValue3 = Actk And _matchedPart2 = RegI And _hardDiskIdValue = NOU Then

                    getHScramble_Service = True
                    ' Leaving the loop here keeps HashingKey and x at the values of the source
                    ' that matched, which the success path below relies on.
                    Exit For

                End If
            End If

        Next
        If getHScramble_Service Then

            ' Shows the hashing key that matched and the three split fields on the form before
            ' ProcessEntries runs.
            txt_custkey.Text = HashingKey
            txt_engID.Text = Actk
            txt_Username.Text = RegI
            txt_Scdonline.Text = NOU
            ' x is the 0-based index of the source that matched: 0 for the device ID, 1 for the
            ' disk number, 2 for BasicAuth.
            FreeLibrary(x)

            ProcessEntries()

            ' The form closes only on success; after a failure it stays open so the user can
            ' change the inputs.
            Me.Close()
        Else
            Dim result As MsgBoxResult
            ' Shown once after all three sources fail, not once per attempt.
            result = MsgBox("Found something wrong,Please Contact Brasatia Admin", vbOKOnly + vbCritical + vbDefaultButton1, "Message")
        End If
        getHScramble_Service = getHScramble_Service
    End Function

End Class
End Namespace
