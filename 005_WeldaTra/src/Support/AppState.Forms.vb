' AppState members that only the list and setup forms call.
Imports Microsoft.Win32

Namespace Support
Partial Module AppState

#Region "Main window and the names the lists return to"
    Private _mainWindow As Form

    ''' <summary>The main window after the licence (frmSplash shows it); made on first use.</summary>
    Public Property frmWhatsNew() As Form
        Get
            If _mainWindow Is Nothing OrElse _mainWindow.IsDisposed Then _mainWindow = New WeldaTra.frmWhatsNew()
            Return _mainWindow
        End Get
        Set(ByVal value As Form)
            _mainWindow = value
        End Set
    End Property
    ''' <summary>frm_OrgListDVAT's parent.</summary>
    Public ReadOnly Property frmOrgList() As Form
        Get
            Return frmWhatsNew
        End Get
    End Property
    ''' <summary>frm_OrgListTax's parent.</summary>
    Public ReadOnly Property WelcomeForm() As Form
        Get
            Return frmWhatsNew
        End Get
    End Property
    ''' <summary>frm_OrgListMVAT's parent.</summary>
    Public ReadOnly Property FrmCompany() As Form
        Get
            Return frmWhatsNew
        End Get
    End Property
    ''' <summary>frm_OrgListServiceTax's parent.</summary>
    Public ReadOnly Property frmMainService() As Form
        Get
            Return frmWhatsNew
        End Get
    End Property
    ''' <summary>frm_TDSCompanyList's parent.</summary>
    Public ReadOnly Property frm_TDSSelection() As Form
        Get
            Return frmWhatsNew
        End Get
    End Property
#End Region

