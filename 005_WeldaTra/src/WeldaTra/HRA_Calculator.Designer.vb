Namespace WeldaTra
Partial Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13B = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label4A = New System.Windows.Forms.Label()
        Me.Box1 = New System.Windows.Forms.TextBox()
        Me.Box2 = New System.Windows.Forms.TextBox()
        Me.Box3 = New System.Windows.Forms.TextBox()
        Me.Box4 = New System.Windows.Forms.TextBox()
        Me.Box5 = New System.Windows.Forms.TextBox()
        Me.Box6 = New System.Windows.Forms.TextBox()
        Me.Box7 = New System.Windows.Forms.TextBox()
        Me.Box8 = New System.Windows.Forms.TextBox()
        Me.Box9 = New System.Windows.Forms.TextBox()
        Me.Box10 = New System.Windows.Forms.TextBox()
        Me.Box11 = New System.Windows.Forms.TextBox()
        Me.Box12 = New System.Windows.Forms.TextBox()
        Me.Box13 = New System.Windows.Forms.TextBox()
        Me.Box14 = New System.Windows.Forms.TextBox()
        Me.Box15 = New System.Windows.Forms.TextBox()
        Me.Box16 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label24)
        Me.Panel6.Controls.Add(Me.TextBox35)
        Me.Panel6.Controls.Add(Me.TextBox34)
        Me.Panel6.Controls.Add(Me.TextBox33)
        Me.Panel6.Controls.Add(Me.TextBox32)
        Me.Panel6.Controls.Add(Me.TextBox31)
        Me.Panel6.Controls.Add(Me.CheckBox15)
        Me.Panel6.Controls.Add(Me.CheckBox14)
        Me.Panel6.Controls.Add(Me.CheckBox13)
        Me.Panel6.Controls.Add(Me.CheckBox12)
        Me.Panel6.Controls.Add(Me.CheckBox11)
        Me.Panel6.Controls.Add(Me.CheckBox10)
        Me.Panel6.Controls.Add(Me.CheckBox9)
        Me.Panel6.Controls.Add(Me.CheckBox1)
        Me.Panel6.Controls.Add(Me.CheckBox5)
        Me.Panel6.Controls.Add(Me.CheckBox13B)
        Me.Panel6.Controls.Add(Me.CheckBox2)
        Me.Panel6.Controls.Add(Me.CheckBox3)
        Me.Panel6.Controls.Add(Me.Label4A)
        Me.Panel6.Controls.Add(Me.Box1)
        Me.Panel6.Controls.Add(Me.Box2)
        Me.Panel6.Controls.Add(Me.Box3)
        Me.Panel6.Controls.Add(Me.Box4)
        Me.Panel6.Controls.Add(Me.Box5)
        Me.Panel6.Controls.Add(Me.Box6)
        Me.Panel6.Controls.Add(Me.Box7)
        Me.Panel6.Controls.Add(Me.Box8)
        Me.Panel6.Controls.Add(Me.Box9)
        Me.Panel6.Controls.Add(Me.Box10)
        Me.Panel6.Controls.Add(Me.Box11)
        Me.Panel6.Controls.Add(Me.Box12)
        Me.Panel6.Controls.Add(Me.Box13)
        Me.Panel6.Controls.Add(Me.Box14)
        Me.Panel6.Controls.Add(Me.Box15)
        Me.Panel6.Controls.Add(Me.Box16)
        Me.Panel6.Controls.Add(Me.TextBox36)
        Me.Panel6.Controls.Add(Me.TextBox37)
        Me.Panel6.Controls.Add(Me.TextBox38)
        Me.Panel6.Controls.Add(Me.TextBox39)
        Me.Panel6.Controls.Add(Me.TextBox40)
        Me.Panel6.Controls.Add(Me.TextBox41)
        Me.Panel6.Controls.Add(Me.TextBox42)
        Me.Panel6.Controls.Add(Me.TextBox43)
        Me.Panel6.Controls.Add(Me.TextBox44)
        Me.Panel6.Controls.Add(Me.TextBox45)
        Me.Panel6.Controls.Add(Me.TextBox46)
        Me.Panel6.Controls.Add(Me.TextBox47)
        Me.Panel6.Controls.Add(Me.TextBox48)
        Me.Panel6.Controls.Add(Me.TextBox49)
        Me.Panel6.Controls.Add(Me.TextBox50)
        Me.Panel6.Controls.Add(Me.TextBox51)
        Me.Panel6.Controls.Add(Me.TextBox52)
        Me.Panel6.Controls.Add(Me.TextBox53)
        Me.Panel6.Controls.Add(Me.TextBox54)
        Me.Panel6.Controls.Add(Me.TextBox55)
        Me.Panel6.Controls.Add(Me.TextBox56)
        Me.Panel6.Controls.Add(Me.TextBox57)
        Me.Panel6.Controls.Add(Me.TextBox58)
        Me.Panel6.Controls.Add(Me.TextBox59)
        Me.Panel6.Controls.Add(Me.TextBox60)
        Me.Panel6.Controls.Add(Me.TextBox61)
        Me.Panel6.Controls.Add(Me.TextBox62)
        Me.Panel6.Controls.Add(Me.TextBox63)
        Me.Panel6.Controls.Add(Me.TextBox65)
        Me.Panel6.Controls.Add(Me.TextBox66)
        Me.Panel6.Controls.Add(Me.TextBox67)
        Me.Panel6.Controls.Add(Me.TextBox68)
        Me.Panel6.Controls.Add(Me.TextBox69)
        Me.Panel6.Controls.Add(Me.TextBox70)
        Me.Panel6.Controls.Add(Me.TextBox71)
        Me.Panel6.Controls.Add(Me.TextBox73)
        Me.Panel6.Controls.Add(Me.TextBox74)
        Me.Panel6.Controls.Add(Me.TextBox75)
        Me.Panel6.Controls.Add(Me.TextBox76)
        Me.Panel6.Controls.Add(Me.TextBox64)
        Me.Panel6.Controls.Add(Me.TextBox2)
        Me.Panel6.Controls.Add(Me.TextBox4)
        Me.Panel6.Controls.Add(Me.TextBox72)
        Me.Panel6.Controls.Add(Me.TextBox77)
        Me.Panel6.Controls.Add(Me.Label156)
        Me.Panel6.Controls.Add(Me.Label155)
        Me.Panel6.Controls.Add(Me.Label162)
        Me.Panel6.Controls.Add(Me.Label163)
        Me.Panel6.Controls.Add(Me.Label164)
        Me.Panel6.Controls.Add(Me.Label165)
        Me.Panel6.Controls.Add(Me.Label166)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.Label167)
        Me.Panel6.Controls.Add(Me.Label168)
        Me.Panel6.Controls.Add(Me.Label159)
        Me.Panel6.Controls.Add(Me.Label171)
        Me.Panel6.Controls.Add(Me.Label172)
        Me.Panel6.Controls.Add(Me.Label158)
        Me.Panel6.Controls.Add(Me.Label169)
        Me.Panel6.Controls.Add(Me.Label173)
        Me.Panel6.Controls.Add(Me.Label174)
        Me.Panel6.Controls.Add(Me.Label175)
        Me.Panel6.ForeColor = System.Drawing.Color.White
        Me.Panel6.Location = New System.Drawing.Point(48, 54)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1000, 634)
        Me.Panel6.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(0, 18)
        Me.Label24.TabIndex = 310
        Me.Label24.Text = ""
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(869, 49)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox35.Size = New System.Drawing.Size(100, 28)
        Me.TextBox35.TabIndex = 183
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(740, 648)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox34.Size = New System.Drawing.Size(100, 28)
        Me.TextBox34.TabIndex = 184
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(636, 618)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox33.Size = New System.Drawing.Size(100, 28)
        Me.TextBox33.TabIndex = 185
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(532, 648)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox32.Size = New System.Drawing.Size(100, 28)
        Me.TextBox32.TabIndex = 186
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(352, 64)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox31.Size = New System.Drawing.Size(100, 28)
        Me.TextBox31.TabIndex = 187
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(869, 80)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox15.TabIndex = 188
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(740, 679)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox14.TabIndex = 189
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(636, 649)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox13.TabIndex = 190
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(532, 679)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox12.TabIndex = 191
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(352, 93)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox11.TabIndex = 192
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(352, 123)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox10.TabIndex = 193
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(352, 152)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox9.TabIndex = 194
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(352, 181)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox1.TabIndex = 195
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(352, 212)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox5.TabIndex = 196
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox13B
        '
        Me.CheckBox13B.Location = New System.Drawing.Point(352, 241)
        Me.CheckBox13B.Name = "CheckBox13B"
        Me.CheckBox13B.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox13B.TabIndex = 197
        Me.CheckBox13B.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(352, 270)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox2.TabIndex = 282
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(352, 299)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(18, 17)
        Me.CheckBox3.TabIndex = 283
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label4A
        '
        Me.Label4A.AutoSize = True
        Me.Label4A.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4A.Location = New System.Drawing.Point(260, 226)
        Me.Label4A.Name = "Label4A"
        Me.Label4A.Size = New System.Drawing.Size(17, 18)
        Me.Label4A.TabIndex = 230
        Me.Label4A.Text = "+"
        '
        'Box1
        '
        Me.Box1.Location = New System.Drawing.Point(749, 49)
        Me.Box1.Name = "Box1"
        Me.Box1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box1.Size = New System.Drawing.Size(100, 28)
        Me.Box1.TabIndex = 198
        '
        'Box2
        '
        Me.Box2.Location = New System.Drawing.Point(620, 679)
        Me.Box2.Name = "Box2"
        Me.Box2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box2.Size = New System.Drawing.Size(100, 28)
        Me.Box2.TabIndex = 199
        '
        'Box3
        '
        Me.Box3.Location = New System.Drawing.Point(516, 649)
        Me.Box3.Name = "Box3"
        Me.Box3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box3.Size = New System.Drawing.Size(100, 28)
        Me.Box3.TabIndex = 200
        '
        'Box4
        '
        Me.Box4.Location = New System.Drawing.Point(412, 679)
        Me.Box4.Name = "Box4"
        Me.Box4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box4.Size = New System.Drawing.Size(100, 28)
        Me.Box4.TabIndex = 201
        '
        'Box5
        '
        Me.Box5.Location = New System.Drawing.Point(232, 64)
        Me.Box5.Name = "Box5"
        Me.Box5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box5.Size = New System.Drawing.Size(100, 28)
        Me.Box5.TabIndex = 202
        '
        'Box6
        '
        Me.Box6.Location = New System.Drawing.Point(122, 152)
        Me.Box6.Name = "Box6"
        Me.Box6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box6.Size = New System.Drawing.Size(100, 28)
        Me.Box6.TabIndex = 203
        '
        'Box7
        '
        Me.Box7.Location = New System.Drawing.Point(226, 123)
        Me.Box7.Name = "Box7"
        Me.Box7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box7.Size = New System.Drawing.Size(100, 28)
        Me.Box7.TabIndex = 204
        '
        'Box8
        '
        Me.Box8.Location = New System.Drawing.Point(122, 181)
        Me.Box8.Name = "Box8"
        Me.Box8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box8.Size = New System.Drawing.Size(100, 28)
        Me.Box8.TabIndex = 205
        '
        'Box9
        '
        Me.Box9.Location = New System.Drawing.Point(122, 93)
        Me.Box9.Name = "Box9"
        Me.Box9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box9.Size = New System.Drawing.Size(100, 28)
        Me.Box9.TabIndex = 206
        '
        'Box10
        '
        Me.Box10.Location = New System.Drawing.Point(122, 212)
        Me.Box10.Name = "Box10"
        Me.Box10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box10.Size = New System.Drawing.Size(100, 28)
        Me.Box10.TabIndex = 207
        '
        'Box11
        '
        Me.Box11.Location = New System.Drawing.Point(122, 241)
        Me.Box11.Name = "Box11"
        Me.Box11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box11.Size = New System.Drawing.Size(100, 28)
        Me.Box11.TabIndex = 208
        '
        'Box12
        '
        Me.Box12.Location = New System.Drawing.Point(232, 153)
        Me.Box12.Name = "Box12"
        Me.Box12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box12.Size = New System.Drawing.Size(100, 28)
        Me.Box12.TabIndex = 209
        '
        'Box13
        '
        Me.Box13.Location = New System.Drawing.Point(122, 123)
        Me.Box13.Name = "Box13"
        Me.Box13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box13.Size = New System.Drawing.Size(100, 28)
        Me.Box13.TabIndex = 210
        '
        'Box14
        '
        Me.Box14.Location = New System.Drawing.Point(490, 34)
        Me.Box14.Name = "Box14"
        Me.Box14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box14.Size = New System.Drawing.Size(100, 28)
        Me.Box14.TabIndex = 211
        '
        'Box15
        '
        Me.Box15.Location = New System.Drawing.Point(383, 64)
        Me.Box15.Name = "Box15"
        Me.Box15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box15.Size = New System.Drawing.Size(100, 28)
        Me.Box15.TabIndex = 212
        '
        'Box16
        '
        Me.Box16.Location = New System.Drawing.Point(490, 64)
        Me.Box16.Name = "Box16"
        Me.Box16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Box16.Size = New System.Drawing.Size(100, 28)
        Me.Box16.TabIndex = 213
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(818, 679)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox36.Size = New System.Drawing.Size(100, 28)
        Me.TextBox36.TabIndex = 214
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(714, 618)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox37.Size = New System.Drawing.Size(100, 28)
        Me.TextBox37.TabIndex = 215
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(818, 619)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox38.Size = New System.Drawing.Size(100, 28)
        Me.TextBox38.TabIndex = 216
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(740, 65)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox39.Size = New System.Drawing.Size(100, 28)
        Me.TextBox39.TabIndex = 217
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(716, 679)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox40.Size = New System.Drawing.Size(100, 28)
        Me.TextBox40.TabIndex = 218
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(620, 34)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox41.Size = New System.Drawing.Size(100, 28)
        Me.TextBox41.TabIndex = 219
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(620, 648)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox42.Size = New System.Drawing.Size(100, 28)
        Me.TextBox42.TabIndex = 220
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(428, 648)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox43.Size = New System.Drawing.Size(100, 28)
        Me.TextBox43.TabIndex = 221
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(324, 691)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox44.Size = New System.Drawing.Size(100, 28)
        Me.TextBox44.TabIndex = 222
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(428, 618)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox45.Size = New System.Drawing.Size(100, 28)
        Me.TextBox45.TabIndex = 223
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(428, 42)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox46.Size = New System.Drawing.Size(100, 28)
        Me.TextBox46.TabIndex = 224
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(493, 94)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox47.Size = New System.Drawing.Size(100, 28)
        Me.TextBox47.TabIndex = 225
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(422, 97)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox48.Size = New System.Drawing.Size(100, 28)
        Me.TextBox48.TabIndex = 226
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(428, 64)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox49.Size = New System.Drawing.Size(100, 28)
        Me.TextBox49.TabIndex = 227
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(749, 94)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox50.Size = New System.Drawing.Size(100, 28)
        Me.TextBox50.TabIndex = 228
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(428, 127)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox51.Size = New System.Drawing.Size(100, 28)
        Me.TextBox51.TabIndex = 229
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(743, 64)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox52.Size = New System.Drawing.Size(100, 28)
        Me.TextBox52.TabIndex = 230
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(748, 152)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox53.Size = New System.Drawing.Size(100, 28)
        Me.TextBox53.TabIndex = 231
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(428, 154)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox54.Size = New System.Drawing.Size(100, 28)
        Me.TextBox54.TabIndex = 232
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(428, 182)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox55.Size = New System.Drawing.Size(100, 28)
        Me.TextBox55.TabIndex = 233
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(428, 212)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox56.Size = New System.Drawing.Size(100, 28)
        Me.TextBox56.TabIndex = 234
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(716, 153)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox57.Size = New System.Drawing.Size(100, 28)
        Me.TextBox57.TabIndex = 235
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(428, 242)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox58.Size = New System.Drawing.Size(100, 28)
        Me.TextBox58.TabIndex = 236
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(722, 123)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox59.Size = New System.Drawing.Size(100, 28)
        Me.TextBox59.TabIndex = 237
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(656, 156)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox60.Size = New System.Drawing.Size(100, 28)
        Me.TextBox60.TabIndex = 238
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(916, 94)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox61.Size = New System.Drawing.Size(100, 28)
        Me.TextBox61.TabIndex = 239
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(868, 394)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox62.Size = New System.Drawing.Size(126, 28)
        Me.TextBox62.TabIndex = 240
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(763, 424)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox63.Size = New System.Drawing.Size(231, 28)
        Me.TextBox63.TabIndex = 241
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(656, 185)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox65.Size = New System.Drawing.Size(100, 28)
        Me.TextBox65.TabIndex = 242
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(193, 465)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox66.Size = New System.Drawing.Size(155, 28)
        Me.TextBox66.TabIndex = 243
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(593, 616)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox67.Size = New System.Drawing.Size(100, 28)
        Me.TextBox67.TabIndex = 244
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(531, 568)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox68.Size = New System.Drawing.Size(462, 32)
        Me.TextBox68.TabIndex = 245
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(538, 7)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox69.Size = New System.Drawing.Size(100, 28)
        Me.TextBox69.TabIndex = 246
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(858, 527)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox70.Size = New System.Drawing.Size(136, 28)
        Me.TextBox70.TabIndex = 247
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(71, 536)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox71.Size = New System.Drawing.Size(845, 28)
        Me.TextBox71.TabIndex = 248
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(818, 126)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox73.Size = New System.Drawing.Size(100, 28)
        Me.TextBox73.TabIndex = 249
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(345, 563)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox74.Size = New System.Drawing.Size(129, 28)
        Me.TextBox74.TabIndex = 250
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(411, 507)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox75.Size = New System.Drawing.Size(110, 28)
        Me.TextBox75.TabIndex = 251
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(672, 509)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox76.Size = New System.Drawing.Size(100, 28)
        Me.TextBox76.TabIndex = 252
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(656, 223)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox64.Size = New System.Drawing.Size(100, 28)
        Me.TextBox64.TabIndex = 253
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(656, 77)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(100, 28)
        Me.TextBox2.TabIndex = 254
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(656, 260)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox4.Size = New System.Drawing.Size(100, 28)
        Me.TextBox4.TabIndex = 255
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(223, 556)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox72.Size = New System.Drawing.Size(120, 28)
        Me.TextBox72.TabIndex = 256
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(728, 286)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox77.Size = New System.Drawing.Size(136, 28)
        Me.TextBox77.TabIndex = 257
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(598, 159)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(25, 18)
        Me.Label156.TabIndex = 265
        Me.Label156.Text = "10."
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(598, 186)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(25, 18)
        Me.Label155.TabIndex = 264
        Me.Label155.Text = "11."
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(625, 22)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(25, 18)
        Me.Label162.TabIndex = 269
        Me.Label162.Text = "23."
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(352, 11)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(25, 18)
        Me.Label163.TabIndex = 268
        Me.Label163.Text = "22."
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(822, 222)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(25, 18)
        Me.Label164.TabIndex = 272
        Me.Label164.Text = "29."
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(34, 222)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(25, 18)
        Me.Label165.TabIndex = 275
        Me.Label165.Text = "35."
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(34, 205)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(19, 18)
        Me.Label166.TabIndex = 276
        Me.Label166.Text = "a."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 242)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 18)
        Me.Label1.TabIndex = 277
        Me.Label1.Text = "b."
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(598, 249)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(25, 18)
        Me.Label167.TabIndex = 278
        Me.Label167.Text = "17."
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(34, 258)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(19, 18)
        Me.Label168.TabIndex = 280
        Me.Label168.Text = "c."
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(592, 590)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(25, 18)
        Me.Label159.TabIndex = 267
        Me.Label159.Text = "19."
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(589, 698)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(25, 18)
        Me.Label171.TabIndex = 266
        Me.Label171.Text = "20."
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.Location = New System.Drawing.Point(589, 619)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(25, 18)
        Me.Label172.TabIndex = 265
        Me.Label172.Text = "18."
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(591, 45)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(25, 18)
        Me.Label158.TabIndex = 266
        Me.Label158.Text = "13."
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.Location = New System.Drawing.Point(598, 53)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(25, 18)
        Me.Label169.TabIndex = 281
        Me.Label169.Text = "14."
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.Location = New System.Drawing.Point(687, 72)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(25, 18)
        Me.Label173.TabIndex = 263
        Me.Label173.Text = "15."
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(792, 101)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(25, 18)
        Me.Label174.TabIndex = 264
        Me.Label174.Text = "16."
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(598, 282)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(25, 18)
        Me.Label175.TabIndex = 284
        Me.Label175.Text = "21."
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(875, 581)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 36)
        Me.Button2.TabIndex = 259
        Me.Button2.Text = "Back"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'HRA_Calculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(1100, 741)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "HRA_Calculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                                                    Income Tax"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
