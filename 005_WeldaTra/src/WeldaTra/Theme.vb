' Applies colour themes to Windows Forms controls and paints gradient, tab and hexagon-pattern
' backgrounds. BreakTheme turns a ThemeOptions value into six palette colours returned through
' ByRef arguments. ApplyThemeToForm, ApplyThemeToSingleGroup, DrawTab, GetColorFromTheme and
' LoadBackground_MDI each get their palette from BreakTheme and then pass the colours down.
' ApplyThemeToForm walks a form's direct children and sends containers to ApplyThemeToGroup. It
' dispatches the other controls by type to control-specific methods, with ApplyThemeToControl as
' the catch-all. A Tag of "D" on a control makes most of these methods leave its colours alone.
Imports System.Drawing.Drawing2D, System.Drawing.Text
Imports Support

Namespace WeldaTra
Public Class Theme
    ''' <summary>
    ''' Paints a two-colour linear gradient into a new bitmap and sets it as the control's
    ''' background. The bitmap has the size the control has at call time, so it does not follow
    ''' later resizes. The bitmap stays with the control, so only the brush and the Graphics are
    ''' disposed here. A zero width or height makes the Bitmap constructor throw ArgumentException.
    ''' </summary>
    Public Function ApplyGradient(ByRef ControlName As Control, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Mode As Drawing2D.LinearGradientMode)
        Dim Theimage As Bitmap = New Bitmap(ControlName.Width, ControlName.Height)
        Dim GR As Graphics = Graphics.FromImage(Theimage)
        Dim rect As Rectangle = New Rectangle(0, 0, ControlName.Width, ControlName.Height)
        Dim lgbrsh As LinearGradientBrush = New Drawing2D.LinearGradientBrush(rect, Color1, Color2, Mode)

        GR.FillRectangle(lgbrsh, rect)
        lgbrsh.Dispose()
        GR.Dispose()
        ControlName.BackgroundImage = Theimage

    End Function

    ''' <summary>
    ''' Same steps as ApplyGradient, typed for a Form. Form.Width and Height are the outer window
    ''' size, so the bitmap covers the whole window size rather than only the client area.
    ''' </summary>
    Public Function ApplyGradientToForm(ByRef ControlName As Form, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Mode As Drawing2D.LinearGradientMode)

        Dim Theimage As Bitmap = New Bitmap(ControlName.Width, ControlName.Height)
        Dim GR As Graphics = Graphics.FromImage(Theimage)

        Dim rect As Rectangle = New Rectangle(0, 0, ControlName.Width, ControlName.Height)
        Dim lgbrsh As LinearGradientBrush = New Drawing2D.LinearGradientBrush(rect, Color1, Color2, Mode)

        GR.FillRectangle(lgbrsh, rect)
        lgbrsh.Dispose()
        GR.Dispose()
        ControlName.BackgroundImage = Theimage
    End Function

    ''' <summary>
    ''' Catch-all styler that colours one control by its runtime type. It leaves the control
    ''' untouched when its Tag is "D" or when its type matches no branch, for example a Panel or
    ''' GroupBox. Branches are tested top to bottom, so a type matching two of them gets only the
    ''' first. Child controls are not visited.
    ''' </summary>
    Public Function ApplyThemeToControl(ByRef CTL As Control, ByVal DarkestColor As System.Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)

        If CTL.Tag <> "D" Then

            If TypeOf CTL Is TextBox Then

                CTL.BackColor = System.Drawing.Color.White

            ElseIf TypeOf CTL Is WebLabel3D Then
                CTL.BackColor = LightestColor

            ElseIf TypeOf CTL Is TabPage Then
                ' TabPage derives from Panel, so ApplyThemeToGroup first makes a page transparent
                ' and then this branch replaces that with LightestColor.
                CTL.BackColor = LightestColor

            ElseIf TypeOf CTL Is Label Or TypeOf CTL Is RadioButton Or TypeOf CTL Is CheckBox Then
                If CTL.Tag <> "D" Then
                    CTL.ForeColor = DarkestColor
                    CTL.BackColor = System.Drawing.Color.Transparent
                End If

            ElseIf TypeOf CTL Is Button Then
                CTL.BackColor = HL
                CTL.ForeColor = DarkestColor
            ElseIf TypeOf CTL Is ComboBox Or TypeOf CTL Is CheckedListBox Or TypeOf CTL Is ListBox Or TypeOf CTL Is TreeView Then
                CTL.BackColor = Color.White
                CTL.ForeColor = DarkestColor

            End If

        End If
    End Function

    ''' <summary>
    ''' Only the tab strip's own colours are set; its pages are not visited here. A TabControl that
    ''' is a direct child of a form goes through ApplyThemeToGroup instead, and its pages are themed
    ''' there.
    ''' </summary>
    Public Function ApplyThemeToTabControl(ByRef CTL As TabControl, ByVal DarkestColor As Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)
        If CTL.Tag <> "D" Then
            CTL.ForeColor = DarkestColor

            CTL.BackColor = Color.White

        End If
    End Function
    ''' <summary>
    ''' The two Tag checks are independent: "D" skips the colour settings and "N" skips the
    ''' text-case setting, so a box can keep one and still receive the other.
    ''' </summary>
    Public Function ApplyThemeToWebTextBox(ByRef CTL As WebTextBox, ByVal DarkestColor As Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)
        'Control Specific Properties

        If CTL.Tag <> "D" Then


            CTL.BackColor = Color.White


            CTL.SuggestionBackColor = Color.White

            CTL.SuggestionBorderColor = Color.Black

            CTL.SuggestionControlBackColor = Color.White

            CTL.SuggestionForeColor = DarkestColor
        End If
        ' With a Tag of "N" the box keeps whatever StringFormat it already has.
        If CTL.Tag <> "N" Then

            ' Proper case is used only when the text case setting equals "Value". Any other value sets
            ' Normal, which leaves typed text as entered.
            If Initial.glb_Comp_TextCase = "Value" Then

                CTL.StringFormat = WeldaTra.WebString.StringCase.ProperCase

            Else


                CTL.StringFormat = WeldaTra.WebString.StringCase.Normal


            End If


        End If


    End Function
    ''' <summary>
    ''' Applies the same colours as ApplyThemeToWebTextBox, but no text-case setting is applied to
    ''' combo boxes.
    ''' </summary>
    Public Function ApplyThemeToWebComboBox(ByRef CTL As WebComboBox, ByVal DarkestColor As Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)
        'Control Specific Properties


        If CTL.Tag <> "D" Then

            CTL.BackColor = Color.White


            CTL.SuggestionBackColor = Color.White

            CTL.SuggestionBorderColor = Color.Black

            CTL.SuggestionControlBackColor = Color.White

            CTL.SuggestionForeColor = DarkestColor
        End If
    End Function
    ''' <summary>
    ''' The drop-down calendar gets HL as its month background and DarkestColor for its title bar.
    ''' Days shown from the neighbouring months use LightestColor.
    ''' </summary>
    Public Function ApplyThemeToDTP(ByRef CTL As DateTimePicker, ByVal DarkestColor As Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)
        'Control Specific Properties
        If CTL.Tag <> "D" Then
            CTL.CalendarMonthBackground = HL

            CTL.CalendarForeColor = DarkestColor

            CTL.ForeColor = DarkestColor

            CTL.CalendarTitleBackColor = DarkestColor
            CTL.CalendarTrailingForeColor = LightestColor
        End If
    End Function
    Public Function ApplyThemeToListView(ByRef CTL As ListView, ByVal DarkestColor As Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)
        'Control Specific Properties
        If CTL.Tag <> "D" Then
            CTL.ForeColor = DarkestColor
            CTL.BackColor = Color.White

        End If
    End Function
    ''' <summary>
    ''' Themes one container and its direct children without going through a form. It resolves the
    ''' palette and gives the container LightestColor unless it is tagged "D". It then passes the
    ''' container to ApplyThemeToGroup for its children.
    ''' </summary>
    Public Function ApplyThemeToSingleGroup(ByRef GroupName As Control, ByVal ThemeName As ThemeOptions)
        Dim DarkestColor As System.Drawing.Color, DarkColor As System.Drawing.Color, MediumColor As System.Drawing.Color, LightColor As System.Drawing.Color, LightestColor As System.Drawing.Color, HighLightColor As System.Drawing.Color

        Me.BreakTheme(ThemeName, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
        If GroupName.Tag <> "D" Then
            GroupName.BackColor = LightestColor
        End If
        Me.ApplyThemeToGroup(GroupName, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)

    End Function
    ''' <summary>
    ''' Visits only the direct children of Group. A container found here is made transparent with
    ''' DarkestColor text and then passed to ApplyThemeToControl, which does not descend. Controls
    ''' two levels below Group are therefore not themed. For example, a text box inside a panel
    ''' inside a group box on a form is left as it is.
    ''' </summary>
    Public Function ApplyThemeToGroup(ByRef Group As Control, ByVal DarkestColor As Drawing.Color, ByVal DarkColor As Drawing.Color, ByVal MediumColor As Drawing.Color, ByVal LightColor As Drawing.Color, ByVal LightestColor As Drawing.Color, ByVal HL As Drawing.Color)

        Dim ctl As Control
        For Each ctl In Group.Controls
            ' This branch checks for a "D" tag on the container before changing its colours; the
            ' matching branch in ApplyThemeToForm does not.
            If TypeOf ctl Is GroupBox Or TypeOf ctl Is Panel Or TypeOf ctl Is PictureBox Then
                If ctl.Tag <> "D" Then
                    ctl.BackColor = System.Drawing.Color.Transparent
                    ctl.ForeColor = DarkestColor
                End If
                Me.ApplyThemeToControl(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            ElseIf TypeOf ctl Is WebTextBox Then

                Me.ApplyThemeToWebTextBox(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            ElseIf TypeOf ctl Is WebComboBox Then

                Me.ApplyThemeToWebComboBox(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            ElseIf TypeOf ctl Is DateTimePicker Then

                Me.ApplyThemeToDTP(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            ElseIf TypeOf ctl Is ListView Then

                Me.ApplyThemeToListView(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            ElseIf TypeOf ctl Is TabControl Then

                ' A TabControl nested inside a group gets only its strip colours; its pages are
                ' not visited.
                Me.ApplyThemeToTabControl(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            Else


                Me.ApplyThemeToControl(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HL)
            End If
        Next
    End Function

    ''' <summary>
    ''' A Nothing form is ignored. Otherwise the form gets LightestColor unless tagged "D", and each
    ''' direct child is dispatched by type. Containers, including TabControl, are handled one level
    ''' deeper through ApplyThemeToGroup.
    ''' </summary>
    Public Function ApplyThemeToForm(ByRef FormName As Form, ByVal ThemeName As ThemeOptions)
        If FormName Is Nothing Then

        Else

            Dim DarkestColor As System.Drawing.Color, DarkColor As System.Drawing.Color, MediumColor As System.Drawing.Color, LightColor As System.Drawing.Color, LightestColor As System.Drawing.Color, HighLightColor As System.Drawing.Color

            Dim x = Me.BreakTheme(ThemeName, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
            If FormName.Tag <> "D" Then
                FormName.BackColor = LightestColor
            End If
            Dim ctl As Control
            For Each ctl In FormName.Controls
                ' Containers here are made transparent with DarkestColor text without looking at
                ' their Tag, and then their children are themed. For a TabControl, each TabPage
                ' child matches the Panel branch of ApplyThemeToGroup and ends up LightestColor
                ' through ApplyThemeToControl.
                If TypeOf ctl Is GroupBox Or TypeOf ctl Is Panel Or TypeOf ctl Is PictureBox Or TypeOf ctl Is TabControl Then
                    ctl.BackColor = System.Drawing.Color.Transparent
                    ctl.ForeColor = DarkestColor
                    Dim y = Me.ApplyThemeToGroup(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
                ElseIf TypeOf ctl Is WebTextBox Then

                    Me.ApplyThemeToWebTextBox(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
                ElseIf TypeOf ctl Is WebComboBox Then

                    Me.ApplyThemeToWebComboBox(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
                ElseIf TypeOf ctl Is DateTimePicker Then

                    Me.ApplyThemeToDTP(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
                ElseIf TypeOf ctl Is ListView Then

                    Dim X1 = Me.ApplyThemeToListView(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
                Else

                    Me.ApplyThemeToControl(ctl, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Fills the six ByRef colours for the chosen theme, ordered from darkest to a highlight
    ''' colour. A value outside the seven enum members matches no Case, so the arguments keep what
    ''' the caller passed in. The callers here pass freshly declared locals, which then stay at the
    ''' default Color value.
    ''' </summary>
    Public Function BreakTheme(ByVal ThemeName As ThemeOptions, ByRef DarkestColor As Color, ByRef DarkColor As Drawing.Color, ByRef MediumColor As Drawing.Color, ByRef LightColor As Drawing.Color, ByRef LightestColor As Drawing.Color, ByRef HighLightColor As Drawing.Color)
        With Me
            Select Case ThemeName
                Case ThemeOptions.Windows 'Original windows Red : 166 Green:209 blue:237
                    DarkestColor = Color.Black
                    DarkColor = Color.FromArgb(49, 109, 161)

                    MediumColor = Color.FromArgb(103, 174, 225)

                    LightColor = Color.FromArgb(166, 209, 237)

                    LightestColor = Color.FromArgb(190, 218, 240)

                    HighLightColor = Color.FromArgb(248, 254, 255)

                Case ThemeOptions.Blue
                    DarkestColor = Color.DarkBlue
                    DarkColor = Color.FromArgb(0, 0, 164)
                    MediumColor = Color.DodgerBlue
                    LightColor = Color.FromArgb(203, 239, 253)

                    ' In the Blue theme LightestColor and HighLightColor are the same white, so in
                    ' DrawTab selected and unselected tabs share one background.
                    LightestColor = Color.FromArgb(255, 255, 255)

                    HighLightColor = Color.FromArgb(255, 255, 255)
                Case ThemeOptions.SeaGreen
                    DarkestColor = Color.DarkSlateGray
                    DarkColor = Color.DarkCyan
                    MediumColor = Color.CadetBlue
                    LightColor = Color.FromArgb(224, 255, 255)
                    LightestColor = Color.FromArgb(251, 251, 251)
                    ' SeaGreen and Gold share this HighLightColor; Gray, Red and Brown share
                    ' another.
                    HighLightColor = Color.FromArgb(254, 208, 180)
                Case ThemeOptions.Gold
                    DarkestColor = Color.FromArgb(125, 101, 29)
                    DarkColor = Color.FromArgb(234, 157, 37)
                    MediumColor = Color.FromArgb(241, 200, 112)
                    LightColor = Color.FromArgb(253, 240, 195)
                    LightestColor = Color.FromArgb(254, 252, 245)
                    HighLightColor = Color.FromArgb(254, 208, 180)
                Case ThemeOptions.Gray

                    DarkestColor = Color.FromArgb(47, 47, 47)
                    DarkColor = Color.FromArgb(128, 128, 128)
                    MediumColor = Color.FromArgb(202, 202, 202)
                    LightColor = Color.FromArgb(234, 234, 234)
                    LightestColor = Color.FromArgb(251, 251, 251)
                    HighLightColor = Color.FromArgb(255, 177, 117)

                Case ThemeOptions.Red
                    DarkestColor = Color.FromArgb(91, 30, 23)
                    DarkColor = Color.FromArgb(144, 92, 93)
                    MediumColor = Color.LightCoral
                    LightColor = Color.FromArgb(248, 209, 204)
                    LightestColor = Color.FromArgb(253, 233, 230)
                    HighLightColor = Color.FromArgb(255, 177, 117)
                Case ThemeOptions.Brown
                    DarkestColor = Color.FromArgb(84, 84, 55)
                    DarkColor = Color.SaddleBrown
                    MediumColor = Color.Peru
                    LightColor = Color.Tan
                    LightestColor = Color.FromArgb(254, 233, 197)
                    HighLightColor = Color.FromArgb(255, 177, 117)
            End Select
        End With

    End Function
    ''' <summary>
    ''' Draws one tab of TabCTL from the DrawItem event's arguments. ThemeNo is converted implicitly
    ''' to ThemeOptions. The selected tab is drawn in DarkestColor with an underlined font on
    ''' LightestColor. The other tabs are drawn in DarkColor on HighLightColor. The fonts, brushes
    ''' and StringFormat are created on each call and disposed before the method returns.
    ''' </summary>
    Public Function DrawTab(ByRef TabCTL As TabControl, ByVal sender As Object, ByVal e As DrawItemEventArgs, ByVal ThemeNo As Integer)


        Dim font As Font
        Dim brushBg As Brush
        Dim brushFg As Brush
        Dim _stringFormat As New StringFormat()

        Dim DarkestColor As Color, DarkColor As Color, MediumColor As Color, LightColor As Color, LightestColor As Color, HighLightColor As Color

        Me.BreakTheme(ThemeNo, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
        Dim brushBg2 As Brush = New SolidBrush(LightestColor)
        Dim pennormal As New Pen(Color.White)
        'Line
        Dim pen As New Pen(Color.FromArgb(47, 47, 47))
        If e.Index = TabCTL.SelectedIndex Then
            font = New Font(e.Font, FontStyle.Underline)
            brushBg = New SolidBrush(LightestColor)
            brushFg = New SolidBrush(DarkestColor)

            ' Each draw also sets the page's BackColor to LightestColor, so the page body matches
            ' the selected tab's background.
            TabCTL.TabPages.Item(e.Index).BackColor = LightestColor

            Dim tabname As String = TabCTL.TabPages.Item(e.Index).Text
            Dim rect As New Rectangle(e.[Bounds].X, e.[Bounds].Y, e.[Bounds].Width, e.[Bounds].Height)
            ' Far alignment right-aligns the name inside the tab. The text rectangle starts 2
            ' pixels lower and is 2 pixels shorter than the bounds.
            _stringFormat.Alignment = StringAlignment.Far
            e.Graphics.FillRectangle(brushBg, rect)
            Dim myRectf As New RectangleF(e.Bounds.X, e.Bounds.Y + 2, e.Bounds.Width, e.Bounds.Height - 2)
            e.Graphics.DrawString(tabname, font, brushFg, myRectf, _stringFormat)
            ' After the last tab, the rest of the strip up to the control's right edge is filled
            ' with LightestColor. Example: bounds X 150 and Width 80 on a 400-pixel-wide control
            ' fill from x 230 with a width of 170.
            If e.Index = TabCTL.TabPages.Count - 1 Then
                e.Graphics.FillRectangle(brushBg2, e.Bounds.Width + e.Bounds.X, 0, TabCTL.Width - (e.Bounds.Width + e.Bounds.X), e.Bounds.Height - 2)
            End If

        Else
            font = New Font(e.Font, FontStyle.Regular)
            brushBg = New SolidBrush(HighLightColor)
            brushFg = New SolidBrush(DarkColor)

            TabCTL.TabPages.Item(e.Index).BackColor = LightestColor

            Dim tabname As String = TabCTL.TabPages.Item(e.Index).Text
            ' Unselected tabs are filled 2 pixels right of the bounds, 1 pixel narrower and 2
            ' pixels taller. Their text sits 4 pixels below the top of the bounds.
            Dim rect As New Rectangle(e.Bounds.X + 2, e.Bounds.Y, e.Bounds.Width - 1, e.Bounds.Height + 2)
            _stringFormat.Alignment = StringAlignment.Far
            e.Graphics.FillRectangle(brushBg, rect)
            Dim myRectf As New RectangleF(e.Bounds.X, e.Bounds.Y + 4, e.Bounds.Width + 2, e.Bounds.Height)
            e.Graphics.DrawString(tabname, font, brushFg, myRectf, _stringFormat)

            If e.Index = TabCTL.TabPages.Count - 1 Then
                ' Same right-hand fill as for a selected last tab, but it starts at y 3 and is 2
                ' pixels taller than the tab, leaving room for the top strip drawn next.
                e.Graphics.FillRectangle(brushBg2, e.Bounds.Width + e.Bounds.X, 3, TabCTL.Width - (e.Bounds.Width + e.Bounds.X), e.Bounds.Height + 2)
            End If

        End If
        ' A 3-pixel LightestColor strip is painted across the top of the whole control last, over
        ' anything already drawn there.
        e.Graphics.FillRectangle(brushBg2, 0, 0, TabCTL.Width, 3)
        _stringFormat.Dispose()
        font.Dispose()

        brushBg.Dispose()
        brushFg.Dispose()
        brushBg2.Dispose()
        pennormal.Dispose()
        pen.Dispose()

    End Function
    ''' <summary>
    ''' Outlines a small hexagon with a pen 1.2 wide. Its vertices are fixed offsets spanning x 141
    ''' to 156 and y 111 to 124, shifted by X and Y. With X = 31 and Y = 60 the first vertex lands
    ''' at (175, 171). The seventh point repeats the first.
    ''' </summary>
    Public Function DrawHexagon(ByRef G As Graphics, ByVal Color1 As Drawing.Color, ByVal X As Integer, ByVal Y As Integer)
        Dim p As Pen = New Pen(Color1, 1.2)
        Dim p1 As Point = New Point(144 + X, 111 + Y)
        Dim p2 As Point = New Point(152 + X, 111 + Y)
        Dim p3 As Point = New Point(156 + X, 118 + Y)
        Dim p4 As Point = New Point(152 + X, 124 + Y)
        Dim p5 As Point = New Point(144 + X, 124 + Y)
        Dim p6 As Point = New Point(141 + X, 118 + Y)

        Dim p7 As Point = New Point(144 + X, 111 + Y)
        Dim pa(6) As Point
        pa(0) = p1
        pa(1) = p2
        pa(2) = p3
        pa(3) = p4
        pa(4) = p5
        pa(5) = p6
        pa(6) = p7
        Dim PointArray As Point()
        PointArray = pa
        G.DrawPolygon(p, PointArray)
        p.Dispose()
    End Function
    ''' <summary>
    ''' Builds a background bitmap for frm at its current size. The bitmap holds a linear gradient
    ''' from the theme's LightestColor to DarkestColor, with 55 passed as the angle argument. A grid
    ''' of faint hexagon outlines is drawn over the gradient. The theme is read from Initial's
    ''' setting rather than passed in.
    ''' </summary>
    Public Sub LoadBackground_MDI(ByRef frm As Form)

        Dim DarkestColor As System.Drawing.Color, DarkColor As System.Drawing.Color, MediumColor As System.Drawing.Color, LightColor As System.Drawing.Color, LightestColor As System.Drawing.Color, HighLightColor As System.Drawing.Color
        ' The theme number comes from the shared settings (Initial).
        DefaultTheme.BreakTheme(CType(CInt(Initial.glb_pub_THEME_NAME_int), Theme.ThemeOptions), DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
        Dim Theimage As Bitmap = New Bitmap(frm.Width, frm.Height)
        Dim rect As New Rectangle(0, 0, frm.Width, frm.Height)
        Dim rect_name As New Rectangle(0, 0, frm.Width, frm.Height)
        Dim lgbrsh As New Drawing2D.LinearGradientBrush(rect, LightestColor, DarkestColor, 55)
        ' Create a point for the location of the text.
        Dim GR As Graphics = Graphics.FromImage(Theimage)
        GR.FillRectangle(lgbrsh, rect)
        Dim myPoint1 As New Point(1, 1)
        ' Create a brush for the text.
        Dim myBrush1 As New SolidBrush(Color.Black)
        Dim lgbrsh_name As New Drawing2D.LinearGradientBrush(rect_name, LightestColor, Color.White, 55)
        Dim drawFont As Font = New Font("Showcard Gothic", 20, FontStyle.Bold)
        Dim X, Y As Double
        ' An alpha of 15 out of 255 makes each outline about 6% opaque, so overlapping outlines
        ' build up only slightly.
        Dim nsg As System.Drawing.Color = Color.FromArgb(15, LightestColor.R, LightestColor.G, LightestColor.B)
        ' X runs from 0 to 4 in quarter steps, 17 columns scaled by 31, so columns sit about 7.75
        ' pixels apart up to 124. Y runs from 0 to 4 in tenths scaled by 60, giving rows 6 pixels
        ' apart up to about 240. Both are rounded to whole pixels when passed as Integer. With the
        ' hexagon's own offsets, the pattern covers roughly x 141 to 280 and y 111 to 364 of the
        ' form.
        For X = 0 To 4 Step 0.25

            For Y = 0 To 4 Step 0.1
                Call DrawHexagon(GR, nsg, X * 31, Y * 30 * 2)
            Next

        Next
        ' Drawing the same grid a second time stacks two outlines at each position, so each
        ' outline shows more strongly.
        For X = 0 To 4 Step 0.25
            For Y = 0 To 4 Step 0.1
                Call DrawHexagon(GR, nsg, X * 31, Y * 30 * 2)
            Next

        Next
        GR.Dispose()
        lgbrsh.Dispose()
        lgbrsh_name.Dispose()
        myBrush1.Dispose()
        drawFont.Dispose()
        ' The bitmap stays with the form as its background image; the drawing objects have already
        ' been released.
        frm.BackgroundImage = Theimage

    End Sub
    ''' <summary>
    ''' ColorNo picks one palette colour: 1 Darkest, 2 Dark, 3 Medium, 4 Light, 5 Lightest (the
    ''' default) and 6 HighLight. Example: Gold with the default 5 returns (254, 252, 245). Any
    ''' other number matches no Case, and the function returns the default Color value.
    ''' </summary>
    Public Function GetColorFromTheme(ByVal ThemeName As ThemeOptions, Optional ByVal ColorNo As Integer = 5) As System.Drawing.Color
        Dim DarkestColor As System.Drawing.Color, DarkColor As System.Drawing.Color, MediumColor As System.Drawing.Color, LightColor As System.Drawing.Color, LightestColor As System.Drawing.Color, HighLightColor As System.Drawing.Color

        Dim x = Me.BreakTheme(ThemeName, DarkestColor, DarkColor, MediumColor, LightColor, LightestColor, HighLightColor)
        Select Case ColorNo

            Case 1
                Return DarkestColor
            Case 2
                Return DarkColor
            Case 3
                Return MediumColor

            Case 4
                Return LightColor
            Case 5
                Return LightestColor

            Case 6
                Return HighLightColor
        End Select
    End Function

    ''' <summary>
    ''' Callers pass plain integers for these values (DrawTab's ThemeNo, and the theme number of Initial).
    ''' Windows is 0 and Brown is 6, so reordering or inserting members changes which theme a stored
    ''' number selects.
    ''' </summary>
    Public Enum ThemeOptions
        Windows
        Blue
        SeaGreen
        Gold
        Gray
        Red
        Brown
    End Enum

End Class
End Namespace
