' Records a choice between two setup modes by writing marker files, then closes the form. Both
' buttons first try to remove msg.ran from the shared public documents folder, ignoring any
' failure. They then overwrite install.par in the program folder with the same text, and only the
' single option also writes msinstall.par. A write failure shows the error and leaves the form
' open, so the user can retry or cancel.
Imports System.IO

Namespace WeldaTra
Public Class Frm_SoftwareSetup
    ''' <summary>
    ''' End stops the whole application at once, not just this form, so nothing after the cancel
    ''' runs.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        End
    End Sub

    Private Sub Frm_SoftwareSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_Single_Click(sender As Object, e As EventArgs) Handles btn_Single.Click
        '-----Delettion of msg.ran
        If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) & "\msg.ran") Then
            Try
                ' '' Delete the file.
                File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) & "\msg.ran")
            Catch ex As Exception
            End Try
        End If
        '---create par file
        Try
            Dim sPath As String = Application.StartupPath + "\install.par"
            Dim Content As String = "install = 0"


            ' WriteAllText replaces any existing file. If this write throws, msinstall.par is not
            ' written either.
            IO.File.WriteAllText(sPath, Content)
            Dim sPath1 As String = Application.StartupPath + "\msinstall.par"
            Dim Content1 As String = "Installtype = 2"

            IO.File.WriteAllText(sPath1, Content1)

        Catch exx As Exception
            MessageBox.Show(exx.Message)
            Exit Sub
        End Try
        ' Reached only when both writes succeeded.
        Me.Close()
    End Sub

    Private Sub Frm_SoftwareSetup_Load_2(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_Multi_Click(sender As Object, e As EventArgs) Handles btn_Multi.Click
        '-----Delettion of msg.ran
        If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) & "\msg.ran") Then
            ' A failed delete does not stop the write below. This path never writes msinstall.par.
            Try
                ' '' Delete the file.
                File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) & "\msg.ran")
            Catch ex As Exception
            End Try
            Try
                '----create par file
                Dim sPath As String = Application.StartupPath + "\install.par"
                Dim Content As String = "install = 0"


                IO.File.WriteAllText(sPath, Content)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        Else
            ' This is the same write as the other branch, reached when msg.ran was absent.
            Try

                Dim sPath As String = Application.StartupPath + "\install.par"
                Dim Content As String = "install = 0"


                IO.File.WriteAllText(sPath, Content)

            Catch exx As Exception
                MessageBox.Show(exx.Message)
                Exit Sub
            End Try
        End If
        ' Reached only when the install.par write succeeded.
        Me.Close()

    End Sub
End Class
End Namespace
