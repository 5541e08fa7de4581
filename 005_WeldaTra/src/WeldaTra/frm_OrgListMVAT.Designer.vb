Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrgListMVAT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CBalloonToolTip1 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrgListMVAT))
        Me.LVW_CompanyList = New System.Windows.Forms.ListView()
        Me.col_ID = New System.Windows.Forms.ColumnHeader()
        Me.col_OrgName = New System.Windows.Forms.ColumnHeader()
        Me.col_OrgAdd = New System.Windows.Forms.ColumnHeader()
        Me.col_Email = New System.Windows.Forms.ColumnHeader()
        Me.col_Phone = New System.Windows.Forms.ColumnHeader()
        Me.btn_Cancel = New WeldaTra.WebButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_SelectOrg = New System.Windows.Forms.Button()
        Me.CDLG = New System.Windows.Forms.SaveFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_OrgName = New System.Windows.Forms.Label()
        Me.lbl_Main = New System.Windows.Forms.Label()
        Me.lbl_OrgAdd = New System.Windows.Forms.Label()
        Me.btn_NewOrg = New System.Windows.Forms.Button()
        Me.btn_NewAssessee = New System.Windows.Forms.Button()
        Me.btn_DeleteCompany = New System.Windows.Forms.Button()
        Me.Btn_Export2Excel = New System.Windows.Forms.Button()
        Me.btnGroup = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_FindPAN = New System.Windows.Forms.Button()
        Me.btn_LoadAllData = New System.Windows.Forms.Button()
        Me.txt_SelectPAN = New System.Windows.Forms.TextBox()
        Me.txt_SelectCompany = New WeldaTra.WebTextBox()
        Me.WebLabel3D1 = New WeldaTra.WebLabel3D()
        Me.lnk_SetTaxPath = New System.Windows.Forms.LinkLabel()
        Me.lbl_TaxLocation = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'LVW_CompanyList
        '
        Me.LVW_CompanyList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVW_CompanyList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_ID, Me.col_OrgName, Me.col_OrgAdd, Me.col_Email, Me.col_Phone})
        Me.LVW_CompanyList.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVW_CompanyList.FullRowSelect = True
        Me.LVW_CompanyList.HideSelection = False
        Me.LVW_CompanyList.HoverSelection = True
        Me.LVW_CompanyList.Location = New System.Drawing.Point(32, 74)
        Me.LVW_CompanyList.MultiSelect = False
        Me.LVW_CompanyList.Name = "LVW_CompanyList"
        Me.LVW_CompanyList.Size = New System.Drawing.Size(803, 260)
        Me.LVW_CompanyList.TabIndex = 1
        Me.LVW_CompanyList.UseCompatibleStateImageBehavior = False
        Me.LVW_CompanyList.View = System.Windows.Forms.View.Details
        '
        'col_ID
        '
        Me.col_ID.Text = "OrgId"
        Me.col_ID.Width = 0
        '
        'col_OrgName
        '
        Me.col_OrgName.Text = "Organisation Name"
        Me.col_OrgName.Width = 250
        '
        'col_OrgAdd
        '
        Me.col_OrgAdd.Text = "Organisation Address"
        Me.col_OrgAdd.Width = 250
        '
        'col_Email
        '
        Me.col_Email.Text = "Email"
        Me.col_Email.Width = 100
        '
        'col_Phone
        '
        Me.col_Phone.Text = "Phone No"
        Me.col_Phone.Width = 180
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(FormsArt.BlankImage("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.Location = New System.Drawing.Point(498, 344)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(125, 27)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "&Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(668, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 14)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Select Organization:"
        '
        'btn_SelectOrg
        '
        Me.btn_SelectOrg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_SelectOrg.Location = New System.Drawing.Point(621, 344)
        Me.btn_SelectOrg.Name = "btn_SelectOrg"
        Me.btn_SelectOrg.Size = New System.Drawing.Size(214, 27)
        Me.btn_SelectOrg.TabIndex = 5
        Me.btn_SelectOrg.Text = "&Select Organisation"
        '
        'CDLG
        '
        Me.CDLG.DefaultExt = ".jpg"
        Me.CDLG.FileName = "c:\Save c\"
        Me.CDLG.Title = "Original Ixrilia"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(29, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 14)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select Company"
        '
        'lbl_OrgName
        '
        Me.lbl_OrgName.AutoSize = True
        Me.lbl_OrgName.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.lbl_OrgName.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgName.ForeColor = System.Drawing.Color.White
        Me.lbl_OrgName.Location = New System.Drawing.Point(32, 55)
        Me.lbl_OrgName.Name = "lbl_OrgName"
        Me.lbl_OrgName.Size = New System.Drawing.Size(104, 14)
        Me.lbl_OrgName.TabIndex = 17
        '
        'lbl_Main
        '
        Me.lbl_Main.AutoSize = True
        Me.lbl_Main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Main.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Main.ForeColor = System.Drawing.Color.White
        Me.lbl_Main.Location = New System.Drawing.Point(295, 7)
        Me.lbl_Main.Name = "lbl_Main"
        Me.lbl_Main.Size = New System.Drawing.Size(203, 14)
        Me.lbl_Main.TabIndex = 20
        Me.lbl_Main.Text = "Support Centre | Articles/Notes"
        '
        'lbl_OrgAdd
        '
        Me.lbl_OrgAdd.AutoSize = True
        Me.lbl_OrgAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.lbl_OrgAdd.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgAdd.Location = New System.Drawing.Point(115, 35)
        Me.lbl_OrgAdd.Name = "lbl_OrgAdd"
        Me.lbl_OrgAdd.Size = New System.Drawing.Size(0, 14)
        Me.lbl_OrgAdd.TabIndex = 25
        '
        'btn_NewOrg
        '
        Me.btn_NewOrg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_NewOrg.Location = New System.Drawing.Point(748, 344)
        Me.btn_NewOrg.Name = "btn_NewOrg"
        Me.btn_NewOrg.Size = New System.Drawing.Size(87, 27)
        Me.btn_NewOrg.TabIndex = 27
        Me.btn_NewOrg.Text = "Ne&w"
        Me.btn_NewOrg.Visible = False
        '
        'btn_NewAssessee
        '
        Me.btn_NewAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_NewAssessee.Location = New System.Drawing.Point(386, 0)
        Me.btn_NewAssessee.Name = "btn_NewAssessee"
        Me.btn_NewAssessee.Size = New System.Drawing.Size(111, 27)
        Me.btn_NewAssessee.TabIndex = 30
        Me.btn_NewAssessee.Text = "New Assesse&e"
        Me.btn_NewAssessee.Visible = False
        '
        'btn_DeleteCompany
        '
        Me.btn_DeleteCompany.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_DeleteCompany.Location = New System.Drawing.Point(631, 291)
        Me.btn_DeleteCompany.Name = "btn_DeleteCompany"
        Me.btn_DeleteCompany.Size = New System.Drawing.Size(204, 23)
        Me.btn_DeleteCompany.TabIndex = 3
        Me.btn_DeleteCompany.Text = "Delete Company"
        Me.btn_DeleteCompany.Visible = False
        '
        'Btn_Export2Excel
        '
        Me.Btn_Export2Excel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Export2Excel.Location = New System.Drawing.Point(631, 319)
        Me.Btn_Export2Excel.Name = "Btn_Export2Excel"
        Me.Btn_Export2Excel.Size = New System.Drawing.Size(204, 23)
        Me.Btn_Export2Excel.TabIndex = 33
        Me.Btn_Export2Excel.Text = "Export To Excel"
        Me.Btn_Export2Excel.Visible = False
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGroup.Location = New System.Drawing.Point(821, 344)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(14, 27)
        Me.btnGroup.TabIndex = 58
        Me.btnGroup.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(29, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 14)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Search PAN No"
        Me.Label4.Visible = False
        '
        'btn_FindPAN
        '
        Me.btn_FindPAN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_FindPAN.Location = New System.Drawing.Point(731, 6)
        Me.btn_FindPAN.Name = "btn_FindPAN"
        Me.btn_FindPAN.Size = New System.Drawing.Size(104, 27)
        Me.btn_FindPAN.TabIndex = 60
        Me.btn_FindPAN.Text = "Find"
        Me.btn_FindPAN.UseVisualStyleBackColor = True
        Me.btn_FindPAN.Visible = False
        '
        'btn_LoadAllData
        '
        Me.btn_LoadAllData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_LoadAllData.Location = New System.Drawing.Point(511, 0)
        Me.btn_LoadAllData.Name = "btn_LoadAllData"
        Me.btn_LoadAllData.Size = New System.Drawing.Size(110, 30)
        Me.btn_LoadAllData.TabIndex = 63
        Me.btn_LoadAllData.Text = "Refresh"
        Me.btn_LoadAllData.UseVisualStyleBackColor = True
        Me.btn_LoadAllData.Visible = False
        '
        'txt_SelectPAN
        '
        Me.txt_SelectPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_SelectPAN.Location = New System.Drawing.Point(48, 7)
        Me.txt_SelectPAN.MaxLength = 10
        Me.txt_SelectPAN.Name = "txt_SelectPAN"
        Me.txt_SelectPAN.Size = New System.Drawing.Size(203, 20)
        Me.txt_SelectPAN.TabIndex = 61
        Me.txt_SelectPAN.Visible = False
        '
        'WebLabel3D1
        '
        Me.WebLabel3D1.AutoSize = False
        Me.WebLabel3D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.WebLabel3D1.Caption = "Organization List"
        Me.WebLabel3D1.Depth_3D = 1
        Me.WebLabel3D1.Fill3D = False
        Me.WebLabel3D1.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebLabel3D1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.WebLabel3D1.Label3DColor = System.Drawing.Color.DimGray
        Me.WebLabel3D1.ForeColor = System.Drawing.Color.Black
        Me.WebLabel3D1.LabelForeColor1 = System.Drawing.Color.White
        Me.WebLabel3D1.LabelForeColor2 = System.Drawing.Color.White
        Me.WebLabel3D1.Location = New System.Drawing.Point(3, 7)
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Shadow_Alignment = WeldaTra.WebLabel3D.ShadowAlign.BottomRight
        Me.WebLabel3D1.Size = New System.Drawing.Size(111, 29)
        Me.WebLabel3D1.TabIndex = 15
        '
        'txt_SelectCompany
        '
        Me.txt_SelectCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer))
        CBalloonToolTip1.AutoPopDelay = 5000
        CBalloonToolTip1.Centered = False
        CBalloonToolTip1.Duration = 0
        CBalloonToolTip1.HideDelay = 0
        CBalloonToolTip1.IconType = WeldaTra.CBalloonToolTip.ttIconType.None
        CBalloonToolTip1.ShowCloseButton = False
        CBalloonToolTip1.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.Balloon
        CBalloonToolTip1.TitleFont = New System.Drawing.Font("Calibri", 11.0!)
        CBalloonToolTip1.ToolTipOwner = Nothing
        CBalloonToolTip1.ToolTipParent = Nothing
        CBalloonToolTip1.Width = 0
        Me.txt_SelectCompany.BaloonToolTip = CBalloonToolTip1
        Me.txt_SelectCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' Me.txt_SelectCompany.CheckEmpty = False
        Me.txt_SelectCompany.NumericOnly = False
        Me.txt_SelectCompany.ErrLocation = CType(4, Short)
        Me.txt_SelectCompany.EnterColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.txt_SelectCompany.EnterForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.HighlightBackColor = System.Drawing.Color.White
        Me.txt_SelectCompany.HighlightForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ListView = Me.LVW_CompanyList
        Me.txt_SelectCompany.Location = New System.Drawing.Point(802, 3)
        Me.txt_SelectCompany.Max = 99999.0R
        Me.txt_SelectCompany.Min = 0.0R
        Me.txt_SelectCompany.Name = "txt_SelectCompany"
        Me.txt_SelectCompany.Personalize = True
        Me.txt_SelectCompany.RaiseErrorMessage = False
        Me.txt_SelectCompany.RoundDecimals = 0
        Me.txt_SelectCompany.Size = New System.Drawing.Size(33, 20)
        Me.txt_SelectCompany.StringFormat = WeldaTra.WebString.StringCase.None
        Me.txt_SelectCompany.TabIndex = 14
        Me.txt_SelectCompany.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.txt_SelectCompany.ToolTipDelayTime = 0
        Me.txt_SelectCompany.ToolTipFont = New System.Drawing.Font("Calibri", 11.0!)
        Me.txt_SelectCompany.ToolTipForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ToolTipIconType = WeldaTra.CBalloonToolTip.ttIconType.Warning
        Me.txt_SelectCompany.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.Balloon
        Me.txt_SelectCompany.ToolTipVisibleTime = 0
        '
        'lnk_SetTaxPath
        '
        Me.lnk_SetTaxPath.AutoSize = True
        Me.lnk_SetTaxPath.Location = New System.Drawing.Point(661, 30)
        Me.lnk_SetTaxPath.Name = "lnk_SetTaxPath"
        Me.lnk_SetTaxPath.Size = New System.Drawing.Size(138, 14)
        Me.lnk_SetTaxPath.TabIndex = 65
        Me.lnk_SetTaxPath.TabStop = True
        Me.lnk_SetTaxPath.Text = "Set Tax Software Path"
        '
        'lbl_TaxLocation
        '
        Me.lbl_TaxLocation.AutoSize = True
        Me.lbl_TaxLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.lbl_TaxLocation.Location = New System.Drawing.Point(250, 375)
        Me.lbl_TaxLocation.Name = "lbl_TaxLocation"
        Me.lbl_TaxLocation.Size = New System.Drawing.Size(207, 11)
        Me.lbl_TaxLocation.TabIndex = 66
        Me.lbl_TaxLocation.Text = "Label5"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frm_OrgListMVAT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(848, 399)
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
        Me.Name = "frm_OrgListMVAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Your Organisation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_FindPAN As System.Windows.Forms.Button
    Friend WithEvents btn_LoadAllData As System.Windows.Forms.Button
    Friend WithEvents txt_SelectPAN As System.Windows.Forms.TextBox
    Friend WithEvents WebLabel3D1 As WeldaTra.WebLabel3D
    Friend WithEvents col_OrgName As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_OrgAdd As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Email As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Phone As System.Windows.Forms.ColumnHeader
    Friend WithEvents lnk_SetTaxPath As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_TaxLocation As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
