' Performs start-up housekeeping for the splash form. It removes and rebuilds the desktop
' shortcut, detects a second running copy of this process, writes per-customer registry keys, and
' renames older DLLs in the startup folder with a 21 suffix. DeleteShortCut, RegisterInstallation
' and MoveLegacyFiles catch or log their own errors, so a failure inside them does not reach the
' caller. RegisterInstallation takes the customer number from an optional XML file beside the
' executable and builds registry paths from shared constants. CheckInstance depends on flags held
' by AppState.
Imports System.Security.Cryptography
Imports System.Io
Imports System.Data.SqlClient
Imports DBConnect.modGlobal
Imports DBConnect.clsDBConnect
Imports System.Management
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ServiceProcess
Imports System.Xml
Imports DBService.clsDBService
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Web
Imports System.Web.HttpUtility
Imports Support

Namespace WeldaTra
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Uses two desktops: the all-users desktop in dir and the WScript.Shell desktop in strFolder.
    ''' Only when a shortcut exists on the all-users desktop does it delete the old files and write
    ''' a fresh shortcut that targets the updater in the startup folder.
    ''' </summary>
    Sub DeleteShortCut()
        AppState.LoggingText("Delete Objects() Started.")
        Try
            Dim fs As New Scripting.FileSystemObject
            Dim dir As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonDesktopDirectory)
            Dim oShell As Object
            Dim oLink As Object
            Dim strFolder As String
            Try
                ' If the WScript.Shell COM object can't be created, the whole method ends, because
                ' oShell and strFolder are needed for the final deletion and recreation.
                oShell = CreateObject("WScript.Shell")
                strFolder = oShell.SpecialFolders("Desktop")
            Catch ex As Exception
                Exit Sub
            End Try

            If System.IO.File.Exists(dir & "\Brasatia.lnk") = True Or System.IO.File.Exists(dir & "\Brasatia.lnk") = True Then
                Try
                    fs.DeleteFile(dir & "\Brasatia.exe")
                Catch ex As Exception

                End Try

                Try
                    fs.DeleteFile(dir & "\Register.exe")
                Catch ex As Exception

                End Try

                Try
                    fs.DeleteFile(dir & "\Brasatia.lnk")
                Catch ex As Exception
                    Try
                        ' On failure the path is cut to its first 34 characters and the delete is
                        ' retried; dir stays cut for every later step.
                        dir = Strings.Left(dir, 34)
                        fs.DeleteFile(dir & "\Brasatia.lnk")
                    Catch
                    End Try
                End Try

                Try
                    ' Leaves the method, skipping the recreation below, when the shortcut is still
                    ' present after the earlier delete attempts.
                    If System.IO.File.Exists(dir & "\Brasatia.lnk") = True Then Exit Sub
                    fs.DeleteFile(dir & "\Brasatia.lnk")
                Catch ex As Exception
                    Try
                        dir = Strings.Left(dir, 34)
                        If System.IO.File.Exists(dir & "\Brasatia.lnk") = True Then
                            Exit Sub
                        End If
                        fs.DeleteFile(dir & "\Brasatia.lnk")
                    Catch
                    End Try
                End Try

                Try
                    System.IO.File.Delete(strFolder & "\Brasatia.lnk")
                Catch ex As Exception
                End Try
                Try
                    System.IO.File.Delete(strFolder & "\BrasatiaUpd.exe")
                Catch ex As Exception
                End Try
                Try
                    If System.IO.File.Exists("c:\Brasatia.exe") Then System.IO.File.Delete("c:\Brasatia.exe")
                Catch ex As Exception
                End Try

                ' The new shortcut opens a normal window (style 1), uses hotkey Ctrl+W, and both
                ' runs from and takes its icon from the startup folder.
                Try
                    strFolder = oShell.SpecialFolders("Desktop")
                    oLink = oShell.CreateShortcut(strFolder & "\Brasatia.lnk")
                    oLink.TargetPath = Application.StartupPath & "\BrasatiaUpd.exe"
                    oLink.WindowStyle = 1
                    oLink.Hotkey = "CTRL+W"
                    oLink.IconLocation = Application.StartupPath & "\Brasatia.ico"
                    oLink.Description = ""
                    oLink.WorkingDirectory = Application.StartupPath
                    oLink.Save()
                    AppState.LoggingText("Delete Objects() Deleted BrasaTia shortcut (s).")
                Catch ex As Exception

                End Try
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when more than one process shares this process's name, meaning another copy is
    ''' running. Both branches make the same test, but when AppState.blnCheckVal is set and
    ''' AppState.IsBackupReg() is True, it returns False without checking. An error from the process
    ''' query also leaves the result False.
    ''' </summary>
    Function CheckInstance() As Boolean

        CheckInstance = False

        If AppState.blnCheckVal = True Then
            If AppState.IsBackupReg() Then
                Exit Function
            End If
            Try
                If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                    CheckInstance = True
                End If
            Catch ex As Exception

            End Try
        Else
            Try
                If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                    CheckInstance = True
                End If
            Catch exx As Exception

            End Try

        End If
    End Function
    Private Sub RegisterInstallation()
        Dim strCustNo As String
        Try
            ' The customer number defaults to a fixed label and is replaced by the CUSTNO
            ' attribute of the first list item whose TITLE matches REG_KEY_VALUE
            ' case-insensitively. A missing file keeps the default, and a load or parse error
            ' resets it.
            Const xmlPath = "BRASATIA_COMBO_PATCH_MANAGER.xml"
            strCustNo = "BRASATIA COMBO"
            If System.IO.File.Exists(Application.StartupPath & "\" & xmlPath) Then
                Try
                    Dim xmlList As New XmlDocument
                    xmlList.Load(Application.StartupPath & "\" & xmlPath)


                    For Each xmlNode As XmlElement In xmlList.SelectNodes(CUSTOMER_LIST_ITEM)
                        Dim cust As String = xmlNode.Attributes(TITLE).Value
                        If cust.ToLower = REG_KEY_VALUE.ToLower Then
                            strCustNo = xmlNode.Attributes(CUSTNO).Value
                            Exit For
                        End If
                    Next
                Catch ex As Exception

                    strCustNo = "BRASATIA COMBO"
                End Try
            End If


            ' Trimmed and lower-cased so the key name is the same however the XML spells it; for
            ' example, " ABC " becomes "abc".
            strCustNo = strCustNo.Trim.ToLower
            Try
                ' Deleting the old tree first stops values from an earlier run from surviving; a
                ' failure here, such as the key not existing yet, is only logged.
                Registry.CurrentUser.DeleteSubKeyTree(REG_KEY_PATH & strCustNo)
            Catch ex As Exception

                AppState.LoggingText("Failed to delete registry key : " & ex.Message)
            End Try
            Dim RegKey As RegistryKey
            ' The customer key's default value holds the customer number, and the subkey under
            ' BACKGROUND_PATH gets the full path of BACKUP_REG_KEY inside the startup folder.
            RegKey = Registry.CurrentUser.CreateSubKey(REG_KEY_PATH & strCustNo)

            RegKey.SetValue("", strCustNo, RegistryValueKind.String)
            RegKey.Close()
            RegKey = Registry.CurrentUser.CreateSubKey(REG_KEY_PATH & strCustNo & BACKGROUND_PATH)

            RegKey.SetValue("", Application.StartupPath & "\" & BACKUP_REG_KEY, RegistryValueKind.String)
            RegKey.Close()
        Catch ex As Exception
            AppState.LoggingText("Failed to write in Host name Reg Path : Error Message : " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each DLL gets its own Try so that one locked or missing file doesn't stop the rest. Each is
    ''' copied with overwrite and then deleted, so an existing ...21.dll is replaced, and a failed
    ''' delete leaves both copies in place.
    ''' </summary>
    Private Sub MoveLegacyFiles()
        Try
            If System.IO.File.Exists(Application.StartupPath & "\DBConnect.dll") Then
                ' For example, DBConnect.dll becomes DBConnect21.dll; if the copy throws, the
                ' original stays because the delete is never reached.
                File.Copy(Application.StartupPath & "\DBConnect.dll", Application.StartupPath & "\DBConnect21.dll", True)
                File.Delete(Application.StartupPath & "\DBConnect.dll")
            End If
        Catch ex As Exception

        End Try
        Try
            If System.IO.File.Exists(Application.StartupPath & "\DBService.dll") Then
                File.Copy(Application.StartupPath & "\DBService.dll", Application.StartupPath & "\DBService21.dll", True)
                File.Delete(Application.StartupPath & "\DBService.dll")
            End If

        Catch ex As Exception

        End Try
        Try
            If System.IO.File.Exists(Application.StartupPath & "\Express.dll") Then
                File.Copy(Application.StartupPath & "\Express.dll", Application.StartupPath & "\Express21.dll", True)
                File.Delete(Application.StartupPath & "\Express.dll")
            End If

        Catch ex As Exception

        End Try
        Try
            If System.IO.File.Exists(Application.StartupPath & "\RegistrationCommn.dll") Then
                File.Copy(Application.StartupPath & "\RegistrationCommn.dll", Application.StartupPath & "\RegistrationCommn21.dll", True)
                File.Delete(Application.StartupPath & "\RegistrationCommn.dll")
            End If

        Catch ex As Exception

        End Try
        Try
            If System.IO.File.Exists(Application.StartupPath & "\RemoteClass.dll") Then
                File.Copy(Application.StartupPath & "\RemoteClass.dll", Application.StartupPath & "\RemoteClass21.dll", True)
                File.Delete(Application.StartupPath & "\RemoteClass.dll")
            End If
        Catch ex As Exception

        End Try
        Try
            If System.IO.File.Exists(Application.StartupPath & "\DBServiceSrv.dll") Then
                File.Copy(Application.StartupPath & "\DBServiceSrv.dll", Application.StartupPath & "\DBServiceSrv21.dll", True)
                File.Delete(Application.StartupPath & "\DBServiceSrv.dll")
            End If
        Catch ex As Exception

        End Try
        Try
            If System.IO.File.Exists(Application.StartupPath & "\DBServiceTax.dll") Then
                File.Copy(Application.StartupPath & "\DBServiceTax.dll", Application.StartupPath & "\DBServiceTax21.dll", True)
                File.Delete(Application.StartupPath & "\DBServiceTax.dll")
            End If
        Catch ex As Exception

        End Try
        Try
            ' ExpressRpt.dll follows the same copy-then-delete pattern, ending as
            ' ExpressRpt21.dll.
            If System.IO.File.Exists(Application.StartupPath & "\ExpressRpt.dll") Then
                File.Copy(Application.StartupPath & "\ExpressRpt.dll", Application.StartupPath & "\ExpressRpt21.dll", True)
                File.Delete(Application.StartupPath & "\ExpressRpt.dll")
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
