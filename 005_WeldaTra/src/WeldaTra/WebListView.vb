' Turns a list view into a grid with one editable column by pairing it with an external
' WebTextBox. Assigning TextBox switches ConnectToTextBox on, which restyles both controls for
' full-row, single selection. After that each selection change runs ProcessTask, which places the
' box over the selected row's cell in EditableColumn and loads its text. Typing in the box writes
' back to that cell, and arrow keys at either end of the caret move the selection. InitListView
' builds an empty grid, and a balloon tooltip is hidden on Leave or MouseUp.
Namespace WeldaTra
Public Class WebListView
    ''' <summary>
    ''' Created with the control and replaceable through BaloonToolTip; _Leave calls HideBalloon on
    ''' whatever object it holds at that moment.
    ''' </summary>
    Dim Balloon As New CBalloonToolTip
    Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private WithEvents Ext_TextBox As WebTextBox
    <System.ComponentModel.Description("Usable External List View")> _
    <System.ComponentModel.Category("BrasaTia ListView")> _
    <System.ComponentModel.DefaultValue(False)> _
    Public Property TextBox() As WebTextBox
        Get
            Return Ext_TextBox
        End Get
        Set(ByVal Value As WebTextBox)
            ' Setting the box first matters: ConnectToTextBox then runs _Connect, which needs
            ' TextBox to be non-Nothing or it turns the connection off again.
            Ext_TextBox = Value
            If Value Is Nothing Then
                ConnectToTextBox = False
            Else
                ConnectToTextBox = True
            End If

        End Set
    End Property

    ''' <summary>
    ''' Connection flag read by the text-changed handler and ProcessTask; clearing it stops both
    ''' from acting, but any styling _Connect applied stays.
    ''' </summary>
    Dim em_conn As Boolean = 0
    <System.ComponentModel.DefaultValue(False)> _
    <System.ComponentModel.Description("Determines whether ListView Is To Be Used Or Not for Searching Purpose")> _
    <System.ComponentModel.Category("BrasaTia ListView")> _
    Public Property ConnectToTextBox() As Boolean
        Get
            Return em_conn
        End Get
        Set(ByVal Value As Boolean)
            em_conn = Value
            If Value Then
                _Connect()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Index used both into Columns, for the box's position and width, and into SubItems, for the
    ''' text; 0 is the item's own text in the first column.
    ''' </summary>
    Dim edit_colum As Integer = 0
    ''' <summary>
    ''' Guard set while ProcessTask loads a cell into the box, so the box's TextChanged handler does
    ''' not write that load back into the row.
    ''' </summary>
    Dim event_throw As Boolean = False

    <System.ComponentModel.DefaultValue(False)> _
    <System.ComponentModel.Description("Determines whether ListView Is To Be Used Or Not for Searching Purpose")> _
    <System.ComponentModel.Category("BrasaTia ListView")> _
    Public Property EditableColumn() As Integer
        Get
            Return edit_colum
        End Get
        Set(ByVal Value As Integer)
            edit_colum = Value
        End Set
    End Property

    Private Function _Connect()

        If TextBox Is Nothing Then
            em_conn = 0
        Else
            ' Removes the box border and sets details view, full-row selection, single selection,
            ' no grid lines and a selection that stays visible when focus moves to the box.
            TextBox.BorderStyle = BorderStyle.None
            View = View.Details
            FullRowSelect = 1
            MultiSelect = 0
            GridLines = 0
            HideSelection = 0
        End If
    End Function

    <System.ComponentModel.Description("Usable External Baloon ToolTip")> _
    <System.ComponentModel.Category("BrasaTia ToolTip")> _
    Public Property BaloonToolTip() As CBalloonToolTip
        Get
            Return Balloon
        End Get
        Set(ByVal Value As CBalloonToolTip)
            Balloon = Value
        End Set
    End Property


    Private Sub _Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Leave, Me.MouseUp
        Balloon.HideBalloon()
    End Sub


    Function InitListView(ByVal Row As Integer, ByVal Column As Integer)
        Items.Clear()
        Columns.Clear()
        Dim k As Integer
        '' add columns.
        For k = 0 To Column - 1
            ' Every column gets an empty header, a width of 60 and left alignment.
            Columns.Add("", 60, HorizontalAlignment.Left)
        Next


        For i As Integer = 0 To Row - 1


            Dim item As ListViewItem = Items.Add("")
            For k = 0 To Column - 1
                ' Each item already holds its own text as subitem 0, so InitListView(3, 2) gives 2
                ' columns and 3 rows of 3 subitems each.
                item.SubItems.Add("")
            Next
        Next

    End Function


    Private Function _GetCoordinates(ByVal Column As Integer) As Integer
        Dim Column_Coordinate As Integer = 0
        ' Sums the widths of the columns before the given index. Example: widths 60 and 80 with
        ' Column 2 give 140; a width that cannot be read is skipped and adds 0.
        For i As Integer = 0 To Column - 1
            Try
                Column_Coordinate += Columns.Item(i).Width
            Catch ex As Exception
            End Try

        Next i

        Return Column_Coordinate
    End Function

    Private Sub _TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ext_TextBox.TextChanged
        ' Writes only when the change came from the user and a connection exists; with no row
        ' selected the typing is kept only in the box.
        If event_throw = 0 AndAlso em_conn Then


            If (SelectedItems.Count > 0) Then
                SelectedItems(0).SubItems(Me.edit_colum).Text = Ext_TextBox.Text
            End If

        End If
    End Sub

    Private Sub _KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ext_TextBox.KeyUp
        ' Up moves only with the caret at the start; Right and
        ' Down only with it at the end. At the first or last row the index is out of range, the
        ' exception is caught, and nothing moves.
        If e.KeyCode = Keys.Up Then

            If Ext_TextBox.SelectionStart = 0 Then
                If (SelectedItems.Count > 0) Then
                    Dim index_item As Integer = SelectedItems(0).Index

                    Try

                        Items(index_item - 1).Selected = 1
                        ProcessTask()

                    Catch
                    End Try
                Else

                    Try
                        ' With nothing selected, Up picks the first row; Right or Down below picks
                        ' the last row.
                        Items(0).Selected = 1
                        ProcessTask()
                    Catch
                    End Try
                End If

            End If
            TextBox.Focus()
        End If

        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            If Ext_TextBox.SelectionStart = CType(Ext_TextBox, System.Windows.Forms.TextBox).Text.Length Then
                If (SelectedItems.Count > 0) Then
                    Dim index_item As Integer = SelectedItems(0).Index
                    Try
                        ' Selecting the row also raises SelectedIndexChanged, which runs
                        ' ProcessTask, so the explicit call repeats the same positioning.
                        Items(index_item + 1).Selected = 1
                        ProcessTask()
                    Catch

                    End Try

                Else
                    Try
                        Items(Items.Count - 1).Selected = 1
                        ProcessTask()
                    Catch

                    End Try
                End If


            End If
            TextBox.Focus()
        End If
    End Sub

    Function ProcessTask()
        Try
            If em_conn AndAlso SelectedItems.Count > 0 Then
                Dim selectedX As ListViewItem = SelectedItems(0)
                ' Uses the row's bounds within the list view and adds the list view's own Top and
                ' Left, so the box must share the list view's parent.
                TextBox.Top = selectedX.Bounds.Top + Me.Top + 3
                TextBox.Left = _GetCoordinates(Me.edit_colum) + Me.Left + 3
                TextBox.Width = Columns.Item(Me.edit_colum).Width
                ' The guard is raised only for the one Text assignment so that edits made
                ' afterwards reach the row again.
                event_throw = 1
                TextBox.Text = selectedX.SubItems(Me.edit_colum).Text
                event_throw = 0
                TextBox.Focus()

            End If
            ' Runs even when nothing is selected; any exception in this method, including one from
            ' a missing TextBox, is caught and dropped.
            TextBox.Focus()
        Catch ex As Exception

        End Try
    End Function
    Private Sub _MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectedIndexChanged
        ' Also fires when a selection is cleared; ProcessTask then skips the positioning and only
        ' moves focus to the box.
        ProcessTask()
    End Sub
End Class
End Namespace
