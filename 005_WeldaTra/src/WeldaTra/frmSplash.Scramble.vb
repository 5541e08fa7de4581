Imports System.IO
Imports System.Management
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports DllHardDiskNumber.HardDiskNumberClass
Imports Express.ExtendedClass
Imports Express
Imports RemoteClass.EmployeeInterface
Imports RegistrationCommn.KeyScramble.KeyScrambleClass
Imports System.DirectoryServices
Imports System.Drawing.Printing
Imports DBServiceSrv
Imports Support


Namespace WeldaTra
Partial Public Class frmSplash
    Inherits Form

    ''' <summary>
    ''' Builds three scrambled key strings from the three supplied keys and returns them joined by
    ''' "##". The machine hash goes into the shared strHash field. It comes from the first library
    ''' found beside the executable, checked in the order Scripting.dll, DllHardDiskNumber.dll,
    ''' Express.dll. An exception from that source is swallowed, and strHash then keeps whatever
    ''' value it held before.
    ''' </summary>
    Public Function getHScramble12(scdKey1 As String, scdKey2 As String, scdKey3 As String) As String
        Dim strDecResult1, strDecResult2, strDecResult3 As String
        If File.Exists(Application.StartupPath & "\Scripting.dll") Then
            Try
                strHash = sendScriptHashType()
            Catch ex As Exception
            End Try


        ElseIf File.Exists(Application.StartupPath & "\DllHardDiskNumber.dll") Then
            Try
                Dim objHardDiskNumberClass As New DllHardDiskNumber.HardDiskNumberClass

                ' The disk number is trimmed and upper-cased before hashing, so spacing or letter
                ' case in what the library returns does not change the hash.
                strHash = getHashEng(UCase(Trim(objHardDiskNumberClass.getHardDiskNumber)))
            Catch ex As Exception
            End Try


        ElseIf File.Exists(Application.StartupPath & "\Express.dll") Then
            Try
                Dim plainText(0) As String
                plainText(0) = "brasatiaBKUp"
                Dim obj As New BasicAuth(plainText)
                strHash = obj.getHashType
            Catch ex As Exception
            End Try

        Else
            strHash = ""
        End If

        ' This is a second chance at a hash. If the chosen source left a blank value, for example
        ' Scripting.dll is present but its call returns only spaces, the hash is taken from
        ' Express.dll when that file exists.
        If strHash.Trim.Length = 0 Then
            If File.Exists(Application.StartupPath & "\Express.dll") Then
                Try
                    Dim plainText(0) As String
                    plainText(0) = "brasatiaBKUp"
                    Dim obj As New BasicAuth(plainText)
                    strHash = obj.getHashType
                Catch ex As Exception
                End Try
            End If
        End If


        Dim strKey1, strKey2, strKey3 As String

        Dim strDec As String
        strDec = getKeyDecode(strHash)

        ' These are three 1024-character windows of the decoded hash, starting at character 127:
        ' characters 127–1150, 1151–2174 and 2175–3198. If the decoded string is shorter, the
        ' windows come out shorter or empty, because Mid returns what is available instead of
        ' throwing.
        strKey1 = Mid(strDec, 127, 1024)
        strKey2 = Mid(strDec, 1151, 1024)
        strKey3 = Mid(strDec, 2175, 1024)

        strKey1 = getHexDecode(strKey1, 128, 2)
        strKey2 = getHexDecode(strKey2, 128, 2)
        strKey3 = getHexDecode(strKey3, 128, 2)

        ' Each key is paired with its own window, so swapping scdKey1, scdKey2 or scdKey3 changes
        ' the combined result.
        strDecResult1 = ScrambleSegments(strKey1, scdKey1)
        strDecResult2 = ScrambleSegments(strKey2, scdKey2)
        strDecResult3 = ScrambleSegments(strKey3, scdKey3)


        getHScramble12 = strDecResult1 & "##" & strDecResult2 & "##" & strDecResult3

    End Function


    ''' <summary>
    ''' Follows the same steps as getHScramble12, with three differences. The hash is only refreshed
    ''' when blnFrmSplash_getHScramble2 is True; otherwise whatever strHash already holds is used.
    ''' The windows start at character 1. Each key goes through giverscdEncrypt instead of
    ''' ScrambleSegments.
    ''' </summary>
    Public Function getHScramble2(scdKey1 As String, scdKey2 As String, scdKey3 As String) As String
        Dim strDecResult1, strDecResult2, strDecResult3 As String
        If blnFrmSplash_getHScramble2 = True Then
            If File.Exists(Application.StartupPath & "\Scripting.dll") Then
                Try
                    strHash = sendScriptHashType()
                Catch ex As Exception
                End Try
            ElseIf File.Exists(Application.StartupPath & "\DllHardDiskNumber.dll") Then
                Try
                    Dim objHardDiskNumberClass As New DllHardDiskNumber.HardDiskNumberClass
                    strHash = getHashEng(UCase(Trim(objHardDiskNumberClass.getHardDiskNumber)))
                    ' strHashEX keeps the first hash obtained and is only set while it is still
                    ' empty. This branch still puts the fresh disk hash into strHash, whereas the
                    ' Express.dll branches below reuse the cached strHashEX.
                    If strHashEX.Length = 0 Then
                        strHashEX = strHash
                    End If
                Catch ex As Exception
                End Try
            ElseIf File.Exists(Application.StartupPath & "\Express.dll") Then
                Try
                    Dim plainText(0) As String
                    plainText(0) = "brasatiaBKUp"
                    Dim obj As New BasicAuth(plainText)
                    If strHashEX.Length = 0 Then
                        strHashEX = obj.getHashType
                    End If
                    strHash = strHashEX
                Catch ex As Exception
                End Try
            Else
                strHash = ""
            End If

            If strHash.Trim.Length = 0 Then
                If File.Exists(Application.StartupPath & "\Express.dll") Then
                    Try
                        Dim plainText(0) As String
                        plainText(0) = "brasatiaBKUp"
                        Dim obj As New BasicAuth(plainText)
                        If strHashEX.Length = 0 Then
                            strHashEX = obj.getHashType
                        End If
                        strHash = strHashEX
                    Catch ex As Exception
                    End Try

                End If


            End If


        End If


        Dim strKey1, strKey2, strKey3 As String

        Dim strDec As String
        strDec = getKeyDecode(strHash)

        ' The windows here are characters 1–1024, 1025–2048 and 2049–3072. The two public
        ' functions therefore read different, overlapping parts of the same decoded hash.
        strKey1 = Mid(strDec, 1, 1024)
        strKey2 = Mid(strDec, 1025, 1024)
        strKey3 = Mid(strDec, 2049, 1024)

        strKey1 = getHexDecode(strKey1, 128, 2)
        strKey2 = getHexDecode(strKey2, 128, 2)
        strKey3 = getHexDecode(strKey3, 128, 2)

        strDecResult1 = giverscdEncrypt(strKey1, scdKey1)
        strDecResult2 = giverscdEncrypt(strKey2, scdKey2)
        strDecResult3 = giverscdEncrypt(strKey3, scdKey3)


        getHScramble2 = strDecResult1 & "##" & strDecResult2 & "##" & strDecResult3

    End Function

    ''' <summary>
    ''' Runs RC4 on six aligned 10-character slices of keyPart and scdKey (1–10, 11–20, … 51–60) and
    ''' concatenates the outputs in order. Only the first 60 characters of each input affect the
    ''' result, and any slice that starts past the end of a string is empty.
    ''' </summary>
    Private Function ScrambleSegments(keyPart As String, scdKey As String) As String
        Dim decoded As String
        Dim pos As Integer
        For pos = 1 To Len(scdKey) - 1 Step 2
            decoded += CvtHexToDec(Mid(scdKey, pos + 1, 2))
        Next

        Dim part1, part2, part3, part4, part5, part6 As String

        part1 = RC4(Mid(keyPart, 1, 10), Mid(scdKey, 1, 10))
        part2 = RC4(Mid(keyPart, 11, 10), Mid(scdKey, 11, 10))
        part3 = RC4(Mid(keyPart, 21, 10), Mid(scdKey, 21, 10))
        part4 = RC4(Mid(keyPart, 31, 10), Mid(scdKey, 31, 10))
        part5 = RC4(Mid(keyPart, 41, 10), Mid(scdKey, 41, 10))
        part6 = RC4(Mid(keyPart, 51, 10), Mid(scdKey, 51, 10))

        ScrambleSegments = part1 & part2 & part3 & part4 & part5 & part6

    End Function

    ''' <summary>
    ''' Combines two strings into one key piece, and the branch taken depends on whether each input
    ''' tests as numeric.
    ''' </summary>
    Function getFirstGeneratedKey12(str1 As String, str2 As String, Optional i As Integer = 0) As String
        Dim strResult, strTest As String

        If IsNumeric(str1) = 1 And IsNumeric(str2) = 1 Then
            strResult = Chr(Asc(str1) + Asc(str2) - 10)
        ElseIf IsNumeric(str1) = True And IsNumeric(str2) = True Then
            ' When both inputs are numeric their values are added and the sum is stored as text,
            ' e.g. "7" and "5" give "12".
            strResult = Val(str1) + Val(str2)
            If Trim(Len(strResult)) = twelve Then
                strResult = Val(Mid(strTest, 1, 4)) + Val(Mid(strTest, 5, 4))
            End If
        ElseIf IsNumeric(str1) = True And IsNumeric(str2) = 1 Then
            strResult = getHexDecode(str2, 1, 5)
        ElseIf IsNumeric(str1) = 1 And IsNumeric(str2) = True Then
            strResult = Int(Val(str2) * Asc(str1) / twelve)
        End If

        ' For i of 101 or 102, a numeric result becomes the character whose code is the result
        ' plus the value of the shared field five. Any other i returns the result unchanged.
        If i = 101 Or i = 102 Then
            If IsNumeric(strResult) Then
                getFirstGeneratedKey12 = Chr(Val(five) + Val(strResult))
            Else
                getFirstGeneratedKey12 = strResult
            End If
        Else
            getFirstGeneratedKey12 = strResult
        End If

    End Function


    Private Sub HandleWorkerDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub

End Class
End Namespace
