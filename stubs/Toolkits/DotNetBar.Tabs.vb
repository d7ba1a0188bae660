' Stand-in for DevComponents DotNetBar's TabControl and SuperTabControl: a painted tab strip over the panels, only the selected tab's panel visible.
Imports System.ComponentModel

Namespace Global.DevComponents.DotNetBar
    Public Class TabStripTabChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property OldTab As TabItem
        Public ReadOnly Property NewTab As TabItem

        Public Sub New(oldTab As TabItem, newTab As TabItem)
            Me.OldTab = oldTab
            Me.NewTab = newTab
        End Sub
    End Class

    Public Class TabItem
        Inherits BaseItem
        Private _attached As Control
        Friend Host As TabStripControl

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                Host?.RefreshTabs()
            End Set
        End Property

        Public ReadOnly Property IsSelected As Boolean
            Get
                Return Host IsNot Nothing AndAlso Host.SelectedTab Is Me
            End Get
        End Property
    End Class

    Public Class SuperTabItem
        Inherits TabItem
    End Class

    Public Class TabColorScheme
        Public Property TabBackground As Color
        Public Property TabBackground2 As Color
        Public Property TabItemBackground2 As Color
        Public Property TabItemBorder As Color
        Public Property TabItemBorderDark As Color
        Public Property TabItemBorderLight As Color
        Public Property TabItemHotText As Color
        Public Property TabItemSelectedBackground As Color
        Public Property TabItemSelectedBackground2 As Color
        Public Property TabItemSelectedBorder As Color
        Public Property TabItemSelectedBorderDark As Color
        Public Property TabItemSelectedBorderLight As Color
        Public Property TabPanelBackground As Color
        Public Property TabPanelBackground2 As Color
        Public Property TabPanelBorder As Color
    End Class

    ' Shared by TabControl and SuperTabControl: tabs drawn in a strip at the top, panels below it.
    Public MustInherit Class TabStripControl
        Inherits Control
        Implements ISupportInitialize
        Private Const StripHeight As Integer = 26
        Private _sel As Integer = -1
        Private ReadOnly _rects As New List(Of Rectangle)
        Public ReadOnly Property Tabs As SubItemsCollection
        ''' <summary>
        ''' OnPaint reads only TabBackground and TabItemSelectedBackground from this scheme, with a
        ''' fixed colour where either is Empty, and ignores the other colours, while DotNetBar
        ''' paints its tabs, borders and panels from them.
        ''' </summary>
        Public ReadOnly Property ColorScheme As New TabColorScheme
        Public Property SelectedTabFont As Font
        Public Event SelectedTabChanged(sender As Object, e As TabStripTabChangedEventArgs)

        Public Sub New()
            Tabs = New SubItemsCollection(AddressOf RefreshTabs)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(0, StripHeight, Width, Math.Max(0, Height - StripHeight))
            End Get
        End Property

        Public ReadOnly Property SelectedTab As TabItem
            Get
                If _sel < 0 OrElse _sel >= Tabs.Count Then Return Nothing
                Return TryCast(Tabs(_sel), TabItem)
            End Get
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return _sel
            End Get
            Set(value As Integer)
                If value = _sel Then Return
                Dim old = SelectedTab
                _sel = value
                RefreshTabs()
                Dim nt = SelectedTab
                If nt IsNot Nothing AndAlso nt IsNot old Then RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs(old, nt))
            End Set
        End Property

        Friend Sub RefreshTabs()
            For i = 0 To Tabs.Count - 1
                Dim t = TryCast(Tabs(i), TabItem)
                If t Is Nothing Then Continue For
                t.Host = Me
                If t.AttachedControl IsNot Nothing Then
                    t.AttachedControl.Visible = (i = _sel)
                    If i = _sel Then t.AttachedControl.BringToFront()
                End If
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            RefreshTabs()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim back = If(ColorScheme.TabBackground.IsEmpty, Color.FromArgb(214, 226, 244), ColorScheme.TabBackground)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, 0, 0, Width, StripHeight)
            End Using
            _rects.Clear()
            Dim x = 2
            For i = 0 To Tabs.Count - 1
                Dim t = Tabs(i)
                If Not t.Visible Then
                    _rects.Add(Rectangle.Empty)
                    Continue For
                End If
                Dim f = If(i = _sel AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, Font)
                Dim r As New Rectangle(x, 3, TextRenderer.MeasureText(t.Text, f).Width + 20, StripHeight - 3)
                Dim fill = If(i = _sel, If(ColorScheme.TabItemSelectedBackground.IsEmpty, Color.White, ColorScheme.TabItemSelectedBackground), Color.FromArgb(232, 239, 250))
                Using b As New SolidBrush(fill)
                    g.FillRectangle(b, r)
                End Using
                g.DrawRectangle(Pens.SteelBlue, r.X, r.Y, r.Width, r.Height)
                TextRenderer.DrawText(g, t.Text, f, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                _rects.Add(r)
                x += r.Width + 2
            Next
            g.DrawLine(Pens.SteelBlue, 0, StripHeight - 1, Width, StripHeight - 1)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For i = 0 To _rects.Count - 1
                If _rects(i).Contains(e.Location) Then
                    SelectedTabIndex = i
                    Tabs(i).DoClick()
                    Return
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RefreshTabs()
        End Sub
    End Class

    Public Class TabControl
        Inherits TabStripControl
        ''' <summary>
        ''' Both are only stored: a mouse press here just selects a tab, unlike DotNetBar, where
        ''' CanReorderTabs lets the user drag tabs to new places.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property TabLayoutType As eTabLayoutType
    End Class

    Public Class TabControlPanel
        Inherits PanelEx
        Public Property TabItem As TabItem
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    Public Class SuperTabControl
        Inherits TabStripControl
        ''' <summary>
        ''' OnPaint never draws the close and menu boxes, unlike DotNetBar's SuperTabControl, which
        ''' can show them in its tab strip.
        ''' </summary>
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        ''' <summary>
        ''' OnPaint ignores TabFont and draws tab text in Font, or in SelectedTabFont for the
        ''' selected tab, while DotNetBar's SuperTabControl draws its tabs in TabFont.
        ''' </summary>
        Public Property TabFont As Font
    End Class

    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
    End Class
End Namespace
