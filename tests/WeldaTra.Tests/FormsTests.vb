Imports System.Reflection
Imports Support
Imports WeldaTra

' Mono's WinForms runs on one UI thread: test classes that open forms must not run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window and the setup forms, opened directly (the main window is behind the licence). The
''' five list forms cannot be made here: their WebTextBox needs its hidden font (see README).
''' </summary>
Public Class FormsTests
    Implements IDisposable

    Private ReadOnly opened As New List(Of Form)

    Private Function Open(ByVal frm As Form) As Form
        opened.Add(frm)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In opened
            f.Dispose()
        Next
        AppState.frmWhatsNew = Nothing
    End Sub

    Private Shared Function Ctl(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Handler(ByVal frm As Form, ByVal name As String)
        frm.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub MainWindow_OpensACalculatorAndIsShownAgainWhenItCloses()
        Dim main As frmWhatsNew = CType(Open(AppState.frmWhatsNew), frmWhatsNew)
        Dim list As Form = main.OpenForm("frmCalculator")
        opened.Add(list)
        Application.DoEvents()
        Assert.IsType(Of frmCalculator)(list)
        Assert.False(main.Visible)
        Assert.True(list.Visible)
        list.Close()
        Application.DoEvents()
        Assert.True(main.Visible)
        Assert.Same(main, AppState.frm_TDSSelection)
    End Sub

    <Fact>
    Public Sub DriveList_WritesStartupXmlForTheTickedDrive()
        Dim startup As String = Application.StartupPath & "\startup.xml"
        If File.Exists(startup) Then File.Delete(startup)
        Dim frm As Form = Open(New Frm_DriveList())
        Dim lv As ListView = Ctl(Of ListView)(frm, "ListView1")
        Assert.True(lv.Items.Count > 0)
        lv.Items(0).Checked = True
        Dim drive As String = CStr(lv.Items(0).Tag)
        Ctl(Of Button)(frm, "Button1").PerformClick()
        Dim doc As New Xml.XmlDocument()
        doc.Load(startup)
        Assert.Equal(drive & ":\", doc.SelectSingleNode("remoteIP").InnerText)
        File.Delete(startup)
    End Sub

    <Fact>
    Public Sub DatabaseSetup_RefusesAnEmptyServerName()
        Dim conFile As String = Application.StartupPath & DatabaseSetupSupport.ConnectionFile
        If File.Exists(conFile) Then File.Delete(conFile)
        DatabaseSetupSupport.NetworkConnection = True
        Dim frm As Form = Open(New frm_Database_Setup())
        Ctl(Of ComboBox)(frm, "txt_ServerName").Text = "   "
        Handler(frm, "Btn_TestConnection_Click")
        DatabaseSetupSupport.NetworkConnection = False
        Assert.True(frm.Visible)
        Assert.False(File.Exists(conFile))
    End Sub

    <Fact>
    Public Sub DatabaseSetup_TestConnection_WritesTheBackupPathOnlyWhenTheDataFileIsAttached()
        Dim conFile As String = Application.StartupPath & DatabaseSetupSupport.ConnectionFile
        File.WriteAllText(conFile, "[GENERAL]" & vbNewLine & "Connection=c:\W\BrasatiaBill\Brasatia.mdf" & vbNewLine)
        Dim keyName As String = "SOFTWARE\Brasatia\PrimaryBackup"
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(keyName, False)
        Dim dataFile As String = "c:/BrasatiaBill/Brasatia.mdf"
        If File.Exists(dataFile) Then File.Delete(dataFile)
        Dim frm As Form = Open(New frm_Database_Setup())
        Ctl(Of ComboBox)(frm, "txt_ServerName").Text = "PC1"
        Handler(frm, "Btn_TestConnection_Click")
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(keyName))

        Directory.CreateDirectory("c:/BrasatiaBill")
        File.WriteAllText(dataFile, "")
        Handler(frm, "Btn_TestConnection_Click")
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(keyName)
        Assert.Equal("c:\W\BrasatiaBill\Brasatia.mdf", CStr(key.GetValue("BackupPath")))
        key.Close()
        Assert.False(frm.Visible)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(keyName, False)
        File.Delete(dataFile)
        File.Delete(conFile)
    End Sub

    <Fact>
    Public Sub ExportImport_OpensFromTheMainWindow_AndListsEachNameOnceTicked()
        Dim main As frmWhatsNew = CType(Open(AppState.frmWhatsNew), frmWhatsNew)
        Dim frm As Form = main.OpenForm("frmExportImport")
        opened.Add(frm)
        Application.DoEvents()
        For Each name As String In {"sales", " Stock ", "SALES"}
            Ctl(Of TextBox)(frm, "txt_xmlpath").Text = name
            Ctl(Of Button)(frm, "btn_export").PerformClick()
        Next
        Dim items As List(Of ListViewItem) = Ctl(Of ListView)(frm, "lvw_databases").Items.Cast(Of ListViewItem)().ToList()
        Assert.Equal({"SALES", "STOCK"}, items.Select(Function(i) i.Text))
        Assert.True(items.All(Function(i) i.Checked))
    End Sub

    <Fact>
    Public Sub Links_OpensWithItsTabs_AndEscapeCloses()
        Dim frm As Form = Open(New frm_Links())
        Assert.Equal(3, Ctl(Of TabControl)(frm, "tab_Links").TabPages.Count)
        frm.GetType().GetMethod("frm_Links_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, New KeyEventArgs(Keys.Escape)})
        Application.DoEvents()
        Assert.True(frm.IsDisposed)
    End Sub
End Class
