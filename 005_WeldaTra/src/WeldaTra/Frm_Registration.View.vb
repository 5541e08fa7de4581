Namespace WeldaTra
''' <summary>
''' The view of the CD-key registration form: the machine id box, the CD-key and activation-key
''' boxes, OK, Cancel and the online activation (Btn_PreYear with its three boxes,
''' btn_get_activation1, LinkLabel1). Frm_Registration.Designer.vb holds another form's view.
''' </summary>
Partial Class Frm_Registration
    Inherits System.Windows.Forms.Form

    ' Controls of the CD-key flow that Frm_Registration.vb does not declare (.5, .6, .7).
    Friend WithEvents txt_ID As TextBox
    Friend WithEvents Rdo_SingleUser As RadioButton
    Friend WithEvents Rdo_MultiUser As RadioButton
    Friend WithEvents Rdo_workGroupServer As RadioButton
    Friend WithEvents txt_NumberOfLicense As TextBox
    Friend WithEvents txt_EngId As TextBox
    Friend WithEvents txt_Username As TextBox
    Friend WithEvents txt_CustomerId As TextBox
    Friend WithEvents txt_hosp1 As TextBox
    Friend WithEvents txt_report1 As TextBox

    ' Controls of the other registration forms whose code is kept in .2, .3, .4, .6, .7 and .8.
    ' No view creates them; their code runs only after a key has matched.
    Friend rcTxt, smTxt, dmTxt, trnCode, txt_enc_key, txt_key1, txt_key2, txt_key3, txt_Reg_Limit, txt_Limit, txt_name, str_key1, str_key2 As TextBox
    Friend LblReg_CompName, LblReg_PhoneNo, LblReg_PhoneNextNo, LblReg_Password, Lblreg_CompName_Date, Lblreg_CompName_Time As Label
    Friend TextBox25, txt_custkey, txt_Scdonline, txt_code1, txt_cfgData, txt_securID, txt_globDynPID, txt_actID As TextBox
    Friend StaNoOfUsers As Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp_main = New GroupBox()
        Me.GroupBox1 = New GroupBox()
        Me.Label1 = New Label()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.Label4 = New Label()
        Me.Label5 = New Label()
        Me.Label6 = New Label()
        Me.txt_ID = New TextBox()
        Me.txt_CdKey1 = New WebTextBox()
        Me.txt_CdKey2 = New WebTextBox()
        Me.txt_CdKey3 = New WebTextBox()
        Me.txt_ActKey1 = New WebTextBox()
        Me.txt_ActKey2 = New WebTextBox()
        Me.txt_ActKey3 = New WebTextBox()
        Me.Rdo_SingleUser = New RadioButton()
        Me.Rdo_MultiUser = New RadioButton()
        Me.Rdo_workGroupServer = New RadioButton()
        Me.txt_NumberOfLicense = New TextBox()
        Me.txt_EngId = New TextBox()
        Me.txt_Username = New TextBox()
        Me.txt_CustomerId = New TextBox()
        Me.txt_hosp1 = New TextBox()
        Me.txt_report1 = New TextBox()
        Me.Btn_PreYear = New WebButton()
        Me.btn_get_activation1 = New Button()
        Me.LinkLabel1 = New LinkLabel()
        Me.btn_ok = New WebButton()
        Me.btn_Cancel = New WebButton()
        Me.grp_main.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_main: machine id, CD key, activation key
        '
        Me.Label1.Text = "Machine ID"
        Me.Label1.Location = New Point(12, 24)
        Me.Label1.Size = New Size(100, 20)
        Me.txt_ID.Name = "txt_ID"
        Me.txt_ID.ReadOnly = True
        Me.txt_ID.Location = New Point(120, 22)
        Me.txt_ID.Size = New Size(330, 20)
        Me.txt_ID.TabStop = False
        Me.Label2.Text = "CD Key"
        Me.Label2.Location = New Point(12, 56)
        Me.Label2.Size = New Size(100, 20)
        Me.txt_CdKey1.Name = "txt_CdKey1"
        Me.txt_CdKey1.MaxLength = 4
        Me.txt_CdKey1.Location = New Point(120, 54)
        Me.txt_CdKey1.Size = New Size(50, 20)
        Me.txt_CdKey1.TabIndex = 0
        Me.txt_CdKey2.Name = "txt_CdKey2"
        Me.txt_CdKey2.Location = New Point(176, 54)
        Me.txt_CdKey2.Size = New Size(134, 20)
        Me.txt_CdKey2.TabIndex = 1
        Me.txt_CdKey3.Name = "txt_CdKey3"
        Me.txt_CdKey3.Location = New Point(316, 54)
        Me.txt_CdKey3.Size = New Size(134, 20)
        Me.txt_CdKey3.TabIndex = 2
        Me.Label3.Text = "Activation Key"
        Me.Label3.Location = New Point(12, 88)
        Me.Label3.Size = New Size(100, 20)
        Me.txt_ActKey1.Name = "txt_ActKey1"
        Me.txt_ActKey1.Location = New Point(120, 86)
        Me.txt_ActKey1.Size = New Size(110, 20)
        Me.txt_ActKey1.TabIndex = 3
        Me.txt_ActKey2.Name = "txt_ActKey2"
        Me.txt_ActKey2.Location = New Point(236, 86)
        Me.txt_ActKey2.Size = New Size(70, 20)
        Me.txt_ActKey2.TabIndex = 4
        Me.txt_ActKey3.Name = "txt_ActKey3"
        Me.txt_ActKey3.Location = New Point(312, 86)
        Me.txt_ActKey3.Size = New Size(50, 20)
        Me.txt_ActKey3.TabIndex = 5
        Me.Rdo_SingleUser.Text = "Single user"
        Me.Rdo_SingleUser.Location = New Point(12, 116)
        Me.Rdo_SingleUser.Size = New Size(110, 20)
        Me.Rdo_MultiUser.Text = "Multi user"
        Me.Rdo_MultiUser.Location = New Point(128, 116)
        Me.Rdo_MultiUser.Size = New Size(110, 20)
        Me.Rdo_workGroupServer.Text = "Workgroup server"
        Me.Rdo_workGroupServer.Location = New Point(244, 116)
        Me.Rdo_workGroupServer.Size = New Size(140, 20)
        Me.grp_main.Controls.AddRange(New Control() {Me.Label1, Me.txt_ID, Me.Label2, Me.txt_CdKey1, Me.txt_CdKey2, Me.txt_CdKey3, Me.Label3, Me.txt_ActKey1, Me.txt_ActKey2, Me.txt_ActKey3, Me.Rdo_SingleUser, Me.Rdo_MultiUser, Me.Rdo_workGroupServer})
        Me.grp_main.Text = "Registration"
        Me.grp_main.Location = New Point(12, 8)
        Me.grp_main.Size = New Size(464, 144)
        Me.grp_main.TabIndex = 0
        '
        'GroupBox1: online activation
        '
        Me.Label4.Text = "Licences"
        Me.Label4.Location = New Point(12, 24)
        Me.Label4.Size = New Size(100, 20)
        Me.txt_NumberOfLicense.Name = "txt_NumberOfLicense"
        Me.txt_NumberOfLicense.Location = New Point(120, 22)
        Me.txt_NumberOfLicense.Size = New Size(60, 20)
        Me.txt_NumberOfLicense.TabIndex = 0
        Me.Label5.Text = "Engineer ID"
        Me.Label5.Location = New Point(12, 50)
        Me.Label5.Size = New Size(100, 20)
        Me.txt_EngId.Name = "txt_EngId"
        Me.txt_EngId.Location = New Point(120, 48)
        Me.txt_EngId.Size = New Size(190, 20)
        Me.txt_EngId.TabIndex = 1
        Me.Label6.Text = "User name"
        Me.Label6.Location = New Point(12, 76)
        Me.Label6.Size = New Size(100, 20)
        Me.txt_Username.Name = "txt_Username"
        Me.txt_Username.Location = New Point(120, 74)
        Me.txt_Username.Size = New Size(190, 20)
        Me.txt_Username.TabIndex = 2
        Me.txt_CustomerId.Name = "txt_CustomerId"
        Me.txt_CustomerId.Visible = False
        Me.txt_hosp1.Name = "txt_hosp1"
        Me.txt_hosp1.Visible = False
        Me.txt_report1.Name = "txt_report1"
        Me.txt_report1.Visible = False
        Me.Btn_PreYear.Name = "Btn_PreYear"
        Me.Btn_PreYear.Text = "Activate online"
        Me.Btn_PreYear.Location = New Point(324, 20)
        Me.Btn_PreYear.Size = New Size(126, 26)
        Me.Btn_PreYear.TabIndex = 3
        Me.btn_get_activation1.Name = "btn_get_activation1"
        Me.btn_get_activation1.Text = "Get activation"
        Me.btn_get_activation1.Location = New Point(324, 50)
        Me.btn_get_activation1.Size = New Size(126, 26)
        Me.btn_get_activation1.TabIndex = 4
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Text = "Register online"
        Me.LinkLabel1.Location = New Point(324, 82)
        Me.LinkLabel1.Size = New Size(126, 20)
        Me.LinkLabel1.TabIndex = 5
        Me.GroupBox1.Controls.AddRange(New Control() {Me.Label4, Me.txt_NumberOfLicense, Me.Label5, Me.txt_EngId, Me.Label6, Me.txt_Username, Me.txt_CustomerId, Me.txt_hosp1, Me.txt_report1, Me.Btn_PreYear, Me.btn_get_activation1, Me.LinkLabel1})
        Me.GroupBox1.Text = "Online activation"
        Me.GroupBox1.Location = New Point(12, 158)
        Me.GroupBox1.Size = New Size(464, 110)
        Me.GroupBox1.TabIndex = 1
        '
        'btn_ok, btn_Cancel
        '
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Text = "OK"
        Me.btn_ok.Location = New Point(282, 278)
        Me.btn_ok.Size = New Size(94, 28)
        Me.btn_ok.TabIndex = 2
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.Location = New Point(382, 278)
        Me.btn_Cancel.Size = New Size(94, 28)
        Me.btn_Cancel.TabIndex = 3
        '
        'Frm_Registration
        '
        Me.ClientSize = New Size(488, 316)
        Me.Controls.AddRange(New Control() {Me.grp_main, Me.GroupBox1, Me.btn_ok, Me.btn_Cancel})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Registration"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.grp_main.ResumeLayout(False)
        Me.grp_main.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
End Namespace
