Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrgListServiceTax
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrgListServiceTax))
        Dim ctt As CBalloonToolTip = New CBalloonToolTip()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_NewOrg = New System.Windows.Forms.Button()
        Me.LVW_AsseceseeList = New System.Windows.Forms.ListView()
        Me.col_ID = New System.Windows.Forms.ColumnHeader()
        Me.col_OrgName = New System.Windows.Forms.ColumnHeader()
        Me.col_OrgAdd = New System.Windows.Forms.ColumnHeader()
        Me.col_Email = New System.Windows.Forms.ColumnHeader()
        Me.lnk_SetTaxPath = New System.Windows.Forms.LinkLabel()
        Me.lbl_Main = New System.Windows.Forms.Label()
        Me.CDLG = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_ServiceTaxLocation = New System.Windows.Forms.Label()
        Me.btn_Cancel = New WeldaTra.WebButton()
        Me.txt_SelectCompany = New WeldaTra.WebTextBox()
        Me.WebLabel3D1 = New WeldaTra.WebLabel3D()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 13)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Select Organization From List"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 433)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 16)
        Me.Label1.TabIndex = 96
        Me.Label1.Text = "Notice : Click For Select"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 16)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "Search :"
        '
        'btn_NewOrg
        '
        Me.btn_NewOrg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_NewOrg.Location = New System.Drawing.Point(8, 107)
        Me.btn_NewOrg.Name = "btn_NewOrg"
        Me.btn_NewOrg.Size = New System.Drawing.Size(100, 25)
        Me.btn_NewOrg.TabIndex = 0
        Me.btn_NewOrg.Text = "New"
        Me.btn_NewOrg.Visible = False
        '
        'LVW_AsseceseeList
        '
        Me.LVW_AsseceseeList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVW_AsseceseeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_ID, Me.col_OrgName, Me.col_OrgAdd, Me.col_Email})
        Me.LVW_AsseceseeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVW_AsseceseeList.FullRowSelect = True
        Me.LVW_AsseceseeList.HideSelection = False
        Me.LVW_AsseceseeList.HoverSelection = True
        Me.LVW_AsseceseeList.Location = New System.Drawing.Point(4, 138)
        Me.LVW_AsseceseeList.MultiSelect = False
        Me.LVW_AsseceseeList.Name = "LVW_AsseceseeList"
        Me.LVW_AsseceseeList.Size = New System.Drawing.Size(376, 292)
        Me.LVW_AsseceseeList.TabIndex = 83
        Me.LVW_AsseceseeList.UseCompatibleStateImageBehavior = False
        Me.LVW_AsseceseeList.View = System.Windows.Forms.View.Details
        '
        'col_ID
        '
        Me.col_ID.Text = "Row"
        Me.col_ID.Width = 52
        '
        'col_OrgName
        '
        Me.col_OrgName.Text = "Name"
        Me.col_OrgName.Width = 200
        '
        'col_OrgAdd
        '
        Me.col_OrgAdd.Text = "Address"
        Me.col_OrgAdd.Width = 220
        '
        'col_Email
        '
        Me.col_Email.Text = "Email & Phone"
        Me.col_Email.Width = 140
        '
        'lnk_SetTaxPath
        '
        Me.lnk_SetTaxPath.AutoSize = True
        Me.lnk_SetTaxPath.Location = New System.Drawing.Point(5, 108)
        Me.lnk_SetTaxPath.Name = "lnk_SetTaxPath"
        Me.lnk_SetTaxPath.Size = New System.Drawing.Size(124, 16)
        Me.lnk_SetTaxPath.TabIndex = 91
        Me.lnk_SetTaxPath.TabStop = True
        Me.lnk_SetTaxPath.Text = "Set Tax File Path.."
        '
        'lbl_Main
        '
        Me.lbl_Main.AutoSize = True
        Me.lbl_Main.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbl_Main.Location = New System.Drawing.Point(6, 8)
        Me.lbl_Main.Name = "lbl_Main"
        Me.lbl_Main.Size = New System.Drawing.Size(42, 16)
        Me.lbl_Main.TabIndex = 105
        Me.lbl_Main.Text = "Main"
        '
        'CDLG
        '
        Me.CDLG.DefaultExt = ""
        Me.CDLG.FileName = ""
        Me.CDLG.Title = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbl_ServiceTaxLocation
        '
        Me.lbl_ServiceTaxLocation.AutoSize = True
        Me.lbl_ServiceTaxLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ServiceTaxLocation.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_ServiceTaxLocation.Location = New System.Drawing.Point(135, 112)
        Me.lbl_ServiceTaxLocation.Name = "lbl_ServiceTaxLocation"
        Me.lbl_ServiceTaxLocation.Size = New System.Drawing.Size(224, 13)
        Me.lbl_ServiceTaxLocation.TabIndex = 93
        Me.lbl_ServiceTaxLocation.Text = "Dhk\Taka\ServiceTax.acc"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(FormsArt.BlankImage("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.Location = New System.Drawing.Point(299, 433)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.btn_Cancel.TabIndex = 89
        Me.btn_Cancel.Text = "Cancel"
        '
        'txt_SelectCompany
        '
        Me.txt_SelectCompany.BackColor = System.Drawing.Color.White
        ctt.balloonCloseAnimation = 0
        ctt.balloonEnabled = False
        ctt.balloonFadeTime = 0
        ctt.balloonHeight = 0
        ctt.balloonIcon = CBalloonToolTip.ttIconType.None
        ctt.closeOnMouseDown = False
        ctt.defaultStyle = CBalloonToolTip.ttStyleEnum.lefttop
        ctt.font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ctt.message = Nothing
        ctt.title = Nothing
        ctt.width = 0
        Me.txt_SelectCompany.BaloonToolTip = ctt
        Me.txt_SelectCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_SelectCompany.EndAllWithComa = False
        Me.txt_SelectCompany.EnglishCharacterOnly = False
        Me.txt_SelectCompany.FixedLength = CType(0, Short)
        Me.txt_SelectCompany.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_SelectCompany.EnterForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.LeaveColor = System.Drawing.Color.White
        Me.txt_SelectCompany.LeaveForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ListView = Me.LVW_AsseceseeList
        Me.txt_SelectCompany.Location = New System.Drawing.Point(75, 77)
        Me.txt_SelectCompany.Max = 0.0R
        Me.txt_SelectCompany.Min = 0.0R
        Me.txt_SelectCompany.Name = "txt_SelectCompany"
        Me.txt_SelectCompany.NumericOnly = False
        Me.txt_SelectCompany.Required = True
        Me.txt_SelectCompany.RoundCornerRadius = 0
        Me.txt_SelectCompany.Size = New System.Drawing.Size(305, 25)
        Me.txt_SelectCompany.StringFormat = WebString.StringCase.Upper
        Me.txt_SelectCompany.TabIndex = 103
        Me.txt_SelectCompany.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.txt_SelectCompany.ToolTipCloseAnimation = 0
        Me.txt_SelectCompany.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_SelectCompany.ToolTipForeColor = System.Drawing.Color.Black
        Me.txt_SelectCompany.ToolTipIconType = CBalloonToolTip.ttIconType.None
        Me.txt_SelectCompany.ToolTipStyle = CBalloonToolTip.ttStyleEnum.lefttop
        Me.txt_SelectCompany.ToolTipVisibleTime = 0
        '
        'WebLabel3D1
        '
        Me.WebLabel3D1.AutoSize = True
        Me.WebLabel3D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.WebLabel3D1.Caption = "Select Organization"
        Me.WebLabel3D1.Depth_3D = 1
        Me.WebLabel3D1.Fill3D = False
        Me.WebLabel3D1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebLabel3D1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.WebLabel3D1.Label3DColor = System.Drawing.Color.DimGray
        Me.WebLabel3D1.LabelBackColor = System.Drawing.Color.Black
        Me.WebLabel3D1.LabelForeColor1 = System.Drawing.Color.White
        Me.WebLabel3D1.LabelForeColor2 = System.Drawing.Color.White
        Me.WebLabel3D1.Location = New System.Drawing.Point(8, 33)
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Shadow_Alignment = WebLabel3D.ShadowAlign.BottomRight
        Me.WebLabel3D1.Size = New System.Drawing.Size(0, 29)
        Me.WebLabel3D1.TabIndex = 107
        '
        'frm_OrgListServiceTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(385, 464)
        Me.Controls.Add(Me.lbl_ServiceTaxLocation)
        Me.Controls.Add(Me.lnk_SetTaxPath)
        Me.Controls.Add(Me.lbl_Main)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.LVW_AsseceseeList)
        Me.Controls.Add(Me.txt_SelectCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_NewOrg)
        Me.Controls.Add(Me.WebLabel3D1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frm_OrgListServiceTax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Organization"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebLabel3D1 As WebLabel3D
    Friend WithEvents lbl_Main As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_SelectCompany As WebTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_NewOrg As System.Windows.Forms.Button
    Friend WithEvents LVW_AsseceseeList As System.Windows.Forms.ListView
    Friend WithEvents col_ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_OrgName As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_OrgAdd As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_Email As System.Windows.Forms.ColumnHeader
    Friend WithEvents lnk_SetTaxPath As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_ServiceTaxLocation As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As WebButton
    Friend WithEvents CDLG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
