' AppSettings members that only frm_OrgListDVAT calls.
Namespace Support
Partial Module AppSettings
    ''' <summary>The DVAT company data file in the company folder.</summary>
    Public CompanyDataFile As String = "HRIS.mdb"
    ''' <summary>Organisation of the pop-up path: the company folder must be set.</summary>
    Public Function fillOrg() As Boolean
        Return AppState.gCompanyname <> ""
    End Function
    ''' <summary>Registers the company data file under the pop-up path's connection name.</summary>
    Public Function LoadConnection() As Boolean
        Return WeldaTra.DALC.ConClass.CreateAccessConnection(AppState.gCompanyname & "\" & CompanyDataFile, "", "", "<company connection string>")
    End Function
End Module
End Namespace