#Region "Product folders (set by each list's path link, read back at start)"
    ''' <summary>DVAT folder holding Backup\Modify.Exe; "" = not defined.</summary>
    Public gCompanyname As String = StoredProductPath(2, "")
    ''' <summary>MVAT product folder (payload.log, IssueList.exe).</summary>
    Public CoverID As String = StoredProductPath(3, "")
    ''' <summary>Service tax folder holding ServiceTax.acc.</summary>
    Public MainPathMDB As String = StoredProductPath(5, "")
    ''' <summary>IntelliTax folder, with a trailing "\".</summary>
    Public TaxLocation As String = StoredProductPath(0, "\")
    ''' <summary>TDS setup folder (TDSUtility.exe / TDS.exe).</summary>
    Public gTdsSetupPath As String = StoredProductPath(1, "")

    Private Const ProductPathKey As String = "Software\WeldaTra\ProductPaths"

    ''' <summary>The folder stored in the slot by StoreProductPath, followed by suffix; "" when none is stored.</summary>
    Private Function StoredProductPath(ByVal slot As Integer, ByVal suffix As String) As String
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(ProductPathKey)
        If key Is Nothing Then Return ""
        Dim folder As String = CStr(key.GetValue(CStr(slot), ""))
        key.Close()
        Return If(folder = "", "", folder & suffix)
    End Function

    ''' <summary>
    ''' The product-path writer pair: the folder of the picked file becomes the product's folder and
    ''' is stored in the product's slot (Tax 0, TDS 1, DVAT 2, MVAT 3, ServiceTax 5) under HKCU.
    ''' With create False it only updates a slot already stored and returns False when there is none.
    ''' </summary>
    Public Function StoreProductPath(ByVal slot As Integer, ByVal create As Boolean, ByVal ParamArray args() As String) As Boolean
        Dim picked As String = ""
        For Each a As String In args
            If a <> "" Then picked = a : Exit For
        Next
        If picked = "" Then Return False
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(ProductPathKey)
        Try
            If Not create AndAlso key.GetValue(CStr(slot)) Is Nothing Then Return False
            Dim folder As String = IO.Path.GetDirectoryName(picked)
            key.SetValue(CStr(slot), folder)
            Select Case slot
                Case 0 : TaxLocation = folder & "\"
                Case 1 : gTdsSetupPath = folder
                Case 2 : gCompanyname = folder
                Case 3 : CoverID = folder
                Case 5 : MainPathMDB = folder
            End Select
            Return True
        Finally
            key.Close()
        End Try
    End Function

    Public Function gbln_DVATPath(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal g As String) As Boolean
        Return StoreProductPath(2, False, a, b, c, d, e, f, g)
    End Function
    Public Sub gsub_DVATPath(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal kind As Integer, ByVal h As String)
        StoreProductPath(2, True, a, b, c, d, e, f, h)
    End Sub
    Public Function CreateShortcutGeneric(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal g As String) As Boolean
        Return StoreProductPath(3, False, a, b, c, d, e, f, g)
    End Function
    Public Sub CreateShortCut(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal kind As Integer, ByVal h As String)
        StoreProductPath(3, True, a, b, c, d, e, f, h)
    End Sub
    Public Function WriteServiceTaxPathIn_CFG(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal g As String) As Boolean
        Return StoreProductPath(5, False, a, b, c, d, e, f, g)
    End Function
    Public Sub CreateServiceTaxCfgFile(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal kind As Integer, ByVal h As String)
        StoreProductPath(5, True, a, b, c, d, e, f, h)
    End Sub
    Public Function SettingExists(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal g As String) As Boolean
        Return StoreProductPath(0, False, a, b, c, d, e, f, g)
    End Function
    Public Sub WriteSetting(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal kind As Short, ByVal h As String)
        StoreProductPath(0, True, a, b, c, d, e, f, h)
    End Sub
    Public Function saveTdsSetupPath(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal g As String) As Boolean
        Return StoreProductPath(1, False, a, b, c, d, e, f, g)
    End Function
    Public Sub writeTdsSetupPath(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String, ByVal kind As Integer, ByVal h As String)
        StoreProductPath(1, True, a, b, c, d, e, f, h)
    End Sub
#End Region

#Region "Launch arguments and switches of the list forms"
    ' DVAT
    Public gblnIsPopUp As Boolean = False
    Public gAdmin As Boolean = False
    Public gstrSpecialConnection As String = ""
    Public Function GetAdminParameter() As String
        Return "Admin"
    End Function
    ' MVAT
    Public DLLOrEXEPresent As Boolean = False
    Public GetQueryString As String = ""
    Public CleanExtractText As String = ""
    Public ThisVersion As String = "WeldaTra"
    Public Function CleanText(ByVal text As String) As String
        Return text.Trim()
    End Function
    ' ServiceTax
    Public IsServerConnected As Boolean = False
    Public serverAuth As Boolean = False
    Public userName As String = ""
    Public Function GetServerPass() As String
        Return ""
    End Function
    ' Tax
    Public IsBeta As Boolean = False
    Public Version As String = ""
    Public Function GetAccountName() As String
        Return Environment.UserName
    End Function
    Public Function GetStateCode(ByVal location As String) As String
        Return ""
    End Function
    ' TDS
    Public gTdsNewSync As Boolean = False
    Public gTdsLoadFromRepo As Boolean = False
    Public gActiveDataConnection As String = "TDSDATA"
    Public gCurrentFYear As String = ""
    Public gTdsSetupVersion As Double = 0
    Public gTdsUseSetupYear As Boolean = False
    Public gTdsSetupYear As String = ""
    Public gTdsClientLink As Boolean = False
    ''' <summary>The current theme number (Theme.ThemeOptions), kept in Initial.glb_pub_THEME_NAME_int.</summary>
    Public Property gThemeOption As Integer
        Get
            Return Initial.glb_pub_THEME_NAME_int
        End Get
        Set(ByVal value As Integer)
            Initial.glb_pub_THEME_NAME_int = value
        End Set
    End Property
#End Region

#Region "Log aliases of the list forms (all go to WriteLog)"
    Public Sub writeErrorLog(ByVal message As String)
        WriteLog(message)
    End Sub
    Public Sub LogException(ByVal message As String)
        WriteLog(message)
    End Sub
    Public Sub LogNewError(ByVal where As String, ByVal message As String)
        WriteLog(where & " : " & message)
    End Sub
    Public Sub WriteEvent(ByVal where As String, ByVal message As String)
        WriteLog(where & " : " & message)
    End Sub
    ''' <summary>Warning box plus log line (frm_OrgListServiceTax).</summary>
    Public Sub WarningMessage(ByVal message As String)
        WriteLog(message)
        MessageBox.Show(message, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub
#End Region

#Region "frm_Clients, Frm_DriveList"
    ''' <summary>Licensed number of computers (the combo settings file's count).</summary>
    Public Function pfv() As Double
        Return New RemoteClass.DALC_Combo.Database_Setup().getUserNoFromFile()
    End Function
    ''' <summary>Key of the encrypted client configuration: the program's file key.</summary>
    Public Function pgp() As String
        Return GetKey()
    End Function
    ''' <summary>Reads back the drive Frm_DriveList stored in startup.xml; True when the file is there.</summary>
    Public Function GetInfo(ByVal showMessage As Boolean) As Boolean
        Dim ok As Boolean = IO.File.Exists(Application.StartupPath & "\startup.xml")
        If Not ok AndAlso showMessage Then MsgBox("startup.xml is missing.", MsgBoxStyle.Exclamation)
        Return ok
    End Function
#End Region

End Module
End Namespace

Namespace Support
Partial Module AppState
    ''' <summary>frm_OrgListDVAT: registers the master data file of the company's backup folder under the given connection name.</summary>
    Public Function FolderExists(ByVal folder As String, ByVal subFolder As String, ByVal dataFile As String, ByVal name As String) As Boolean
        Return WeldaTra.DALC.ConClass.CreateAccessConnection(folder & "\" & dataFile, "", "", name)
    End Function
End Module
End Namespace
