Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportImport
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportImport))
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ckb_all = New System.Windows.Forms.CheckBox()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.btn_exec = New System.Windows.Forms.Button()
        Me.btn_export = New System.Windows.Forms.Button()
        Me.txt_xmlpath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_TestConnection = New System.Windows.Forms.Button()
        Me.lvw_databases = New System.Windows.Forms.ListView()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.lvw_exportimport = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.BtnBuscar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 30
        '
        'ckb_all
        '
        Me.ckb_all.AutoSize = True
        Me.ckb_all.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_all.ForeColor = System.Drawing.Color.White
        Me.ckb_all.Location = New System.Drawing.Point(40, 199)
        Me.ckb_all.Name = "ckb_all"
        Me.ckb_all.Size = New System.Drawing.Size(15, 14)
        Me.ckb_all.TabIndex = 1
        Me.ckb_all.UseVisualStyleBackColor = True
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Server"
        Me.ColumnHeader2.Width = 390
        '
        'btn_exec
        '
        Me.btn_exec.BackColor = System.Drawing.Color.White
        Me.btn_exec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_exec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_exec.ForeColor = System.Drawing.Color.Black
        Me.btn_exec.Image = CType(FormsArt.BlankImage("btn_exec.Image"), System.Drawing.Image)
        Me.btn_exec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_exec.Location = New System.Drawing.Point(303, 489)
        Me.btn_exec.Name = "btn_exec"
        Me.btn_exec.Size = New System.Drawing.Size(279, 34)
        Me.btn_exec.TabIndex = 0
        Me.btn_exec.Text = "Ejecutar"
        Me.btn_exec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_exec.UseVisualStyleBackColor = False
        '
        'btn_export
        '
        Me.btn_export.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_export.Location = New System.Drawing.Point(519, 105)
        Me.btn_export.Name = "btn_export"
        Me.btn_export.Size = New System.Drawing.Size(74, 22)
        Me.btn_export.TabIndex = 2
        Me.btn_export.Text = "Agrego"
        Me.btn_export.UseVisualStyleBackColor = True
        '
        'txt_xmlpath
        '
        Me.txt_xmlpath.Location = New System.Drawing.Point(173, 105)
        Me.txt_xmlpath.Name = "txt_xmlpath"
        Me.txt_xmlpath.Size = New System.Drawing.Size(339, 20)
        Me.txt_xmlpath.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(31, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Archivo XML"
        '
        'Btn_TestConnection
        '
        Me.Btn_TestConnection.BackColor = System.Drawing.Color.White
        Me.Btn_TestConnection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_TestConnection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_TestConnection.ForeColor = System.Drawing.Color.Black
        Me.Btn_TestConnection.Image = CType(FormsArt.BlankImage("Btn_TestConnection.Image"), System.Drawing.Image)
        Me.Btn_TestConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_TestConnection.Location = New System.Drawing.Point(6, 489)
        Me.Btn_TestConnection.Name = "Btn_TestConnection"
        Me.Btn_TestConnection.Size = New System.Drawing.Size(291, 34)
        Me.Btn_TestConnection.TabIndex = 3
        Me.Btn_TestConnection.Text = "Inicio Export/Import"
        Me.Btn_TestConnection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_TestConnection.UseVisualStyleBackColor = False
        '
        'lvw_databases
        '
        Me.lvw_databases.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvw_databases.CheckBoxes = True
        Me.lvw_databases.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvw_databases.Location = New System.Drawing.Point(173, 140)
        Me.lvw_databases.Name = "lvw_databases"
        Me.lvw_databases.Size = New System.Drawing.Size(420, 123)
        Me.lvw_databases.TabIndex = 5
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
        Me.Btn_Close.Location = New System.Drawing.Point(598, 140)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(105, 34)
        Me.Btn_Close.TabIndex = 7
        Me.Btn_Close.Text = "Cerrar"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.UseVisualStyleBackColor = False
        '
        'lvw_exportimport
        '
        Me.lvw_exportimport.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvw_exportimport.CheckBoxes = True
        Me.lvw_exportimport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.lvw_exportimport.Location = New System.Drawing.Point(6, 111)
        Me.lvw_exportimport.Name = "lvw_exportimport"
        Me.lvw_exportimport.Size = New System.Drawing.Size(162, 353)
        Me.lvw_exportimport.TabIndex = 8
        Me.lvw_exportimport.UseCompatibleStateImageBehavior = False
        Me.lvw_exportimport.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Descripción"
        Me.ColumnHeader4.Width = 140
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.White
        Me.btn_clear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_clear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.ForeColor = System.Drawing.Color.Black
        Me.btn_clear.Image = CType(FormsArt.BlankImage("btn_clear.Image"), System.Drawing.Image)
        Me.btn_clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_clear.Location = New System.Drawing.Point(173, 452)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(221, 34)
        Me.btn_clear.TabIndex = 9
        Me.btn_clear.Text = "Deselecciono Todo"
        Me.btn_clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_clear.UseVisualStyleBackColor = False
        '
        'lbl_status
        '
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_status.ForeColor = System.Drawing.Color.Black
        Me.lbl_status.Location = New System.Drawing.Point(173, 306)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(422, 52)
        Me.lbl_status.TabIndex = 10
        '
        'BtnBuscar
        '
        Me.BtnBuscar.BackColor = System.Drawing.Color.White
        Me.BtnBuscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBuscar.ForeColor = System.Drawing.Color.Black
        Me.BtnBuscar.Image = CType(FormsArt.BlankImage("BtnBuscar.Image"), System.Drawing.Image)
        Me.BtnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuscar.Location = New System.Drawing.Point(598, 102)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(105, 34)
        Me.BtnBuscar.TabIndex = 21
        Me.BtnBuscar.Text = "Buscar Archivo"
        Me.BtnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuscar.UseVisualStyleBackColor = False
        '
        'frmExportImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 535)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.lvw_exportimport)
        Me.Controls.Add(Me.ckb_all)
        Me.Controls.Add(Me.btn_exec)
        Me.Controls.Add(Me.btn_export)
        Me.Controls.Add(Me.txt_xmlpath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_TestConnection)
        Me.Controls.Add(Me.lvw_databases)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmExportImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportar/Importar Configuraciones Contifico"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_exec As System.Windows.Forms.Button
    Friend WithEvents btn_export As System.Windows.Forms.Button
    Friend WithEvents txt_xmlpath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_TestConnection As System.Windows.Forms.Button
    Friend WithEvents lvw_databases As System.Windows.Forms.ListView
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents lvw_exportimport As System.Windows.Forms.ListView
    Friend WithEvents btn_clear As System.Windows.Forms.Button
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents Ckb_All As CheckBox
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents BtnBuscar As Button
End Class
End Namespace
