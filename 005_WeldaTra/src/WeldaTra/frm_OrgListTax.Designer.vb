Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrgListTax
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim objBalloonToolTip As CBalloonToolTip = New CBalloonToolTip
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrgListTax))
        Me.LVW_CompanyList = New System.Windows.Forms.ListView()
        Me.col_ID = New System.Windows.Forms.ColumnHeader()
        Me.col_OrgName = New System.Windows.Forms.ColumnHeader()
        Me.col_OrgAdd = New System.Windows.Forms.ColumnHeader()
        Me.col_Email = New System.Windows.Forms.ColumnHeader()
        Me.col_Phone = New System.Windows.Forms.ColumnHeader()
        Me.btn_NewOrg = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_SelectOrg = New System.Windows.Forms.Button()
        Me.CDLG = New System.Windows.Forms.SaveFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_OrgName = New System.Windows.Forms.Label()
        Me.lbl_Main = New System.Windows.Forms.Label()
        Me.lbl_OrgAdd = New System.Windows.Forms.Label()
        Me.btn_NewAssessee = New System.Windows.Forms.Button()
        Me.btn_DeleteCompany = New System.Windows.Forms.Button()
        Me.Btn_Export2Excel = New System.Windows.Forms.Button()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_FindPAN = New System.Windows.Forms.Button()
        Me.btn_LoadAllData = New System.Windows.Forms.Button()
        Me.txt_SelectPAN = New System.Windows.Forms.TextBox()
        Me.WebLabel3D1 = New WebLabel3D
        Me.txt_SelectCompany = New WebTextBox
        Me.btn_Cancel = New WebButton
        Me.lnk_SetTaxPath = New System.Windows.Forms.LinkLabel()
        Me.lbl_TaxLocation = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'LVW_CompanyList
        '
        Me.LVW_CompanyList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVW_CompanyList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_ID, Me.col_OrgName, Me.col_OrgAdd, Me.col_Email, Me.col_Phone})
        Me.LVW_CompanyList.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVW_CompanyList.FullRowSelect = True
        Me.LVW_CompanyList.HideSelection = False
        Me.LVW_CompanyList.HoverSelection = True
        Me.LVW_CompanyList.Location = New System.Drawing.Point(16, 96)
        Me.LVW_CompanyList.MultiSelect = False
        Me.LVW_CompanyList.Name = "LVW_CompanyList"
        Me.LVW_CompanyList.Size = New System.Drawing.Size(616, 272)
        Me.LVW_CompanyList.TabIndex = 2
        Me.LVW_CompanyList.UseCompatibleStateImageBehavior = False
        Me.LVW_CompanyList.View = System.Windows.Forms.View.Details
        '
        'col_ID
        '
        Me.col_ID.Text = "id"
        Me.col_ID.Width = 0
        '
        'col_OrgName
        '
        Me.col_OrgName.Text = "Organisation Name"
        Me.col_OrgName.Width = 180
        '
        'col_OrgAdd
        '
        Me.col_OrgAdd.Text = "Address"
        Me.col_OrgAdd.Width = 175
        '
        'col_Email
        '
        Me.col_Email.Text = "Hostname"
        Me.col_Email.Width = 140
        '
        'col_Phone
        '
        Me.col_Phone.Text = "Account Name"
        Me.col_Phone.Width = 120
        '
        'btn_NewOrg
        '
        Me.btn_NewOrg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewOrg.Location = New System.Drawing.Point(640, 88)
        Me.btn_NewOrg.Name = "btn_NewOrg"
        Me.btn_NewOrg.Size = New System.Drawing.Size(160, 23)
        Me.btn_NewOrg.TabIndex = 3
        Me.btn_NewOrg.Text = "New Organisation ..."
        Me.btn_NewOrg.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(536, 400)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Start the Assessment ..."
        '
        'btn_SelectOrg
        '
        Me.btn_SelectOrg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SelectOrg.Location = New System.Drawing.Point(536, 419)
        Me.btn_SelectOrg.Name = "btn_SelectOrg"
        Me.btn_SelectOrg.Size = New System.Drawing.Size(102, 23)
        Me.btn_SelectOrg.TabIndex = 3
        Me.btn_SelectOrg.Text = "Select Organisation"
        '
        'CDLG
        '
        Me.CDLG.DefaultExt = "exe"
        Me.CDLG.FileName = "Database"
        Me.CDLG.Title = "Save current AccountList"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 448)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(223, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Selected Organisation        :"
        '
        'lbl_OrgName
        '
        Me.lbl_OrgName.AutoSize = True
        Me.lbl_OrgName.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_OrgName.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgName.ForeColor = System.Drawing.Color.White
        Me.lbl_OrgName.Location = New System.Drawing.Point(244, 448)
        Me.lbl_OrgName.Name = "lbl_OrgName"
        Me.lbl_OrgName.Size = New System.Drawing.Size(80, 14)
        Me.lbl_OrgName.TabIndex = 10
        '
        'lbl_Main
        '
        Me.lbl_Main.AutoSize = True
        Me.lbl_Main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Main.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Main.ForeColor = System.Drawing.Color.White
        Me.lbl_Main.Location = New System.Drawing.Point(392, 424)
        Me.lbl_Main.Name = "lbl_Main"
        Me.lbl_Main.Size = New System.Drawing.Size(104, 16)
        Me.lbl_Main.TabIndex = 2
        Me.lbl_Main.Text = "Page 1"
        '
        'lbl_OrgAdd
        '
        Me.lbl_OrgAdd.AutoSize = True
        Me.lbl_OrgAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lbl_OrgAdd.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgAdd.Location = New System.Drawing.Point(392, 432)
        Me.lbl_OrgAdd.Name = "lbl_OrgAdd"
        Me.lbl_OrgAdd.Size = New System.Drawing.Size(104, 16)
        Me.lbl_OrgAdd.TabIndex = 11
        '
        'btn_NewAssessee
        '
        Me.btn_NewAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewAssessee.Location = New System.Drawing.Point(640, 88)
        Me.btn_NewAssessee.Name = "btn_NewAssessee"
        Me.btn_NewAssessee.Size = New System.Drawing.Size(104, 47)
        Me.btn_NewAssessee.TabIndex = 3
        Me.btn_NewAssessee.Text = "New Assessee"
        Me.btn_NewAssessee.Visible = False
        '
        'btn_DeleteCompany
        '
        Me.btn_DeleteCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DeleteCompany.Location = New System.Drawing.Point(8, 120)
        Me.btn_DeleteCompany.Name = "btn_DeleteCompany"
        Me.btn_DeleteCompany.Size = New System.Drawing.Size(128, 23)
        Me.btn_DeleteCompany.TabIndex = 8
        Me.btn_DeleteCompany.Text = "Delete Organisation"
        Me.btn_DeleteCompany.Visible = False
        '
        'Btn_Export2Excel
        '
        Me.Btn_Export2Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Export2Excel.Location = New System.Drawing.Point(640, 139)
        Me.Btn_Export2Excel.Name = "Btn_Export2Excel"
        Me.Btn_Export2Excel.Size = New System.Drawing.Size(104, 47)
        Me.Btn_Export2Excel.TabIndex = 3
        Me.Btn_Export2Excel.Text = "Export to Excel"
        Me.Btn_Export2Excel.Visible = False
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGroup.Location = New System.Drawing.Point(10, 24)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(107, 23)
        Me.btnGroup.TabIndex = 3
        Me.btnGroup.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(143, 14)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Assessement period"
        Me.Label4.Visible = False
        '
        'btn_FindPAN
        '
        Me.btn_FindPAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_FindPAN.Location = New System.Drawing.Point(536, 396)
        Me.btn_FindPAN.Name = "btn_FindPAN"
        Me.btn_FindPAN.Size = New System.Drawing.Size(160, 23)
        Me.btn_FindPAN.TabIndex = 13
        Me.btn_FindPAN.Text = "Browse..."
        Me.btn_FindPAN.UseVisualStyleBackColor = True
        Me.btn_FindPAN.Visible = False
        '
        'btn_LoadAllData
        '
        Me.btn_LoadAllData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadAllData.Location = New System.Drawing.Point(536, 424)
        Me.btn_LoadAllData.Name = "btn_LoadAllData"
        Me.btn_LoadAllData.Size = New System.Drawing.Size(160, 23)
        Me.btn_LoadAllData.TabIndex = 13
        Me.btn_LoadAllData.Text = "Load All Data"
        Me.btn_LoadAllData.UseVisualStyleBackColor = True
        Me.btn_LoadAllData.Visible = False
        '
        'txt_SelectPAN
        '
        Me.txt_SelectPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_SelectPAN.Location = New System.Drawing.Point(536, 396)
        Me.txt_SelectPAN.MaxLength = 10
        Me.txt_SelectPAN.Name = "txt_SelectPAN"
        Me.txt_SelectPAN.Size = New System.Drawing.Size(88, 20)
        Me.txt_SelectPAN.TabIndex = 14
        Me.txt_SelectPAN.Visible = False
        '
        'WebLabel3D1
        '
        Me.WebLabel3D1.AutoSize = True
        Me.WebLabel3D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.WebLabel3D1.Caption = "Select Organisation"
        Me.WebLabel3D1.Depth_3D = 0
        Me.WebLabel3D1.Fill3D = False
        Me.WebLabel3D1.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebLabel3D1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.WebLabel3D1.Label3DColor = System.Drawing.Color.DimGray
        Me.WebLabel3D1.LabelBackColor = System.Drawing.Color.Black
        Me.WebLabel3D1.LabelForeColor1 = System.Drawing.Color.White
        Me.WebLabel3D1.LabelForeColor2 = System.Drawing.Color.White
        Me.WebLabel3D1.Location = New System.Drawing.Point(16, 32)
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Shadow_Alignment = WebLabel3D.ShadowAlign.BottomRight
        Me.WebLabel3D1.Size = New System.Drawing.Size(424, 48)
        Me.WebLabel3D1.TabIndex = 15
        '
        'txt_SelectCompany
        '
        Me.txt_SelectCompany.BackColor = System.Drawing.Color.White
        objBalloonToolTip.BackColor = &HE1FFFF
        objBalloonToolTip.Centered = False
        objBalloonToolTip.DelayTime = 500
        objBalloonToolTip.ForeColor = 0
        objBalloonToolTip.Icon = CBalloonToolTip.ttIconType.Info
        objBalloonToolTip.Persistent = False
        objBalloonToolTip.Style = CBalloonToolTip.ttStyleEnum.Balloon
        objBalloonToolTip.TipFont = New System.Drawing.Font("Verdana", 9.0!)
        objBalloonToolTip.TipText = Nothing
        objBalloonToolTip.Title = Nothing
        objBalloonToolTip.VisibleTime = 5000
        Me.txt_SelectCompany.BaloonToolTip = objBalloonToolTip
        Me.txt_SelectCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SelectCompany.DigitGrouping = False
        Me.txt_SelectCompany.NumericOnly = False
        Me.txt_SelectCompany.DecimalPlace = CType(0, Short)
        Me.txt_SelectCompany.EnterColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txt_SelectCompany.EnterForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ReadOnlyBackColor = System.Drawing.Color.White
        Me.txt_SelectCompany.ReadOnlyForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ListView = Me.LVW_CompanyList
        Me.txt_SelectCompany.Location = New System.Drawing.Point(288, 72)
        Me.txt_SelectCompany.Max = 0
        Me.txt_SelectCompany.Min = 0
        Me.txt_SelectCompany.Name = "txt_SelectCompany"
        Me.txt_SelectCompany.OverColor = True
        Me.txt_SelectCompany.Required = False
        Me.txt_SelectCompany.BorderWidth = 1
        Me.txt_SelectCompany.Size = New System.Drawing.Size(120, 20)
        Me.txt_SelectCompany.StringFormat = WebString.StringCase.None
        Me.txt_SelectCompany.TabIndex = 1
        Me.txt_SelectCompany.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.txt_SelectCompany.ToolTipDelayTime = 500
        Me.txt_SelectCompany.ToolTipFont = New System.Drawing.Font("Verdana", 9.0!)
        Me.txt_SelectCompany.ToolTipForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ToolTipWidth = 200
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Verdana", CType(9.0!, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(FormsArt.BlankImage("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.Location = New System.Drawing.Point(179, 468)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(96, 23)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "Cancel"
        '
        'lnk_SetTaxPath
        '
        Me.lnk_SetTaxPath.AutoSize = True
        Me.lnk_SetTaxPath.Location = New System.Drawing.Point(16, 380)
        Me.lnk_SetTaxPath.Name = "lnk_SetTaxPath"
        Me.lnk_SetTaxPath.Size = New System.Drawing.Size(308, 15)
        Me.lnk_SetTaxPath.TabIndex = 17
        Me.lnk_SetTaxPath.TabStop = True
        Me.lnk_SetTaxPath.Text = "Please set Intellitax output folder to start processing"
        '
        'lbl_TaxLocation
        '
        Me.lbl_TaxLocation.AutoSize = True
        Me.lbl_TaxLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.lbl_TaxLocation.Location = New System.Drawing.Point(112, 420)
        Me.lbl_TaxLocation.Name = "lbl_TaxLocation"
        Me.lbl_TaxLocation.Size = New System.Drawing.Size(16, 15)
        Me.lbl_TaxLocation.TabIndex = 18
        Me.lbl_TaxLocation.Text = "..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frm_OrgListTax
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(668, 500)
        Me.Controls.Add(Me.lnk_SetTaxPath)
        Me.Controls.Add(Me.lbl_TaxLocation)
        Me.Controls.Add(Me.WebLabel3D1)
        Me.Controls.Add(Me.txt_SelectPAN)
        Me.Controls.Add(Me.btn_LoadAllData)
        Me.Controls.Add(Me.btn_FindPAN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnGroup)
        Me.Controls.Add(Me.Btn_Export2Excel)
        Me.Controls.Add(Me.txt_SelectCompany)
        Me.Controls.Add(Me.btn_DeleteCompany)
        Me.Controls.Add(Me.btn_NewAssessee)
        Me.Controls.Add(Me.lbl_OrgAdd)
        Me.Controls.Add(Me.lbl_Main)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_OrgName)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_SelectOrg)
        Me.Controls.Add(Me.btn_NewOrg)
        Me.Controls.Add(Me.LVW_CompanyList)
        Me.Name = "frm_OrgListTax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Organisation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents col_ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents LVW_CompanyList As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_SelectCompany As WebTextBox
    Friend WithEvents btn_Cancel As WebButton
    Friend WithEvents btn_SelectOrg As System.Windows.Forms.Button
    Friend WithEvents CDLG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OrgName As System.Windows.Forms.Label
    Friend WithEvents lbl_Main As System.Windows.Forms.Label
    Friend WithEvents lbl_OrgAdd As System.Windows.Forms.Label
    Friend WithEvents btn_NewOrg As System.Windows.Forms.Button
    Friend WithEvents btn_NewAssessee As System.Windows.Forms.Button
    Friend WithEvents btn_DeleteCompany As System.Windows.Forms.Button
    Friend WithEvents Btn_Export2Excel As System.Windows.Forms.Button
    Friend WithEvents btnGroup As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_FindPAN As System.Windows.Forms.Button
    Friend WithEvents btn_LoadAllData As System.Windows.Forms.Button
    Friend WithEvents txt_SelectPAN As System.Windows.Forms.TextBox
    Friend WithEvents WebLabel3D1 As WebLabel3D
    Friend WithEvents col_OrgName As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_OrgAdd As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Email As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Phone As System.Windows.Forms.ColumnHeader
    Friend WithEvents lnk_SetTaxPath As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_TaxLocation As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
