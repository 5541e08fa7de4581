' Paints a progress bar on a PictureBox: the filled width is proportional to where Value lies
' between Min and Max, shaded by two vertical gradients that meet at mid-height, so the top and
' bottom edges take SideColor and the middle takes MidColor. Every property setter, resize and
' style change invalidates the control, and Paint redraws entirely from the fields. Together, the
' Min and Max setters keep Min at zero or above and strictly below Max, and rejected values are
' dropped without an error.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace WeldaTra
Public Class Web3DProgressBar
    Inherits System.Windows.Forms.PictureBox

#Region " Web3DProgressBar Parameter private vars "
    Private mobjSideColor As System.Drawing.Color = System.Drawing.Color.Black
    Private mobjMidColor As System.Drawing.Color = System.Drawing.Color.White
    Private mobjMaxVal As Double = 100
    Private mobjMinVal As Double = 0
    Private mobjCurVal As Double = 0
#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub


#Region " Web3DProgressBar Parameters "

    <Description("Determines the Color of upper and lower sides of the Progress Bar"), _
    Category("Morgan's Modifications")> _
    Public Property SideColor() As System.Drawing.Color
        Get
            Return Me.mobjSideColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.mobjSideColor = Value
            Me.Invalidate()
        End Set
    End Property

    <Description("Determines the Color of middle of the Progress Bar"), _
    Category("Morgan's Modifications")> _
    Public Property MidColor() As System.Drawing.Color
        Get
            Return Me.mobjMidColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.mobjMidColor = Value
            Me.Invalidate()
        End Set
    End Property

    <Description("Maximum Value for Progress Bar"), _
    Category("Morgan's Modifications"), _
    DefaultValue(100)> _
    Public Property Max() As Double
        Get
            Return Me.mobjMaxVal
        End Get
        Set(ByVal Value As Double)
            If Value > 0 And Value > Me.mobjMinVal Then
                Me.mobjMaxVal = Value
                Me.Invalidate()
            End If
        End Set
    End Property

    <  _
    Description("Minimum Value for Progress Bar"), _
    DefaultValue(0), _
    Category("Morgan's Modifications")> _
    Public Property Min() As Double
        Get
            Return Me.mobjMinVal
        End Get
        Set(ByVal Value As Double)
            ' Min is accepted only when it is zero or more and below Max; with the Max rule, this
            ' keeps Max minus Min positive for the width division in Paint.
            If Value >= 0 And Value < Me.mobjMaxVal Then
                Me.mobjMinVal = Value
                Me.Invalidate()
            End If
        End Set
    End Property

    <Description("Current Value for Progress Bar"), _
    Category("Morgan's Modifications"), _
    DefaultValue(50)> _
    Public Property Value() As Double
        Get
            Return Me.mobjCurVal
        End Get
        Set(ByVal Value As Double)
            ' Out-of-range values are ignored silently: with Min 0 and Max 100, setting 150 leaves
            ' the previous value in place.
            If Me.mobjMaxVal >= Value And Me.mobjMinVal <= Value Then
                Me.mobjCurVal = Value
                Me.Invalidate()
            End If
        End Set
    End Property

#End Region


    Private Sub Web3DProgressBar_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' When Value equals Min the width is 0, and LinearGradientBrush rejects an empty
        ' rectangle; the Catch then leaves the bar unpainted instead of failing the paint.
        Try
            Dim iHeight As Integer = Me.Height

            ' Height is made odd and then reduced by the border: a 40-pixel borderless bar gives
            ' 39, and 39 / 2 rounds to 20 when stored as an Integer, so the two halves span rows 0
            ' to 19 and 20 to 39.
            If iHeight Mod 2 = 0 Then iHeight -= 1

            If Me.BorderStyle = BorderStyle.FixedSingle Then iHeight -= 1
            If Me.BorderStyle = BorderStyle.Fixed3D Then iHeight -= 2

            Dim delta As Integer = mobjMaxVal - mobjMinVal

            Dim actualWidth As Integer = Me.Width

            ' Example: Min 0, Max 200, Value 50 and Width 300 give 50 * 300 / 200 = 75 filled
            ' pixels.
            Dim width As Integer = (mobjCurVal - mobjMinVal) * actualWidth / delta

            Dim rect1 As New Rectangle(0, iHeight / 2, width, iHeight / 2)
            Dim lngbrush1 As New LinearGradientBrush(rect1, mobjMidColor, mobjSideColor, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(lngbrush1, rect1)

            Dim rect2 As New Rectangle(0, 0, width, iHeight / 2 + 1)
            Dim lngbrush2 As New LinearGradientBrush(rect2, mobjSideColor, mobjMidColor, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(lngbrush2, rect2)

        Catch
        End Try

    End Sub
    Private Sub Web3DProgressBar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Invalidate()
    End Sub

    Private Sub Web3DProgressBar_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.StyleChanged
        Me.Invalidate()
    End Sub


End Class
End Namespace
