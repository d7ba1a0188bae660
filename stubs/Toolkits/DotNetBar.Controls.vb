' Stand-in for DevComponents DotNetBar's form and controls (OfficeForm, PanelEx, ButtonX, LabelX, TextBoxX, ComboBoxEx, CheckBoxX, RichTextBoxEx, Line, SlidePanel, ExpandableSplitter): Windows Forms controls with the members the station sets.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar.Rendering

Namespace Global.DevComponents.DotNetBar
    Public Class OfficeForm
        Inherits Form
    End Class

    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BorderTopWidth As Integer
    End Class

    Public Class ColorEx
        Public Property Color As Color = Color.Empty
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ItemStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property BorderColor As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide = eBorderSide.Left Or eBorderSide.Right Or eBorderSide.Bottom
        Public Property GradientAngle As Integer
    End Class

    Public Class PanelEx
        Inherits Panel
        Public ReadOnly Property Style As New ItemStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>
        ''' Only Style.BackColor1 and BackColor2 colours are painted; a colour given only as a
        ''' ColorSchemePart, CanvasColor and ColorSchemeStyle are ignored here, whereas DotNetBar
        ''' resolves scheme parts from its current colour table.
        ''' </summary>
        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Dim c1 = Style.BackColor1.Color, c2 = Style.BackColor2.Color
            If c1.IsEmpty OrElse Width < 1 OrElse Height < 1 Then Return
            If c2.IsEmpty Then c2 = c1
            Using b As New LinearGradientBrush(ClientRectangle, c1, c2, Style.GradientAngle)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Style.Border = eBorderType.SingleLine Then
                Dim c = If(Style.BorderColor.Color.IsEmpty, Color.SteelBlue, Style.BorderColor.Color)
                Using p As New Pen(c)
                    Dim r = Width - 1, b = Height - 1
                    If (Style.BorderSide And eBorderSide.Left) <> 0 Then e.Graphics.DrawLine(p, 0, 0, 0, b)
                    If (Style.BorderSide And eBorderSide.Right) <> 0 Then e.Graphics.DrawLine(p, r, 0, r, b)
                    If (Style.BorderSide And eBorderSide.Bottom) <> 0 Then e.Graphics.DrawLine(p, 0, b, r, b)
                End Using
            End If
            If Text <> "" Then
                Using sf As New StringFormat With {.Alignment = Style.Alignment, .LineAlignment = StringAlignment.Center}
                    Using br As New SolidBrush(If(Style.ForeColor.Color.IsEmpty, ForeColor, Style.ForeColor.Color))
                        e.Graphics.DrawString(Text, Font, br, ClientRectangle, sf)
                    End Using
                End Using
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property CustomColorName As String = ""
        Public Property Style As eDotNetBarStyle
        ''' <summary>
        ''' Symbol, SymbolSet, SymbolColor and SymbolSize are only stored, so no glyph is drawn,
        ''' unlike DotNetBar, which renders the named symbol on the button.
        ''' </summary>
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property SymbolSet As eSymbolSet
        Public Property SymbolSize As Single
        ''' <summary>
        ''' The stub never shows these items, while DotNetBar opens a button's sub-items as a
        ''' drop-down.
        ''' </summary>
        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        ' A scheme added to the renderer under CustomColorName colours the button.
        Private Sub ApplyScheme(hot As Boolean)
            If CustomColorName = "" Then Return
            Dim r = TryCast(GlobalManager.Renderer, Office2007Renderer)
            If r Is Nothing Then Return
            For Each t In r.ColorTable.ButtonItemColors
                If t.Name = CustomColorName Then
                    Dim s = If(hot AndAlso t.MouseOver IsNot Nothing, t.MouseOver, t.Default)
                    If s Is Nothing OrElse s.TopBackground.Start.IsEmpty Then Return
                    UseVisualStyleBackColor = False
                    BackColor = s.TopBackground.Start
                    If Not s.Text.IsEmpty Then ForeColor = s.Text
                    Return
                End If
            Next
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ApplyScheme(False)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            ApplyScheme(True)
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            ApplyScheme(False)
            MyBase.OnMouseLeave(e)
        End Sub
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single
    End Class

    ''' <summary>
    ''' A plain Splitter: Expandable and the colour properties are only stored, so a click never
    ''' collapses the neighbouring control, unlike DotNetBar's ExpandableSplitter.
    ''' </summary>
    Public Class ExpandableSplitter
        Inherits Splitter
        Public Property Style As eSplitterStyle
        Public Property Expandable As Boolean = True
        Public Property BackColor2 As Color
        Public Property BackColorGradientAngle As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property ExpandFillColor As Color
        Public Property ExpandFillColorSchemePart As eColorSchemePart
        Public Property ExpandLineColor As Color
        Public Property ExpandLineColorSchemePart As eColorSchemePart
        Public Property GripDarkColor As Color
        Public Property GripDarkColorSchemePart As eColorSchemePart
        Public Property GripLightColor As Color
        Public Property GripLightColorSchemePart As eColorSchemePart
        Public Property HotBackColor As Color
        Public Property HotBackColorSchemePart As eColorSchemePart
        Public Property HotBackColor2 As Color
        Public Property HotBackColor2SchemePart As eColorSchemePart
        Public Property HotExpandFillColor As Color
        Public Property HotExpandFillColorSchemePart As eColorSchemePart
        Public Property HotExpandLineColor As Color
        Public Property HotExpandLineColorSchemePart As eColorSchemePart
        Public Property HotGripDarkColor As Color
        Public Property HotGripDarkColorSchemePart As eColorSchemePart
        Public Property HotGripLightColor As Color
        Public Property HotGripLightColorSchemePart As eColorSchemePart
    End Class
