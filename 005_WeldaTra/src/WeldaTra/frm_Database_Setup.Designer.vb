Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Database_Setup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_TestConnection As System.Windows.Forms.Button
    Friend WithEvents txt_ConnectionString1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_ConnectionString2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_ConnectionString3 As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvw_databases As System.Windows.Forms.ListView
    Friend WithEvents txt_ServerName As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Servers As System.Windows.Forms.Label
    Friend WithEvents RDB_SingleUser As System.Windows.Forms.RadioButton
    Friend WithEvents RDB_MultiUser As System.Windows.Forms.RadioButton
    Friend WithEvents LBL_MultiUser As System.Windows.Forms.Label
    Friend WithEvents LBL_SingleUser As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Database_Setup))
        Me.lbl_Servers = New System.Windows.Forms.Label
        Me.txt_ConnectionString1 = New System.Windows.Forms.TextBox
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.Btn_TestConnection = New System.Windows.Forms.Button
        Me.txt_ConnectionString2 = New System.Windows.Forms.TextBox
        Me.txt_ConnectionString3 = New System.Windows.Forms.TextBox
        Me.lvw_databases = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.txt_ServerName = New System.Windows.Forms.ComboBox
        Me.RDB_SingleUser = New System.Windows.Forms.RadioButton
        Me.RDB_MultiUser = New System.Windows.Forms.RadioButton
        Me.LBL_MultiUser = New System.Windows.Forms.Label
        Me.LBL_SingleUser = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_Servers
        '
        Me.lbl_Servers.AutoSize = True
        Me.lbl_Servers.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Servers.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Servers.ForeColor = System.Drawing.Color.White
        Me.lbl_Servers.Location = New System.Drawing.Point(91, 171)
        Me.lbl_Servers.Name = "lbl_Servers"
        Me.lbl_Servers.Size = New System.Drawing.Size(74, 19)
        Me.lbl_Servers.TabIndex = 28
        Me.lbl_Servers.Text = "Servers  :"
        '
        'txt_ConnectionString1
        '
        Me.txt_ConnectionString1.Location = New System.Drawing.Point(183, 213)
        Me.txt_ConnectionString1.Name = "txt_ConnectionString1"
        Me.txt_ConnectionString1.ReadOnly = True
        Me.txt_ConnectionString1.Size = New System.Drawing.Size(85, 20)
        Me.txt_ConnectionString1.TabIndex = 19
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.White
        Me.Btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Close.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.ForeColor = System.Drawing.Color.Black
        Me.Btn_Close.Image = CType(FormsArt.BlankImage("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.Location = New System.Drawing.Point(281, 253)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(78, 32)
        Me.Btn_Close.TabIndex = 24
        Me.Btn_Close.Text = "Cancel"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.UseVisualStyleBackColor = False
        '
        'Btn_TestConnection
        '
        Me.Btn_TestConnection.BackColor = System.Drawing.Color.White
        Me.Btn_TestConnection.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_TestConnection.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_TestConnection.ForeColor = System.Drawing.Color.Black
        Me.Btn_TestConnection.Image = CType(FormsArt.BlankImage("Btn_TestConnection.Image"), System.Drawing.Image)
        Me.Btn_TestConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_TestConnection.Location = New System.Drawing.Point(183, 253)
        Me.Btn_TestConnection.Name = "Btn_TestConnection"
        Me.Btn_TestConnection.Size = New System.Drawing.Size(93, 33)
        Me.Btn_TestConnection.TabIndex = 25
        Me.Btn_TestConnection.Text = "Save"
        Me.Btn_TestConnection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_TestConnection.UseVisualStyleBackColor = False
        '
        'txt_ConnectionString2
        '
        Me.txt_ConnectionString2.Location = New System.Drawing.Point(183, 231)
        Me.txt_ConnectionString2.Name = "txt_ConnectionString2"
        Me.txt_ConnectionString2.ReadOnly = True
        Me.txt_ConnectionString2.Size = New System.Drawing.Size(85, 20)
        Me.txt_ConnectionString2.TabIndex = 19
        '
        'txt_ConnectionString3
        '
        Me.txt_ConnectionString3.Location = New System.Drawing.Point(183, 148)
        Me.txt_ConnectionString3.Name = "txt_ConnectionString3"
        Me.txt_ConnectionString3.ReadOnly = True
        Me.txt_ConnectionString3.Size = New System.Drawing.Size(245, 20)
        Me.txt_ConnectionString3.TabIndex = 18
        '
        'lvw_databases
        '
        Me.lvw_databases.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvw_databases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvw_databases.Location = New System.Drawing.Point(-2, 278)
        Me.lvw_databases.Name = "lvw_databases"
        Me.lvw_databases.Size = New System.Drawing.Size(31, 17)
        Me.lvw_databases.TabIndex = 21
        Me.lvw_databases.UseCompatibleStateImageBehavior = False
        Me.lvw_databases.View = System.Windows.Forms.View.Details
        Me.lvw_databases.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Databases"
        Me.ColumnHeader1.Width = 204
        '
        'txt_ServerName
        '
        Me.txt_ServerName.BackColor = System.Drawing.Color.White
        Me.txt_ServerName.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ServerName.ForeColor = System.Drawing.Color.Black
        Me.txt_ServerName.Location = New System.Drawing.Point(183, 169)
        Me.txt_ServerName.Name = "txt_ServerName"
        Me.txt_ServerName.Size = New System.Drawing.Size(245, 22)
        Me.txt_ServerName.TabIndex = 27
        '
        'RDB_SingleUser
        '
        Me.RDB_SingleUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.RDB_SingleUser.Location = New System.Drawing.Point(183, 104)
        Me.RDB_SingleUser.Name = "RDB_SingleUser"
        Me.RDB_SingleUser.Size = New System.Drawing.Size(99, 17)
        Me.RDB_SingleUser.TabIndex = 29
        Me.RDB_SingleUser.UseVisualStyleBackColor = False
        Me.RDB_SingleUser.Visible = False
        '
        'RDB_MultiUser
        '
        Me.RDB_MultiUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.RDB_MultiUser.Checked = True
        Me.RDB_MultiUser.Location = New System.Drawing.Point(183, 127)
        Me.RDB_MultiUser.Name = "RDB_MultiUser"
        Me.RDB_MultiUser.Size = New System.Drawing.Size(99, 17)
        Me.RDB_MultiUser.TabIndex = 30
        Me.RDB_MultiUser.TabStop = True
        Me.RDB_MultiUser.UseVisualStyleBackColor = False
        Me.RDB_MultiUser.Visible = False
        '
        'LBL_MultiUser
        '
        Me.LBL_MultiUser.AutoSize = True
        Me.LBL_MultiUser.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MultiUser.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MultiUser.ForeColor = System.Drawing.Color.White
        Me.LBL_MultiUser.Location = New System.Drawing.Point(11, 124)
        Me.LBL_MultiUser.Name = "LBL_MultiUser"
        Me.LBL_MultiUser.Size = New System.Drawing.Size(152, 19)
        Me.LBL_MultiUser.TabIndex = 32
        Me.LBL_MultiUser.Text = "User Type Access :"
        Me.LBL_MultiUser.Visible = False
        '
        'LBL_SingleUser
        '
        Me.LBL_SingleUser.AutoSize = True
        Me.LBL_SingleUser.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SingleUser.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SingleUser.ForeColor = System.Drawing.Color.White
        Me.LBL_SingleUser.Location = New System.Drawing.Point(11, 98)
        Me.LBL_SingleUser.Name = "LBL_SingleUser"
        Me.LBL_SingleUser.Size = New System.Drawing.Size(152, 19)
        Me.LBL_SingleUser.TabIndex = 31
        Me.LBL_SingleUser.Text = "User Type Access :"
        Me.LBL_SingleUser.Visible = False
        '
        'frm_Database_Setup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(435, 298)
        Me.Controls.Add(Me.LBL_SingleUser)
        Me.Controls.Add(Me.LBL_MultiUser)
        Me.Controls.Add(Me.lbl_Servers)
        Me.Controls.Add(Me.RDB_MultiUser)
        Me.Controls.Add(Me.RDB_SingleUser)
        Me.Controls.Add(Me.txt_ServerName)
        Me.Controls.Add(Me.Btn_TestConnection)
        Me.Controls.Add(Me.lvw_databases)
        Me.Controls.Add(Me.txt_ConnectionString3)
        Me.Controls.Add(Me.txt_ConnectionString2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.txt_ConnectionString1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm_Database_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connection Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
