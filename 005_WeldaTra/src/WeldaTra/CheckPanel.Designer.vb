Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents CheckBox As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel = New System.Windows.Forms.Panel
        Me.CheckBox = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.Color.White
        Me.Panel.Location = New System.Drawing.Point(16, 16)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(96, 24)
        Me.Panel.TabIndex = 0
        '
        'CheckBox
        '
        Me.CheckBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox.Name = "CheckBox"
        Me.CheckBox.Size = New System.Drawing.Size(80, 80)
        Me.CheckBox.TabIndex = 1
        '
        'CheckPanel
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox, Me.Panel})
        Me.Name = "CheckPanel"
        Me.Size = New System.Drawing.Size(112, 112)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
