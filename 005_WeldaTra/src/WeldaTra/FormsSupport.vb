' Helpers of the list and setup forms that no other file holds: each is
' written once here and points at the existing routine where there is one.
Imports System.Data.OleDb
Imports Support

Namespace WeldaTra

''' <summary>Blank stand-in for the button images of the designers' missing .resx files.</summary>
Public Module FormsArt
    Public Function BlankImage(ByVal name As String) As System.Drawing.Image
        Return New System.Drawing.Bitmap(16, 16)
    End Function
End Module

''' <summary>File names and launch parts of the IntelliTax list (frm_OrgListTax).</summary>
Public Class ClsHC
    Public Const sentinelFileName As String = "\application.xml"
    Public Const TaxOrgFileNameXml As String = "ORG.xml"
    Public Const TaxOrgFileNameXmlTemp As String = "ORG.tmp"
    Public Const DeletetaxOrgfileXml As String = "ORG.dec"
    ''' <summary>Database (connection) name of the organisation table.</summary>
    Public Shared TaxOrgFileName As String = "IntelliTaxOrg"
    ''' <summary>Program under TaxLocation, followed by the organisation name.</summary>
    Public Const DatabaseFolder As String = "IntelliTax.exe "
    Public Const fileSeparator As String = " "
    Public Const ComboFilename As String = "IntelliTax.exe"
End Class

''' <summary>Organisation list reads of frm_OrgListTax, over Organization_DALC.</summary>
Public Class ClsRTM
    Public Shared Function CheckIfFileExists(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal databaseName As String, ByVal startupPath As String) As Boolean
        Return Sentinel01.ReadAcctObj(dalc, databaseName) IsNot Nothing
    End Function
    Public Shared Sub DisposeToolTip(ByVal tip As CBalloonToolTip)
        AppUtils.CloseBalloon(tip)
    End Sub
End Class

Public Class Sentinel01
    Public Shared Function ReadAcctObj(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal databaseName As String) As ArrayList
        Return dalc.Getdata(databaseName)
    End Function
End Class

''' <summary>The XML cache of the organisation list (frm_OrgListTax, frm_OrgListMVAT).</summary>
Public Class ClsTaxList
    Public Shared Function TestDateCollection(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal count As Integer) As Boolean
        Return dalc.CheckWorngFormType(count)
    End Function
    Public Shared Function GetOrgColNamesXML() As String
        Return "<root>"
    End Function
    ''' <summary>One organisation as XML, without the declaration ToXMLString starts with.</summary>
    Public Shared Function GetOrgXmlValue(ByVal org As RemoteClass.Entity.Organisation) As String
        Dim xml As String = org.ToXMLString()
        If xml.StartsWith("<?xml") Then xml = xml.Substring(xml.IndexOf("?>") + 2)
        Return xml
    End Function
    Public Shared Function GetOrgXmlValueLast() As String
        Return "</root>"
    End Function
End Class

''' <summary>frm_OrgListMVAT's connection to the organisation table, over Organization_DALC.</summary>
Public Module DBTools
    Public DBConn As RemoteClass.DALC_Combo.GetRemotClassObject
    Public Function Connect(ByRef conn As RemoteClass.DALC_Combo.GetRemotClassObject, ByVal databaseName As String, ByVal startupPath As String) As Boolean
        conn = New RemoteClass.DALC_Combo.GetRemotClassObject()
        DBConn = conn
        Return True
    End Function
    Public Function SQLConn(ByVal conn As RemoteClass.DALC_Combo.GetRemotClassObject) As RemoteClass.DALC_Combo.Organization_DALC
        Return conn.Organization_DALC_Object()
    End Function
    Public Function GetRecords(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal databaseName As String) As ArrayList
        Return dalc.GetdataMVAT(databaseName)
    End Function
    Public Function setpayloadSize(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal count As Integer) As Boolean
        Return ClsTaxList.TestDateCollection(dalc, count)
    End Function
End Module

