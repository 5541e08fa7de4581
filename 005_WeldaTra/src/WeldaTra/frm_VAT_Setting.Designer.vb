Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_VAT_Setting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_VAT_Setting))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdo_WBVAT = New System.Windows.Forms.RadioButton()
        Me.rdo_MVAT = New System.Windows.Forms.RadioButton()
        Me.rdo_DVAT = New System.Windows.Forms.RadioButton()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.btn_ok = New WeldaTra.WebButton()
        Me.btn_Cancel = New WeldaTra.WebButton()
        Me.WebLabel3D1 = New WeldaTra.WebLabel3D()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdo_WBVAT)
        Me.GroupBox1.Controls.Add(Me.rdo_MVAT)
        Me.GroupBox1.Controls.Add(Me.rdo_DVAT)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 84)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 130)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'rdo_WBVAT
        '
        Me.rdo_WBVAT.AutoSize = True
        Me.rdo_WBVAT.Location = New System.Drawing.Point(26, 20)
        Me.rdo_WBVAT.Name = "rdo_WBVAT"
        Me.rdo_WBVAT.Size = New System.Drawing.Size(110, 17)
        Me.rdo_WBVAT.TabIndex = 0
        Me.rdo_WBVAT.Text = "Brasatia Bill VAT"
        Me.rdo_WBVAT.UseVisualStyleBackColor = True
        Me.rdo_WBVAT.Visible = False
        '
        'rdo_MVAT
        '
        Me.rdo_MVAT.AutoSize = True
        Me.rdo_MVAT.Location = New System.Drawing.Point(26, 57)
        Me.rdo_MVAT.Name = "rdo_MVAT"
        Me.rdo_MVAT.Size = New System.Drawing.Size(82, 17)
        Me.rdo_MVAT.TabIndex = 1
        Me.rdo_MVAT.Text = "Micro VAT"
        Me.rdo_MVAT.UseVisualStyleBackColor = True
        '
        'rdo_DVAT
        '
        Me.rdo_DVAT.AutoSize = True
        Me.rdo_DVAT.Location = New System.Drawing.Point(26, 93)
        Me.rdo_DVAT.Name = "rdo_DVAT"
        Me.rdo_DVAT.Size = New System.Drawing.Size(87, 17)
        Me.rdo_DVAT.TabIndex = 2
        Me.rdo_DVAT.Text = "Daily Pocket"
        Me.rdo_DVAT.UseVisualStyleBackColor = True
        '
        'OFD
        '
        Me.OFD.DefaultExt = "xls"
        Me.OFD.FileName = "VAT"
        Me.OFD.Title = "Select File"
        '
        'btn_ok
        '
        Me.btn_ok.BackColor = System.Drawing.Color.AliceBlue
        Me.btn_ok.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ok.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ok.Image = CType(FormsArt.BlankImage("btn_ok.Image"), System.Drawing.Image)
        Me.btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ok.Location = New System.Drawing.Point(12, 238)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(144, 47)
        Me.btn_ok.TabIndex = 13
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.AliceBlue
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Cancel.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(FormsArt.BlankImage("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.Location = New System.Drawing.Point(260, 238)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(134, 47)
        Me.btn_Cancel.TabIndex = 14
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'WebLabel3D1
        '
        Me.WebLabel3D1.AutoSize = True
        Me.WebLabel3D1.Caption = ""
        Me.WebLabel3D1.Depth_3D = 2
        Me.WebLabel3D1.Fill3D = True
        Me.WebLabel3D1.Font = New System.Drawing.Font("Tahoma", 22.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebLabel3D1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.WebLabel3D1.Label3DColor = System.Drawing.Color.DimGray
        Me.WebLabel3D1.LabelBackColor = System.Drawing.SystemColors.Control
        Me.WebLabel3D1.LabelForeColor1 = System.Drawing.Color.White
        Me.WebLabel3D1.LabelForeColor2 = System.Drawing.Color.White
        Me.WebLabel3D1.Location = New System.Drawing.Point(8, 9)
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Shadow_Alignment = WeldaTra.WebLabel3D.ShadowAlign.CenterLeft
        Me.WebLabel3D1.Size = New System.Drawing.Size(295, 52)
        Me.WebLabel3D1.TabIndex = 11
        '
        'frm_VAT_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 297)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.WebLabel3D1)
        Me.Name = "frm_VAT_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VAT Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebLabel3D1 As WeldaTra.WebLabel3D
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo_WBVAT As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_MVAT As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_DVAT As System.Windows.Forms.RadioButton
    Friend WithEvents btn_ok As WeldaTra.WebButton
    Friend WithEvents btn_Cancel As WeldaTra.WebButton
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
