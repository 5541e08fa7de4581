' Designer part of frm_Links, which the first commit declares without an InitializeComponent: the
' plainest layout for the controls it declares (title label, tab control with three pages, the
' LabelNN fields in columns of twenty over the pages, in name order). The label texts are not in the project.
Namespace WeldaTra
Partial Public Class frm_Links

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebLabel3D1 = New WebLabel3D
        Me.tab_Links = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.SuspendLayout()
        Me.WebLabel3D1.Name = "WebLabel3D1"
        Me.WebLabel3D1.Caption = "Links"
        Me.WebLabel3D1.Location = New System.Drawing.Point(8, 4)
        Me.WebLabel3D1.Size = New System.Drawing.Size(200, 20)
        Me.tab_Links.Name = "tab_Links"
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage3.Name = "TabPage3"
        Me.tab_Links.Location = New System.Drawing.Point(8, 28)
        Me.tab_Links.Size = New System.Drawing.Size(560, 420)
        Me.tab_Links.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
        Dim pages As System.Windows.Forms.TabPage() = {Me.TabPage1, Me.TabPage2, Me.TabPage3}
        Dim fields As New List(Of System.Reflection.FieldInfo)
        For Each f As System.Reflection.FieldInfo In GetType(frm_Links).GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            If f.FieldType Is GetType(System.Windows.Forms.Label) AndAlso f.Name.StartsWith("_Label") Then fields.Add(f)
        Next
        fields.Sort(Function(a, b) CInt(a.Name.Substring(6)).CompareTo(CInt(b.Name.Substring(6))))
        ' Twenty labels to a column panel: ResizeControls records at most 20 children per container.
        Dim perPage As Integer = (fields.Count + 2) \ 3
        Dim column As System.Windows.Forms.Panel = Nothing
        For i As Integer = 0 To fields.Count - 1
            Dim j As Integer = i Mod perPage
            If j Mod 20 = 0 Then
                column = New System.Windows.Forms.Panel
                column.Name = "pnl_Links" & i
                column.Location = New System.Drawing.Point(4 + 180 * (j \ 20), 4)
                column.Size = New System.Drawing.Size(176, 380)
                pages(i \ perPage).Controls.Add(column)
            End If
            Dim lbl As New System.Windows.Forms.Label
            lbl.Name = fields(i).Name.Substring(1)
            lbl.AutoSize = True
            lbl.Location = New System.Drawing.Point(4, 4 + 18 * (j Mod 20))
            GetType(frm_Links).GetProperty(lbl.Name, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).SetValue(Me, lbl, Nothing)
            column.Controls.Add(lbl)
        Next
        Me.TabPage1.Text = "Links 1"
        Me.TabPage2.Text = "Links 2"
        Me.TabPage3.Text = "Links 3"
        Me.ClientSize = New System.Drawing.Size(576, 456)
        Me.Controls.Add(Me.WebLabel3D1)
        Me.Controls.Add(Me.tab_Links)
        Me.KeyPreview = True
        Me.Name = "frm_Links"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Links"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frm_Links_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _resizeControls.ReadPositions(Me)
        _resizeControls.SetPositions(Me)
    End Sub

    Private Sub frm_Links_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
