Imports System.Reflection
Imports WeldaTra

''' <summary>
''' The calculator forms, opened directly as the main window after the licence would open
''' them, and worked through their own controls.
''' </summary>
Public Class CalcTests
    Private Shared Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Type(ByVal f As Form, ByVal name As String, ByVal text As String)
        Find(Of TextBox)(f, name).Text = text
    End Sub

    Private Shared Function Read(ByVal f As Form, ByVal name As String) As String
        Return Find(Of TextBox)(f, name).Text
    End Function

    ''' <summary>Runs answer on every open form while a modal dialog of the code under test waits.</summary>
    Private Shared Function WhileModal(ByVal answer As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   answer(f)
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Sub PressKey(ByVal f As Form, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {New KeyEventArgs(key)})
    End Sub

    ' HRA, rows 7 (metro) and 8 (not metro): rent below 10 % of basic leaves no exemption, and so
    ' does an empty rent box; the whole HRA received is taxable.
    <Fact>
    Public Sub HraMetroAndNonMetroMonthWithLowRentAndEmptyBox()
        Using f As New HRA_Calculator()
            f.Show()
            Type(f, "TextBox7", "20000")
            Type(f, "TextBox19", "8000")
            Type(f, "TextBox31", "1500")
            Find(Of CheckBox)(f, "CheckBox7").Checked = True
            Type(f, "TextBox8", "30000")
            Type(f, "TextBox20", "9000")
            Type(f, "TextBox32", "")
            Assert.False(Find(Of CheckBox)(f, "CheckBox8").Checked)
            Assert.Equal({"20000", "8000", "1500", "0", "8000"}, {Read(f, "TextBox7"), Read(f, "TextBox19"), Read(f, "TextBox31"), Read(f, "TextBox43"), Read(f, "TextBox55")})
            Assert.Equal({"30000", "9000", "", "0", "9000"}, {Read(f, "TextBox8"), Read(f, "TextBox20"), Read(f, "TextBox32"), Read(f, "TextBox44"), Read(f, "TextBox56")})
        End Using
    End Sub

    ' A value typed in a month is copied to the later months of its column; the totals add all
    ' twelve months.
    <Fact>
    Public Sub HraColumnTotals()
        Using f As New HRA_Calculator()
            f.Show()
            Type(f, "TextBox1", "1000")
            Type(f, "TextBox12", "5000")
            Type(f, "TextBox13", "400")
            Type(f, "TextBox25", "100")
            Assert.Equal("16000", Read(f, "total_salary"))
            Assert.Equal("4800", Read(f, "total_hra"))
            Assert.Equal("1200", Read(f, "total_rentpaid"))
            Assert.Equal("0", Read(f, "total_exempted"))
            Assert.Equal("4800", Read(f, "total_taxable"))
        End Using
    End Sub

    ' EMI: 100000 at 12 % a year (0.12, as the form reads it), 12 monthly instalments.
    <Fact>
    Public Sub EmiForALoan()
        Using f As New RateCalculatorForm()
            f.Show()
            Type(f, "TextBox1", "100000")
            Type(f, "TextBox2", "0.12")
            Type(f, "TextBox3", "12")
            Find(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
            Find(Of Button)(f, "Button1").PerformClick()
            Assert.Equal("8885", Read(f, "TextBox4"))
        End Using
    End Sub

    ' The keypad calculator the number boxes open: the caller's amount, an operator and a second
    ' number on the keypad, Enter returns the result to the caller.
    <Theory>
    <InlineData(200, "cPlus c1 c0", "210")>
    <InlineData(200, "cSub c5 c0", "150")>
    <InlineData(12, "cMul c2 cDot c5", "30.0")>
    <InlineData(7, "cDiv c2", "3.5")>
    <InlineData(200, "cPlus c1 c0 cPer", "220")>
    Public Sub KeypadCalculatorReturnsResultToCaller(ByVal start As Integer, ByVal keys As String, ByVal expected As String)
        Dim t As Timer = WhileModal(Sub(f)
                                        If TypeOf f IsNot frmCalculator Then Exit Sub
                                        t.Stop()
                                        For Each k As String In keys.Split(" "c)
                                            Find(Of Button)(f, k).PerformClick()
                                        Next
                                        PressKey(f, Windows.Forms.Keys.Enter)
                                    End Sub)
        Dim result As String = frmCalculator.dispalyCal("0"c, start, False)
        t.Dispose()
        Assert.Equal(expected, result)
    End Sub

    ' NSC, contractor: six shares of 1000 (1.5, 12, 13, 6, 4 and 1.5 %), their sum and sum + amount.
    <Fact>
    Public Sub NscSharesAndTheirSum()
        Using f As New ConversionForm()
            f.Show()
            Find(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
            Type(f, "TextBox1", "1000")
            Assert.Equal({"15", "120", "130", "60", "40", "15", "380", "1380"}, Enumerable.Range(2, 8).Select(Function(i) Read(f, "TextBox" & i)).ToArray())
        End Using
    End Sub

    ' Days to repay 1000 at 300 a period and 10 % per period (balances 800, 580, 338, 72, -221: five
    ' periods), and 1000 at 200 with no interest.
    <Theory>
    <InlineData("300", "10", "150")>
    <InlineData("200", "0", "150")>
    Public Sub DaysToRepay(ByVal instalment As String, ByVal rate As String, ByVal days As String)
        Using f As New Frm_GetNoInstallment()
            f.Show()
            Type(f, "txt_amount", "1000")
            Type(f, "txt_Instalment", instalment)
            Type(f, "txt_interestrate", rate)
            Find(Of Button)(f, "btn_get_of_instalment").PerformClick()
            Assert.Equal(days, Read(f, "txt_noofinstallment"))
        End Using
    End Sub

    ' VAT setting: choosing Micro VAT and its file records the package (the form opens with it
    ' chosen next time), copies the file into the program folder and leaves the package name in
    ' the upload folder.
    <Fact>
    Public Sub VatSettingStoresChosenPackageAndFile()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "calc-vat-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim vatFile As String = Path.Combine(dir, "MicroVAT.xls")
        File.WriteAllText(vatFile, "micro")
        Dim startup As String = Application.StartupPath
        Dim written() As String = {Path.Combine(startup, "VATSetting.txt"), Path.Combine(startup, "MicroVAT.xls")}
        Dim upload As String = Path.Combine(startup, "VATUpload")
        For Each w As String In written
            File.Delete(w)
        Next
        Try
            Using f As New frm_VAT_Setting()
                f.Show()
                Assert.False(Find(Of RadioButton)(f, "rdo_MVAT").Checked)
                Find(Of RadioButton)(f, "rdo_MVAT").Checked = True
                Dim t As Timer = WhileModal(Sub(d)
                                                If d Is f Then Exit Sub
                                                Dim name As Control = d.Controls.Cast(Of Control)().FirstOrDefault(Function(c) TypeOf c Is ComboBox AndAlso c.Text = "MicroVAT.xls")
                                                If name IsNot Nothing Then
                                                    name.Text = vatFile
                                                    d.Controls.Cast(Of Control)().OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                                Else
                                                    d.Close()
                                                End If
                                            End Sub)
                Find(Of Button)(f, "btn_ok").PerformClick()
                t.Dispose()
            End Using
            Using g As New frm_VAT_Setting()
                g.Show()
                Assert.True(Find(Of RadioButton)(g, "rdo_MVAT").Checked)
            End Using
            Assert.Equal("micro", File.ReadAllText(written(1)))
            Assert.Equal("MicroVAT", File.ReadAllText(Path.Combine(upload, "VATType.txt")).Trim())
        Finally
            For Each w As String In written
                File.Delete(w)
            Next
            If Directory.Exists(upload) Then Directory.Delete(upload, True)
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
