' Shows the TDS organisations in a list view and starts an external TDS program for the chosen
' company and financial year. On load the form takes one of two paths: new sync reads the list
' through POE_Load, and otherwise it opens the local data connection, fills the ArrData lookup
' once through LoadFYCode and reads Org_Master in LoadOrgList. LoadFY then fills the year combo,
' whose ItemData holds each start year. The select button and a double-click both build a command
' line from the selected row's columns and that start year. Every exit path shows frm_TDSSelection
' again before closing.
Imports DBConnect.DatabaseTransaction
Imports DBConnect
Imports RemoteClass.DALC_Combo
Imports System.Xml
Imports System.IO
Imports System.Exception
Imports Support

Namespace WeldaTra
Public Class frm_TDSCompanyList
    ''' <summary>
    ''' Column sorter attached to the list view in the constructor, so clicking a header re-sorts
    ''' the rows.
    ''' </summary>
    Dim sort As ShortListView
    ''' <summary>
    ''' Lookup table of 51 rows by 2 columns. LoadFYCode puts YearCode in column 0 and FYStartDate
    ''' in column 1, and unfilled rows stay Nothing. A 52nd source row throws inside LoadFYCode's
    ''' loop, and that handler catches it with the earlier rows kept.
    ''' </summary>
    Dim ArrData(50, 1) As String
    ''' <summary>
    ''' Restores the form's saved size and position in Load.
    ''' </summary>
    Private m_ResizeControls As New ResizeControls