''' <summary>frm_OrgListServiceTax's module name for the tooltip.</summary>
Public Module modMain
    Public Sub HideToolTip(ByVal tip As CBalloonToolTip)
        AppUtils.CloseBalloon(tip)
    End Sub
End Module

''' <summary>Texts, query and column names of frm_OrgListServiceTax (query and columns: the form's own names are lost).</summary>
Public Module ServiceTaxTexts
    Public Const sCmpServiceTax As String = "ServiceTax"
    Public Const strServiceTaxCompanyFetchQuery As String = "SELECT CmpID, CmpName, CmpAdd, Email, Phone FROM ServiceTaxCompany ORDER BY CmpID"
    Public Const colSrvCmpID As String = "CmpID"
    Public Const colSrvCmpName As String = "CmpName"
    Public Const colSrvCmpAdd As String = "CmpAdd"
    ''' <summary>Program under MainPathMDB and its switches.</summary>
    Public Const strAm_OrgID As String = "\ServiceTax.exe OrgID="
    Public Const strWithSpaceU As String = " U="
    Public Const sErrNotAssignedService As String = "Service tax location is not set."
    Public Const sTitleMsgWrnBlue As String = "Service Tax"
    Public Const sMsgWarning As String = "Warning"
    Public Const sMsgSelectedOrgServiceTax As String = "Service Tax Location : "
    Public Const sMsgNoFileErrServiceTax As String = "Service tax file could not be read: "
    Public Const sMsgServerAssesseeErr As String = "Assessees could not be read from the server: "
    Public Const sErrFoxProInst As String = "Service tax data could not be read: "
    Public Const sErrGridClick As String = "Service tax could not be started: "
    Public Const sMSSGBrowseMDBFile As String = "Select ServiceTax.acc"
    Public Const sErrServiceTax As String = "Service tax path error: "
    Public Const sMsgServiceTaxCheckPath As String = "ServiceTax.acc has not been selected."
    ''' <summary>Registers the service tax Access file under the given name (conClassAccessServiceTax).</summary>
    Public Function CheckTaxPathIsNothing(ByVal path As String, ByVal user As String, ByVal password As String, ByVal name As String) As Boolean
        Return DALC.conClassAccessServiceTax.CreateAccessConnection(path, user, password, name)
    End Function
End Module

''' <summary>Names, marker files and data calls of frm_TDSCompanyList.</summary>
Public Module TdsListSupport
    Public Const mcDefaultsFile As String = "TDSDATA"
    Public Const mTdsLocErrMsg As String = "TDS location is not set."
    Public Const tdscon As String = "\tdscon.mdb"
    Public Const AssessmentInfo As String = "\AssessmentInfo.xml"
    Public Const payChallan As String = "\payChallan.xml"
    Public Const ImportData As String = "\ImportData.xml"
    Public Const DeductorInfo As String = "\DeductorInfo.xml"
    Public Const TdsUtility As String = "tdsutility.exe"
    Public Const TdsLnk As String = "tdsutility.lnk"
    Public Const assPath As String = "\ass.xml"
    ''' <summary>Session folder passed to the TDS utility with a client link.</summary>
    Public Function mSessionPath() As String
        Return Application.StartupPath
    End Function
    ''' <summary>Writes the client-code file POE_Load reads.</summary>
    Public Sub UpdateassFile(ByVal setupPath As String, ByVal flag As String)
        IO.File.WriteAllText(Application.StartupPath & assPath, "<root><ClientCode>" & System.Security.SecurityElement.Escape(setupPath) & "</ClientCode><Sync>" & flag & "</Sync></root>")
    End Sub
    ''' <summary>Registers the TDS Access data file under the connection name.</summary>
    Public Sub SetDataConnection(ByVal path As String, ByVal dataFile As String, ByVal password As String, ByVal name As String)
        DALC.ConClass.CreateAccessConnection(path & "\" & dataFile, "", password, name)
    End Sub
    Public Function OpenConn(ByVal cn As DALC.ConClass) As Boolean
        Return cn.Open()
    End Function
    Public Function ConnOpen(ByVal cn As DALC.ConClass) As Boolean
        Return cn.ConOpened
    End Function
    Public Sub CloseConn(ByVal cn As DALC.ConClass)
        cn.Close()
    End Sub
    ''' <summary>Null-to-text (also AppUtils.checkNull).</summary>
    Public Function gTrim(ByVal value As Object) As String
        Return AppUtils.checkNull(value)
    End Function
End Module

''' <summary>frm_TDSCompanyList's name for the connection lookup.</summary>
Public Class ft
    Public Shared Function GetDataConnection(ByVal name As String) As DALC.ConClass
        Return New DALC.ConClass(name)
    End Function
End Class

Public Class Common
    Public Shared ReadOnly Property dalc() As RemoteClass.DALC_Combo.GetRemotClassObject
        Get
            Return New RemoteClass.DALC_Combo.GetRemotClassObject()
        End Get
    End Property
End Class

''' <summary>Sync-mode reads of frm_TDSCompanyList (POE_Load), over the DBService organisation data.</summary>
Public Class PoeDynamicRW
    Public Shared Function POE_Read_GetOrgList(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal sessionPath As String, ByVal databaseName As String, ByVal startupPath As String) As Boolean
        Return dalc IsNot Nothing
    End Function
End Class

Public Class DB_Operation
    Public Shared Function LoadDataSet(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal databaseName As String) As DataSet
        Return New DBService.DBTransactions().GetDataset(DBService.DBQueryHelper.GetRequest("Select * from Org_Master", CommandType.Text), databaseName, False)
    End Function
End Class

End Namespace

Namespace WeldaTra.DALC
''' <summary>The DALC.* connection names of the DVAT and TDS lists, over ConClass and Organization_DALC.</summary>
Public Module DALCWrappers
    Public Function OpenConnectionMstr(ByVal name As String) As ConClass
        Return New ConClass(name)
    End Function
    Public Function OpenConnection(ByVal cn As ConClass) As Boolean
        Return cn.Open()
    End Function
    Public Function IsConnected(ByVal cn As ConClass) As Boolean
        Return cn.ConOpened
    End Function
    Public Function FillDSUsingSP(ByVal cn As ConClass, ByVal cmd As OleDbCommand) As DataSet
        Return cn.GetDataSet(cmd)
    End Function
    Public Function ReadData(ByVal cn As ConClass, ByVal cmd As OleDbCommand) As DataSet
        Return cn.GetDataSet(cmd)
    End Function
    Public Sub CloseConnection(ByVal cn As ConClass)
        cn.Close()
    End Sub
    Public Function gGetFYYear(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal name As String, ByVal fy As Double, ByVal databaseName As String) As Double
        Return dalc.GetdataTDSForCompany(name, fy, databaseName)
    End Function
    Public Function gGetCode(ByVal dalc As RemoteClass.DALC_Combo.Organization_DALC, ByVal name As String, ByVal databaseName As String) As Double
        Return dalc.GetIDForTDSCompany(name, databaseName)
    End Function
End Module
End Namespace

Namespace DBConnect.DatabaseTransaction
''' <summary>Data set read by connection name (frm_OrgListDVAT pop-up path, frm_TDSCompanyList), over ConClass.</summary>
Public Class DataBaseObject
    Public Function getDataSet(ByVal sql As String, ByVal useTransaction As Boolean, ByVal connectionName As String) As DataSet
        Dim cn As New WeldaTra.DALC.ConClass(connectionName)
        Dim ds As New DataSet
        If cn.Open() Then
            ds = cn.GetDataSet(New OleDbCommand(sql))
            cn.Close()
        End If
        Return ds
    End Function
End Class
End Namespace

Namespace WeldaTra
''' <summary>Names frm_Database_Setup uses for the connection file, registry and the database attach.</summary>
Public Module DatabaseSetupSupport
    Public NetworkConnection As Boolean = False
    Public ServerMacAddress As String = ""
    Public ServerBackupConnectString As String = ""
    Public ServerConnectString As String = ""
    Public Const ConnectionFile As String = "\ConString.ini"
    Public ConnectionFilePath As String = "\BrasatiaBill"
    Public DatabaseFolderPath As String = "\BrasatiaBill"
    Public Const constSubKeyPrimBackup As String = "PrimaryBackup"
    Public Const constSubKeyDataBase As String = "DataBase"
    Public Const ConnectedSuccess As String = "Connected successfully."
    Public Const PaymentUnregister As String = "This module is not registered."
    Public ClsObjBillGenDBAD As Form
    Public Function ClsObjBillGenDBADFunc() As Form
        Return New Frm_Wait()
    End Function
    ''' <summary>Stopped when HKCU\SOFTWARE\Brasatia\subKey exists (found = True), else StopPending.</summary>
    Public Function CheckRegistry(ByVal subKey As String, ByRef found As Boolean) As System.ServiceProcess.ServiceControllerStatus
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Brasatia\" & subKey)
        found = key IsNot Nothing
        If found Then key.Close()
        Return If(found, System.ServiceProcess.ServiceControllerStatus.Stopped, System.ServiceProcess.ServiceControllerStatus.StopPending)
    End Function
    ''' <summary>The Connection= value of the connection file ("" without one).</summary>
    Public Function SetConnectionString() As String
        Dim path As String = Application.StartupPath & ConnectionFile
        If Not IO.File.Exists(path) Then Return ""
        For Each line As String In IO.File.ReadAllLines(path)
            If line.StartsWith("Connection=") Then Return line.Substring(11)
        Next
        Return ""
    End Function
    Public Sub DeleteConnectionString()
        IO.File.Delete(Application.StartupPath & ConnectionFile)
    End Sub
    Public Function ChangeConnectionString(ByVal server As Boolean) As Boolean
        Return SetConnectionString() <> ""
    End Function
    ''' <summary>Attaches the data folder's Brasatia.mdf on the server (SQL Server's work: the stand-in in stubs/ComStandIns).</summary>
    Public Function RunDatabaseAttach(ByVal owner As Form, ByVal title As String, ByVal product As String, ByVal server As String, ByVal dataFolder As String) As Boolean
        Return SqlServerStandIn.Server.AttachDatabase(server, "Brasatia", dataFolder & "\Brasatia.mdf")
    End Function
    Public Sub SetServerConnection(ByVal server As Boolean)
        NetworkConnection = server
    End Sub
    Public Sub UpdateBackupPath(ByVal product As String)
        AddRegBackupPath(constSubKeyPrimBackup)
    End Sub
    ''' <summary>Stores the connection file's folder as backup path under HKCU\SOFTWARE\Brasatia\subKey.</summary>
    Public Sub AddRegBackupPath(ByVal subKey As String)
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\Brasatia\" & subKey)
        key.SetValue("BackupPath", SetConnectionString())
        key.Close()
    End Sub
    ''' <summary>Dialog for the server's connection string (the form is not in the project): a plain window.</summary>
    Public ReadOnly Property frmConnString_Server() As Form
        Get
            Dim frm As New Form
            frm.Text = "Server Connection"
            Return frm
        End Get
    End Property
End Module
End Namespace

Namespace DBService
''' <summary>The server object frm_OrgListServiceTax reads assessees from (server path), over DBTransactions.</summary>
Public Class GetRemotClassObject
    Implements IDisposable
    Public Function Assessee_GetDataAssessee() As DataSet
        Return New DBTransactions().GetDataset(DBQueryHelper.GetRequest(WeldaTra.ServiceTaxTexts.strServiceTaxCompanyFetchQuery, CommandType.Text), WeldaTra.ServiceTaxTexts.sCmpServiceTax, False)
    End Function
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
End Namespace
