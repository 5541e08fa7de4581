Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Clients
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Clients))
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.btn_FillComputer = New System.Windows.Forms.Button()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.txt_ComputerName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_TestConnection = New System.Windows.Forms.Button()
        Me.lvw_databases = New System.Windows.Forms.ListView()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Destinos"
        Me.ColumnHeader1.Width = 391
        '
        'btn_FillComputer
        '
        Me.btn_FillComputer.BackColor = System.Drawing.Color.White
        Me.btn_FillComputer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_FillComputer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_FillComputer.ForeColor = System.Drawing.Color.Black
        Me.btn_FillComputer.Image = CType(FormsArt.BlankImage("btn_FillComputer.Image"), System.Drawing.Image)
        Me.btn_FillComputer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_FillComputer.Location = New System.Drawing.Point(256, 385)
        Me.btn_FillComputer.Name = "btn_FillComputer"
        Me.btn_FillComputer.Size = New System.Drawing.Size(220, 34)
        Me.btn_FillComputer.TabIndex = 0
        Me.btn_FillComputer.Text = "Lleno el campo con Todos los Terminales"
        Me.btn_FillComputer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_FillComputer.UseVisualStyleBackColor = False
        '
        'btn_Add
        '
        Me.btn_Add.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Add.Location = New System.Drawing.Point(360, 190)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(116, 22)
        Me.btn_Add.TabIndex = 2
        Me.btn_Add.Text = "Agrego"
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'txt_ComputerName
        '
        Me.txt_ComputerName.Location = New System.Drawing.Point(78, 190)
        Me.txt_ComputerName.Name = "txt_ComputerName"
        Me.txt_ComputerName.Size = New System.Drawing.Size(262, 20)
        Me.txt_ComputerName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(30, 195)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Destinos"
        '
        'Btn_TestConnection
        '
        Me.Btn_TestConnection.BackColor = System.Drawing.Color.White
        Me.Btn_TestConnection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_TestConnection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_TestConnection.ForeColor = System.Drawing.Color.Black
        Me.Btn_TestConnection.Image = CType(FormsArt.BlankImage("Btn_TestConnection.Image"), System.Drawing.Image)
        Me.Btn_TestConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_TestConnection.Location = New System.Drawing.Point(25, 385)
        Me.Btn_TestConnection.Name = "Btn_TestConnection"
        Me.Btn_TestConnection.Size = New System.Drawing.Size(174, 34)
        Me.Btn_TestConnection.TabIndex = 4
        Me.Btn_TestConnection.Text = "Aplico Configuración"
        Me.Btn_TestConnection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_TestConnection.UseVisualStyleBackColor = False
        '
        'lvw_databases
        '
        Me.lvw_databases.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvw_databases.CheckBoxes = True
        Me.lvw_databases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvw_databases.Location = New System.Drawing.Point(25, 55)
        Me.lvw_databases.Name = "lvw_databases"
        Me.lvw_databases.Size = New System.Drawing.Size(451, 123)
        Me.lvw_databases.TabIndex = 3
        Me.lvw_databases.UseCompatibleStateImageBehavior = False
        Me.lvw_databases.View = System.Windows.Forms.View.Details
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.White
        Me.Btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_Close.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.ForeColor = System.Drawing.Color.Black
        Me.Btn_Close.Image = CType(FormsArt.BlankImage("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.Location = New System.Drawing.Point(483, 55)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(105, 34)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "Cerrar"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.UseVisualStyleBackColor = False
        '
        'frm_Clients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 437)
        Me.Controls.Add(Me.btn_FillComputer)
        Me.Controls.Add(Me.btn_Add)
        Me.Controls.Add(Me.txt_ComputerName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_TestConnection)
        Me.Controls.Add(Me.lvw_databases)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Clients"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nombres Terminales"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_FillComputer As System.Windows.Forms.Button
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents txt_ComputerName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_TestConnection As System.Windows.Forms.Button
    Friend WithEvents lvw_databases As System.Windows.Forms.ListView
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
End Namespace
