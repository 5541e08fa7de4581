Imports System.Drawing
Imports WeldaTra

' 005's own controls and helpers, through the real controls (run under Xvfb).
Public Class ControlsTests

    ' Exposes the protected event raisers the controls handle.
    Private Class KeyCombo
        Inherits WebComboBox
        Public Sub Press(ByVal e As KeyPressEventArgs)
            OnKeyPress(e)
        End Sub
    End Class

    Private Class PaintBar
        Inherits Web3DProgressBar
        Public Sub PaintOn(ByVal g As Graphics)
            OnPaint(New PaintEventArgs(g, ClientRectangle))
        End Sub
    End Class

    Private Class PaintLabel
        Inherits WebLabel3D
        Public Sub PaintOn(ByVal g As Graphics)
            OnPaint(New PaintEventArgs(g, ClientRectangle))
        End Sub
    End Class

    Private Class KeyButton
        Inherits WebButton
        Public Sub Down(ByVal e As KeyEventArgs)
            OnKeyDown(e)
        End Sub
    End Class

    Private Shared Function Bmp(ByVal w As Integer, ByVal h As Integer, ByVal back As Color) As Bitmap
        Dim b As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(b)
            g.Clear(back)
        End Using
        Return b
    End Function

    <Fact>
    Public Sub WebComboBox_EscapeClearsTheTypedSearchText()
        Using cb As New KeyCombo
            cb.Items.AddRange(New Object() {"Alpha", "Beta"})
            cb.Text = "Al"
            Dim e As New KeyPressEventArgs(Chr(27))
            cb.Press(e)
            Assert.True(e.Handled)
            Assert.Equal("", cb.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WebListView_InitListViewBuildsTheBlankGrid()
        Using lv As New WebListView
            lv.InitListView(3, 2)
            Assert.Equal(2, lv.Columns.Count)
            Assert.Equal(3, lv.Items.Count)
            Assert.Equal(3, lv.Items(2).SubItems.Count)
            Assert.Equal(60, lv.Columns(1).Width)
        End Using
    End Sub

    <Fact>
    Public Sub ShortListView_SortsByTheChosenColumn()
        Using lv As New ListView
            lv.Columns.Add("Name") : lv.Columns.Add("Date")
            lv.Items.Add("b").SubItems.Add("05/01/2020")
            lv.Items.Add("a").SubItems.Add("31/12/2019")
            lv.Items.Add("c").SubItems.Add("01/02/2021")
            Dim h As IntPtr = lv.Handle
            Dim sorter As New ShortListView
            sorter.SetProperty(lv)
            sorter.SortColumn = 0
            sorter.SortDataType = ShortListView.ColumnDataType.LCString
            sorter.Order = SortOrder.Descending
            lv.ListViewItemSorter = sorter
            lv.Sort()
            Assert.Equal(New String() {"c", "b", "a"}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            ' dd/mm/yyyy column: compared as yyyymmdd
            sorter.SortColumn = 1
            sorter.SortDataType = ShortListView.ColumnDataType.LCDate
            sorter.Order = SortOrder.Ascending
            lv.Sort()
            Assert.Equal(New String() {"a", "b", "c"}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ResizeControls_ScalesDesignPositionsOnce()
        Using frm As New Form
            Dim btn As New Button With {.Name = "btn", .Left = 100, .Top = 50, .Width = 80, .Height = 20}
            Dim grid As New ListView With {.Name = "grid", .Left = 200, .Top = 100, .Width = 300, .Height = 200, .Tag = cls_Center.GRD}
            frm.Controls.AddRange(New Control() {btn, grid})
            Dim rc As New ResizeControls
            rc.WidthRatio = 1.5 : rc.HeightRatio = 2
            rc.ReadPositions(frm)
            rc.SetPositions(frm)
            Assert.Equal(New Rectangle(150, 100, 120, 40), btn.Bounds)
            ' tagged GRD: moved, size kept
            Assert.Equal(New Rectangle(300, 200, 300, 200), grid.Bounds)
            ' a second call does not scale the scaled layout again
            rc.SetPositions(frm)
            Assert.Equal(New Rectangle(150, 100, 120, 40), btn.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub CheckPanel_ValueFollowsTheCheckBox()
        Using cp As New CheckPanel
            Dim box = CType(cp.Controls("CheckBox"), CheckBox)
            Dim raised As Integer = 0
            AddHandler cp.CheckStateChanged, Sub(s, e) raised += 1
            cp.Value = True
            Assert.True(box.Checked)
            ' a click on the box changes its CheckState
            box.CheckState = CheckState.Unchecked
            Assert.False(cp.Value)
            Assert.Equal(1, raised)
            cp.Size = New Size(50, 30)
            Assert.Equal(New Rectangle(0, 0, 50, 30), cp.Controls("Panel").Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub Web3DProgressBar_PaintsValueShareOfTheWidth()
        Using bar As New PaintBar With {.Size = New Size(200, 21), .BorderStyle = BorderStyle.None}
            bar.SideColor = Color.Blue : bar.MidColor = Color.Blue
            bar.Value = 25
            bar.Value = 150 ' outside Min..Max: ignored
            Assert.Equal(25.0, bar.Value)
            Using b = Bmp(200, 21, Color.White), g = Graphics.FromImage(b)
                bar.PaintOn(g)
                ' 25 of 100 of 200 px = 50 px wide, upper and lower half
                Assert.Equal(Color.Blue.ToArgb(), b.GetPixel(10, 2).ToArgb())
                Assert.Equal(Color.Blue.ToArgb(), b.GetPixel(10, 17).ToArgb())
                Assert.Equal(Color.White.ToArgb(), b.GetPixel(60, 2).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub WebLabel3D_DrawsTheCaptionInItsColours()
        Using lbl As New PaintLabel With {.Size = New Size(200, 40), .Font = New Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold)}
            lbl.Caption = "WWW"
            lbl.LabelForeColor1 = Color.Red : lbl.LabelForeColor2 = Color.Red
            lbl.LabelBackColor = Color.Red : lbl.Label3DColor = Color.Red
            Assert.Equal("WWW", lbl.Text)
            Using b = Bmp(200, 40, Color.White), g = Graphics.FromImage(b)
                lbl.PaintOn(g)
                Dim red As Integer = 0
                For x As Integer = 0 To 199 Step 2
                    For y As Integer = 0 To 39 Step 2
                        If b.GetPixel(x, y).R > 200 AndAlso b.GetPixel(x, y).G < 80 Then red += 1
                    Next
                Next
                Assert.True(red > 20, "caption pixels painted: " & red)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub WebButton_ArrowKeysMoveFocusInsteadOfActing()
        Using btn As New KeyButton
            For Each k As Keys In New Keys() {Keys.Right, Keys.Left}
                Dim e As New KeyEventArgs(k)
                btn.Down(e)
                Assert.True(e.Handled)
            Next
            Dim other As New KeyEventArgs(Keys.A)
            btn.Down(other)
            Assert.False(other.Handled)
        End Using
    End Sub

    <Fact>
    Public Sub WebString_ConvertsCaseByTheChosenRule()
        Dim ws As New WebString
        Assert.Equal("HELLO WORLD", ws.ConvertCase("hello world", WebString.StringCase.UpperCase))
        Assert.Equal("hello world", ws.ConvertCase("Hello World", WebString.StringCase.LowerCase))
        Assert.Equal("Hello World", ws.ConvertCase("hello wORLD", WebString.StringCase.ProperCase))
        Assert.Equal("hello wORLD", ws.ConvertCase("hello wORLD", WebString.StringCase.Normal))
        Assert.Equal("12+3 kg", ws.ConvertCase("12+3 kg", WebString.StringCase.IgnoreSymbols))
        Support.AppState.CurrentTerminal.ServerMode = True
        Try
            Assert.Equal("hello", ws.ConvertCase("hello", WebString.StringCase.UpperCase))
        Finally
            Support.AppState.CurrentTerminal.ServerMode = False
        End Try
    End Sub

    <Fact>
    Public Sub Theme_AppliesThePaletteToAForm()
        Using frm As New Form
            Dim lbl As New Label
            Dim btn As New Button
            Dim kept As New Button With {.Tag = "D", .BackColor = Color.Lime}
            Dim cb As New WebComboBox With {.BackColor = Color.Red}
            Dim grp As New GroupBox
            Dim inner As New Label
            grp.Controls.Add(inner)
            frm.Controls.AddRange(New Control() {lbl, btn, kept, cb, grp})
            Dim th As New Theme
            th.ApplyThemeToForm(frm, Theme.ThemeOptions.Gold)
            Assert.Equal(Color.FromArgb(254, 252, 245).ToArgb(), frm.BackColor.ToArgb())
            Assert.Equal(Color.FromArgb(254, 208, 180).ToArgb(), btn.BackColor.ToArgb())
            Assert.Equal(Color.FromArgb(125, 101, 29).ToArgb(), lbl.ForeColor.ToArgb())
            Assert.Equal(Color.FromArgb(125, 101, 29).ToArgb(), inner.ForeColor.ToArgb())
            Assert.Equal(Color.White.ToArgb(), cb.BackColor.ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), kept.BackColor.ToArgb())
        End Using
    End Sub
End Class
