' Manages a checklist of computer names in lvw_databases and writes the checked names into an XML
' file when the user confirms. The caption that SetSetting gives Btn_TestConnection acts as a mode
' switch, and the confirm, item-check and fill handlers each compare the caption against that
' resource string to choose their behaviour. In the other mode, ComputerCount, read from
' AppState.pfv() on load and on refill, caps how many items may be checked, and a shared balloon
' tooltip explains when a check is refused.
Imports Support
Imports DBServiceSrv
Imports System.IO
Imports System.Xml
Imports Scripting
Namespace WeldaTra
Public Class frm_Clients
    ''' <summary>
    ''' This starting value only holds until Load replaces it. It is the limit tested in
    ''' lvw_databases_ItemCheck and is also shown in the balloon message.
    ''' </summary>
    Dim ComputerCount As Double = NumericConstants.pdw(54832)
    ''' <summary>
    ''' A single tooltip instance is shared, so the balloon raised in ItemCheck can be closed later
    ''' from the list's Click handler.
    ''' </summary>
    Dim tTooltip As New CBalloonToolTip
    ''' <summary>
    ''' The caption set here is the exact string that later comparisons test for, so changing one
    ''' without the other flips every mode check.
    ''' </summary>
    Public Sub SetSetting()
        Me.Text = ResourceCache.eji(27140)
        Btn_TestConnection.Text = ResourceCache.eji(27179)
    End Sub

    Private Sub Btn_TestConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_TestConnection.Click
        Dim i As Integer = NumericConstants.ejg(54700)
        ' The branch follows the button caption: when it matches resource 27179 the checked texts
        ' are only gathered, and otherwise they are written to the XML file.
        If Btn_TestConnection.Text = ResourceCache.eji(27179) Then
            Dim Datos_AsArr As New ArrayList
            With lvw_databases
                For i = 0 To .Items.Count - NumericConstants.ejg(54708)
                    If .Items(i).Checked = True Then
                        Datos_AsArr.Add(.Items(i).Text)
                    End If
                Next
            End With
        Else
            Dim Datos As String = ""
            Dim DocMain As New XmlDocument
            With lvw_databases
                For i = 0 To .Items.Count - NumericConstants.ejg(54720)
                    If .Items(i).Checked = True Then
                        ' Escape replaces XML-special characters in each name, so a name
                        ' containing "<" or "&" cannot break the markup when Datos is later
                        ' assigned as InnerXml.
                        Datos = Datos & ResourceCache.eji(27196) & System.Security.SecurityElement.Escape(.Items(i).Text) & ResourceCache.eji(27207)
                    End If
                Next
            End With

            DocMain.LoadXml(AppUtils.fxn(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54732)) & ResourceCache.eji(24235), AppState.pgp()))

            ' Assigning InnerXml replaces all existing children of the selected node with the
            ' fragments built from the checked items.
            DocMain.SelectSingleNode(ResourceCache.eji(27224)).InnerXml = Datos
            DocMain.Save(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54736)) & ResourceCache.eji(27239))

            DocMain = Nothing
            ' If System.IO cannot delete the file, the Scripting FileSystemObject is tried as a
            ' second attempt, and any failure there is ignored.
            Try
                If IO.File.Exists(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54740)) & ResourceCache.eji(24235)) Then
                    IO.File.Delete(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54744)) & ResourceCache.eji(24235))
                End If
            Catch ex As Exception
                Dim fso As Scripting.FileSystemObject
                fso = New Scripting.FileSystemObjectClass
                Try
                    fso.DeleteFile(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54748)) & ResourceCache.eji(24235), NumericConstants.ejg(54752) <> 0)
                    fso = Nothing
                Catch
                End Try
            End Try

            ' The saved intermediate file and the original path are passed to AppUtils.fxn only
            ' after the original file has been removed.
            AppUtils.fxn(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54756)) & ResourceCache.eji(27239), Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54760)) & ResourceCache.eji(24235), AppState.pgp())
            Try
                IO.File.Delete(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54764)) & ResourceCache.eji(27239))
            Catch ex As Exception
                Dim fso As Scripting.FileSystemObject
                fso = New Scripting.FileSystemObjectClass
                Try
                    fso.DeleteFile(Strings.Left(AppState.gaw & ResourceCache.eji(14054), NumericConstants.ejg(54768)) & ResourceCache.eji(27239), NumericConstants.ejg(54772) <> 0)
                    fso = Nothing
                Catch
                End Try
            End Try
            Me.Close()
        End If
    End Sub

    Private Sub lvw_databases_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lvw_databases.Click
        AppUtils.CloseBalloon(tTooltip)
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so CheckedItems.Count does not yet include
    ''' the item being toggled. Setting e.NewValue back cancels the check after the balloon is
    ''' shown.
    ''' </summary>
    Private Sub lvw_databases_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvw_databases.ItemCheck
        If Btn_TestConnection.Text <> ResourceCache.eji(27179) Then
            If lvw_databases.CheckedItems.Count + NumericConstants.ejg(54780) > ComputerCount Then
                If e.NewValue = NumericConstants.ejg(54784) Then
                    AppUtils.ShowBalloonTip(Me.lvw_databases, tTooltip, ResourceCache.eji(27356), ResourceCache.eji(27391) & ComputerCount & ResourceCache.eji(27440), NumericConstants.ejg(54788), NumericConstants.ejg(54792), NumericConstants.ejg(54796) <> 0)
                    e.NewValue = NumericConstants.ejg(54800)
                End If
            End If
        End If
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        Dim i As Integer = NumericConstants.ejg(54804)
        With lvw_databases
            For i = 0 To .Items.Count - NumericConstants.ejg(54808)
                ' The entered name is trimmed and both sides are upper-cased, so names that differ
                ' only in case or surrounding spaces are treated as duplicates and not added.
                If .Items(i).Text.ToUpper = txt_ComputerName.Text.ToUpper.Trim Then
                    Exit Sub
                End If
            Next
        End With
        lvw_databases.Items.Add(txt_ComputerName.Text.Trim.ToUpper)
        lvw_databases.Items(i).Checked = NumericConstants.ejg(54824)
    End Sub

    Private Sub lvw_databases_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvw_databases.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Outside the caption's matching mode the limit is refreshed before the list is refilled, and
    ''' the list is then also passed to NetworkApi.pgx.
    ''' </summary>
    Private Sub btn_FillComputer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_FillComputer.Click
        If Btn_TestConnection.Text <> ResourceCache.eji(27179) Then
            ComputerCount = AppState.pfv()
            NetworkApi.AddNetworkComputers(Me.lvw_databases)
            NetworkApi.pgx(Me.lvw_databases)
        Else
            NetworkApi.AddNetworkComputers(Me.lvw_databases)
        End If
    End Sub

    ''' <summary>
    ''' The limit is read here so it applies before the user checks any item.
    ''' </summary>
    Private Sub frm_Clients_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComputerCount = AppState.pfv()
    End Sub
End Class
End Namespace
