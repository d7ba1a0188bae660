' Stand-in for DevExpress (XtraEditors, Utils, Utils.Layout, Data.Linq): SimpleButton, GroupControl, StackPanel, CheckedComboBoxEdit, SuperToolTip and ToolTipController on Windows Forms controls.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace Global.DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum ToolTipAnchor
        Cursor = 1
    End Enum

    Public Enum ToolTipIconType
        Information = 1
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

    Public Class AppearanceObject
        Public ReadOnly Property Options As New AppearanceOptions
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property FontStyleDelta As FontStyle
        Public Property GradientMode As LinearGradientMode

        ' Copies the colours and font the designer switched on to a control.
        Friend Sub ApplyTo(c As Control)
            ' BorderColor, BackColor2, GradientMode and FontStyleDelta are never applied, so no
            ' gradient, border colour or font style change shows, unlike DevExpress controls,
            ' which paint with them.
            If Options.UseBackColor Then c.BackColor = BackColor
            If Options.UseForeColor Then c.ForeColor = ForeColor
            If Options.UseFont AndAlso Font IsNot Nothing Then c.Font = Font
        End Sub
    End Class

    Public Class ImageOptions
        Public Property Image As Image
        Public Property SvgImage As Object
    End Class

    Public Class LookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    Public Class ToolTipItem
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
        Public Property Text As String = ""
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class SuperToolTipSetupArgs
        Public ReadOnly Property Title As New ToolTipTitleItem
        Public ReadOnly Property Contents As New ToolTipItem
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of ToolTipItem)
        Public Property AllowHtmlText As DefaultBoolean = DefaultBoolean.Default
        Friend TitleText As String = ""

        Public Sub Setup(args As SuperToolTipSetupArgs)
            TitleText = args.Title.Text
            Items.Clear()
            Items.Add(args.Contents)
        End Sub

        Friend ReadOnly Property ContentText As String
            Get
                Return String.Join(vbLf, Items.Select(Function(i) i.Text))
            End Get
        End Property
    End Class

    ' Shows a hint at a screen point over the active form.
    Public Class ToolTipController
        Inherits Component
        Private ReadOnly _tip As New ToolTip
        Private _on As Form

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Sub ShowHint(text As String, p As Point)
            HideHint()
            _on = If(Form.ActiveForm, If(Application.OpenForms.Count > 0, Application.OpenForms(0), Nothing))
            If _on Is Nothing Then Return
            Dim c = _on.PointToClient(p)
            _tip.Show(text, _on, c.X + 12, c.Y + 18, 5000)
        End Sub

        Public Sub HideHint()
            If _on IsNot Nothing Then _tip.Hide(_on)
            _on = Nothing
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.Utils.Layout
    Public Enum StackPanelLayoutDirection
        LeftToRight
        RightToLeft
    End Enum

    Public Class StackPanel
        Inherits FlowLayoutPanel
        Implements ISupportInitialize
        Private _dir As StackPanelLayoutDirection
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel

        Public Sub New()
            WrapContents = False
        End Sub

        Public Property LayoutDirection As StackPanelLayoutDirection
            Get
                Return _dir
            End Get
            Set(value As StackPanelLayoutDirection)
                _dir = value
                FlowDirection = If(value = StackPanelLayoutDirection.RightToLeft, FlowDirection.RightToLeft, FlowDirection.LeftToRight)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Appearance.ApplyTo(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.Data.Linq
    ''' <summary>
    ''' Has no query, key or data members, unlike the DevExpress class, which pages an Entity
    ''' Framework query on the server for a bound grid.
    ''' </summary>
    Public Class EntityServerModeSource
        Inherits Component
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Glyph = 1
    End Enum

    Public Enum PaintStyles
        Light = 1
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines

        Public Sub New()
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class CheckedListBoxItem
        Private _state As CheckState
        Friend Owner As Control
        Public Property Value As Object

        Public Sub New(value As Object)
            Me.Value = value
        End Sub

        Public Property CheckState As CheckState
            Get
                Return _state
            End Get
            Set(value As CheckState)
                _state = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    Public Class CheckedListBoxItemCollection
        Inherits Collection(Of CheckedListBoxItem)
        Friend Owner As Control

        Public Overloads Sub Add(value As Object)
            Add(If(TryCast(value, CheckedListBoxItem), New CheckedListBoxItem(value)))
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As CheckedListBoxItem)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub
    End Class
End Namespace

