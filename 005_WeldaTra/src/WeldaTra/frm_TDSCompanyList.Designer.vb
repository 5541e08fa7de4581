Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TDSCompanyList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TDSCompanyList))
        Me.LVW_CompanyList = New System.Windows.Forms.ListView
        Me.CompanyName1 = New System.Windows.Forms.ColumnHeader
        Me.FYear1 = New System.Windows.Forms.ColumnHeader
        Me.Address1 = New System.Windows.Forms.ColumnHeader
        Me.State1 = New System.Windows.Forms.ColumnHeader
        Me.PAN1 = New System.Windows.Forms.ColumnHeader
        Me.TAN1 = New System.Windows.Forms.ColumnHeader
        Me.OrgType1 = New System.Windows.Forms.ColumnHeader
        Me.OrgCode1 = New System.Windows.Forms.ColumnHeader
        Me.btn_NewCompany = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Select_Company = New System.Windows.Forms.Button
        Me.CDLG = New System.Windows.Forms.SaveFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_OrgName = New System.Windows.Forms.Label
        Me.lbl_Main = New System.Windows.Forms.Label
        Me.lbl_OrgAdd = New System.Windows.Forms.Label
        Me.btn_NewAssessee = New System.Windows.Forms.Button
        Me.btn_DeleteCompany = New System.Windows.Forms.Button
        Me.Btn_Export2Excel = New System.Windows.Forms.Button
        Me.btnGroup = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_FindPAN = New System.Windows.Forms.Button
        Me.btn_LoadAllData = New System.Windows.Forms.Button
        Me.txt_SelectPAN = New System.Windows.Forms.TextBox
        Me.lnk_SetTdsPath = New System.Windows.Forms.LinkLabel
        Me.lbl_TdsLocation = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cmb_Fyear = New WeldaTra.WebComboBox
        Me.txt_SelectCompany = New WeldaTra.WebTextBox
        Me.WebLabel3D1 = New WeldaTra.WebLabel3D
        Me.btn_Cancel = New WeldaTra.WebButton
        Me.SuspendLayout()
        '
        'LVW_CompanyList
        '
        Me.LVW_CompanyList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVW_CompanyList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CompanyName1, Me.FYear1, Me.Address1, Me.State1, Me.PAN1, Me.TAN1, Me.OrgType1, Me.OrgCode1})
        Me.LVW_CompanyList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVW_CompanyList.FullRowSelect = True
        Me.LVW_CompanyList.HideSelection = False
        Me.LVW_CompanyList.HoverSelection = True
        Me.LVW_CompanyList.Location = New System.Drawing.Point(12, 100)
        Me.LVW_CompanyList.MultiSelect = False
        Me.LVW_CompanyList.Name = "LVW_CompanyList"
        Me.LVW_CompanyList.Size = New System.Drawing.Size(992, 380)
        Me.LVW_CompanyList.TabIndex = 0
        Me.LVW_CompanyList.UseCompatibleStateImageBehavior = False
        Me.LVW_CompanyList.View = System.Windows.Forms.View.Details
        '
        'CompanyName1
        '
        Me.CompanyName1.Text = "Company Name"
        Me.CompanyName1.Width = 220
        '
        'FYear1
        '
        Me.FYear1.Text = "Financial Year"
        Me.FYear1.Width = 90
        '
        'Address1
        '
        Me.Address1.Text = "Address"
        Me.Address1.Width = 260
        '
        'State1
        '
        Me.State1.Text = "State"
        Me.State1.Width = 80
        '
        'PAN1
        '
        Me.PAN1.Text = "PAN"
        Me.PAN1.Width = 90
        '
        'TAN1
        '
        Me.TAN1.Text = "TAN"
        Me.TAN1.Width = 90
        '
        'OrgType1
        '
        Me.OrgType1.Text = "Organization Type"
        Me.OrgType1.Width = 110
        '
        'OrgCode1
        '
        Me.OrgCode1.Text = "Code"
        Me.OrgCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OrgCode1.Width = 50
        '
        'btn_NewCompany
        '
        Me.btn_NewCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewCompany.Location = New System.Drawing.Point(520, 560)
        Me.btn_NewCompany.Name = "btn_NewCompany"
        Me.btn_NewCompany.Size = New System.Drawing.Size(95, 25)
        Me.btn_NewCompany.TabIndex = 3
        Me.btn_NewCompany.Text = "New Company"
        Me.btn_NewCompany.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Select Company :"
        '
        'btn_Select_Company
        '
        Me.btn_Select_Company.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Select_Company.Location = New System.Drawing.Point(818, 590)
        Me.btn_Select_Company.Name = "btn_Select_Company"
        Me.btn_Select_Company.Size = New System.Drawing.Size(90, 28)
        Me.btn_Select_Company.TabIndex = 1
        Me.btn_Select_Company.Text = "&Select"
        '
        'CDLG
        '
        Me.CDLG.DefaultExt = "xls"
        Me.CDLG.FileName = "CompanyList"
        Me.CDLG.Title = "Save Company List"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Company List"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(776, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Financial Year :"
        '
        'lbl_OrgName
        '
        Me.lbl_OrgName.AutoSize = True
        Me.lbl_OrgName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_OrgName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgName.ForeColor = System.Drawing.Color.White
        Me.lbl_OrgName.Location = New System.Drawing.Point(110, 490)
        Me.lbl_OrgName.Name = "lbl_OrgName"
        Me.lbl_OrgName.Size = New System.Drawing.Size(0, 13)
        Me.lbl_OrgName.TabIndex = 8
        '
        'lbl_Main
        '
        Me.lbl_Main.AutoSize = True
        Me.lbl_Main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Main.ForeColor = System.Drawing.Color.White
        Me.lbl_Main.Location = New System.Drawing.Point(12, 490)
        Me.lbl_Main.Name = "lbl_Main"
        Me.lbl_Main.Size = New System.Drawing.Size(88, 13)
        Me.lbl_Main.TabIndex = 9
        Me.lbl_Main.Text = "Organization :"
        '
        'lbl_OrgAdd
        '
        Me.lbl_OrgAdd.AutoSize = True
        Me.lbl_OrgAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_OrgAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrgAdd.Location = New System.Drawing.Point(110, 510)
        Me.lbl_OrgAdd.Name = "lbl_OrgAdd"
        Me.lbl_OrgAdd.Size = New System.Drawing.Size(0, 13)
        Me.lbl_OrgAdd.TabIndex = 10
        '
        'btn_NewAssessee
        '
        Me.btn_NewAssessee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewAssessee.Location = New System.Drawing.Point(620, 560)
        Me.btn_NewAssessee.Name = "btn_NewAssessee"
        Me.btn_NewAssessee.Size = New System.Drawing.Size(95, 25)
        Me.btn_NewAssessee.TabIndex = 11
        Me.btn_NewAssessee.Text = "New Assessee"
        Me.btn_NewAssessee.Visible = False
        '
        'btn_DeleteCompany
        '
        Me.btn_DeleteCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_DeleteCompany.Location = New System.Drawing.Point(720, 560)
        Me.btn_DeleteCompany.Name = "btn_DeleteCompany"
        Me.btn_DeleteCompany.Size = New System.Drawing.Size(95, 25)
        Me.btn_DeleteCompany.TabIndex = 12
        Me.btn_DeleteCompany.Text = "Delete Company"
        Me.btn_DeleteCompany.Visible = False
        '
        'Btn_Export2Excel
        '
        Me.Btn_Export2Excel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Export2Excel.Location = New System.Drawing.Point(820, 560)
        Me.Btn_Export2Excel.Name = "Btn_Export2Excel"
        Me.Btn_Export2Excel.Size = New System.Drawing.Size(95, 25)
        Me.Btn_Export2Excel.TabIndex = 13
        Me.Btn_Export2Excel.Text = "Export to Excel"
        Me.Btn_Export2Excel.Visible = False
        '
        'btnGroup
        '
        Me.btnGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGroup.Location = New System.Drawing.Point(420, 560)
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Size = New System.Drawing.Size(95, 25)
        Me.btnGroup.TabIndex = 14
        Me.btnGroup.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(400, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "PAN :"
        Me.Label4.Visible = False
        '
        'btn_FindPAN
        '
        Me.btn_FindPAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_FindPAN.Location = New System.Drawing.Point(576, 68)
        Me.btn_FindPAN.Name = "btn_FindPAN"
        Me.btn_FindPAN.Size = New System.Drawing.Size(75, 23)
        Me.btn_FindPAN.TabIndex = 16
        Me.btn_FindPAN.Text = "Find PAN"
        Me.btn_FindPAN.UseVisualStyleBackColor = True
        Me.btn_FindPAN.Visible = False
        '
        'btn_LoadAllData
        '
        Me.btn_LoadAllData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadAllData.Location = New System.Drawing.Point(657, 68)
        Me.btn_LoadAllData.Name = "btn_LoadAllData"
        Me.btn_LoadAllData.Size = New System.Drawing.Size(100, 23)
        Me.btn_LoadAllData.TabIndex = 17
        Me.btn_LoadAllData.Text = "Load All Data"
        Me.btn_LoadAllData.UseVisualStyleBackColor = True
        Me.btn_LoadAllData.Visible = False
        '
        'txt_SelectPAN
        '
        Me.txt_SelectPAN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_SelectPAN.Location = New System.Drawing.Point(445, 70)
        Me.txt_SelectPAN.MaxLength = 10
        Me.txt_SelectPAN.Name = "txt_SelectPAN"
        Me.txt_SelectPAN.Size = New System.Drawing.Size(120, 20)
        Me.txt_SelectPAN.TabIndex = 18
        Me.txt_SelectPAN.Visible = False
        '
        'lnk_SetTdsPath
        '
        Me.lnk_SetTdsPath.AutoSize = True
        Me.lnk_SetTdsPath.Location = New System.Drawing.Point(12, 540)
        Me.lnk_SetTdsPath.Name = "lnk_SetTdsPath"
        Me.lnk_SetTdsPath.Size = New System.Drawing.Size(73, 13)
        Me.lnk_SetTdsPath.TabIndex = 19
        Me.lnk_SetTdsPath.TabStop = True
        Me.lnk_SetTdsPath.Text = "Set TDS Path"
        '
        'lbl_TdsLocation
        '
        Me.lbl_TdsLocation.AutoSize = True
        Me.lbl_TdsLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_TdsLocation.Location = New System.Drawing.Point(100, 540)
        Me.lbl_TdsLocation.Name = "lbl_TdsLocation"
        Me.lbl_TdsLocation.Size = New System.Drawing.Size(84, 13)
        Me.lbl_TdsLocation.TabIndex = 20
        Me.lbl_TdsLocation.Text = "lbl_TdsLocation"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmb_Fyear
        '
        Me.cmb_Fyear.BackColor = System.Drawing.Color.White
        Me.cmb_Fyear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Fyear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Fyear.ForeColor = System.Drawing.Color.Black
        Me.cmb_Fyear.Items.AddRange(New Object() {"2023-2024", "2024-2025"})
        Me.cmb_Fyear.Location = New System.Drawing.Point(880, 70)
        Me.cmb_Fyear.Name = "cmb_Fyear"
        Me.cmb_Fyear.Size = New System.Drawing.Size(124, 21)
        Me.cmb_Fyear.TabIndex = 21
        '
        'txt_SelectCompany
        '
        Me.txt_SelectCompany.BackColor = System.Drawing.Color.White
        Me.txt_SelectCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SelectCompany.ForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.Location = New System.Drawing.Point(125, 70)
        Me.txt_SelectCompany.Name = "txt_SelectCompany"
        Me.txt_SelectCompany.Size = New System.Drawing.Size(260, 20)
        Me.txt_SelectCompany.TabIndex = 2
        '
        'WebLabel3D1
        '
        Me.WebLabel3D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.WebLabel3D1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebLabel3D1.Location = New System.Drawing.Point(0, 0)
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Size = New System.Drawing.Size(1016, 40)
        Me.WebLabel3D1.TabIndex = 22
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(FormsArt.BlankImage("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.Location = New System.Drawing.Point(914, 590)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(90, 28)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "&Cancel"
        '
        'frm_TDSCompanyList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1016, 630)
        Me.Controls.Add(Me.lnk_SetTdsPath)
        Me.Controls.Add(Me.lbl_TdsLocation)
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
        Me.Controls.Add(Me.btn_Select_Company)
        Me.Controls.Add(Me.btn_NewCompany)
        Me.Controls.Add(Me.LVW_CompanyList)
        Me.Name = "frm_TDSCompanyList"
        Me.Text = "TDS Company List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OrgCode1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LVW_CompanyList As System.Windows.Forms.ListView
    Friend WithEvents CompanyName1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Address1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_SelectCompany As WeldaTra.WebTextBox
    Friend WithEvents btn_Cancel As WeldaTra.WebButton
    Friend WithEvents btn_Select_Company As System.Windows.Forms.Button
    Friend WithEvents CDLG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents WebLabel3D1 As WeldaTra.WebLabel3D
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OrgName As System.Windows.Forms.Label
    Friend WithEvents lbl_Main As System.Windows.Forms.Label
    Friend WithEvents lbl_OrgAdd As System.Windows.Forms.Label
    Friend WithEvents btn_NewCompany As System.Windows.Forms.Button
    Friend WithEvents btn_NewAssessee As System.Windows.Forms.Button
    Friend WithEvents btn_DeleteCompany As System.Windows.Forms.Button
    Friend WithEvents OrgType1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Btn_Export2Excel As System.Windows.Forms.Button
    Friend WithEvents btnGroup As System.Windows.Forms.Button
    Friend WithEvents State1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PAN1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TAN1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FYear1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmb_Fyear As WeldaTra.WebComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_FindPAN As System.Windows.Forms.Button
    Friend WithEvents btn_LoadAllData As System.Windows.Forms.Button
    Friend WithEvents txt_SelectPAN As System.Windows.Forms.TextBox
    Friend WithEvents lnk_SetTdsPath As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_TdsLocation As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
