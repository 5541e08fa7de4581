' Scales a form's controls from an 800 by 600 design to the primary screen, and sorts ListView
' rows by a chosen column. A ResizeControls instance works out the width and height ratios when it
' is built and passes them to cls_Center. ReadPositions then copies each control's design bounds
' into a tree of Positions. SetPositions writes those bounds back multiplied by the ratios,
' matching controls by Name. Each pass runs at most once per instance, and SetPositions changes
' nothing until ReadPositions has filled Items. ShortListView is an IComparer whose column,
' direction and value type are set through its properties before a ListView uses it.
Namespace WeldaTra

Public Class ResizeControls

    ''' <summary>
    ''' Top-level entries have 40 slots (0 to 39), and ItemsCount is how many of them ReadPositions
    ''' filled.
    ''' </summary>
    Public Items(39) As Positions
    Public ItemsCount As Integer = 0
    Public ScreenWidth As Integer
    Public ScreenHeight As Integer
    Public WidthRatio As Double
    Public HeightRatio As Double

    ''' <summary>
    ''' Colon-separated names of the controls visited by the read and set passes, with each nested
    ''' level indented by two more spaces, for example "pnlMain:  btnOk:".
    ''' </summary>
    Public ReadLog As String = ""
    Public SetLog As String = ""
    ''' <summary>
    ''' These flags make ReadPositions and SetPositions run at most once per instance, so bounds are
    ''' never scaled twice.
    ''' </summary>
    Private _readDone As Boolean = False
    Private _setDone As Boolean = False

    Public Sub New()
        ' If reading the screen fails, the ratios stay at 0 and nothing is reported.
        Try
            ScreenWidth = Screen.PrimaryScreen.Bounds.Width
            ScreenHeight = Screen.PrimaryScreen.Bounds.Height

            ' Ratios are measured against an 800 by 600 design: on a 1024 by 768 screen both are
            ' 1.28, and on 1920 by 1080 WidthRatio is 2.4 and HeightRatio is 1.8.
            HeightRatio = ScreenHeight / 600R
            WidthRatio = ScreenWidth / 800R
            cls_Center.PUB_RATIO_H = HeightRatio
            cls_Center.PUB_RATIO_W = WidthRatio

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the bounds of one container's children into Frm.SubItems and recurses into nested
    ''' containers, adding two spaces of log indent per level. SubItemCount is updated after each
    ''' child, so it equals the slots filled; with 20 slots, a container can record at most 20
    ''' children.
    ''' </summary>
    Private Function ReadKids(ByRef frmName As Control, ByRef Frm As Positions, ByVal levels As String) As Object

        Dim i As Integer = 0

        For Each ctl As Control In frmName.Controls
            If (Not TypeOf ctl Is Form) Then
                Frm.SubItems(i) = New Positions

                Frm.SubItems(i).Name = ctl.Name
                ReadLog = ReadLog & levels & ctl.Name & ":"
                Frm.SubItems(i).Left = ctl.Left
                Frm.SubItems(i).Top = ctl.Top
                Frm.SubItems(i).Height = ctl.Height
                Frm.SubItems(i).Width = ctl.Width
                ' Only these five container types are descended into, and SetKids uses the same
                ' list so that the read and set trees line up.
                If TypeOf ctl Is Panel Or TypeOf ctl Is PictureBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is TabControl Or TypeOf ctl Is TabPage Then
                    ReadKids(ctl, Frm.SubItems(i), levels & "  ")
                End If
                i += 1
                Frm.SubItemCount = i
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' For each recorded child, in recorded order, scans the container's current children and
    ''' applies the scaled bounds to every control whose Name matches; controls that were not
    ''' recorded are left unchanged. Unlike SetPositions, nested controls are resized even when
    ''' tagged cls_Center.GRD.
    ''' </summary>
    Private Function SetKids(ByRef frmName As Control, ByRef Frm As Positions, ByVal levels As String) As Object
        Dim i As Integer
        If ItemsCount = 0 Then Exit Function

        For i = 0 To (Frm.SubItemCount - 1) Step 1
            For Each ctl As Control In frmName.Controls
                If (Not TypeOf ctl Is Form) Then
                    If ctl.Name = Frm.SubItems(i).Name Then
                        SetLog = SetLog & levels & ctl.Name & ":"
                        ' Each Integer bound times a Double ratio is rounded back to Integer on
                        ' assignment; for example, Left 100 at ratio 1.28 becomes 128.
                        ctl.Left = Frm.SubItems(i).Left * WidthRatio
                        ctl.Width = Frm.SubItems(i).Width * WidthRatio
                        ctl.Top = Frm.SubItems(i).Top * HeightRatio
                        ctl.Height = Frm.SubItems(i).Height * HeightRatio


                        ' Panel, PictureBox, GroupBox, TabControl and TabPage children are recursed into here.
                        If TypeOf ctl Is Panel Or TypeOf ctl Is PictureBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is TabControl Or TypeOf ctl Is TabPage Then
                            SetKids(ctl, Frm.SubItems(i), levels & "  ")
                        End If
                    End If
                End If
            Next

        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Take this snapshot while the form is still at its design size, because SetPositions scales
    ''' these stored values and not the controls' current bounds.
    ''' </summary>
    Public Function ReadPositions(ByRef frmName As Form) As Object
        If _readDone = True Then Exit Function


        Dim i As Integer = 0

        For Each ctl As Control In frmName.Controls
            If (Not TypeOf ctl Is Form) Then
                ' Items has 40 slots, so at most 40 top-level controls can be recorded.
                Items(i) = New Positions

                Items(i).Name = ctl.Name
                ReadLog = ReadLog & ctl.Name & ":"
                Items(i).Left = ctl.Left
                Items(i).Top = ctl.Top
                Items(i).Height = ctl.Height
                Items(i).Width = ctl.Width

                If TypeOf ctl Is Panel Or TypeOf ctl Is PictureBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is TabControl Or TypeOf ctl Is TabPage Then
                    ReadKids(ctl, Items(i), "  ")
                End If

                i += 1
                ItemsCount = i
            End If
        Next
        _readDone = True
    End Function

    ''' <summary>
    ''' Must follow ReadPositions, since it returns without changes while ItemsCount is 0. Matching
    ''' is by Name, so a stored entry is applied to every control that shares that name, and a
    ''' control renamed or added since the read is left alone.
    ''' </summary>
    Public Function SetPositions(ByRef frmName As Form) As Object

        If _setDone = True Then Exit Function
        Dim i As Integer

        If ItemsCount = 0 Then Exit Function

        For i = 0 To (ItemsCount - 1) Step 1
            For Each ctl As Control In frmName.Controls
                If (Not TypeOf ctl Is Form) Then
                    If ctl.Name = Items(i).Name Then
                        SetLog = SetLog & ctl.Name & ":"
                        ctl.Left = Items(i).Left * WidthRatio
                        ctl.Top = Items(i).Top * HeightRatio
                        ' Controls whose Tag equals cls_Center.GRD keep their size and are only
                        ' moved.
                        If ctl.Tag <> cls_Center.GRD Then
                            ctl.Width = Items(i).Width * WidthRatio
                            ctl.Height = Items(i).Height * HeightRatio
                        End If
                        If TypeOf ctl Is Panel Or TypeOf ctl Is PictureBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is TabControl Or TypeOf ctl Is TabPage Then
                            SetKids(ctl, Items(i), "  ")
                        End If
                        ' cls_Center.WidthRatio is set only when at least one top-level control
                        ' matched.
                        cls_Center.WidthRatio = WidthRatio
                    End If
                End If
            Next
        Next
        _setDone = True
    End Function
End Class

''' <summary>
''' Each node of the saved layout holds one control's design bounds plus up to 20 recorded children
''' in SubItems, of which SubItemCount are filled.
''' </summary>
Public Class Positions
    Public Name As String
    Public Left As Integer
    Public Top As Integer
    Public Width As Integer
    Public Height As Integer

    Public SubItems(19) As Positions
    Public SubItemCount As Integer = 0
End Class

''' <summary>
''' Orders ListViewItem rows by the text of subitem SortColumn, read as a string, a whole number or
''' a day-month-year date according to SortDataType.
''' </summary>
Public Class ShortListView
    Implements IComparer

    Private col As Integer = 0
    Private oSortOrder As SortOrder = SortOrder.None
    Private oCompare As New CaseInsensitiveComparer()
    ''' <summary>
    ''' Held as an Integer that defaults to 0, which is LCInteger, so rows sort numerically unless
    ''' SortDataType is set.
    ''' </summary>
    Private oSortDataType As Integer

    Enum ColumnDataType As Integer
        LCInteger = 0
        LCDate = 1
        LCString = 2
    End Enum

    ''' <summary>
    ''' Returns a positive value when x goes after y. With Order set to None, the string case
    ''' returns 0 and the other cases leave the result at its default 0, so every pair compares as
    ''' equal.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim tempOrder As Integer

        Dim itemX As ListViewItem = CType(x, ListViewItem)
        Dim itemY As ListViewItem = CType(y, ListViewItem)
        Dim vstr1 As String
        Dim vstr2 As String
        Dim datX As Double
        Dim datY As Double

        Select Case oSortDataType
            Case ColumnDataType.LCString
                ' CaseInsensitiveComparer ignores letter case, and descending order simply negates
                ' its result.
                tempOrder = oCompare.Compare(itemX.SubItems(col).Text, itemY.SubItems(col).Text)
                If oSortOrder = SortOrder.Ascending Then
                    Compare = tempOrder
                ElseIf oSortOrder = SortOrder.Descending Then
                    Compare = -tempOrder
                Else
                    Compare = 0
                End If
            Case ColumnDataType.LCInteger
                ' Both texts must convert with CInt: empty or non-numeric text throws
                ' InvalidCastException, and decimal text is rounded to a whole number.
                vstr1 = itemX.SubItems(col).Text
                vstr2 = itemY.SubItems(col).Text
                If oSortOrder = SortOrder.Ascending Then
                    If CInt(vstr1) > CInt(vstr2) Then
                        Compare = 1
                    ElseIf CInt(vstr1) < CInt(vstr2) Then
                        Compare = -1
                    Else
                        Compare = 0
                    End If
                ElseIf oSortOrder = SortOrder.Descending Then
                    If CInt(vstr1) < CInt(vstr2) Then
                        Compare = 1
                    ElseIf CInt(vstr1) > CInt(vstr2) Then
                        Compare = -1
                    Else
                        Compare = 0
                    End If
                End If

            Case ColumnDataType.LCDate
                ' Rebuilds text laid out as dd?MM?yyyy into the number yyyyMMdd, taking the last
                ' four characters, then characters 4 and 5, then the first two, so numeric order
                ' matches date order. Text in any other layout gives a meaningless key, and Val
                ' returns 0 when there are no leading digits.
                datX = Val(Right(itemX.SubItems(col).Text, 4) & Mid(itemX.SubItems(col).Text, 4, 2) & Left(itemX.SubItems(col).Text, 2))
                datY = Val(Right(itemY.SubItems(col).Text, 4) & Mid(itemY.SubItems(col).Text, 4, 2) & Left(itemY.SubItems(col).Text, 2))
                If oSortOrder = SortOrder.Ascending Then
                    If CInt(datX) > CInt(datY) Then
                        Compare = 1
                    ElseIf CInt(datX) < CInt(datY) Then
                        Compare = -1
                    Else
                        Compare = 0
                    End If
                ElseIf oSortOrder = SortOrder.Descending Then
                    If CInt(datX) < CInt(datY) Then
                        Compare = 1
                    ElseIf CInt(datX) > CInt(datY) Then
                        Compare = -1
                    Else
                        Compare = 0
                    End If
                End If


        End Select


    End Function ' Compare

    Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            col = Value
        End Set
        Get
            Return col
        End Get
    End Property ' SortColumn

    Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            oSortOrder = Value
        End Set
        Get
            Return oSortOrder
        End Get
    End Property ' Order

    Property SortDataType() As ColumnDataType
        Set(ByVal Value As ColumnDataType)
            oSortDataType = Value
        End Set
        Get
            Return oSortDataType
        End Get
    End Property

    ''' <summary>
    ''' Prepares a ListView for column sorting: details view, clickable headers, reorderable columns
    ''' and no label editing.
    ''' </summary>
    Sub SetProperty(ByRef lv As ListView)
        lv.View = View.Details
        lv.AllowColumnReorder = True
        lv.HeaderStyle = ColumnHeaderStyle.Clickable
        lv.LabelEdit = False
    End Sub

    ''' <summary>
    ''' Acts on the passed comparer rather than this instance, handing it to cls_Center with
    ''' LCInteger and column 0.
    ''' </summary>
    Sub SetTypeOrderColumn(ByRef LVS As ShortListView)
        cls_Center.SetOrder(LVS, ShortListView.ColumnDataType.LCInteger)
        cls_Center.SetColClic(LVS, 0)
    End Sub

End Class
End Namespace
