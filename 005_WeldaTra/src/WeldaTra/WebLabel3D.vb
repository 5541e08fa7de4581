' Draws a label's text with a stepped 3D depth effect, and can resize itself to fit that text.
' Each appearance setter stores its field and calls Invalidate, so all drawing happens in OnPaint.
' OnPaint picks a start origin and a per-step direction from the shadow alignment. It then draws
' the text in the label back colour, optionally fills the depth step by step in the 3D colour, and
' finishes with gradient lettering moved by the full depth. Caption and Text are kept in step
' through the Caption setter and the TextChanged handler, and a message hook can keep the TAB key
' from normal preprocessing.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Namespace WeldaTra
Public Class WebLabel3D
    ' default foreground colours
    Private m_3d_col1 As Color = Color.White
    Private m_3d_col2 As Color = Color.White
    Private m_gradientMode As LinearGradientMode = LinearGradientMode.Horizontal
    ' default background colour
    Private m_backgcol As Color = Me.BackColor
    ''' <summary>
    ''' Colour of the depth steps; OnPaint uses it only when Fill3D is True.
    ''' </summary>
    Private m_3d_picol As Color = Color.DimGray
    ' default depth
    Private m_3d_deepth As Int32 = 2
    ' TAB key is not suppressed by default
    Private m_isTAB As Boolean = False
    ''' <summary>
    ''' Read only by OnPaint, where True makes the control resize itself to the measured text plus
    ''' depth.
    ''' </summary>
    Private myAutoSize As Boolean = False
    Private m_fill3D As Boolean = False


#Region "USELESS DESIGNER STUFF"
    Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The WParam of every preprocessed message is compared with 9, the TAB key code, and the
    ''' result depends on DisableTab.
    ''' </summary>
    Public Overrides Function PreProcessMessage(ByRef msg As System.Windows.Forms.Message) As Boolean

        Dim keyCode As Int32 = msg.WParam.ToInt32()

        ' search for tab key!
        If keyCode = 9 Then
            ' Returning 0 (False) without calling the base skips the base preprocessing, where
            ' dialog keys such as TAB are turned into focus moves.
            If m_isTAB = True Then
                ' suppress tab key!
                Return 0
            Else
                ' allow tab key!
                Return MyBase.PreProcessMessage(msg)
            End If
        End If

        ' process any other button
        Return MyBase.PreProcessMessage(msg)
    End Function

    ' When DisableTab is True the TAB key is suppressed by this control
    <Category("BrasaTia Modifications"), _
     DefaultValue(False), _
     Description("Determines whether Control accepts TAB key")> _
    Public Property DisableTab() As Boolean
        Get
            Return m_isTAB
        End Get
        Set(ByVal Value As Boolean)
            m_isTAB = Value
        End Set
    End Property

    ''' <summary>
    ''' Text that OnPaint measures and draws; it is set by Caption and copied from Text in the
    ''' TextChanged handler, so either route keeps the two the same.
    ''' </summary>
    Private m_text As String = ""
    <Category("BrasaTia Modifications"), _
        Description("Determines the Caption of the Label")> _
  Public Property Caption() As String
        Get
            Return m_text
        End Get
        Set(ByVal Value As String)
            m_text = Value
            ' Assigning Text raises TextChanged, whose handler copies the same value back into
            ' m_text.
            Me.Text = Value
            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
        Description("Determines the Starting ForeColor of the Label")> _
 Public Property LabelForeColor1() As System.Drawing.Color
        Get
            Return m_3d_col1
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Both gradient colours feed a LinearGradientBrush that OnPaint builds anew on each
            ' paint over the whole client rectangle, so the gradient spans the control, not just
            ' the text.
            m_3d_col1 = Value
            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
     Description("Determines the Finishing ForeColor of the Label")> _
    Public Property LabelForeColor2() As System.Drawing.Color
        Get
            Return m_3d_col2
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_3d_col2 = Value
            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
         Description("Determines the BackColor of the Label")> _
        Public Property LabelBackColor() As System.Drawing.Color
        Get
            Return m_backgcol
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' This colour paints only the first text copy at the depth origin; the control surface
            ' itself is cleared with BackColor.
            m_backgcol = Value
            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
         Description("Determines the 3DColor of the Label")> _
        Public Property Label3DColor() As System.Drawing.Color
        ' sets deepth color 
        Get
            Return m_3d_picol
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_3d_picol = Value
            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
    Description("Determines the Gadient Direction of the Label")> _
    Public Property GradientMode() As LinearGradientMode

        Get
            Return Me.m_gradientMode
        End Get
        Set(ByVal Value As LinearGradientMode)
            Me.m_gradientMode = Value

            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
        Description("Determines the 3D Depth of the Label")> _
Public Property Depth_3D() As Int32
        Get
            Return m_3d_deepth
        End Get
        Set(ByVal Value As Int32)

            ' Sets how many one-pixel steps the lettering is moved from the origin and how many
            ' fill copies are drawn; at 0 or less the fill loop runs no times.
            m_3d_deepth = Value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Names the side on which the depth trails behind the lettering: OnPaint starts the first copy
    ''' on that side and moves the lettering away from it.
    ''' </summary>
    Public Enum ShadowAlign
        TopLeft
        TopMiddle
        TopRight
        CenterLeft
        CenterMiddle
        CenterRight
        BottomLeft
        BottomMiddle
        BottomRight
    End Enum
    Private e_ShadowAlign As ShadowAlign = ShadowAlign.TopLeft
    <Category("BrasaTia Modifications"), _
           Description("Determines the 3D Depth of the Label")> _
    Public Property Shadow_Alignment() As ShadowAlign
        Get
            Return e_ShadowAlign
        End Get
        Set(ByVal value As ShadowAlign)
            Me.e_ShadowAlign = value
            Me.Invalidate()
        End Set
    End Property


    ' Added 09jan08 
    <Category("BrasaTia Modifications"), _
        Description("Determines the AutoSize Property of the Control")> _
    Public Property AutoSize() As Boolean
        Get
            Return myAutoSize
        End Get
        Set(ByVal Value As Boolean)
            ' Only this field changes; the resizing itself happens on the next paint.
            myAutoSize = Value
            Me.Invalidate()
        End Set
    End Property

    <Category("BrasaTia Modifications"), _
        Description("Determines the AutoSize Property of the Control")> _
    Public Property Fill3D() As Boolean
        Get
            Return m_fill3D
        End Get
        Set(ByVal Value As Boolean)
            ' When True, the steps between origin and lettering are painted in Label3DColor,
            ' giving a solid depth instead of a single outline copy.
            m_fill3D = Value
            Me.Invalidate()
        End Set
    End Property

    ' fill3D added 161008
    ' allows 3d font to be filled with de backgrond color ( ensure better contrast against an image background)
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim o_Font As Font = Me.Font ' Drawing Font
        ' Width and height are held at 1 or more because LinearGradientBrush cannot be built over
        ' an empty rectangle.
        Dim rect As New Rectangle(0, 0, Math.Max(1, Me.Width), Math.Max(1, Me.Height))
        Dim backgBrush As New SolidBrush(m_backgcol) 'back color for filling the 3D effect
        Dim letteringBrush As New LinearGradientBrush(rect, m_3d_col1, m_3d_col2, m_gradientMode)


        'to define control Height and depth of the 3D effect
        Dim orig_x As Int32
        Dim orig_y As Int32

        ' calculating text size to set the size of the control
        Dim sizeF As SizeF = e.Graphics.MeasureString(m_text, o_Font)

        ' if property AutoSize is true, it is not possible to change the Height and the Width properties by the designer
        If (myAutoSize) Then

            ' ShadowAlign property fixes 
            Select Case (Me.Shadow_Alignment)

                ' bottom --------------------------------------------
                Case ShadowAlign.BottomLeft
                    ' Example: text measuring 50 by 13 with depth 2 gives 52 by 15, since the
                    ' shadow moves the lettering both ways; the Single sizes are rounded to whole
                    ' pixels when stored. A size change raises Resize, which invalidates, so one
                    ' more paint follows.
                    Me.Height = sizeF.Height + m_3d_deepth
                    Me.Width = sizeF.Width + m_3d_deepth
                    Exit Select
                Case ShadowAlign.BottomMiddle
                    Me.Height = sizeF.Height + m_3d_deepth
                    ' Middle cases move only vertically, so only the height gets the depth; the
                    ' Center cases below add it only to the width.
                    Me.Width = sizeF.Width
                    Exit Select
                Case ShadowAlign.BottomRight
                    Me.Height = sizeF.Height + m_3d_deepth
                    Me.Width = sizeF.Width + m_3d_deepth
                    Exit Select
                    ' center -------------------------------------------
                Case ShadowAlign.CenterLeft
                    Me.Height = sizeF.Height
                    Me.Width = sizeF.Width + m_3d_deepth
                    Exit Select
                Case ShadowAlign.CenterMiddle
                    Me.Height = sizeF.Height
                    Me.Width = sizeF.Width
                    Exit Select
                Case ShadowAlign.CenterRight
                    Me.Height = sizeF.Height
                    Me.Width = sizeF.Width + m_3d_deepth
                    Exit Select
                    ' top ---------------------------------------------           
                Case ShadowAlign.TopLeft
                    Me.Height = sizeF.Height + m_3d_deepth
                    Me.Width = sizeF.Width + m_3d_deepth
                    Exit Select
                Case ShadowAlign.TopMiddle
                    Me.Height = sizeF.Height + m_3d_deepth
                    Me.Width = sizeF.Width
                    Exit Select
                Case ShadowAlign.TopRight
                    Me.Height = sizeF.Height + m_3d_deepth
                    Me.Width = sizeF.Width + m_3d_deepth
                    Exit Select

            End Select

        End If

        ' text position 
        orig_x = 0
        orig_y = 0

        'get new positions
        Dim delta_x As Int32
        Dim delta_y As Int32


        ' define new origin and deltas based on the ShadowAlign property
        Select Case (Me.Shadow_Alignment)

            ' bottom --------------------------------------------
            Case ShadowAlign.BottomLeft

                ' The shadow side gets the origin and the deltas point away from it. Example
                ' BottomLeft, depth 2: first copy at (0,2), fill steps at (1,1) and (2,0),
                ' lettering at (2,0).
                orig_x = 0
                orig_y = m_3d_deepth

                delta_x = 1
                delta_y = -1

                Exit Select
            Case ShadowAlign.BottomMiddle

                orig_x = 0
                orig_y = m_3d_deepth

                delta_x = 0
                delta_y = -1

                Exit Select
            Case ShadowAlign.BottomRight

                ' Both offsets start at the depth and step back to zero, so with depth 2 the
                ' lettering lands at (0,0) and the depth trails down and to the right.
                orig_x = m_3d_deepth
                orig_y = m_3d_deepth

                delta_x = -1
                delta_y = -1

                Exit Select
                ' center -------------------------------------------
            Case ShadowAlign.CenterLeft

                orig_x = 0
                orig_y = 0

                delta_x = 1
                delta_y = 0

                Exit Select
            Case ShadowAlign.CenterMiddle

                ' Both deltas are 0, so every copy lands at (0,0) and no depth is visible.
                orig_x = 0
                orig_y = 0

                delta_x = 0
                delta_y = 0

                Exit Select
            Case ShadowAlign.CenterRight

                orig_x = m_3d_deepth
                orig_y = 0

                delta_x = -1
                delta_y = 0

                Exit Select
                ' top ---------------------------------------------           
            Case ShadowAlign.TopLeft

                orig_x = 0
                orig_y = 0

                delta_x = 1
                delta_y = 1

                Exit Select
            Case ShadowAlign.TopMiddle

                orig_x = 0
                orig_y = 0

                delta_x = 0
                delta_y = 1

                Exit Select
            Case ShadowAlign.TopRight

                orig_x = m_3d_deepth
                orig_y = 0

                delta_x = -1
                delta_y = 1

                Exit Select

        End Select


        ' clear background
        e.Graphics.Clear(Me.BackColor)
        'first, print the deepth in the background color

        backgBrush.Color = Me.m_backgcol

        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

        ' Drawn at the origin in LabelBackColor, this copy marks the far end of the depth even
        ' when Fill3D is off.
        e.Graphics.DrawString(m_text, o_Font, backgBrush, orig_x, orig_y)

        If (m_fill3D) Then
            backgBrush.Color = m_3d_picol
            'print and fill the background effect
            For onestep As Int32 = 1 To Me.m_3d_deepth

                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

                ' Step n sits at origin plus n times the delta; the last step matches the
                ' lettering position and is covered by it.
                e.Graphics.DrawString(m_text, o_Font, backgBrush, (orig_x + (delta_x * onestep)), (orig_y + (delta_y * onestep)))
            Next
        End If

        Dim aux As Boolean = Me.DesignMode

        'now, print the text to draw a depth bar in the '0' shadow default effect 
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

        ' Gradient lettering drawn last, at the full depth offset, so it lies on top of every
        ' earlier copy.
        e.Graphics.DrawString(m_text, o_Font, letteringBrush, (orig_x + (delta_x * m_3d_deepth)), (orig_y + (delta_y * m_3d_deepth)))

        ' Both brushes are created on each paint and released here; the font belongs to the
        ' control and is not disposed.
        letteringBrush.Dispose()
        backgBrush.Dispose()

    End Sub

    Private Sub _Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Repaints after any resize, including the ones OnPaint causes in AutoSize mode.
        Me.Invalidate()
    End Sub

    Private Sub __TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' Keeps m_text in step when Text is set directly rather than through Caption.
        m_text = Me.Text
    End Sub
#End Region

End Class
End Namespace