End Namespace

Namespace Global.DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public Property FocusHighlightColor As Color
        ''' <summary>
        ''' Only stored; DotNetBar's TextBoxX uses it to suppress the beep when Enter is pressed.
        ''' </summary>
        Public Property PreventEnterBeep As Boolean
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        Public Property WatermarkColor As Color

        ' The designer asks for owner drawing; the items are drawn here as plain text.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' Kept apart from Checked here; in DotNetBar setting CheckValue also changes the check
        ''' state.
        ''' </summary>
        Public Property CheckValue As Object
        Public Property Style As eDotNetBarStyle

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property
    End Class

    Public Class RichTextBoxEx
        Inherits RichTextBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle

        ' Mono writes a character past 255 as \'XXXX or \\'XXXX (its code in hex), which no reader takes back (Korean notes
        ' came back as other letters); RTF's form is \uN?. Only codes of characters in the text are taken as such.
        Public Shadows Property Rtf As String
            Get
                Return System.Text.RegularExpressions.Regex.Replace(MyBase.Rtf, "\\{1,2}'([0-9A-F]{4})",
                    Function(m) If(Text.Contains(ChrW(Convert.ToInt32(m.Groups(1).Value, 16))), "\u" & (Convert.ToInt32(m.Groups(1).Value, 16) << 16 >> 16) & "?", m.Value))
            End Get
            Set(value As String)
                MyBase.Rtf = value
            End Set
        End Property
    End Class

    Public Class Line
        Inherits Control
        Public Property VerticalLine As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using p As New Pen(ForeColor)
                If VerticalLine Then
                    e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
                Else
                    e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
                End If
            End Using
        End Sub
    End Class

    Public Class SlidePanel
        Inherits Panel
        Private _open As Boolean
        Public Property OpenBounds As Rectangle
        Public Property SlideOutButtonVisible As Boolean = True
        Public Property SlideSide As eSlideSide
        Public Property UsesBlockingAnimation As Boolean

        ''' <summary>
        ''' Opening moves the panel to OpenBounds and shows it at once, and closing hides it, with
        ''' no slide animation or slide-out button, whatever SlideSide or UsesBlockingAnimation say.
        ''' </summary>
        Public Property IsOpen As Boolean
            Get
                Return _open
            End Get
            Set(value As Boolean)
                _open = value
                If value AndAlso Not OpenBounds.IsEmpty Then Bounds = OpenBounds
                Visible = value
            End Set
        End Property
    End Class

    Public Class Flyout
        Inherits Component
    End Class
End Namespace
