Namespace WeldaTra

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GetNoInstallment
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_Instalment As System.Windows.Forms.TextBox
	Friend WithEvents txt_amount As System.Windows.Forms.TextBox
	Friend WithEvents cmb_selectinstallment As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents btn_get_of_instalment As System.Windows.Forms.Button
	Friend WithEvents txt_noofinstallment As System.Windows.Forms.TextBox
    Friend WithEvents txt_interestrate As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btn_get_of_instalment = New System.Windows.Forms.Button
        Me.txt_noofinstallment = New System.Windows.Forms.TextBox
        Me.txt_interestrate = New System.Windows.Forms.TextBox
        Me.txt_Instalment = New System.Windows.Forms.TextBox
        Me.txt_amount = New System.Windows.Forms.TextBox
        Me.cmb_selectinstallment = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btn_get_of_instalment)
        Me.GroupBox1.Controls.Add(Me.txt_noofinstallment)
        Me.GroupBox1.Controls.Add(Me.txt_interestrate)
        Me.GroupBox1.Controls.Add(Me.txt_Instalment)
        Me.GroupBox1.Controls.Add(Me.txt_amount)
        Me.GroupBox1.Controls.Add(Me.cmb_selectinstallment)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(153, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1280, 653)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(474, 480)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 38)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "Back"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_get_of_instalment
        '
        Me.btn_get_of_instalment.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_get_of_instalment.Font = New System.Drawing.Font("Times New Roman", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btn_get_of_instalment.Location = New System.Drawing.Point(686, 478)
        Me.btn_get_of_instalment.Name = "btn_get_of_instalment"
        Me.btn_get_of_instalment.Size = New System.Drawing.Size(101, 39)
        Me.btn_get_of_instalment.TabIndex = 4
        Me.btn_get_of_instalment.Text = "OK"
        Me.btn_get_of_instalment.UseVisualStyleBackColor = True
        '
        'txt_noofinstallment
        '
        Me.txt_noofinstallment.Location = New System.Drawing.Point(718, 371)
        Me.txt_noofinstallment.Name = "txt_noofinstallment"
        Me.txt_noofinstallment.Size = New System.Drawing.Size(144, 24)
        Me.txt_noofinstallment.TabIndex = 11
        '
        'txt_interestrate
        '
        Me.txt_interestrate.Location = New System.Drawing.Point(718, 317)
        Me.txt_interestrate.Name = "txt_interestrate"
        Me.txt_interestrate.Size = New System.Drawing.Size(144, 24)
        Me.txt_interestrate.TabIndex = 12
        '
        'txt_Instalment
        '
        Me.txt_Instalment.Location = New System.Drawing.Point(718, 263)
        Me.txt_Instalment.Name = "txt_Instalment"
        Me.txt_Instalment.Size = New System.Drawing.Size(144, 24)
        Me.txt_Instalment.TabIndex = 10
        '
        'txt_amount
        '
        Me.txt_amount.Location = New System.Drawing.Point(718, 209)
        Me.txt_amount.Name = "txt_amount"
        Me.txt_amount.Size = New System.Drawing.Size(144, 24)
        Me.txt_amount.TabIndex = 9
        '
        'cmb_selectinstallment
        '
        Me.cmb_selectinstallment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_selectinstallment.FormattingEnabled = True
        Me.cmb_selectinstallment.Items.AddRange(New Object() {"30 days", "Weekly", "Fortnight", "Monthly"})
        Me.cmb_selectinstallment.Location = New System.Drawing.Point(718, 156)
        Me.cmb_selectinstallment.Name = "cmb_selectinstallment"
        Me.cmb_selectinstallment.Size = New System.Drawing.Size(144, 23)
        Me.cmb_selectinstallment.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(383, 415)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(348, 363)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(357, 25)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Select No Of Instalments"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(348, 309)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(357, 25)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Enter Interest Rate"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(348, 255)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(357, 25)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Installment"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(348, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(357, 25)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Amount"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(346, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(357, 25)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Select Instalment"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_GetNoInstallment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(1594, 829)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_GetNoInstallment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get Number Of Installments"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