Namespace Global.DevExpress.XtraEditors
    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property LookAndFeel As New LookAndFeel
        Public Property PaintStyle As PaintStyles

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Appearance.ApplyTo(Me)
            If ImageOptions.Image IsNot Nothing Then
                Image = ImageOptions.Image
                ImageAlign = ContentAlignment.MiddleLeft
                TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property LookAndFeel As New LookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Implements ISupportInitialize
        Public ReadOnly Property Items As New CheckedListBoxItemCollection
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public ReadOnly Property LookAndFeel As New LookAndFeel
        Public Property AllowMultiSelect As Boolean
        Public Property DropDownRows As Integer = 7
        Public Property SelectAllItemCaption As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A box listing the checked items; a click drops a check list (with a select-all row). Check changes made
    ' there raise EditValueChanged when the list closes; CheckState set in code raises nothing.
    Public Class CheckedComboBoxEdit
        Inherits Control
        Private ReadOnly _tip As New ToolTip
        Public ReadOnly Property Properties As New RepositoryItemCheckedComboBoxEdit
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipAnchor As ToolTipAnchor
        Public Property ToolTipIconType As ToolTipIconType
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties.Items.Owner = Me
            BackColor = SystemColors.Window
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ''' <summary>
        ''' Reading joins the text of the checked items with ", ", so "A" and "C" checked gives "A,
        ''' C". Assigning does nothing in this stub, whereas DevExpress checks the items the new
        ''' value names.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return String.Join(", ", Properties.Items.Where(Function(i) i.CheckState = CheckState.Checked).Select(Function(i) i.ToString()))
            End Get
            Set(value As Object)
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim ar As New Rectangle(Width - 17, 0, 17, Height)
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            g.FillRectangle(SystemBrushes.Control, ar.X, 1, ar.Width - 1, Height - 2)
            Dim cx = ar.X + 8, cy = Height \ 2
            g.FillPolygon(Brushes.Black, {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
            TextRenderer.DrawText(g, EditValue.ToString(), Font, New Rectangle(2, 0, ar.X - 3, Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then ShowPopup()
        End Sub

        Protected Overrides Sub OnMouseHover(e As EventArgs)
            MyBase.OnMouseHover(e)
            If SuperTip IsNot Nothing Then
                _tip.ToolTipTitle = SuperTip.TitleText
                _tip.Show(SuperTip.ContentText, Me, 0, Height + 2, 8000)
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _tip.Hide(Me)
        End Sub

        Private Sub ShowPopup()
            Dim items = Properties.Items
            Dim hasAll = Properties.SelectAllItemCaption <> ""
            Dim off = If(hasAll, 1, 0)
            Dim busy = False
            Dim list As New CheckedListBox With {.CheckOnClick = True, .IntegralHeight = False, .BorderStyle = BorderStyle.None, .Font = Font}
            If hasAll Then list.Items.Add(Properties.SelectAllItemCaption, items.Count > 0 AndAlso items.All(Function(i) i.CheckState = CheckState.Checked))
            For Each it In items
                list.Items.Add(it.ToString(), it.CheckState = CheckState.Checked)
            Next
            AddHandler list.ItemCheck, Sub(s As Object, e As ItemCheckEventArgs)
                                           If busy OrElse Not hasAll Then Return
                                           busy = True
                                           If e.Index = 0 Then
                                               For i = 1 To list.Items.Count - 1
                                                   list.SetItemCheckState(i, e.NewValue)
                                               Next
                                           ElseIf e.NewValue = CheckState.Unchecked Then
                                               list.SetItemChecked(0, False)
                                           End If
                                           busy = False
                                       End Sub
            Dim rows = Math.Max(1, Math.Min(If(Properties.DropDownRows > 0, Properties.DropDownRows, 7), list.Items.Count))
            list.Size = New Size(Math.Max(Width, 160), rows * list.ItemHeight + 6)
            Dim host As New ToolStripControlHost(list) With {.AutoSize = False, .Size = list.Size, .Margin = Padding.Empty, .Padding = Padding.Empty}
            Dim dd As New ToolStripDropDown With {.Padding = Padding.Empty}
            dd.Items.Add(host)
            ' The checks are copied back however the drop-down closes, including a click outside
            ' it or Escape. DevExpress's popup offers OK and Cancel buttons by default, and Cancel
            ' throws the changes away.
            AddHandler dd.Closed, Sub()
                                      Dim changed = False
                                      For i = 0 To items.Count - 1
                                          Dim want = If(list.GetItemChecked(i + off), CheckState.Checked, CheckState.Unchecked)
                                          If items(i).CheckState <> want Then
                                              items(i).CheckState = want
                                              changed = True
                                          End If
                                      Next
                                      If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
                                  End Sub
            dd.Show(Me, New Point(0, Height))
        End Sub
    End Class
End Namespace