#Region "Declarations"
    ''' <summary>
    ''' Shared by the validation prompts in the select and double-click handlers, and closed when
    ''' the form closes.
    ''' </summary>
    Private iToolTip As New CBalloonToolTip
    ''' <summary>
    ''' Supplies the organisation data-access object that POE_Load passes to POE_Read_GetOrgList.
    ''' </summary>
    Private mDalcRemoteObj As New RemoteClass.DALC_Combo.GetRemotClassObject
    ''' <summary>
    ''' Set by LoadFY to the year the combo starts from, which is its newest entry.
    ''' </summary>
    Private preYear As Integer = 0

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so that LVW_CompanyList exists before the sorter is
    ''' attached to it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        sort = New ShortListView
        LVW_CompanyList.ListViewItemSorter = sort
        sort.SetProperty(LVW_CompanyList)
        sort.SetTypeOrderColumn(sort)
    End Sub

#Region "Form Event"

    ''' <summary>
    ''' Runs after every close, including the ones the buttons trigger, so the balloon is always
    ''' released and the selection form is always shown again.
    ''' </summary>
    Private Sub frm_TDSCompanyList_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AppUtils.CloseBalloon(iToolTip)
        frm_TDSSelection.Show()
    End Sub

    ''' <summary>
    ''' Receives keys before the focused control does because Load sets KeyPreview to True.
    ''' </summary>
    Private Sub frm_TDSCompanyList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            frm_TDSSelection.Show()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Also re-run by lnk_SetTdsPath_LinkClicked after a new setup path is saved, so it has to
    ''' tolerate being called on a form that is already filled.
    ''' </summary>
    Private Sub frm_TDSCompanyList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objLog = m_ResizeControls.ReadPositions(Me)
            ' Positions must be read before SetPositions can apply them.
            m_ResizeControls.SetPositions(Me)

            DefaultTheme.ApplyThemeToForm(Me, CType(gThemeOption, Theme.ThemeOptions))
            AppUtils.InitForm(Me)
            Me.KeyPreview = True
            ' With no setup path, no list and no years are loaded, so the combo stays empty and
            ' the list-empty check below reveals btn_NewCompany.
            If gTdsSetupPath = "" Then
                Me.lbl_TdsLocation.Text = mTdsLocErrMsg
            Else
                Me.lbl_TdsLocation.Text = "TDS Location : " & gTdsSetupPath
                ' New sync reads the organisations through POE_Load. The other branch needs the
                ' local connection to be set before LoadFYCode or LoadOrgList can open it.
                If gTdsNewSync Then
                    POE_Load()
                Else
                    SetDataConnection(gTdsSetupPath, "TDS_DATA_FILE", "TDS_DATA_PASSWORD", gActiveDataConnection)
                    ' LoadFYCode sets gTdsLoadFromRepo once it reads RepoYears, so later loads
                    ' reuse the ArrData it already filled.
                    If gTdsLoadFromRepo = False Then
                        Me.LoadFYCode()
                    End If

                    Me.LoadOrgList()

                End If
                Me.LoadFY()

                ' Choosing index 0, the newest year, raises SelectedIndexChanged, which updates
                ' the caption.
                If Me.cmb_Fyear.Items.Count > 0 Then
                    Me.cmb_Fyear.SelectedIndex = 0
                End If
            End If
            ' An empty list means no company can be selected, so creating one is offered instead.
            If Me.LVW_CompanyList.Items.Count <= 0 Then
                Me.btn_NewCompany.Visible = True
            End If
        Catch errLoad As Exception
            LogException("frmTDSCompanyList : Load : " & errLoad.Message)
        End Try

    End Sub

    Private Sub frm_TDSCompanyList_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub

    ''' <summary>
    ''' Picks a start year and then lists every year from it down to 2005. gCurrentFYear is split on
    ''' "-", and each branch compares the two parts numerically. For example, "2012-13" gives parts
    ''' 2012 and 13, which meet the first test, so StartYear becomes 2011, or 2010 under new sync.
    ''' "2013-2014" meets none of the tests and keeps the default of 2024.
    ''' </summary>
    Private Sub LoadFY()
        cmb_Fyear.Items.Clear()
        Dim StartYear As Int16 = 2024
        Try
            ' A value with no hyphen yields one part, so StrYear(1) throws and the handler below
            ' logs it while keeping whatever StartYear held.
            Dim StrYear() As String = gCurrentFYear.Split("-")
            If Not StrYear Is Nothing Then
                If gTdsNewSync = False Then
                    ' A setup version above 1.2 is used directly as the start year, converted
                    ' implicitly to Int16.
                    If gTdsSetupVersion > 1.2 Then
                        StartYear = gTdsSetupVersion
                    ElseIf Val(StrYear(0)) >= 2011 And Val(StrYear(1)) < 2012 Then
                        StartYear = 2011
                    ElseIf (Val(StrYear(0)) >= 2012 And Val(StrYear(1)) < 2013) Or (Val(StrYear(0)) >= 2010 And Val(StrYear(1)) < 2011) Or (Val(StrYear(0)) >= 2009 And Val(StrYear(1)) < 2010) Then
                        StartYear = 2012
                    ElseIf (Val(StrYear(0)) >= 2013 And Val(StrYear(1)) < 2014) Or (Val(StrYear(0)) >= 2011 And Val(StrYear(1)) < 2012) Or (Val(StrYear(0)) >= 2010 And Val(StrYear(1)) < 2011) Then
                        StartYear = 2013
                    ElseIf (Val(StrYear(0)) >= 2014 And Val(StrYear(1)) < 2015) Or (Val(StrYear(0)) >= 2012 And Val(StrYear(1)) < 2013) Or (Val(StrYear(0)) >= 2011 And Val(StrYear(1)) < 2012) Then
                        StartYear = 2014
                    ElseIf Val(StrYear(0)) >= 2015 And Val(StrYear(1)) < 2016 Then
                        StartYear = 2015
                    ElseIf Val(StrYear(0)) >= 2016 And Val(StrYear(1)) < 2017 Then
                        StartYear = 2016
                    ElseIf Val(StrYear(0)) >= 2017 And Val(StrYear(1)) < 2018 Then
                        StartYear = 2017
                    End If
                Else
                    If gTdsSetupVersion > 1.2 Then
                        StartYear = gTdsSetupVersion
                    ElseIf Val(StrYear(0)) >= 2011 And Val(StrYear(1)) < 2012 Then
                        StartYear = 2010
                    ElseIf (Val(StrYear(0)) >= 2012 And Val(StrYear(1)) < 2013) Or (Val(StrYear(0)) >= 2010 And Val(StrYear(1)) < 2011) Or (Val(StrYear(0)) >= 2009 And Val(StrYear(1)) < 2010) Then
                        StartYear = 2011
                    ElseIf (Val(StrYear(0)) >= 2013 And Val(StrYear(1)) < 2014) Or (Val(StrYear(0)) >= 2011 And Val(StrYear(1)) < 2012) Or (Val(StrYear(0)) >= 2010 And Val(StrYear(1)) < 2011) Then
                        StartYear = 2012
                    ElseIf (Val(StrYear(0)) >= 2014 And Val(StrYear(1)) < 2015) Or (Val(StrYear(0)) >= 2012 And Val(StrYear(1)) < 2013) Or (Val(StrYear(0)) >= 2011 And Val(StrYear(1)) < 2012) Then
                        StartYear = 2013
                    ElseIf Val(StrYear(0)) >= 2015 And Val(StrYear(1)) < 2016 Then
                        StartYear = 2014
                    ElseIf Val(StrYear(0)) >= 2016 And Val(StrYear(1)) < 2017 Then
                        StartYear = 2015
                    ElseIf Val(StrYear(0)) >= 2017 And Val(StrYear(1)) < 2018 Then
                        StartYear = 2016
                    End If
                End If
            End If
        Catch ex As Exception
            LogException("Kindly select company and login again : " & ex.Message)
        End Try
        Try
            ' Under new sync with gTdsUseSetupYear, gTdsSetupYear overrides everything above. A
            ' failed CShort conversion is ignored and the earlier year is kept.
            If (gTdsNewSync And gTdsUseSetupYear = True) Then
                StartYear = CShort(gTdsSetupYear)
            End If
        Catch ex As Exception

        End Try

        LogException("FY Start Year : " & StartYear)

        preYear = StartYear
        Dim FYearValue = ""
        ' Do...Loop While runs the body before testing, so a start year below 2005 still adds one
        ' entry. A start of 2024 adds 20 entries, from "2024-2025" down to "2005-2006".
        Do
            FYearValue = StartYear.ToString + "-" + (StartYear + 1).ToString
            LogException("FY : " & FYearValue & "...")
            cmb_Fyear.Items.Add(FYearValue)
            ' ItemData stays index-aligned with Items. The select handlers read the start year
            ' from it, not from the display text.
            cmb_Fyear.ItemData.Add(StartYear)
            StartYear = StartYear - 1
        Loop While StartYear >= 2005
    End Sub

    ''' <summary>
    ''' Returns column 1 of the first ArrData row whose column 0 equals YearCode. A YearCode of 0,
    ''' no match, or an exception during the scan all return "". The loaders call it with the row's
    ''' State_Code converted to Int16.
    ''' </summary>
    Private Function GetFYCode(ByVal YearCode As Int16) As String
        Try
            If YearCode = 0 Then
                Return ""
            End If
            For iCount As Int16 = 0 To ArrData.GetUpperBound(0)
                If ArrData(iCount, 0) = YearCode Then
                    Return ArrData(iCount, 1)
                End If
            Next
        Catch ex As Exception
            LogException("frmTDSCompanyList : GetFYCode : " & ex.Message)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Reads RepoYears in YearCode order into ArrData, starting at row 0. The connection is closed
    ''' in Finally even when reading fails. The flag is set whenever a table comes back, even one
    ''' with no rows.
    ''' </summary>
    Private Sub LoadFYCode()
        Try
            Dim oleData_Command As New OleDb.OleDbCommand
            Dim Conn_Data As DALC.ConClass
            Conn_Data = ft.GetDataConnection(gActiveDataConnection)
            oleData_Command.CommandText = "Select YearCode,FYStartDate from RepoYears Order by YearCode"
            oleData_Command.CommandTimeout = 60
            oleData_Command.CommandType = CommandType.Text
            OpenConn(Conn_Data)
            If ConnOpen(Conn_Data) = True Then
                Try
                Dim FYearDataSet As New DataSet
                FYearDataSet = dalc.ReadData(Conn_Data, oleData_Command)
                If FYearDataSet.Tables.Count > 0 Then
                    Dim i As Int16 = 0
                    For Each ptable As DataRow In FYearDataSet.Tables(0).Rows
                        ArrData(i, 0) = ptable("YearCode")
                        ArrData(i, 1) = ptable("FYStartDate")
                        i = i + 1
                    Next
                    gTdsLoadFromRepo = True
                End If
                Finally
                    CloseConn(Conn_Data)
                End Try
            End If
        Catch ex As Exception
            LogException("frmTDSCompanyList : LoadFYCode : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the list from Org_Master through DataBaseObject and mcDefaultsFile, with the same
    ''' eight-column layout as LoadOrgList. The list is cleared only when a table is returned.
    ''' </summary>
    Private Sub btn_LoadAllData_Click()
        Try
            Dim dSet As New DataSet
            Dim dbObj As New DataBaseObject
            Dim bTransaction As Boolean = False
            Dim sSQLQuery As Object = "Select * from Org_Master"
            dSet = dbObj.getDataSet(sSQLQuery, bTransaction, mcDefaultsFile)

            If dSet.Tables.Count() > 0 Then
                LVW_CompanyList.Items.Clear()

                Dim i As Int32 = 0
                For Each Dr As DataRow In dSet.Tables(0).Rows
                    Dim LVW As ListViewItem
                    LVW = LVW_CompanyList.Items.Add(gTrim(Dr("Company_Name")))
                    LVW.SubItems.Add(gTrim(Dr("Fiscal_Year")))

                    Dim OrgName As String
                    OrgName = gTrim(Dr("Address_1")) & " " & gTrim(Dr("Address_2")) & " " & gTrim(Dr("Address_3")) & " " & _
                    gTrim(Dr("Address_4")) & " " & gTrim(Dr("Address_5"))
                    Dim NewAddress = LVW.SubItems.Add(OrgName)

                    Dim State As String = gTrim(Dr("State_Code"))
                    If State = "" Then
                        LVW.SubItems.Add("")
                    Else
                        ' Convert.ToInt16 throws on non-numeric State_Code, which ends the loop in
                        ' the outer handler and keeps the rows already added.
                        Dim State_Item = LVW.SubItems.Add(GetFYCode(Convert.ToInt16(State)))
                    End If
                    Dim PAN_item = LVW.SubItems.Add(gTrim(Dr("PAN_Code")))
                    Dim TAN_Item = LVW.SubItems.Add(gTrim(Dr("TAN_Code")))
                    Dim OrgType_Item = LVW.SubItems.Add(gTrim(Dr("Organization_Type")))
                    LVW.SubItems.Add(gTrim(Dr("Org_Code")))
                    ' Odd-numbered rows get a pale cyan background, giving alternating row
                    ' colours.
                    If i Mod 2 = 1 Then
                        LVW.BackColor = System.Drawing.Color.FromArgb(200, 255, 255)
                    End If
                    i = i + 1
                Next
            Else
                Me.btn_NewCompany.Visible = True
            End If
        Catch ex As Exception
            LogException("frmTDSCompanyList : btn_LoadAllData_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when POE_Read_GetOrgList fails, and then the list is left untouched. Any
    ''' later exception is shown and logged, and the function still returns True. Load does not look
    ''' at the result.
    ''' </summary>
    Private Function POE_Load() As Boolean
        Try

            Dim tDoc As New XmlDocument
            ' Turning off the resolver stops XmlDocument from fetching external DTDs or entities
            ' while it loads the file.
            tDoc.XmlResolver = Nothing
            Dim sSelQuery As String
            Dim poeDS As DataSet
            Try

                If File.Exists(Application.StartupPath & assPath) Then
                    tDoc.Load(Application.StartupPath & assPath)
                    ' Rewrites the file through UpdateassFile when it is missing or has no
                    ' ClientCode element. Failures in this check are ignored, and loading
                    ' continues.
                    If tDoc.GetElementsByTagName("ClientCode").Count <= 0 Then
                        Call UpdateassFile(gTdsSetupPath, "Yes")
                    End If
                Else

                    Call UpdateassFile(gTdsSetupPath, "Yes")
                End If
            Catch ex As Exception

            End Try
            sSelQuery = ""
            sSelQuery = mSessionPath()
            If PoeDynamicRW.POE_Read_GetOrgList(mDalcRemoteObj.Organization_DALC_Object(), sSelQuery, mcDefaultsFile, Application.StartupPath) = False Then

                Return False
            End If
            poeDS = DB_Operation.LoadDataSet(Common.dalc.Organization_DALC_Object(), mcDefaultsFile)
            If poeDS.Tables.Count() > 0 Then
                LVW_CompanyList.Items.Clear()

                Dim i As Int32 = 0
                For Each Dr As DataRow In poeDS.Tables(0).Rows
                    ' Logging is wrapped on its own so that a bad Company_Name value cannot stop
                    ' the row from being processed here.
                    Try
                        LogException("Company_Name : " & Dr("Company_Name"))
                        LogException("Company_Name : " & gTrim(Dr("Company_Name")))

                    Catch ex As Exception
                        LogException("frmTDSCompanyList : POE_Load : " & ex.Message)
                    End Try

                    Dim LVW As ListViewItem
                    LVW = LVW_CompanyList.Items.Add(gTrim(Dr("Company_Name")))
                    LVW.SubItems.Add(gTrim(Dr("Fiscal_Year")))

                    Dim OrgName As String
                    OrgName = gTrim(Dr("Address_1")) & " " & gTrim(Dr("Address_2")) & " " & gTrim(Dr("Address_3")) & " " & _
                    gTrim(Dr("Address_4")) & " " & gTrim(Dr("Address_5"))
                    Dim NewAddress = LVW.SubItems.Add(OrgName)

                    Dim State As String = gTrim(Dr("State_Code"))

                    If State.Trim.Length <= 0 Then
                        LVW.SubItems.Add("")

                    Else
                        LVW.SubItems.Add(GetFYCode(Convert.ToInt16(State)))
                    End If

                    ' Column 4 is left blank where the other loaders put PAN_Code, so TAN, type
                    ' and code stay at columns 5 to 7. The select handlers read columns 2, 3 and 4
                    ' by position.
                    Dim State_Item = LVW.SubItems.Add("")

                    Dim TAN_Item = LVW.SubItems.Add(gTrim(Dr("TAN_Code")))
                    LVW.SubItems.Add(gTrim(Dr("Organization_Type")))
                    LVW.SubItems.Add(gTrim(Dr("Org_Code")))
                    If i Mod 2 = 1 Then
                        LVW.BackColor = System.Drawing.Color.FromArgb(200, 255, 255)
                    End If

                    i = i + 1
                Next

            Else
                Me.btn_NewCompany.Visible = True
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
            LogException("frmTDSCompanyList : POE_Load : " & ex.Message)
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Reads all of Org_Master through the active connection into eight columns: name, fiscal year,
    ''' joined address, GetFYCode of State_Code, PAN, TAN, organisation type and Org_Code. If the
    ''' connection does not open, the list keeps its previous contents.
    ''' </summary>
    Private Sub LoadOrgList()
        Try
            Dim oleOrgCom As New OleDb.OleDbCommand
            Dim ConOrgData As DALC.ConClass = ft.GetDataConnection(gActiveDataConnection)

            oleOrgCom.CommandText = "Select * from Org_Master"
            oleOrgCom.CommandTimeout = 60
            oleOrgCom.CommandType = CommandType.Text

            OpenConn(ConOrgData)
            If ConnOpen(ConOrgData) = True Then
                Try

                Dim OrgDataSet As New DataSet
                OrgDataSet = dalc.ReadData(ConOrgData, oleOrgCom)
                If OrgDataSet.Tables.Count > 0 Then
                    LVW_CompanyList.Items.Clear()

                    Dim i As Int32 = 0
                    For Each Dr As DataRow In OrgDataSet.Tables(0).Rows
                        Dim LVW As ListViewItem
                        LVW = LVW_CompanyList.Items.Add(gTrim(Dr("Company_Name")))
                        Dim FYear_Item = LVW.SubItems.Add(gTrim(Dr("Fiscal_Year")))

                        Dim OrgName As String
                        OrgName = gTrim(Dr("Address_1")) & " " & gTrim(Dr("Address_2")) & " " & gTrim(Dr("Address_3")) & " " & _
                        gTrim(Dr("Address_4")) & " " & gTrim(Dr("Address_5"))
                        Dim NewAddress = LVW.SubItems.Add(OrgName)

                        Dim State As String = gTrim(Dr("State_Code"))
                        ' Blank or whitespace-only State_Code adds an empty column so the later
                        ' columns keep their positions.
                        If State.Trim = "" Then
                            Dim State_Item = LVW.SubItems.Add("")
                        Else
                            Dim State_Item = LVW.SubItems.Add(GetFYCode(Convert.ToInt16(State)))
                        End If
                        LVW.SubItems.Add(gTrim(Dr("PAN_Code")))
                        Dim TAN_Item = LVW.SubItems.Add(gTrim(Dr("TAN_Code")))
                        LVW.SubItems.Add(gTrim(Dr("Organization_Type")))
                        Dim OrgCode_Item = LVW.SubItems.Add(gTrim(Dr("Org_Code")))
                        If i Mod 2 = 1 Then
                            LVW.BackColor = System.Drawing.Color.FromArgb(200, 255, 255)
                        End If
                        i = i + 1
                    Next
                Else
                    Me.btn_NewCompany.Visible = True
                End If
                Finally
                    ' Closes the connection even when a row throws. The exception still reaches
                    ' the outer handler and is logged there.
                    CloseConn(ConOrgData)
                End Try
            End If

        Catch ex As Exception
            LogException("frmTDSCompanyList : LoadOrgList : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds "&lt;setup path&gt;\&lt;exe&gt; &lt;current FY&gt; &lt;start year&gt;". Client-link
    ''' mode also appends the session path and an org code. For example, with setup path C:\TDS, Val
    ''' of column 2 equal to 0 and year 2024, the non-linked command is "C:\TDS\TDSUtility.exe 0
    ''' 2024".
    ''' </summary>
    Private Sub btn_Select_Company_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Select_Company.Click
        Try
            Dim Arg As String
            Dim lItem As Integer
            Dim sCurrentFY As Double
            Dim OrgCode As Double
            Dim sFYear As String
            If LVW_CompanyList.SelectedItems.Count <= 0 Then
                LVW_CompanyList.Focus()
                AppUtils.ShowBalloonTip(LVW_CompanyList, iToolTip, "Select Company", "Kindly select a company from the list", CBalloonToolTip.ttIconType.TTIconInfo, CBalloonToolTip.ttStyleEnum.TTBalloon, True)
                Exit Sub
            End If
            If cmb_Fyear.SelectedIndex < 0 Then
                cmb_Fyear.Focus()
                AppUtils.ShowBalloonTip(cmb_Fyear, iToolTip, "Financial Year", "Kindly select the financial year", CBalloonToolTip.ttIconType.TTIconInfo, CBalloonToolTip.ttStyleEnum.TTBalloon, True)
                Exit Sub
            End If
            Arg = ""
            sCurrentFY = 0
            OrgCode = 0
            lItem = LVW_CompanyList.SelectedItems(0).Index
            ' Val returns the leading numeric part of column 2's text and returns 0 when there is
            ' none.
            sCurrentFY = Val(LVW_CompanyList.Items(lItem).SubItems(2).Text)
            sFYear = cmb_Fyear.ItemData(cmb_Fyear.SelectedIndex).ToString
            If gTdsClientLink Then
                Dim orgDalc As New Organization_DALC
                ' In client-link mode the FY value is looked up from column 3's text and the
                ' selected start year. The org code is fetched from column 4 only when that lookup
                ' returns 0, and otherwise it stays 0.
                sCurrentFY = DALC.gGetFYYear(orgDalc.Organization_DALC_Object(), LVW_CompanyList.Items(lItem).SubItems(3).Text, Val(sFYear), mcDefaultsFile)
                If sCurrentFY = 0 Then
                    OrgCode = DALC.gGetCode(orgDalc.Organization_DALC_Object(), LVW_CompanyList.Items(lItem).SubItems(4).Text, mcDefaultsFile)
                End If

                ' TDSUtility.exe is chosen only when all five setup files exist under the setup
                ' path, and TDS.exe is launched otherwise.
                If System.IO.File.Exists(gTdsSetupPath & tdscon) = True AndAlso System.IO.File.Exists(gTdsSetupPath & AssessmentInfo) = True AndAlso System.IO.File.Exists(gTdsSetupPath & payChallan) = True AndAlso System.IO.File.Exists(gTdsSetupPath & ImportData) = True AndAlso System.IO.File.Exists(gTdsSetupPath & DeductorInfo) = True Then
                    Arg = gTdsSetupPath & "\TDSUtility.exe " & sCurrentFY.ToString & " " & sFYear & " " & mSessionPath() & " " & OrgCode.ToString
                Else
                    Arg = gTdsSetupPath & "\TDS.exe " & sCurrentFY.ToString & " " & sFYear & " " & mSessionPath() & " " & OrgCode.ToString
                End If
            Else
                If System.IO.File.Exists(gTdsSetupPath & tdscon) = True AndAlso System.IO.File.Exists(gTdsSetupPath & AssessmentInfo) = True AndAlso System.IO.File.Exists(gTdsSetupPath & payChallan) = True AndAlso System.IO.File.Exists(gTdsSetupPath & ImportData) = True AndAlso System.IO.File.Exists(gTdsSetupPath & DeductorInfo) = True Then
                    Arg = gTdsSetupPath & "\TDSUtility.exe " & sCurrentFY.ToString & " " & sFYear
                Else
                    Arg = gTdsSetupPath & "\TDS.exe " & sCurrentFY.ToString & " " & sFYear
                End If
            End If

            ' Shell parses the string as a command line, so the arguments are separated by single
            ' spaces. The form closes straight after launching and does not wait for the program.
            Shell(Arg, AppWinStyle.NormalFocus)
            frm_TDSSelection.Show()
            Me.Close()

        Catch ex As Exception
            LogException("frmTDSCompanyList : btn_Select_Company_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Try
            frm_TDSSelection.Show()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_NewAssessee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_NewAssessee.Click

    End Sub

    ''' <summary>
    ''' Launches the TDS program with 0 for both the FY value and the org code. It checks for
    ''' TDS.exe explicitly, and if neither program applies it opens the setup-path picker instead.
    ''' </summary>
    Private Sub btn_NewCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_NewCompany.Click
        If gTdsSetupPath = "" Then
            Me.lbl_TdsLocation.Text = mTdsLocErrMsg
            Dim chk = MsgBox(mTdsLocErrMsg, MsgBoxStyle.Information, "TDS Setup")
            Exit Sub
        End If
        Dim Arg As String = ""
        Try
            If System.IO.File.Exists(gTdsSetupPath & tdscon) = True AndAlso System.IO.File.Exists(gTdsSetupPath & AssessmentInfo) = True AndAlso System.IO.File.Exists(gTdsSetupPath & payChallan) = True AndAlso System.IO.File.Exists(gTdsSetupPath & ImportData) = True AndAlso System.IO.File.Exists(gTdsSetupPath & DeductorInfo) = True Then
                ' SelectedIndex is at least 0 once Load has filled the combo. With an empty combo
                ' the ItemData read throws, and the handler logs it.
                Dim sFYear As String = cmb_Fyear.ItemData(cmb_Fyear.SelectedIndex).ToString
                If gTdsClientLink Then
                    Arg = gTdsSetupPath & "\TDSUtility.exe " & 0 & " " & sFYear & " " & mSessionPath() & " 0"
                Else
                    Arg = gTdsSetupPath & "\TDSUtility.exe " & 0 & " " & sFYear
                End If
                Shell(Arg, AppWinStyle.NormalFocus)
                frm_TDSSelection.Show()
                Me.Close()
            ElseIf System.IO.File.Exists(gTdsSetupPath & "\TDS.exe") Then
                Dim sFYear As String = cmb_Fyear.ItemData(cmb_Fyear.SelectedIndex).ToString
                If gTdsClientLink Then
                    Arg = gTdsSetupPath & "\TDS.exe " & 0 & " " & sFYear & " " & mSessionPath() & " 0"
                Else
                    Arg = gTdsSetupPath & "\TDS.exe " & 0 & " " & sFYear
                End If
                Shell(Arg, AppWinStyle.NormalFocus)
                frm_TDSSelection.Show()
                Me.Close()
            Else
                lnk_SetTdsPath_LinkClicked(sender, Nothing)
            End If
        Catch ex As Exception
            LogException("frmTDSCompanyList : btn_NewCompany_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Parses the first four characters of the selected text as a year. For example, "2014-2015"
    ''' gives 2014, which adds ": FY" to the caption, while "2013-2014" leaves "Company List". Text
    ''' shorter than four characters throws and is ignored.
    ''' </summary>
    Private Sub cmb_Fyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Fyear.SelectedIndexChanged
        Try
            Me.Label2.Text = "Company List"
            If Convert.ToInt32(cmb_Fyear.Text.Substring(0, 4)) >= 2014 Then
                Me.Label2.Text = "Company List: FY"
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Returns the chosen path only when the file exists and its lower-cased, trimmed name equals
    ''' TdsUtility or TdsLnk, so those values must be lower case to ever match. Cancel, any other
    ''' file, or an error returns "".
    ''' </summary>
    Private Function SelectTdsUtility(ByVal CDLG As System.Windows.Forms.OpenFileDialog) As String
        Try
            With CDLG
                .Title = "Select TDS Setup Folder"
                .Filter = "Applications(*.exe;*.bmp;*.ico) |*.exe;*.bmp;*.ico|" _
                     & "Windows Shortcuts(*.lnk) |*.lnk|" _
                       & "All Files(*.*) |*.*"
                .FileName = TdsUtility
                If .ShowDialog() = DialogResult.OK Then
                    If System.IO.File.Exists(CDLG.FileName) = True Then
                        Dim conFileInfo As New IO.FileInfo(CDLG.FileName)
                        If conFileInfo.Name.ToLower.Trim = TdsUtility OrElse conFileInfo.Name.ToLower.Trim = TdsLnk Then
                            Return CDLG.FileName
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            LogException("OpenFileDialog1 : " & ex.Message)
        End Try
        Return ""
    End Function

    Private Sub lnk_SetTdsPath_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_SetTdsPath.LinkClicked
        Try
            Dim sTdsPath As String = SelectTdsUtility(Me.OpenFileDialog1)
            If sTdsPath = "" Then
                Dim chk = MsgBox("Kindly select the TDS utility to proceed", MsgBoxStyle.Information, "TDS Setup")
                Exit Sub
            End If
            ' Falls back to writeTdsSetupPath when saving does not succeed. Both calls receive the
            ' full path of the chosen file.
            If saveTdsSetupPath("", sTdsPath, "", "", "", "", "") = False Then
                writeTdsSetupPath("", sTdsPath, "", "", "", "", 0, "")
            End If
            ' Re-running Load makes the new path take effect, reloading the list and the years.
            frm_TDSCompanyList_Load(sender, e)
        Catch ex As Exception
            LogException("frmTDSCompanyList : lnk_SetTdsPath_LinkClicked : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same launch as btn_Select_Company_Click, but it checks the setup path instead of the
    ''' selection count. With no row selected, SelectedItems(0) throws, and the handler logs it.
    ''' </summary>
    Private Sub LVW_CompanyList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVW_CompanyList.DoubleClick
        Dim Arg As String = ""
        Try
            If gTdsSetupPath = "" Then
                Me.lbl_TdsLocation.Text = mTdsLocErrMsg
                Dim chk = MsgBox(mTdsLocErrMsg, MsgBoxStyle.Information, "TDS Setup")
                Exit Sub
            End If
            Dim lItem As Integer
            Dim sCurrentFY As Double
            Dim OrgCode As Double
            Dim sFYear As String
            If cmb_Fyear.SelectedIndex < 0 Then
                cmb_Fyear.Focus()
                AppUtils.ShowBalloonTip(cmb_Fyear, iToolTip, "Financial Year", "Kindly select the financial year", CBalloonToolTip.ttIconType.TTIconInfo, CBalloonToolTip.ttStyleEnum.TTBalloon, True)
                Exit Sub
            End If
            sCurrentFY = 0
            OrgCode = 0
            lItem = LVW_CompanyList.SelectedItems(0).Index
            sCurrentFY = Val(LVW_CompanyList.Items(lItem).SubItems(2).Text)
            sFYear = cmb_Fyear.ItemData(cmb_Fyear.SelectedIndex).ToString
            If gTdsClientLink Then
                ' Uses Common.dalc for the FY and org-code lookups where the select button creates
                ' a new Organization_DALC. The results are logged for tracing.
                Dim remoteDalc As RemoteClass.DALC_Combo.GetRemotClassObject = Common.dalc
                sCurrentFY = DALC.gGetFYYear(remoteDalc.Organization_DALC_Object(), LVW_CompanyList.Items(lItem).SubItems(3).Text, Val(sFYear), mcDefaultsFile)
                LogException("sCurrentFY : " & sCurrentFY.ToString)
                If sCurrentFY = 0 Then
                    OrgCode = DALC.gGetCode(remoteDalc.Organization_DALC_Object(), LVW_CompanyList.Items(lItem).SubItems(4).Text, mcDefaultsFile)
                End If
                LogException("OrgCode : " & OrgCode.ToString)

                If System.IO.File.Exists(gTdsSetupPath & tdscon) = True AndAlso System.IO.File.Exists(gTdsSetupPath & AssessmentInfo) = True AndAlso System.IO.File.Exists(gTdsSetupPath & payChallan) = True AndAlso System.IO.File.Exists(gTdsSetupPath & ImportData) = True AndAlso System.IO.File.Exists(gTdsSetupPath & DeductorInfo) = True Then
                    Arg = gTdsSetupPath & "\TDSUtility.exe " & sCurrentFY.ToString & " " & sFYear & " " & mSessionPath() & " " & OrgCode.ToString
                Else
                    Arg = gTdsSetupPath & "\TDS.exe " & sCurrentFY.ToString & " " & sFYear & " " & mSessionPath() & " " & OrgCode.ToString
                End If
            Else
                If System.IO.File.Exists(gTdsSetupPath & tdscon) = True AndAlso System.IO.File.Exists(gTdsSetupPath & AssessmentInfo) = True AndAlso System.IO.File.Exists(gTdsSetupPath & payChallan) = True AndAlso System.IO.File.Exists(gTdsSetupPath & ImportData) = True AndAlso System.IO.File.Exists(gTdsSetupPath & DeductorInfo) = True Then
                    Arg = gTdsSetupPath & "\TDSUtility.exe " & sCurrentFY.ToString & " " & sFYear
                Else
                    Arg = gTdsSetupPath & "\TDS.exe " & sCurrentFY.ToString & " " & sFYear
                End If
            End If

            Shell(Arg, AppWinStyle.NormalFocus)
            frm_TDSSelection.Show()
            Me.Close()
        Catch ex As Exception
            LogException("frmTDSCompanyList : LVW_CompanyList_DoubleClick : " & ex.Message)
        End Try
    End Sub

End Class
End Namespace
