Namespace WeldaTra
Partial Class Frm_Registration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeVoipComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Registration))
        Dim CBalloonToolTip1 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip2 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip3 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip4 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip5 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip6 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip7 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Dim CBalloonToolTip8 As WeldaTra.CBalloonToolTip = New WeldaTra.CBalloonToolTip()
        Me.gb_registr_individ = New System.Windows.Forms.GroupBox()
        Me.gb_registr_tasinm = New System.Windows.Forms.GroupBox()
        Me.cb_990288 = New System.Windows.Forms.Label()
        Me.rdbtn_inet_hds = New System.Windows.Forms.Label()
        Me.rdbtn_inet_mob = New System.Windows.Forms.Label()
        Me.rdbtn_vac = New System.Windows.Forms.Label()
        Me.rdbtn_faks = New System.Windows.Forms.Label()
        Me.rdbtn_inet = New System.Windows.Forms.Label()
        Me.rdbtn_mob = New System.Windows.Forms.Label()
        Me.rdbtn_stasionar = New System.Windows.Forms.Label()
        Me.lbl_communication_type = New System.Windows.Forms.Label()
        Me.lbl_surname = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_subscribername = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_individ_next = New System.Windows.Forms.Button()
        Me.lbl_registr_forma = New WebLabel3D()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txt_musteri_soyadi = New WebString()
        Me.txt_musteri_adi = New WebString()
        Me.WebString1 = New WebString()
        Me.WebString2 = New WebString()
        Me.WebString3 = New WebString()
        Me.WebString4 = New WebString()
        Me.WebString5 = New WebString()
        Me.WebString6 = New WebString()
        Me.gb_registr_individ.SuspendLayout()
        Me.gb_registr_tasinm.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb_registr_individ
        '
        Me.gb_registr_individ.Controls.Add(Me.gb_registr_tasinm)
        Me.gb_registr_individ.Controls.Add(Me.lbl_surname)
        Me.gb_registr_individ.Controls.Add(Me.LinkLabel1)
        Me.gb_registr_individ.Controls.Add(Me.Button2)
        Me.gb_registr_individ.Controls.Add(Me.Button1)
        Me.gb_registr_individ.Controls.Add(Me.txt_musteri_soyadi)
        Me.gb_registr_individ.Controls.Add(Me.Label8)
        Me.gb_registr_individ.Controls.Add(Me.lbl_subscribername)
        Me.gb_registr_individ.Controls.Add(Me.LinkLabel2)
        Me.gb_registr_individ.Controls.Add(Me.txt_musteri_adi)
        Me.gb_registr_individ.Controls.Add(Me.WebString1)
        Me.gb_registr_individ.Controls.Add(Me.Label5)
        Me.gb_registr_individ.Controls.Add(Me.WebString2)
        Me.gb_registr_individ.Controls.Add(Me.WebString3)
        Me.gb_registr_individ.Controls.Add(Me.Label6)
        Me.gb_registr_individ.Controls.Add(Me.WebString4)
        Me.gb_registr_individ.Controls.Add(Me.WebString5)
        Me.gb_registr_individ.Controls.Add(Me.Label7)
        Me.gb_registr_individ.Controls.Add(Me.WebString6)
        Me.gb_registr_individ.Controls.Add(Me.Label9)
        Me.gb_registr_individ.Controls.Add(Me.Label10)
        Me.gb_registr_individ.Location = New System.Drawing.Point(20, 88)
        Me.gb_registr_individ.Name = "gb_registr_individ"
        Me.gb_registr_individ.Size = New System.Drawing.Size(835, 208)
        Me.gb_registr_individ.TabIndex = 0
        Me.gb_registr_individ.TabStop = False
        '
        'gb_registr_tasinm
        '
        Me.gb_registr_tasinm.Controls.Add(Me.cb_990288)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_inet_hds)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_inet_mob)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_vac)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_faks)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_inet)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_mob)
        Me.gb_registr_tasinm.Controls.Add(Me.rdbtn_stasionar)
        Me.gb_registr_tasinm.Controls.Add(Me.lbl_communication_type)
        Me.gb_registr_tasinm.Location = New System.Drawing.Point(12, 34)
        Me.gb_registr_tasinm.Name = "gb_registr_tasinm"
        Me.gb_registr_tasinm.Size = New System.Drawing.Size(803, 96)
        Me.gb_registr_tasinm.TabIndex = 255
        Me.gb_registr_tasinm.TabStop = False
        '
        'cb_990288
        '
        Me.cb_990288.AutoSize = True
        Me.cb_990288.BackColor = System.Drawing.Color.Transparent
        Me.cb_990288.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cb_990288.ForeColor = System.Drawing.Color.Black
        Me.cb_990288.Location = New System.Drawing.Point(674, 35)
        Me.cb_990288.Name = "cb_990288"
        Me.cb_990288.Size = New System.Drawing.Size(94, 17)
        Me.cb_990288.TabIndex = 279
        Me.cb_990288.Tag = "990288"
        Me.cb_990288.Text = "MƏHDUDLAŞDIRMA"
        '
        'rdbtn_inet_hds
        '
        Me.rdbtn_inet_hds.AutoSize = True
        Me.rdbtn_inet_hds.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_inet_hds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_inet_hds.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_inet_hds.Location = New System.Drawing.Point(649, 58)
        Me.rdbtn_inet_hds.Name = "rdbtn_inet_hds"
        Me.rdbtn_inet_hds.Size = New System.Drawing.Size(119, 17)
        Me.rdbtn_inet_hds.TabIndex = 278
        Me.rdbtn_inet_hds.Tag = "990288"
        Me.rdbtn_inet_hds.Text = "İNTERNET GPRS HDS"
        '
        'rdbtn_inet_mob
        '
        Me.rdbtn_inet_mob.AutoSize = True
        Me.rdbtn_inet_mob.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_inet_mob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_inet_mob.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_inet_mob.Location = New System.Drawing.Point(532, 58)
        Me.rdbtn_inet_mob.Name = "rdbtn_inet_mob"
        Me.rdbtn_inet_mob.Size = New System.Drawing.Size(112, 17)
        Me.rdbtn_inet_mob.TabIndex = 277
        Me.rdbtn_inet_mob.Tag = "990288"
        Me.rdbtn_inet_mob.Text = "MOBİL İNTERNET"
        '
        'rdbtn_vac
        '
        Me.rdbtn_vac.AutoSize = True
        Me.rdbtn_vac.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_vac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_vac.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_vac.Location = New System.Drawing.Point(255, 35)
        Me.rdbtn_vac.Name = "rdbtn_vac"
        Me.rdbtn_vac.Size = New System.Drawing.Size(51, 17)
        Me.rdbtn_vac.TabIndex = 270
        Me.rdbtn_vac.Tag = "990288"
        Me.rdbtn_vac.Text = "VAC"
        '
        'rdbtn_faks
        '
        Me.rdbtn_faks.AutoSize = True
        Me.rdbtn_faks.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_faks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_faks.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_faks.Location = New System.Drawing.Point(315, 35)
        Me.rdbtn_faks.Name = "rdbtn_faks"
        Me.rdbtn_faks.Size = New System.Drawing.Size(54, 17)
        Me.rdbtn_faks.TabIndex = 269
        Me.rdbtn_faks.Tag = "990288"
        Me.rdbtn_faks.Text = "FAKS"
        '
        'rdbtn_inet
        '
        Me.rdbtn_inet.AutoSize = True
        Me.rdbtn_inet.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_inet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_inet.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_inet.Location = New System.Drawing.Point(375, 35)
        Me.rdbtn_inet.Name = "rdbtn_inet"
        Me.rdbtn_inet.Size = New System.Drawing.Size(56, 17)
        Me.rdbtn_inet.TabIndex = 268
        Me.rdbtn_inet.Tag = "990288"
        Me.rdbtn_inet.Text = "İNET"
        '
        'rdbtn_mob
        '
        Me.rdbtn_mob.AutoSize = True
        Me.rdbtn_mob.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_mob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_mob.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_mob.Location = New System.Drawing.Point(445, 35)
        Me.rdbtn_mob.Name = "rdbtn_mob"
        Me.rdbtn_mob.Size = New System.Drawing.Size(83, 17)
        Me.rdbtn_mob.TabIndex = 267
        Me.rdbtn_mob.Tag = "990288"
        Me.rdbtn_mob.Text = "MOBİL TM"
        '
        'rdbtn_stasionar
        '
        Me.rdbtn_stasionar.AutoSize = True
        Me.rdbtn_stasionar.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_stasionar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rdbtn_stasionar.ForeColor = System.Drawing.Color.Black
        Me.rdbtn_stasionar.Location = New System.Drawing.Point(37, 35)
        Me.rdbtn_stasionar.Name = "rdbtn_stasionar"
        Me.rdbtn_stasionar.Size = New System.Drawing.Size(156, 17)
        Me.rdbtn_stasionar.TabIndex = 266
        Me.rdbtn_stasionar.Tag = "990288"
        Me.rdbtn_stasionar.Text = "STASİONAR TELEFON İD"
        '
        'lbl_communication_type
        '
        Me.lbl_communication_type.AutoSize = True
        Me.lbl_communication_type.BackColor = System.Drawing.Color.Transparent
        Me.lbl_communication_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_communication_type.ForeColor = System.Drawing.Color.Black
        Me.lbl_communication_type.Location = New System.Drawing.Point(11, 13)
        Me.lbl_communication_type.Name = "lbl_communication_type"
        Me.lbl_communication_type.Size = New System.Drawing.Size(108, 19)
        Me.lbl_communication_type.TabIndex = 3
        Me.lbl_communication_type.Tag = "990288"
        Me.lbl_communication_type.Text = "Əlaqə növü:"
        '
        'lbl_surname
        '
        Me.lbl_surname.AutoSize = True
        Me.lbl_surname.BackColor = System.Drawing.Color.Transparent
        Me.lbl_surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_surname.ForeColor = System.Drawing.Color.Black
        Me.lbl_surname.Location = New System.Drawing.Point(6, 11)
        Me.lbl_surname.Name = "lbl_surname"
        Me.lbl_surname.Size = New System.Drawing.Size(58, 19)
        Me.lbl_surname.TabIndex = 0
        Me.lbl_surname.Tag = "990288"
        Me.lbl_surname.Text = "Soyadı"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkVisited = True
        Me.LinkLabel1.Location = New System.Drawing.Point(504, 232)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(0, 13)
        Me.LinkLabel1.TabIndex = 215
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(330, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 24)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(310, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 16)
        Me.Label8.TabIndex = 256
        Me.Label8.Tag = "990288"
        Me.Label8.Text = "*"
        '
        'lbl_subscribername
        '
        Me.lbl_subscribername.AutoSize = True
        Me.lbl_subscribername.BackColor = System.Drawing.Color.Transparent
        Me.lbl_subscribername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_subscribername.ForeColor = System.Drawing.Color.Black
        Me.lbl_subscribername.Location = New System.Drawing.Point(6, 34)
        Me.lbl_subscribername.Name = "lbl_subscribername"
        Me.lbl_subscribername.Size = New System.Drawing.Size(138, 19)
        Me.lbl_subscribername.TabIndex = 1
        Me.lbl_subscribername.Tag = "990288"
        Me.lbl_subscribername.Text = "Müştərinin adı:"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkVisited = True
        Me.LinkLabel2.Location = New System.Drawing.Point(117, 56)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(0, 19)
        Me.LinkLabel2.TabIndex = 4
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "LinkLabel2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 257
        Me.Label5.Tag = "990288"
        Me.Label5.Text = "Label5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 16)
        Me.Label6.TabIndex = 258
        Me.Label6.Tag = "990288"
        Me.Label6.Text = "Label6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(470, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 259
        Me.Label7.Tag = "990288"
        Me.Label7.Text = "Label7"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(470, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 16)
        Me.Label9.TabIndex = 260
        Me.Label9.Tag = "990288"
        Me.Label9.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(715, 174)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 16)
        Me.Label10.TabIndex = 261
        Me.Label10.Tag = "990288"
        Me.Label10.Text = "*"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(Global.My.Resources.Resources.logo, System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3744, 544)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 252
        Me.PictureBox1.TabStop = False
        '
        'btn_individ_next
        '
        Me.btn_individ_next.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_individ_next.Image = CType(resources.GetObject("btn_individ_next.Image"), System.Drawing.Image)
        Me.btn_individ_next.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btn_individ_next.Location = New System.Drawing.Point(421, 165)
        Me.btn_individ_next.Name = "btn_individ_next"
        Me.btn_individ_next.Size = New System.Drawing.Size(95, 31)
        Me.btn_individ_next.TabIndex = 9
        Me.btn_individ_next.Text = "Növbəti"
        Me.btn_individ_next.Visible = False
        '
        'lbl_registr_forma
        '
        Me.lbl_registr_forma.Antialias = True
        Me.lbl_registr_forma.BackColor = System.Drawing.Color.White
        Me.lbl_registr_forma.Caption = "lbl_registr_forma"
        Me.lbl_registr_forma.Depth = 2
        Me.lbl_registr_forma.DrawShadow = True
        Me.lbl_registr_forma.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbl_registr_forma.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lbl_registr_forma.GradientStartColor = System.Drawing.Color.DimGray
        Me.lbl_registr_forma.GradientStopColor = System.Drawing.Color.DimGray
        Me.lbl_registr_forma.InnerColor = System.Drawing.Color.Black
        Me.lbl_registr_forma.LightColor = System.Drawing.Color.White
        Me.lbl_registr_forma.Location = New System.Drawing.Point(20, 8)
        Me.lbl_registr_forma.Name = "lbl_registr_forma"
        Me.lbl_registr_forma.ShadowAlign = WebLabel3D.ShadowAlign.BottomRight
        Me.lbl_registr_forma.Size = New System.Drawing.Size(600, 72)
        Me.lbl_registr_forma.TabIndex = 253
        '
        'btn_ok
        '
        Me.btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_ok.Image = CType(resources.GetObject("btn_ok.Image"), System.Drawing.Image)
        Me.btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ok.Location = New System.Drawing.Point(640, 40)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(100, 32)
        Me.btn_ok.TabIndex = 254
        Me.btn_ok.Text = "OK"
        '
        'btn_cancel
        '
        Me.btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btn_cancel.Image = CType(resources.GetObject("btn_cancel.Image"), System.Drawing.Image)
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.Location = New System.Drawing.Point(755, 40)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(100, 32)
        Me.btn_cancel.TabIndex = 255
        Me.btn_cancel.Text = "Cancel"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(730, 136)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 31)
        Me.Button2.TabIndex = 262
        Me.Button2.Text = "Button2"
        '
        'txt_musteri_soyadi
        '
        Me.txt_musteri_soyadi.BackColor = System.Drawing.Color.White
        CBalloonToolTip1.BackColor = 14745599
        CBalloonToolTip1.Centered = False
        CBalloonToolTip1.DelayTime = 500
        CBalloonToolTip1.ForeColor = 0
        CBalloonToolTip1.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip1.Multiline = False
        CBalloonToolTip1.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip1.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip1.TipText = ""
        CBalloonToolTip1.Title = ""
        CBalloonToolTip1.VisibleTime = 5000
        Me.txt_musteri_soyadi.BalloonToolTip = CBalloonToolTip1
        Me.txt_musteri_soyadi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_musteri_soyadi.ChangeColorOnFocus = True
        Me.txt_musteri_soyadi.DecimalPlaces = CType(0, Short)
        Me.txt_musteri_soyadi.FocusBackColor = System.Drawing.Color.White
        Me.txt_musteri_soyadi.FocusForeColor = System.Drawing.Color.Black
        Me.txt_musteri_soyadi.ForeColor = System.Drawing.Color.Black
        Me.txt_musteri_soyadi.InactiveBackColor = System.Drawing.Color.White
        Me.txt_musteri_soyadi.InactiveForeColor = System.Drawing.Color.Black
        Me.txt_musteri_soyadi.InputMask = Nothing
        Me.txt_musteri_soyadi.Location = New System.Drawing.Point(150, 7)
        Me.txt_musteri_soyadi.MaxAmount = 0R
        Me.txt_musteri_soyadi.MaxLength = 200
        Me.txt_musteri_soyadi.MinAmount = 0R
        Me.txt_musteri_soyadi.Name = "txt_musteri_soyadi"
        Me.txt_musteri_soyadi.OnlyLetters = True
        Me.txt_musteri_soyadi.RoundDigits = 0
        Me.txt_musteri_soyadi.Size = New System.Drawing.Size(157, 24)
        Me.txt_musteri_soyadi.StringCase = WebString.StringCase.Normal
        Me.txt_musteri_soyadi.TabIndex = 3
        Me.txt_musteri_soyadi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_musteri_soyadi.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.txt_musteri_soyadi.ToolTipDelay = 500
        Me.txt_musteri_soyadi.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_musteri_soyadi.ToolTipForeColor = System.Drawing.Color.Black
        Me.txt_musteri_soyadi.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.txt_musteri_soyadi.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.txt_musteri_soyadi.ToolTipTitle = ""
        Me.txt_musteri_soyadi.ToolTipVisibleTime = 5000
        '
        'txt_musteri_adi
        '
        Me.txt_musteri_adi.BackColor = System.Drawing.Color.White
        CBalloonToolTip2.BackColor = 14745599
        CBalloonToolTip2.Centered = False
        CBalloonToolTip2.DelayTime = 500
        CBalloonToolTip2.ForeColor = 0
        CBalloonToolTip2.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip2.Multiline = False
        CBalloonToolTip2.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip2.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip2.TipText = Nothing
        CBalloonToolTip2.Title = Nothing
        CBalloonToolTip2.VisibleTime = 5000
        Me.txt_musteri_adi.BalloonToolTip = CBalloonToolTip2
        Me.txt_musteri_adi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_musteri_adi.ChangeColorOnFocus = True
        Me.txt_musteri_adi.DecimalPlaces = CType(0, Short)
        Me.txt_musteri_adi.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_musteri_adi.FocusForeColor = System.Drawing.Color.Black
        Me.txt_musteri_adi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt_musteri_adi.ForeColor = System.Drawing.Color.Black
        Me.txt_musteri_adi.InactiveBackColor = System.Drawing.Color.White
        Me.txt_musteri_adi.InactiveForeColor = System.Drawing.Color.Black
        Me.txt_musteri_adi.InputMask = Nothing
        Me.txt_musteri_adi.Location = New System.Drawing.Point(370, 7)
        Me.txt_musteri_adi.MaxAmount = 0R
        Me.txt_musteri_adi.MaxLength = 200
        Me.txt_musteri_adi.MinAmount = 0R
        Me.txt_musteri_adi.Name = "txt_musteri_adi"
        Me.txt_musteri_adi.RoundDigits = 0
        Me.txt_musteri_adi.SelectOnFocus = True
        Me.txt_musteri_adi.Size = New System.Drawing.Size(70, 24)
        Me.txt_musteri_adi.StringCase = WebString.StringCase.Normal
        Me.txt_musteri_adi.TabIndex = 0
        Me.txt_musteri_adi.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.txt_musteri_adi.ToolTipDelay = 500
        Me.txt_musteri_adi.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_musteri_adi.ToolTipForeColor = System.Drawing.Color.Black
        Me.txt_musteri_adi.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.txt_musteri_adi.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.txt_musteri_adi.ToolTipVisibleTime = 5000
        '
        'WebString1
        '
        Me.WebString1.BackColor = System.Drawing.Color.White
        CBalloonToolTip3.BackColor = 14745599
        CBalloonToolTip3.Centered = False
        CBalloonToolTip3.DelayTime = 500
        CBalloonToolTip3.ForeColor = 0
        CBalloonToolTip3.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip3.Multiline = False
        CBalloonToolTip3.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip3.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip3.TipText = Nothing
        CBalloonToolTip3.Title = Nothing
        CBalloonToolTip3.VisibleTime = 5000
        Me.WebString1.BalloonToolTip = CBalloonToolTip3
        Me.WebString1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WebString1.ChangeColorOnFocus = True
        Me.WebString1.DecimalPlaces = CType(0, Short)
        Me.WebString1.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WebString1.FocusForeColor = System.Drawing.Color.Black
        Me.WebString1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.WebString1.ForeColor = System.Drawing.Color.Black
        Me.WebString1.InactiveBackColor = System.Drawing.Color.White
        Me.WebString1.InactiveForeColor = System.Drawing.Color.Black
        Me.WebString1.InputMask = Nothing
        Me.WebString1.Location = New System.Drawing.Point(560, 138)
        Me.WebString1.MaxAmount = 0R
        Me.WebString1.MaxLength = 50
        Me.WebString1.MinAmount = 0R
        Me.WebString1.Name = "WebString1"
        Me.WebString1.RoundDigits = 0
        Me.WebString1.SelectOnFocus = True
        Me.WebString1.Size = New System.Drawing.Size(150, 24)
        Me.WebString1.StringCase = WebString.StringCase.Normal
        Me.WebString1.TabIndex = 263
        Me.WebString1.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.WebString1.ToolTipDelay = 500
        Me.WebString1.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WebString1.ToolTipForeColor = System.Drawing.Color.Black
        Me.WebString1.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.WebString1.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.WebString1.ToolTipVisibleTime = 5000
        '
        'WebString2
        '
        Me.WebString2.BackColor = System.Drawing.Color.White
        CBalloonToolTip4.BackColor = 14745599
        CBalloonToolTip4.Centered = False
        CBalloonToolTip4.DelayTime = 500
        CBalloonToolTip4.ForeColor = 0
        CBalloonToolTip4.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip4.Multiline = False
        CBalloonToolTip4.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip4.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip4.TipText = Nothing
        CBalloonToolTip4.Title = Nothing
        CBalloonToolTip4.VisibleTime = 5000
        Me.WebString2.BalloonToolTip = CBalloonToolTip4
        Me.WebString2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WebString2.ChangeColorOnFocus = True
        Me.WebString2.DecimalPlaces = CType(0, Short)
        Me.WebString2.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WebString2.FocusForeColor = System.Drawing.Color.Black
        Me.WebString2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.WebString2.ForeColor = System.Drawing.Color.Black
        Me.WebString2.InactiveBackColor = System.Drawing.Color.White
        Me.WebString2.InactiveForeColor = System.Drawing.Color.Black
        Me.WebString2.InputMask = Nothing
        Me.WebString2.Location = New System.Drawing.Point(150, 138)
        Me.WebString2.MaxAmount = 0R
        Me.WebString2.MaxLength = 50
        Me.WebString2.MinAmount = 0R
        Me.WebString2.Name = "WebString2"
        Me.WebString2.RoundDigits = 0
        Me.WebString2.SelectOnFocus = True
        Me.WebString2.Size = New System.Drawing.Size(150, 24)
        Me.WebString2.StringCase = WebString.StringCase.Normal
        Me.WebString2.TabIndex = 264
        Me.WebString2.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.WebString2.ToolTipDelay = 500
        Me.WebString2.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WebString2.ToolTipForeColor = System.Drawing.Color.Black
        Me.WebString2.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.WebString2.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.WebString2.ToolTipVisibleTime = 5000
        '
        'WebString3
        '
        Me.WebString3.BackColor = System.Drawing.Color.White
        CBalloonToolTip5.BackColor = 14745599
        CBalloonToolTip5.Centered = False
        CBalloonToolTip5.DelayTime = 500
        CBalloonToolTip5.ForeColor = 0
        CBalloonToolTip5.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip5.Multiline = False
        CBalloonToolTip5.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip5.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip5.TipText = Nothing
        CBalloonToolTip5.Title = Nothing
        CBalloonToolTip5.VisibleTime = 5000
        Me.WebString3.BalloonToolTip = CBalloonToolTip5
        Me.WebString3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WebString3.ChangeColorOnFocus = True
        Me.WebString3.DecimalPlaces = CType(0, Short)
        Me.WebString3.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WebString3.FocusForeColor = System.Drawing.Color.Black
        Me.WebString3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.WebString3.ForeColor = System.Drawing.Color.Black
        Me.WebString3.InactiveBackColor = System.Drawing.Color.White
        Me.WebString3.InactiveForeColor = System.Drawing.Color.Black
        Me.WebString3.InputMask = Nothing
        Me.WebString3.Location = New System.Drawing.Point(310, 138)
        Me.WebString3.MaxAmount = 0R
        Me.WebString3.MaxLength = 50
        Me.WebString3.MinAmount = 0R
        Me.WebString3.Name = "WebString3"
        Me.WebString3.ReadOnly = True
        Me.WebString3.RoundDigits = 0
        Me.WebString3.SelectOnFocus = True
        Me.WebString3.Size = New System.Drawing.Size(150, 24)
        Me.WebString3.StringCase = WebString.StringCase.Normal
        Me.WebString3.TabIndex = 265
        Me.WebString3.Tag = "990288"
        Me.WebString3.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.WebString3.ToolTipDelay = 500
        Me.WebString3.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WebString3.ToolTipForeColor = System.Drawing.Color.Black
        Me.WebString3.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.WebString3.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.WebString3.ToolTipVisibleTime = 5000
        '
        'WebString4
        '
        Me.WebString4.BackColor = System.Drawing.Color.White
        CBalloonToolTip6.BackColor = 14745599
        CBalloonToolTip6.Centered = False
        CBalloonToolTip6.DelayTime = 500
        CBalloonToolTip6.ForeColor = 0
        CBalloonToolTip6.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip6.Multiline = False
        CBalloonToolTip6.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip6.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip6.TipText = Nothing
        CBalloonToolTip6.Title = Nothing
        CBalloonToolTip6.VisibleTime = 5000
        Me.WebString4.BalloonToolTip = CBalloonToolTip6
        Me.WebString4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WebString4.ChangeColorOnFocus = True
        Me.WebString4.DecimalPlaces = CType(0, Short)
        Me.WebString4.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WebString4.FocusForeColor = System.Drawing.Color.Black
        Me.WebString4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.WebString4.ForeColor = System.Drawing.Color.Black
        Me.WebString4.InactiveBackColor = System.Drawing.Color.White
        Me.WebString4.InactiveForeColor = System.Drawing.Color.Black
        Me.WebString4.InputMask = Nothing
        Me.WebString4.Location = New System.Drawing.Point(150, 170)
        Me.WebString4.MaxAmount = 0R
        Me.WebString4.MaxLength = 50
        Me.WebString4.MinAmount = 0R
        Me.WebString4.Name = "WebString4"
        Me.WebString4.RoundDigits = 0
        Me.WebString4.SelectOnFocus = True
        Me.WebString4.Size = New System.Drawing.Size(150, 24)
        Me.WebString4.StringCase = WebString.StringCase.Normal
        Me.WebString4.TabIndex = 266
        Me.WebString4.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.WebString4.ToolTipDelay = 500
        Me.WebString4.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WebString4.ToolTipForeColor = System.Drawing.Color.Black
        Me.WebString4.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.WebString4.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.WebString4.ToolTipVisibleTime = 5000
        '
        'WebString5
        '
        Me.WebString5.BackColor = System.Drawing.Color.White
        CBalloonToolTip7.BackColor = 14745599
        CBalloonToolTip7.Centered = False
        CBalloonToolTip7.DelayTime = 500
        CBalloonToolTip7.ForeColor = 0
        CBalloonToolTip7.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip7.Multiline = False
        CBalloonToolTip7.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip7.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip7.TipText = Nothing
        CBalloonToolTip7.Title = Nothing
        CBalloonToolTip7.VisibleTime = 5000
        Me.WebString5.BalloonToolTip = CBalloonToolTip7
        Me.WebString5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WebString5.ChangeColorOnFocus = True
        Me.WebString5.DecimalPlaces = CType(0, Short)
        Me.WebString5.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WebString5.FocusForeColor = System.Drawing.Color.Black
        Me.WebString5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.WebString5.ForeColor = System.Drawing.Color.Black
        Me.WebString5.InactiveBackColor = System.Drawing.Color.White
        Me.WebString5.InactiveForeColor = System.Drawing.Color.Black
        Me.WebString5.InputMask = Nothing
        Me.WebString5.Location = New System.Drawing.Point(310, 170)
        Me.WebString5.MaxAmount = 0R
        Me.WebString5.MaxLength = 50
        Me.WebString5.MinAmount = 0R
        Me.WebString5.Name = "WebString5"
        Me.WebString5.RoundDigits = 0
        Me.WebString5.SelectOnFocus = True
        Me.WebString5.Size = New System.Drawing.Size(150, 24)
        Me.WebString5.StringCase = WebString.StringCase.Normal
        Me.WebString5.TabIndex = 267
        Me.WebString5.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.WebString5.ToolTipDelay = 500
        Me.WebString5.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WebString5.ToolTipForeColor = System.Drawing.Color.Black
        Me.WebString5.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.WebString5.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.WebString5.ToolTipVisibleTime = 5000
        '
        'WebString6
        '
        Me.WebString6.BackColor = System.Drawing.Color.White
        CBalloonToolTip8.BackColor = 14745599
        CBalloonToolTip8.Centered = False
        CBalloonToolTip8.DelayTime = 500
        CBalloonToolTip8.ForeColor = 0
        CBalloonToolTip8.Icon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        CBalloonToolTip8.Multiline = False
        CBalloonToolTip8.Style = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        CBalloonToolTip8.TipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        CBalloonToolTip8.TipText = Nothing
        CBalloonToolTip8.Title = Nothing
        CBalloonToolTip8.VisibleTime = 5000
        Me.WebString6.BalloonToolTip = CBalloonToolTip8
        Me.WebString6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WebString6.ChangeColorOnFocus = True
        Me.WebString6.DecimalPlaces = CType(0, Short)
        Me.WebString6.FocusBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WebString6.FocusForeColor = System.Drawing.Color.Black
        Me.WebString6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.WebString6.ForeColor = System.Drawing.Color.Black
        Me.WebString6.InactiveBackColor = System.Drawing.Color.White
        Me.WebString6.InactiveForeColor = System.Drawing.Color.Black
        Me.WebString6.InputMask = Nothing
        Me.WebString6.Location = New System.Drawing.Point(560, 170)
        Me.WebString6.MaxAmount = 0R
        Me.WebString6.MaxLength = 50
        Me.WebString6.MinAmount = 0R
        Me.WebString6.Name = "WebString6"
        Me.WebString6.RoundDigits = 0
        Me.WebString6.SelectOnFocus = True
        Me.WebString6.Size = New System.Drawing.Size(150, 24)
        Me.WebString6.StringCase = WebString.StringCase.Normal
        Me.WebString6.TabIndex = 268
        Me.WebString6.ToolTipBackColor = System.Drawing.Color.LightYellow
        Me.WebString6.ToolTipDelay = 500
        Me.WebString6.ToolTipFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.WebString6.ToolTipForeColor = System.Drawing.Color.Black
        Me.WebString6.ToolTipIcon = WeldaTra.CBalloonToolTip.ttIconType.ttIconNone
        Me.WebString6.ToolTipStyle = WeldaTra.CBalloonToolTip.ttStyleEnum.ttBalloon
        Me.WebString6.ToolTipVisibleTime = 5000
        '
        'Frm_Registration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(876, 312)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_individ_next)
        Me.Controls.Add(Me.lbl_registr_forma)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.gb_registr_individ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VOIP"
        Me.gb_registr_individ.ResumeLayout(False)
        Me.gb_registr_individ.PerformLayout()
        Me.gb_registr_tasinm.ResumeLayout(False)
        Me.gb_registr_tasinm.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    ' This routine builds another form's view (a "VOIP" subscriber form) and nothing calls it;
    ' the registration form is built by InitializeComponent in Frm_Registration.View.vb. Its controls are
    ' declared here only so that it compiles, late bound, as WebString is no control.
    Private gb_registr_individ, gb_registr_tasinm, cb_990288, rdbtn_inet_hds, rdbtn_inet_mob, rdbtn_vac, rdbtn_faks, rdbtn_inet, rdbtn_mob, rdbtn_stasionar As Object
    Private lbl_communication_type, lbl_surname, lbl_subscribername, Button1, Button2, btn_individ_next, lbl_registr_forma As Object
    Private txt_musteri_soyadi, txt_musteri_adi, WebString1, WebString2, WebString3, WebString4, WebString5, WebString6 As Object
End Class
End Namespace
