Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents c7 As System.Windows.Forms.Button
    Friend WithEvents c8 As System.Windows.Forms.Button
    Friend WithEvents c9 As System.Windows.Forms.Button
    Friend WithEvents cDiv As System.Windows.Forms.Button
    Friend WithEvents cMul As System.Windows.Forms.Button
    Friend WithEvents c5 As System.Windows.Forms.Button
    Friend WithEvents c6 As System.Windows.Forms.Button
    Friend WithEvents c4 As System.Windows.Forms.Button
    Friend WithEvents c1 As System.Windows.Forms.Button
    Friend WithEvents cSub As System.Windows.Forms.Button
    Friend WithEvents c2 As System.Windows.Forms.Button
    Friend WithEvents c3 As System.Windows.Forms.Button
    Friend WithEvents cDot As System.Windows.Forms.Button
    Friend WithEvents cPlus As System.Windows.Forms.Button
    Friend WithEvents c0 As System.Windows.Forms.Button
    Friend WithEvents cPer As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.c7 = New System.Windows.Forms.Button()
        Me.c8 = New System.Windows.Forms.Button()
        Me.c9 = New System.Windows.Forms.Button()
        Me.cDiv = New System.Windows.Forms.Button()
        Me.cMul = New System.Windows.Forms.Button()
        Me.c5 = New System.Windows.Forms.Button()
        Me.c6 = New System.Windows.Forms.Button()
        Me.c4 = New System.Windows.Forms.Button()
        Me.c1 = New System.Windows.Forms.Button()
        Me.cSub = New System.Windows.Forms.Button()
        Me.c2 = New System.Windows.Forms.Button()
        Me.c3 = New System.Windows.Forms.Button()
        Me.cDot = New System.Windows.Forms.Button()
        Me.cPlus = New System.Windows.Forms.Button()
        Me.c0 = New System.Windows.Forms.Button()
        Me.cPer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtData
        '
        Me.txtData.BackColor = System.Drawing.Color.White
        Me.txtData.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtData.Location = New System.Drawing.Point(0, 0)
        Me.txtData.MaxLength = 13
        Me.txtData.Name = "txtData"
        Me.txtData.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(239, 26)
        Me.txtData.TabIndex = 27
        Me.txtData.TabStop = False
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'c7
        '
        Me.c7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c7.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c7.Location = New System.Drawing.Point(8, 32)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(48, 40)
        Me.c7.TabIndex = 0
        Me.c7.TabStop = False
        Me.c7.Text = "7"
        '
        'c8
        '
        Me.c8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c8.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c8.Location = New System.Drawing.Point(64, 32)
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(48, 40)
        Me.c8.TabIndex = 1
        Me.c8.TabStop = False
        Me.c8.Text = "8"
        '
        'c9
        '
        Me.c9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c9.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c9.Location = New System.Drawing.Point(120, 32)
        Me.c9.Name = "c9"
        Me.c9.Size = New System.Drawing.Size(48, 40)
        Me.c9.TabIndex = 2
        Me.c9.TabStop = False
        Me.c9.Text = "9"
        '
        'cDiv
        '
        Me.cDiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cDiv.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cDiv.Location = New System.Drawing.Point(176, 32)
        Me.cDiv.Name = "cDiv"
        Me.cDiv.Size = New System.Drawing.Size(48, 40)
        Me.cDiv.TabIndex = 3
        Me.cDiv.TabStop = False
        Me.cDiv.Text = "/"
        '
        'cMul
        '
        Me.cMul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cMul.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cMul.Location = New System.Drawing.Point(176, 80)
        Me.cMul.Name = "cMul"
        Me.cMul.Size = New System.Drawing.Size(48, 40)
        Me.cMul.TabIndex = 7
        Me.cMul.TabStop = False
        Me.cMul.Text = "*"
        '
        'c5
        '
        Me.c5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c5.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c5.Location = New System.Drawing.Point(64, 80)
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(48, 40)
        Me.c5.TabIndex = 5
        Me.c5.TabStop = False
        Me.c5.Text = "5"
        '
        'c6
        '
        Me.c6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c6.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c6.Location = New System.Drawing.Point(120, 80)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(48, 40)
        Me.c6.TabIndex = 6
        Me.c6.TabStop = False
        Me.c6.Text = "6"
        '
        'c4
        '
        Me.c4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c4.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c4.Location = New System.Drawing.Point(8, 80)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(48, 40)
        Me.c4.TabIndex = 4
        Me.c4.TabStop = False
        Me.c4.Text = "4"
        '
        'c1
        '
        Me.c1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c1.Location = New System.Drawing.Point(8, 128)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(48, 40)
        Me.c1.TabIndex = 8
        Me.c1.TabStop = False
        Me.c1.Text = "1"
        '
        'cSub
        '
        Me.cSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cSub.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cSub.Location = New System.Drawing.Point(176, 128)
        Me.cSub.Name = "cSub"
        Me.cSub.Size = New System.Drawing.Size(48, 40)
        Me.cSub.TabIndex = 11
        Me.cSub.TabStop = False
        Me.cSub.Text = "-"
        '
        'c2
        '
        Me.c2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c2.Location = New System.Drawing.Point(64, 128)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(48, 40)
        Me.c2.TabIndex = 9
        Me.c2.TabStop = False
        Me.c2.Text = "2"
        '
        'c3
        '
        Me.c3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c3.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c3.Location = New System.Drawing.Point(120, 128)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(48, 40)
        Me.c3.TabIndex = 10
        Me.c3.TabStop = False
        Me.c3.Text = "3"
        '
        'cDot
        '
        Me.cDot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cDot.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cDot.Location = New System.Drawing.Point(120, 176)
        Me.cDot.Name = "cDot"
        Me.cDot.Size = New System.Drawing.Size(48, 40)
        Me.cDot.TabIndex = 14
        Me.cDot.TabStop = False
        Me.cDot.Text = "."
        '
        'cPlus
        '
        Me.cPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cPlus.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cPlus.Location = New System.Drawing.Point(176, 176)
        Me.cPlus.Name = "cPlus"
        Me.cPlus.Size = New System.Drawing.Size(48, 40)
        Me.cPlus.TabIndex = 15
        Me.cPlus.TabStop = False
        Me.cPlus.Text = "+"
        '
        'c0
        '
        Me.c0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.c0.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.c0.Location = New System.Drawing.Point(64, 176)
        Me.c0.Name = "c0"
        Me.c0.Size = New System.Drawing.Size(48, 40)
        Me.c0.TabIndex = 13
        Me.c0.TabStop = False
        Me.c0.Text = "0"
        '
        'cPer
        '
        Me.cPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cPer.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cPer.Location = New System.Drawing.Point(8, 176)
        Me.cPer.Name = "cPer"
        Me.cPer.Size = New System.Drawing.Size(48, 40)
        Me.cPer.TabIndex = 12
        Me.cPer.TabStop = False
        Me.cPer.Text = "%"
        '
        'frmCalculator
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(13, 32)
        Me.ClientSize = New System.Drawing.Size(239, 224)
        Me.ControlBox = False
        Me.Controls.Add(Me.c7)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.c8)
        Me.Controls.Add(Me.c9)
        Me.Controls.Add(Me.cDiv)
        Me.Controls.Add(Me.cMul)
        Me.Controls.Add(Me.c5)
        Me.Controls.Add(Me.c6)
        Me.Controls.Add(Me.c4)
        Me.Controls.Add(Me.c1)
        Me.Controls.Add(Me.cSub)
        Me.Controls.Add(Me.c2)
        Me.Controls.Add(Me.c3)
        Me.Controls.Add(Me.cDot)
        Me.Controls.Add(Me.cPlus)
        Me.Controls.Add(Me.c0)
        Me.Controls.Add(Me.cPer)
        Me.KeyPreview = True
        Me.Name = "frmCalculator"
        Me.Text = "BrasaTia Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
