' The form's view: the 12 x 5 grid the handlers use (row r: basic TextBox r, HRA received TextBox 12+r,
' rent paid TextBox 24+r, exempt TextBox 36+r, taxable TextBox 48+r, metro CheckBox r), the five column
' totals and the Back button. HRA_Calculator.Designer.vb lays out another form and is not called.
Namespace WeldaTra
Partial Public Class HRA_Calculator

    Friend WithEvents TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37 As System.Windows.Forms.TextBox
    ' Created only by the first-commit designer's InitializeComponent, which nothing calls.
    Friend Panel6 As Panel, Label24, Label4A, Label1, Label155, Label156, Label158, Label159, Label162, Label163, Label164, Label165, Label166, Label167, Label168, Label169, Label171, Label172, Label173, Label174, Label175 As Label
    Friend CheckBox13, CheckBox13B, CheckBox14, CheckBox15 As CheckBox
    Friend Box1, Box2, Box3, Box4, Box5, Box6, Box7, Box8, Box9, Box10, Box11, Box12, Box13, Box14, Box15, Box16, TextBox61, TextBox62, TextBox63, TextBox64, TextBox65, TextBox66, TextBox67, TextBox68, TextBox69, TextBox70, TextBox71, TextBox72, TextBox73, TextBox74, TextBox75, TextBox76, TextBox77 As TextBox

    Public Sub New()
        InitializeView()
    End Sub

    Private Function NewCell(ByVal col As Integer, ByVal row As Integer) As TextBox
        Dim t As New TextBox()
        t.Name = "TextBox" & (row + 12 * col).ToString()
        t.Location = New Point(90 + col * 110, 40 + (row - 1) * 28)
        t.Size = New Size(100, 22)
        t.TextAlign = HorizontalAlignment.Right
        Controls.Add(t)
        Return t
    End Function

    Private Function NewTotal(ByVal name As String, ByVal col As Integer) As TextBox
        Dim t As TextBox = NewCell(col, 13)
        t.Name = name
        t.ReadOnly = True
        Return t
    End Function

    Private Sub InitializeView()
        SuspendLayout()
        Dim heads() As String = {"Basic", "HRA received", "Rent paid", "HRA exempt", "HRA taxable", "Metro"}
        For c As Integer = 0 To 5
            Controls.Add(New Label With {.Text = heads(c), .Location = New Point(90 + c * 110, 14), .Size = New Size(100, 20)})
        Next
        For r As Integer = 1 To 12
            Controls.Add(New Label With {.Text = "Month " & r, .Location = New Point(10, 43 + (r - 1) * 28), .Size = New Size(75, 20)})
        Next
        Controls.Add(New Label With {.Text = "Total", .Location = New Point(10, 43 + 12 * 28), .Size = New Size(75, 20)})
        TextBox1 = NewCell(0, 1)
        TextBox2 = NewCell(0, 2)
        TextBox3 = NewCell(0, 3)
        TextBox4 = NewCell(0, 4)
        TextBox5 = NewCell(0, 5)
        TextBox6 = NewCell(0, 6)
        TextBox7 = NewCell(0, 7)
        TextBox8 = NewCell(0, 8)
        TextBox9 = NewCell(0, 9)
        TextBox10 = NewCell(0, 10)
        TextBox11 = NewCell(0, 11)
        TextBox12 = NewCell(0, 12)
        TextBox13 = NewCell(1, 1)
        TextBox14 = NewCell(1, 2)
        TextBox15 = NewCell(1, 3)
        TextBox16 = NewCell(1, 4)
        TextBox17 = NewCell(1, 5)
        TextBox18 = NewCell(1, 6)
        TextBox19 = NewCell(1, 7)
        TextBox20 = NewCell(1, 8)
        TextBox21 = NewCell(1, 9)
        TextBox22 = NewCell(1, 10)
        TextBox23 = NewCell(1, 11)
        TextBox24 = NewCell(1, 12)
        TextBox25 = NewCell(2, 1)
        TextBox26 = NewCell(2, 2)
        TextBox27 = NewCell(2, 3)
        TextBox28 = NewCell(2, 4)
        TextBox29 = NewCell(2, 5)
        TextBox30 = NewCell(2, 6)
        TextBox31 = NewCell(2, 7)
        TextBox32 = NewCell(2, 8)
        TextBox33 = NewCell(2, 9)
        TextBox34 = NewCell(2, 10)
        TextBox35 = NewCell(2, 11)
        TextBox36 = NewCell(2, 12)
        TextBox37 = NewCell(3, 1)
        TextBox38 = NewCell(3, 2)
        TextBox39 = NewCell(3, 3)
        TextBox40 = NewCell(3, 4)
        TextBox41 = NewCell(3, 5)
        TextBox42 = NewCell(3, 6)
        TextBox43 = NewCell(3, 7)
        TextBox44 = NewCell(3, 8)
        TextBox45 = NewCell(3, 9)
        TextBox46 = NewCell(3, 10)
        TextBox47 = NewCell(3, 11)
        TextBox48 = NewCell(3, 12)
        TextBox49 = NewCell(4, 1)
        TextBox50 = NewCell(4, 2)
        TextBox51 = NewCell(4, 3)
        TextBox52 = NewCell(4, 4)
        TextBox53 = NewCell(4, 5)
        TextBox54 = NewCell(4, 6)
        TextBox55 = NewCell(4, 7)
        TextBox56 = NewCell(4, 8)
        TextBox57 = NewCell(4, 9)
        TextBox58 = NewCell(4, 10)
        TextBox59 = NewCell(4, 11)
        TextBox60 = NewCell(4, 12)
        CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Location = New Point(680, 40), .Size = New Size(20, 20)} : Controls.Add(CheckBox1)
        CheckBox2 = New CheckBox With {.Name = "CheckBox2", .Location = New Point(680, 68), .Size = New Size(20, 20)} : Controls.Add(CheckBox2)
        CheckBox3 = New CheckBox With {.Name = "CheckBox3", .Location = New Point(680, 96), .Size = New Size(20, 20)} : Controls.Add(CheckBox3)
        CheckBox4 = New CheckBox With {.Name = "CheckBox4", .Location = New Point(680, 124), .Size = New Size(20, 20)} : Controls.Add(CheckBox4)
        CheckBox5 = New CheckBox With {.Name = "CheckBox5", .Location = New Point(680, 152), .Size = New Size(20, 20)} : Controls.Add(CheckBox5)
        CheckBox6 = New CheckBox With {.Name = "CheckBox6", .Location = New Point(680, 180), .Size = New Size(20, 20)} : Controls.Add(CheckBox6)
        CheckBox7 = New CheckBox With {.Name = "CheckBox7", .Location = New Point(680, 208), .Size = New Size(20, 20)} : Controls.Add(CheckBox7)
        CheckBox8 = New CheckBox With {.Name = "CheckBox8", .Location = New Point(680, 236), .Size = New Size(20, 20)} : Controls.Add(CheckBox8)
        CheckBox9 = New CheckBox With {.Name = "CheckBox9", .Location = New Point(680, 264), .Size = New Size(20, 20)} : Controls.Add(CheckBox9)
        CheckBox10 = New CheckBox With {.Name = "CheckBox10", .Location = New Point(680, 292), .Size = New Size(20, 20)} : Controls.Add(CheckBox10)
        CheckBox11 = New CheckBox With {.Name = "CheckBox11", .Location = New Point(680, 320), .Size = New Size(20, 20)} : Controls.Add(CheckBox11)
        CheckBox12 = New CheckBox With {.Name = "CheckBox12", .Location = New Point(680, 348), .Size = New Size(20, 20)} : Controls.Add(CheckBox12)
        total_salary = NewTotal("total_salary", 0)
        total_hra = NewTotal("total_hra", 1)
        total_rentpaid = NewTotal("total_rentpaid", 2)
        total_exempted = NewTotal("total_exempted", 3)
        total_taxable = NewTotal("total_taxable", 4)
        Label19 = New Label With {.Name = "Label19", .Location = New Point(10, 420), .Size = New Size(300, 20)} : Controls.Add(Label19)
        Label20 = New Label With {.Name = "Label20", .Location = New Point(320, 420), .Size = New Size(300, 20)} : Controls.Add(Label20)
        Button1 = New Button With {.Name = "Button1", .Text = "Back", .Location = New Point(640, 410), .Size = New Size(93, 30)} : Controls.Add(Button1)
        Name = "HRA_Calculator"
        Text = "Income Tax"
        ClientSize = New Size(760, 455)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        KeyPreview = True
        PointAliases()
        StartPosition = FormStartPosition.CenterScreen
        ResumeLayout(False)
    End Sub

End Class
End Namespace
