Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SoftwareSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_Single = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Multi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Single
        '
        Me.btn_Single.BackColor = System.Drawing.Color.Transparent
        Me.btn_Single.Location = New System.Drawing.Point(19, 3)
        Me.btn_Single.Name = "btn_Single"
        Me.btn_Single.Size = New System.Drawing.Size(305, 74)
        Me.btn_Single.TabIndex = 6
        Me.btn_Single.Text = "Single User Version: Profit+POS Installation with Local Database (MS SQL Express)" &
    " "
        Me.btn_Single.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.Location = New System.Drawing.Point(183, 96)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(140, 31)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "Cancel Installation"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Multi
        '
        Me.btn_Multi.BackColor = System.Drawing.Color.Transparent
        Me.btn_Multi.Location = New System.Drawing.Point(19, 83)
        Me.btn_Multi.Name = "btn_Multi"
        Me.btn_Multi.Size = New System.Drawing.Size(153, 44)
        Me.btn_Multi.TabIndex = 8
        Me.btn_Multi.Text = "Profit+POS Multi User Version Installation"
        Me.btn_Multi.UseVisualStyleBackColor = False
        '
        'Frm_SoftwareSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(351, 159)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Multi)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Single)
        Me.Name = "Frm_SoftwareSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Profit+POS Installation Type"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Single As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Multi As Button
End Class
End Namespace
