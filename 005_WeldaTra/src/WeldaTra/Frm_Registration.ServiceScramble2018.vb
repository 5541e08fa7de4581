' Validates an entered activation key against configuration data from up to three sources and, on
' a match, fills the registration form and rearranges supporting files. getHScramble_Service_2018
' tries each source in turn, cuts three key segments from its reconstructed token, decodes them
' with the supplied codes and compares them with the pipe-separated activation key. The index of
' the matching source picks the file moves in RestoreFiles. Those moves call LoadVBDisk or
' LoadHDisk, which share the module handle and loaded flag with FreeHDisk.
Namespace WeldaTra
Partial Class Frm_Registration
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Returns True only when all three decoded segments are non-empty and equal the three
	''' activation key parts; on success it also fills the form, restores files and closes the form.
	''' </summary>
	Public Function getHScramble_Service_2018(ByVal scdKey1 As String, ByVal scdKey2 As String,
											  ByVal scdKey3 As String,
											  ByVal ActKey_todo As String, ByVal RegID_todo As String,
											  ByVal NOU_todo As Int16) As Boolean

		Dim tmp_NoOfUser As Int16 = NOU_todo

		Dim FctnTok_1 As String = ""
		Dim FctnTok_2 As String
		Dim FctnTok_3 As String

		Dim tmp_ActKey1 As String
		Dim tmp_ActKey2 As String
		Dim tmp_ActKey3 As String

		Dim clsCfgData As String

		Dim j As Int16

		Dim successfull As Boolean = False

		Dim TmpHashType As Int16 = 0

		' The key must hold at least three pipe-separated parts. With 20 or fewer trimmed
		' characters the parts stay Nothing, so no non-empty decoded segment can equal them.
		If (ActKey_todo.Trim.Length > 20) Then
			Dim startNow As String
			startNow = ActKey_todo
			Dim words As String() = startNow.Split(New Char() {"|"c})

			tmp_ActKey1 = words(0)
			tmp_ActKey2 = words(1)
			tmp_ActKey3 = words(2)

		End If

		' Sources are tried in order 0, 1, 2, stopping at the first match. clsCfgData is declared
		' outside the loop, so a source that throws leaves the previous source's data in place.
		For j = 0 To 2

			TmpHashType = j

			Select Case j
				Case 0
					' Exceptions from each source are swallowed so that the next source is still
					' tried.
					If IO.File.Exists(Application.StartupPath + "\config.dll") = True Then
						Try
							clsCfgData = DBServeSrvr.getDBConnection()

						Catch excp As Exception


						End Try
					End If

				Case 1
					If IO.File.Exists(Application.StartupPath + "\pi.dll") = True Then
						Try
							Dim objPI As New DllHardDiskNumber.HardDiskNumberClass

							' The disk number is trimmed and uppercased, so differences in case or
							' padding give the same code.
							clsCfgData = getFTP_CODE(Me,
													 UCase(Trim(objPI.getHardDiskNumber())))
						Catch exp As Exception

						End Try

					End If

				Case 2
					Try
						Dim objBasicAuth = New Express.BasicAuth(New String() {"CheckType"})
						clsCfgData = objBasicAuth.getHashType
					Catch exp As Exception

					End Try

				Case 3
					Try
						Dim objBasicAuth1 = New ExtExpress.BasicAuth(New String() {"CheckType"})
						clsCfgData = objBasicAuth1.getHashType
					Catch excp As Exception

					End Try

			End Select

			FTP_Key = clsCfgData


			Dim FctnTok As String

			' Activation key details initialization
			' -------------------------------------

			FctnTok = BizObject2.getFTPReconstruct(Me, clsCfgData)

			' Each segment is 34 characters, starting at 1, 42 and 85. Characters 35–41 and 76–84
			' are skipped, and a token that is too short yields short or empty segments.
			_cdKeyValue1 = Mid(FctnTok, 1, 34) ' indexOf in VB is start from 1 not form 0
			_cdKeyValue2 = Mid(FctnTok, 42, 34)
			_cdKeyValue3 = Mid(FctnTok, 85, 34)

			_cdKeyValue1 = BizObject.getDBUpdateRemainingVal(_cdKeyValue1, 4, 30)
			_cdKeyValue2 = BizObject.getDBUpdateRemainingVal(_cdKeyValue2, 40, 30)
			_cdKeyValue3 = BizObject.getDBUpdateRemainingVal(_cdKeyValue3, 78, 30)

			_regKeyValue = _cdKeyValue1
			_actKeyValue1 = _cdKeyValue2
			_actKeyValue2 = _cdKeyValue3

			' The length of the first entered code selects the decoder: exactly 34 characters uses
			' BizObject.decrypt, and any other length uses DeriveKeyB.
			If (txt_code1.Text.Length = 34) Then

				' It is because ScdKey is encrypting. Thus the original key decrypt
				FctnTok_1 = BizObject.decrypt(_cdKeyValue1, scdKey1)

				FctnTok_2 = BizObject.decrypt(_cdKeyValue2, scdKey2)
				FctnTok_3 = BizObject.decrypt(_cdKeyValue3, scdKey3)

			Else
				' It is because ScdKey is encrypting. Thus the original key decrypt
				FctnTok_1 = DeriveKeyB(_cdKeyValue1, scdKey1)
				FctnTok_2 = DeriveKeyB(_cdKeyValue2, scdKey2)
				FctnTok_3 = DeriveKeyB(_cdKeyValue3, scdKey3)
			End If

			_actKeyValue3 = FctnTok_1
			_matchedPart2 = FctnTok_2
			_hardDiskIdValue = FctnTok_3

			' The non-empty check stops empty decoded segments from matching empty activation key
			' parts.
			If ((_actKeyValue3 <> "" And _matchedPart2 <> "" And _hardDiskIdValue <> "") AndAlso (_actKeyValue3 = tmp_ActKey1 And _matchedPart2 = tmp_ActKey2 And _hardDiskIdValue = tmp_ActKey3)) Then

				successfull = True
				Exit For

			End If
		Next

		' The form fields are filled before RestoreFiles and ProcessEntries run, and the form
		' closes last.
		If (successfull = True) Then

			txt_cfgData.Text = clsCfgData
			txt_securID.Text = tmp_ActKey1
			txt_globDynPID.Text = tmp_ActKey2
			txt_actID.Text = tmp_ActKey3
			StaNoOfUsers.Text = tmp_NoOfUser

			RestoreFiles(TmpHashType)

			ProcessEntries()

			Me.Close()

		Else

			' On failure only the message is shown, the form stays open and False is returned.
			Dim result As MsgBoxResult = MsgBox(ErrorMsg.genErrMsg(2008), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, msgTitleLbl.invdActKeyLbl)

		End If

		Return successfull

	End Function

	''' <summary>
	''' Moves files according to the source index that matched. Each failure is swallowed, so a
	''' partial move leaves the files as they were when the exception was thrown.
	''' </summary>
	Private Sub RestoreFiles(ByVal p As Int16)

		Select Case p

			Case 0

				Try
					If IO.File.Exists(Application.StartupPath + "\config.pi") = True Then

						' The copy overwrites any existing target and runs before the delete, so
						' the content exists under one of the two names at all times.
						IO.File.Copy(Application.StartupPath + "\config.pi", Application.StartupPath + "\config.dll", True)
						IO.File.Delete(Application.StartupPath + "\config.pi")

					End If

				Catch exp1 As Exception

				End Try
			Case 1
				Try
					If IO.File.Exists(Application.StartupPath + "\config.dll") = True Then

						IO.File.Copy(Application.StartupPath + "\config.dll", Application.StartupPath + "\config.pi", True)
						' The library is loaded after the copy and before config.dll is deleted.
						LoadVBDisk()
						IO.File.Delete(Application.StartupPath + "\config.dll")

					End If


					If IO.File.Exists(Application.StartupPath + "\pi.bin") = True Then

						IO.File.Copy(Application.StartupPath + "\pi.bin", Application.StartupPath + "\pi.dll", True)
						IO.File.Delete(Application.StartupPath + "\pi.bin")

					End If
				Catch exp1 As Exception

				End Try

			Case 2 ' BasicAuth dll
				Try
					If IO.File.Exists(Application.StartupPath + "\config.dll") = True Then

						IO.File.Copy(Application.StartupPath + "\config.dll", Application.StartupPath + "\config.pi", True)
						LoadVBDisk()
						IO.File.Delete(Application.StartupPath + "\config.dll")

					End If

					If IO.File.Exists(Application.StartupPath + "\pi.dll") = True Then

						IO.File.Copy(Application.StartupPath + "\pi.dll", Application.StartupPath + "\pi.bin", True)
						LoadHDisk()
						IO.File.Delete(Application.StartupPath + "\pi.dll")

					End If

				Catch exp2 As Exception
				End Try

				Try
					' Creating this marker file is attempted even if the moves above failed.
					IO.File.Create(Application.StartupPath + "\cfg.sda")
				Catch exp1 As Exception
				End Try


			Case 3
				Try
					If IO.File.Exists(Application.StartupPath + "\config.dll") = True Then

						IO.File.Copy(Application.StartupPath + "\config.dll", Application.StartupPath + "\config.pi", True)
						LoadVBDisk()
						IO.File.Delete(Application.StartupPath + "\config.dll")

					End If

					If IO.File.Exists(Application.StartupPath + "\pi.dll") = True Then

						IO.File.Copy(Application.StartupPath + "\pi.dll", Application.StartupPath + "\pi.bin", True)
						LoadHDisk()
						IO.File.Delete(Application.StartupPath + "\pi.dll")

					End If

				Catch exp2 As Exception
				End Try

				Try
					IO.File.Create(Application.StartupPath + "\config.sga")
				Catch exp1 As Exception
				End Try

		End Select

	End Sub

	''' <summary>
	''' Loads pi.bin, stores its handle for FreeHDisk, clears the loaded flag and then lets
	''' CheckHDDLoad evaluate it again.
	''' </summary>
	Public Shared Sub LoadHDisk()

		_attemptCount = LoadLibrary("pi.bin")

		If (_diskLoaded) Then
			_diskLoaded = False
		End If

		CheckHDDLoad()


	End Sub

	''' <summary>
	''' Same steps as LoadHDisk, but for pi.dll.
	''' </summary>
	Public Shared Sub LoadVBDisk()

		_attemptCount = LoadLibrary("pi.dll")

		If (_diskLoaded) Then
			_diskLoaded = False
		End If

		CheckHDDLoad()

	End Sub

	Public Shared Sub FreeHDisk()
		' FreeLibrary is called on the stored handle until it reports failure, releasing every
		' reference, and the loaded flag is cleared each time.
		Do While (FreeLibrary(_attemptCount))

			_diskLoaded = False

		Loop

	End Sub

	''' <summary>
	''' Opens the download address with the system's default handler when the link label is clicked.
	''' </summary>
	Private Sub ComputeKeyedValue(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
		System.Diagnostics.Process.Start("http://vendor.example/Download-Files/Express.apk")
	End Sub

End Class
End Namespace
