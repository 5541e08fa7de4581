Namespace WeldaTra
Public Class Frm_DriveList
    ''' <summary>
    ''' Blank by default. When SetTargetPath supplies non-blank text, Load shows the
    ''' existing-install wording and Button1_Click requires the chosen drive to already hold the
    ''' Brasatia folder.
    ''' </summary>
    Dim BelowScreenRes As String = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Call this before the form is shown, because both Load and Button1_Click read the stored
    ''' value.
    ''' </summary>
    Friend Sub SetTargetPath(ByVal DispScreeSolusion As String)
        BelowScreenRes = DispScreeSolusion
    End Sub

    Private Sub Frm_DriveList_Load(sender As Object, e As EventArgs) Handles Me.Load
        If BelowScreenRes.Trim.Length > 0 Then
            Label1.Text = "Please Choose your drive to store the " & vbNewLine & "software back-up files" & vbNewLine & "auto start-up settings. " & vbNewLine & "Advice is to keep the default Drive.("
            Label2.Text = ")"
        End If
        ' Each listed item's text and Tag are the uppercase drive letter only, so a drive named
        ' "d:\" becomes "D".
        For I As Short = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Only drive types outside this list, such as fixed disks, are added.
            If My.Computer.FileSystem.Drives(I).DriveType = IO.DriveType.CDRom Or My.Computer.FileSystem.Drives(I).DriveType = IO.DriveType.Network Or My.Computer.FileSystem.Drives(I).DriveType = IO.DriveType.NoRootDirectory Or My.Computer.FileSystem.Drives(I).DriveType = IO.DriveType.Ram Or My.Computer.FileSystem.Drives(I).DriveType = IO.DriveType.Removable Or My.Computer.FileSystem.Drives(I).DriveType = IO.DriveType.Unknown Then
                'go on to the next.
            Else
                Dim lstItm As ListViewItem = ListView1.Items.Add(Strings.Left(My.Computer.FileSystem.Drives(I).Name, 1).ToUpper)
                lstItm.Tag = Strings.Left(My.Computer.FileSystem.Drives(I).Name, 1).ToUpper
                ' The system folder path starts with its drive letter. When Windows lives under
                ' C:\Windows, drive C is pre-checked as the default.
                If Strings.Left(My.Computer.FileSystem.Drives(I).Name, 1).ToUpper = Strings.Left(Environment.GetFolderPath(Environment.SpecialFolder.System), 1).ToUpper Then
                    lstItm.Checked = True
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the root remoteIP element of startup.xml in the program folder, the same file
    ''' Button1_Click writes as a drive root such as "D:\".
    ''' </summary>
    Private Function GetData() As String
        Dim getText As New System.Xml.XmlDocument
        getText.Load(Application.StartupPath & "\startup.xml")
        Dim remoteIP As String = getText.SelectSingleNode("remoteIP").InnerText
        Return remoteIP
    End Function

    ''' <summary>
    ''' ItemCheck fires before the clicked item changes state. Unchecking every other item makes the
    ''' list act as a single choice.
    ''' </summary>
    Private Sub ListView1_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView1.ItemCheck
        For Each lstItm As ListViewItem In ListView1.Items
            If lstItm.Index <> e.Index Then
                Select Case True
                    Case lstItm.Checked = True
                        lstItm.Checked = False
                End Select
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Showed As Boolean
        ' If the checked drive lacks the folder, the user is warned and the method returns before
        ' startup.xml is touched.
        If BelowScreenRes.Trim.Length > 0 Then
            For Each lstItm As ListViewItem In ListView1.Items
                If lstItm.Checked = True Then
                    Select Case True
                        Case Not IO.Directory.Exists(lstItm.Tag & ":\Brasatia")
                            MsgBox("You haven't chosen the drive on which you had previousely used during your last 'SERVER INSTALLATION'." & vbNewLine & "Please Use the same Drive.", MsgBoxStyle.Exclamation, "Note")
                            Exit Sub
                    End Select
                End If
            Next
        End If
        ' The old file is removed only when some drive is checked. Delete errors are ignored,
        ' since the StreamWriter below overwrites the file anyway.
        Try
            Select Case True
                Case IO.File.Exists(Application.StartupPath & "\startup.xml") AndAlso ListView1.CheckedItems.Count > 0
                    IO.File.Delete(Application.StartupPath & "\startup.xml")
            End Select
        Catch fso As Exception

        End Try
        Showed = False
        For Each lstItm As ListViewItem In ListView1.Items
            Select Case True
                Case lstItm.Checked = True
                    Showed = True
                    ' For drive D this writes an XML declaration followed by
                    ' <remoteIP>D:\</remoteIP>.
                    Dim XMLData As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>"
                    XMLData &= "<remoteIP>" & lstItm.Tag & ":\" & "</remoteIP>"
                    XMLData &= vbNewLine
                    Dim swt As New System.IO.StreamWriter(Application.StartupPath & "\startup.xml")
                    swt.Write(XMLData)
                    swt.Close()
                    swt.Dispose()
                    ' The form is closed before AppState.GetInfo(False) runs.
                    Me.Close()
                    Support.AppState.GetInfo(False)
            End Select
        Next
        ' Showed stays False only when no item was checked.
        If Showed = False Then
            MsgBox("Please choose your past used drive on which your software and required database files related to this Combo-Pack were installed to.", MsgBoxStyle.Exclamation, "Note")
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Cancel ends the whole application at once, while Retry just returns to this form.
        If MsgBox("WARNING : " & System.Environment.NewLine & "If you press 'CLOSE' this application will terminate without saving your current changes.", MsgBoxStyle.RetryCancel, "WARNING") = MsgBoxResult.Cancel Then
            End
        End If
    End Sub
End Class
End Namespace
