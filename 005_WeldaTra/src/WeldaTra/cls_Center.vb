Imports Support

Namespace WeldaTra
''' <summary>
''' Resize ratios and the ListView sort set-up ShortListView.vb calls (missing from the first
''' commit). The ratios are those of the shared Global_Declartion (AppState.Initial).
''' </summary>
Public Module cls_Center
    ''' <summary>
    ''' Tag of controls that ResizeControls moves but does not stretch.
    ''' </summary>
    Public Const GRD As String = "GRD"

    Public Property PUB_RATIO_H() As Double
        Get
            Return Initial.GLB_HEIGHT_RATIO
        End Get
        Set(ByVal value As Double)
            Initial.GLB_HEIGHT_RATIO = value
        End Set
    End Property

    Public Property PUB_RATIO_W() As Double
        Get
            Return Initial.GLB_WIDTH_RATIO
        End Get
        Set(ByVal value As Double)
            Initial.GLB_WIDTH_RATIO = value
        End Set
    End Property

    Public Property WidthRatio() As Double
        Get
            Return Initial.MDLWidthRatio
        End Get
        Set(ByVal value As Double)
            Initial.MDLWidthRatio = value
        End Set
    End Property

    Public Sub SetOrder(ByVal lvs As ShortListView, ByVal t As ShortListView.ColumnDataType)
        lvs.SortDataType = t
    End Sub

    Public Sub SetColClic(ByVal lvs As ShortListView, ByVal col As Integer)
        lvs.SortColumn = col
    End Sub
End Module
End Namespace
