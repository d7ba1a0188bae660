' Stand-in for the FarPoint Spread grid's borders, styles, enums and look settings (skins, renderers, scroll-bar and tab-strip settings).
Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum ComplexBorderSideStyle
        None
        ThinLine
        MediumLine
        ThickLine
        DoubleLine
        Dashed
        Dotted
        Bevel
        ReverseBevel
    End Enum

    Public Class ComplexBorderSide
        Public Property Style As ComplexBorderSideStyle
        Public Property Color As Color

        Public Sub New(style As ComplexBorderSideStyle)
            Me.New(style, Color.Black)
        End Sub

        Public Sub New(style As ComplexBorderSideStyle, color As Color)
            Me.Style = style
            Me.Color = color
        End Sub
    End Class

    Public Class ComplexBorder
        Public Property Left As ComplexBorderSide
        Public Property Top As ComplexBorderSide
        Public Property Right As ComplexBorderSide
        Public Property Bottom As ComplexBorderSide
        Public Property Diagonal As ComplexBorderSide

        ''' <summary>
        ''' The diagonalUp and diagonalDown flags are dropped here, and Paint never draws the
        ''' Diagonal side, whereas Spread's ComplexBorder draws the diagonal in the directions those
        ''' flags pick.
        ''' </summary>
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide,
                       Optional diagonal As ComplexBorderSide = Nothing, Optional diagonalUp As Boolean = False, Optional diagonalDown As Boolean = False)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom : Me.Diagonal = diagonal
        End Sub

        Friend Sub Paint(g As Graphics, r As Rectangle)
            DrawSide(g, Left, r.Left, r.Top, r.Left, r.Bottom - 1)
            DrawSide(g, Top, r.Left, r.Top, r.Right - 1, r.Top)
            DrawSide(g, Right, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
            DrawSide(g, Bottom, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
        End Sub

        Private Shared Sub DrawSide(g As Graphics, s As ComplexBorderSide, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
            If s Is Nothing OrElse s.Style = ComplexBorderSideStyle.None Then Return
            Dim c = If(s.Color.IsEmpty, Color.Black, s.Color)
            ' Every style comes out as one solid line, Dashed, Dotted and DoubleLine included, and
            ' both bevels come out flat grey. Spread instead draws dash patterns, two parallel
            ' lines and shaded bevel edges.
            If s.Style = ComplexBorderSideStyle.ReverseBevel OrElse s.Style = ComplexBorderSideStyle.Bevel Then c = Color.FromArgb(160, 160, 160)
            ' Styles past the thin ones (the calendar's highlight uses one) are drawn two pixels wide.
            Using p As New Pen(c, If(CInt(s.Style) >= 2 AndAlso s.Style <> ComplexBorderSideStyle.ReverseBevel, 2, 1))
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum NonEmptyItemFlag
        Data = 1
        Style = 2
        Tag = 4
    End Enum

    Public Enum VerticalPosition
        Nearest
        Top
        Center
        Bottom
    End Enum

    Public Enum GridLineType
        None
        Flat
    End Enum

    Public Class GridLine
        Public Property Type As GridLineType
        Public Sub New(type As GridLineType)
            Me.Type = type
        End Sub
    End Class

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TextTipPolicy
        Off
        Floating
        Fixed
    End Enum

    Public Enum HeaderAutoText
        Blank
        Numbers
        Letters
    End Enum

    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TabStripButtonPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum ButtonDrawModes
        Always = 0
        CurrentCell = 1
        CurrentRow = 2
    End Enum

    Public Enum DefaultSkins
        [Default]
        Classic
    End Enum

    Public Enum DefaultSpreadSkins
        [Default]
        Office2007
    End Enum

    ' The default style of a sheet, a header or a corner.
    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Public Property Parent As String
        Public Property VisualStyles As FarPoint.Win.VisualStyles
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class

    Public Class EnhancedScrollBarRenderer
    End Class

    Public Class EnhancedFocusIndicatorRenderer
    End Class

    Public Class FpScrollBarButtonCollection
        Public ReadOnly Property Names As String
        Public Sub New(names As String)
            Me.Names = names
        End Sub
    End Class

    ' The scroll-bar settings; the grid scrolls with its own Windows Forms scroll bars.
    Public Class FpScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As Object
    End Class

    Public Class TabStrip
        Public Property ButtonPolicy As TabStripButtonPolicy
    End Class
End Namespace
