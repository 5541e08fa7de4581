Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrgListDVAT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CBalloonToolTip1 As CBalloonToolTip = New CBalloonToolTip
        Dim CBalloonToolTip2 As CBalloonToolTip = New CBalloonToolTip
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrgListDVAT))
        Me.lnk_SetDVATPath = New System.Windows.Forms.LinkLabel
        Me.lbl_DVATLocation = New System.Windows.Forms.Label
        Me.txt_SelectPAN = New System.Windows.Forms.TextBox
        Me.btn_LoadAllData = New System.Windows.Forms.Button
        Me.btn_FindPAN = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnGroup = New System.Windows.Forms.Button
        Me.Btn_Export2Excel = New System.Windows.Forms.Button
        Me.LVW_CompanyList = New System.Windows.Forms.ListView
        Me.OrgCode1 = New System.Windows.Forms.ColumnHeader
        Me.CompanyName1 = New System.Windows.Forms.ColumnHeader
        Me.Address1 = New System.Windows.Forms.ColumnHeader
        Me.Email1 = New System.Windows.Forms.ColumnHeader
        Me.PhoneNo1 = New System.Windows.Forms.ColumnHeader
        Me.btn_DeleteCompany = New System.Windows.Forms.Button
        Me.btn_NewAssessee = New System.Windows.Forms.Button
        Me.lbl_OrgAdd = New System.Windows.Forms.Label
        Me.lbl_Main = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lbl_OrgName = New System.Windows.Forms.Label
        Me.WebLabel3D1 = New WebLabel3D
        Me.btn_Cancel = New WebButton
        Me.btn_NewCompany = New System.Windows.Forms.Button
        Me.btn_Select_Company = New System.Windows.Forms.Button
        Me.CDLG = New System.Windows.Forms.SaveFileDialog
        Me.cmb_Fyear = New WebComboBox
        Me.txt_SelectCompany = New WebTextBox
        Me.SuspendLayout()
        '
        'lnk_SetDVATPath
        '
        Me.lnk_SetDVATPath.AutoSize = True
        Me.lnk_SetDVATPath.Location = New System.Drawing.Point(739, 60)
        Me.lnk_SetDVATPath.Name = "lnk_SetDVATPath"
        Me.lnk_SetDVATPath.Size = New System.Drawing.Size(106, 13)
        Me.lnk_SetDVATPath.TabIndex = 207
        Me.lnk_SetDVATPath.TabStop = True
        Me.lnk_SetDVATPath.Text = "Modify DVAT Location"
        '
        'lbl_DVATLocation
        '
        Me.lbl_DVATLocation.AutoSize = True
        Me.lbl_DVATLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_DVATLocation.Location = New System.Drawing.Point(19, 342)
        Me.lbl_DVATLocation.Name = "lbl_DVATLocation"
        Me.lbl_DVATLocation.Size = New System.Drawing.Size(95, 13)
        Me.lbl_DVATLocation.TabIndex = 206
        Me.lbl_DVATLocation.Text = "DVAT Location"
        '
        'txt_SelectPAN
        '
        Me.txt_SelectPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_SelectPAN.Location = New System.Drawing.Point(243, 61)
        Me.txt_SelectPAN.MaxLength = 11
        Me.txt_SelectPAN.Name = "txt_SelectPAN"
        Me.txt_SelectPAN.Size = New System.Drawing.Size(95, 22)
        Me.txt_SelectPAN.TabIndex = 205
        Me.txt_SelectPAN.Visible = False
        '
        'btn_LoadAllData
        '
        Me.btn_LoadAllData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_LoadAllData.Location = New System.Drawing.Point(457, 62)
        Me.btn_LoadAllData.Name = "btn_LoadAllData"
        Me.btn_LoadAllData.Size = New System.Drawing.Size(30, 20)
        Me.btn_LoadAllData.TabIndex = 204
        Me.btn_LoadAllData.Text = "..."
        Me.btn_LoadAllData.UseVisualStyleBackColor = True
        Me.btn_LoadAllData.Visible = False
        '
        'btn_FindPAN
        '
        Me.btn_FindPAN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_FindPAN.Location = New System.Drawing.Point(341, 62)
        Me.btn_FindPAN.Name = "btn_FindPAN"
        Me.btn_FindPAN.Size = New System.Drawing.Size(59, 20)
        Me.btn_FindPAN.TabIndex = 203
        Me.btn_FindPAN.Text = "Find.."
        Me.btn_FindPAN.UseVisualStyleBackColor = True
        Me.btn_FindPAN.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(185, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "Financial Year : "
        Me.Label4.Visible = False
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGroup.Location = New System.Drawing.Point(849, 12)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(34, 20)
        Me.btnGroup.TabIndex = 194
        Me.btnGroup.Visible = False
        '
        'Btn_Export2Excel
        '
        Me.Btn_Export2Excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Export2Excel.Location = New System.Drawing.Point(717, 313)
        Me.Btn_Export2Excel.Name = "Btn_Export2Excel"
        Me.Btn_Export2Excel.Size = New System.Drawing.Size(138, 20)
        Me.Btn_Export2Excel.TabIndex = 193
        Me.Btn_Export2Excel.Text = "Export  .."
        Me.Btn_Export2Excel.Visible = False
        '
        'LVW_CompanyList
        '
        Me.LVW_CompanyList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVW_CompanyList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OrgCode1, Me.CompanyName1, Me.Address1, Me.Email1, Me.PhoneNo1})
        Me.LVW_CompanyList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVW_CompanyList.FullRowSelect = True
        Me.LVW_CompanyList.HideSelection = False
        Me.LVW_CompanyList.HoverSelection = True
        Me.LVW_CompanyList.Location = New System.Drawing.Point(20, 89)
        Me.LVW_CompanyList.MultiSelect = False
        Me.LVW_CompanyList.Name = "LVW_CompanyList"
        Me.LVW_CompanyList.Size = New System.Drawing.Size(835, 218)
        Me.LVW_CompanyList.TabIndex = 192
        Me.LVW_CompanyList.UseCompatibleStateImageBehavior = False
        Me.LVW_CompanyList.View = System.Windows.Forms.View.Details
        '
        'OrgCode1
        '
        Me.OrgCode1.Text = "Company Code"
        Me.OrgCode1.Width = 0
        '
        'CompanyName1
        '
        Me.CompanyName1.Text = "Company Name"
        Me.CompanyName1.Width = 135
        '
        'Address1
        '
        Me.Address1.Text = "Address"
        Me.Address1.Width = 79
        '
        'Email1
        '
        Me.Email1.Text = "Email"
        Me.Email1.Width = 91
        '
        'PhoneNo1
        '
        Me.PhoneNo1.Text = "Phone No."
        Me.PhoneNo1.Width = 118
        '
        'btn_DeleteCompany
        '
        Me.btn_DeleteCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_DeleteCompany.Location = New System.Drawing.Point(397, 313)
        Me.btn_DeleteCompany.Name = "btn_DeleteCompany"
        Me.btn_DeleteCompany.Size = New System.Drawing.Size(139, 20)
        Me.btn_DeleteCompany.TabIndex = 201
        Me.btn_DeleteCompany.Text = "Delete Company"
        Me.btn_DeleteCompany.Visible = False
        '
        'btn_NewAssessee
        '
        Me.btn_NewAssessee.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_NewAssessee.Location = New System.Drawing.Point(19, 313)
        Me.btn_NewAssessee.Name = "btn_NewAssessee"
        Me.btn_NewAssessee.Size = New System.Drawing.Size(139, 20)
        Me.btn_NewAssessee.TabIndex = 200
        Me.btn_NewAssessee.Text = "Add New Company"
        Me.btn_NewAssessee.Visible = False
        '
        'lbl_OrgAdd
        '
        Me.lbl_OrgAdd.AutoSize = True
        Me.lbl_OrgAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.lbl_OrgAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgAdd.Location = New System.Drawing.Point(355, 97)
        Me.lbl_OrgAdd.Name = "lbl_OrgAdd"
        Me.lbl_OrgAdd.Size = New System.Drawing.Size(0, 13)
        Me.lbl_OrgAdd.TabIndex = 199
        '
        'lbl_Main
        '
        Me.lbl_Main.AutoSize = True
        Me.lbl_Main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Main.ForeColor = System.Drawing.Color.White
        Me.lbl_Main.Location = New System.Drawing.Point(780, 12)
        Me.lbl_Main.Name = "lbl_Main"
        Me.lbl_Main.Size = New System.Drawing.Size(0, 13)
        Me.lbl_Main.TabIndex = 197
        Me.lbl_Main.Text = "lbl_Main"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(160, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 189
        Me.Label3.Text = "Label3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(18, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 188
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(18, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "Label1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbl_OrgName
        '
        Me.lbl_OrgName.AutoSize = True
        Me.lbl_OrgName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_OrgName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgName.ForeColor = System.Drawing.Color.White
        Me.lbl_OrgName.Location = New System.Drawing.Point(123, 4)
        Me.lbl_OrgName.Name = "lbl_OrgName"
        Me.lbl_OrgName.Size = New System.Drawing.Size(85, 13)
        Me.lbl_OrgName.TabIndex = 195
        '
        'WebLabel3D1
        '
        Me.WebLabel3D1.AutoSize = True
        Me.WebLabel3D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.WebLabel3D1.Caption = "Company List"
        Me.WebLabel3D1.Depth_3D = 1
        Me.WebLabel3D1.Fill3D = True
        Me.WebLabel3D1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebLabel3D1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.WebLabel3D1.Label3DColor = System.Drawing.Color.DimGray
        Me.WebLabel3D1.LabelBackColor = System.Drawing.Color.Black
        Me.WebLabel3D1.LabelForeColor1 = System.Drawing.Color.White
        Me.WebLabel3D1.LabelForeColor2 = System.Drawing.Color.White
        Me.WebLabel3D1.Location = New System.Drawing.Point(22, 4)
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Shadow_Alignment = WebLabel3D.ShadowAlign.TopLeft
        Me.WebLabel3D1.Size = New System.Drawing.Size(75, 13)
        Me.WebLabel3D1.TabIndex = 0
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(FormsArt.BlankImage("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.Location = New System.Drawing.Point(775, 312)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 21)
        Me.btn_Cancel.TabIndex = 198
        Me.btn_Cancel.Text = "Cancel"
        '
        'btn_NewCompany
        '
        Me.btn_NewCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_NewCompany.Location = New System.Drawing.Point(22, 37)
        Me.btn_NewCompany.Name = "btn_NewCompany"
        Me.btn_NewCompany.Size = New System.Drawing.Size(75, 20)
        Me.btn_NewCompany.TabIndex = 269
        Me.btn_NewCompany.Text = "New Company"
        Me.btn_NewCompany.Visible = True
        '
        'btn_Select_Company
        '
        Me.btn_Select_Company.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Select_Company.Location = New System.Drawing.Point(739, 31)
        Me.btn_Select_Company.Name = "btn_Select_Company"
        Me.btn_Select_Company.Size = New System.Drawing.Size(115, 22)
        Me.btn_Select_Company.TabIndex = 270
        Me.btn_Select_Company.Text = "Select Company"
        '
        'CDLG
        '
        Me.CDLG.DefaultExt = "xls"
        Me.CDLG.FileName = "CompanyList"
        Me.CDLG.Title = "Export Company List"
        '
        'cmb_Fyear
        '
        Me.cmb_Fyear.BackColor = System.Drawing.Color.White
        CBalloonToolTip1.AutoPopDelay = 5000
        CBalloonToolTip1.Enabled = True
        CBalloonToolTip1.InitialDelay = 500
        CBalloonToolTip1.ReshowDelay = 100
        CBalloonToolTip1.IconType = CBalloonToolTip.ttIconType.NoIcon
        CBalloonToolTip1.IsBalloon = False
        CBalloonToolTip1.Style = CBalloonToolTip.ttStyleEnum.Office11
        CBalloonToolTip1.TipFont = Nothing
        CBalloonToolTip1.HeaderText = Nothing
        CBalloonToolTip1.TipText = Nothing
        CBalloonToolTip1.MaxWidth = 0
        Me.cmb_Fyear.BaloonToolTip = CBalloonToolTip1
        Me.cmb_Fyear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Fyear.EnterColor = System.Drawing.Color.White
        Me.cmb_Fyear.EnterForeColor = System.Drawing.Color.Black
        Me.cmb_Fyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Fyear.ForeColor = System.Drawing.Color.Black
        Me.cmb_Fyear.Items.AddRange(New Object() {"2012-2013", "2013-2014"})
        Me.cmb_Fyear.LeaveColor = System.Drawing.Color.White
        Me.cmb_Fyear.LeaveForeColor = System.Drawing.Color.Black
        Me.cmb_Fyear.Location = New System.Drawing.Point(277, 5)
        Me.cmb_Fyear.Name = "cmb_Fyear"
        Me.cmb_Fyear.Size = New System.Drawing.Size(100, 21)
        Me.cmb_Fyear.TabIndex = 201
        Me.cmb_Fyear.Visible = False
        '
        'txt_SelectCompany
        '
        Me.txt_SelectCompany.BackColor = System.Drawing.Color.White
        CBalloonToolTip2.AutoPopDelay = 5000
        CBalloonToolTip2.Enabled = True
        CBalloonToolTip2.InitialDelay = 500
        CBalloonToolTip2.ReshowDelay = 100
        CBalloonToolTip2.IconType = CBalloonToolTip.ttIconType.NoIcon
        CBalloonToolTip2.IsBalloon = False
        CBalloonToolTip2.Style = CBalloonToolTip.ttStyleEnum.Office11
        CBalloonToolTip2.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip2.HeaderText = Nothing
        CBalloonToolTip2.TipText = Nothing
        CBalloonToolTip2.MaxWidth = 0
        Me.txt_SelectCompany.BaloonToolTip = CBalloonToolTip2
        Me.txt_SelectCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        ' Me.txt_SelectCompany.CheckEmpty = False
        Me.txt_SelectCompany.NumericOnly = False
        Me.txt_SelectCompany.DecimalPlace = CType(2, Short)
        Me.txt_SelectCompany.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_SelectCompany.EnterForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.LeaveColor = System.Drawing.Color.White
        Me.txt_SelectCompany.LeaveForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ListView = Me.LVW_CompanyList
        Me.txt_SelectCompany.Location = New System.Drawing.Point(241, 32)
        Me.txt_SelectCompany.Max = 0.0R
        Me.txt_SelectCompany.Min = 0.0R
        Me.txt_SelectCompany.Name = "txt_SelectCompany"
        Me.txt_SelectCompany.Required = False
        Me.txt_SelectCompany.ConnectToListView = True
        Me.txt_SelectCompany.SearchMinLength = 0
        Me.txt_SelectCompany.Size = New System.Drawing.Size(492, 20)
        Me.txt_SelectCompany.StringFormat = WebString.StringCase.FirstCharAllWordsUpper
        Me.txt_SelectCompany.TabIndex = 27
        Me.txt_SelectCompany.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.txt_SelectCompany.ToolTipDelayTime = 0
        Me.txt_SelectCompany.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_SelectCompany.ToolTipForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ToolTipIconType = CBalloonToolTip.ttIconType.NoIcon
        Me.txt_SelectCompany.ToolTipStyle = CBalloonToolTip.ttStyleEnum.Office11
        ' Me.txt_SelectCompany.TipWidth = 0
        '
        'frm_OrgListDVAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(888, 346)
        Me.Controls.Add(Me.lnk_SetDVATPath)
        Me.Controls.Add(Me.lbl_DVATLocation)
        Me.Controls.Add(Me.txt_SelectPAN)
        Me.Controls.Add(Me.btn_LoadAllData)
        Me.Controls.Add(Me.btn_FindPAN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_Fyear)
        Me.Controls.Add(Me.btnGroup)
        Me.Controls.Add(Me.Btn_Export2Excel)
        Me.Controls.Add(Me.txt_SelectCompany)
        Me.Controls.Add(Me.btn_DeleteCompany)
        Me.Controls.Add(Me.btn_NewAssessee)
        Me.Controls.Add(Me.lbl_OrgAdd)
        Me.Controls.Add(Me.lbl_Main)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_OrgName)
        Me.Controls.Add(Me.WebLabel3D1)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.LVW_CompanyList)
        Me.Controls.Add(Me.btn_NewCompany)
        Me.Controls.Add(Me.btn_Select_Company)
        Me.Name = "frm_OrgListDVAT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnk_SetDVATPath As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_DVATLocation As System.Windows.Forms.Label
    Friend WithEvents txt_SelectPAN As System.Windows.Forms.TextBox
    Friend WithEvents btn_LoadAllData As System.Windows.Forms.Button
    Friend WithEvents btn_FindPAN As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_Fyear As WebComboBox
    Friend WithEvents btnGroup As System.Windows.Forms.Button
    Friend WithEvents Btn_Export2Excel As System.Windows.Forms.Button
    Friend WithEvents txt_SelectCompany As WebTextBox
    Friend WithEvents LVW_CompanyList As System.Windows.Forms.ListView
    Friend WithEvents OrgCode1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CompanyName1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Address1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Email1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PhoneNo1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_DeleteCompany As System.Windows.Forms.Button
    Friend WithEvents btn_NewAssessee As System.Windows.Forms.Button
    Friend WithEvents lbl_OrgAdd As System.Windows.Forms.Label
    Friend WithEvents lbl_Main As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbl_OrgName As System.Windows.Forms.Label
    Friend WithEvents WebLabel3D1 As WebLabel3D
    Friend WithEvents btn_Cancel As WebButton
    Friend WithEvents btn_NewCompany As System.Windows.Forms.Button
    Friend WithEvents btn_Select_Company As System.Windows.Forms.Button
    Friend WithEvents CDLG As System.Windows.Forms.SaveFileDialog
End Class
End Namespace
