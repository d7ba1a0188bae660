' Stand-in for DevComponents DotNetBar's items (BaseItem, ButtonItem, LabelItem, ComboBoxItem, CheckBoxItem, ItemContainer, ColorPickerDropDown) and their hosts ItemPanel and ContextMenuBar.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.DevComponents.DotNetBar
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
        Private ReadOnly _onChange As Action

        Public Sub New(onChange As Action)
            _onChange = onChange
        End Sub

        Public Sub AddRange(items As BaseItem())
            For Each it In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            If _onChange IsNot Nothing Then item.Notify = _onChange
            _onChange?.Invoke()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As BaseItem)
            MyBase.SetItem(index, item)
            _onChange?.Invoke()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _onChange?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _onChange?.Invoke()
        End Sub
    End Class

    Public Class BaseItem
        Inherits Component
        Private _text As String = ""
        Private _visible As Boolean = True
        Friend Notify As Action
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property GlobalItem As Boolean
        Public Property BeginGroup As Boolean
        Public ReadOnly Property SubItems As New SubItemsCollection(Nothing)
        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Notify?.Invoke()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Notify?.Invoke()
            End Set
        End Property

        Friend Overridable Sub DoClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Overridable Function MakeMenuItem() As ToolStripItem
            Dim mi As New ToolStripMenuItem(Text)
            AddHandler mi.Click, Sub() DoClick()
            FillMenu(mi.DropDownItems, SubItems)
            Return mi
        End Function

        ' Builds Windows Forms menu entries for these items; containers are laid out flat.
        Friend Shared Sub FillMenu(target As ToolStripItemCollection, items As IEnumerable(Of BaseItem))
            For Each it In items
                If Not it.Visible Then Continue For
                If it.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                If TypeOf it Is ItemContainer Then
                    FillMenu(target, it.SubItems)
                Else
                    target.Add(it.MakeMenuItem())
                End If
            Next
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Public Property AutoExpandOnClick As Boolean
        Public Property Image As Image
        Public Property ImagePaddingHorizontal As Integer
        Public Property ImagePaddingVertical As Integer
        Public Property Symbol As String = ""
        ''' <summary>
        ''' Only stored: no key is bound, whereas DotNetBar runs the item's click when a listed
        ''' shortcut is pressed.
        ''' </summary>
        Public ReadOnly Property Shortcuts As New List(Of eShortcut)

        Friend Overrides Function MakeMenuItem() As ToolStripItem
            Dim mi = MyBase.MakeMenuItem()
            mi.Image = Image
            Return mi
        End Function
    End Class

    ''' <summary>
    ''' Has no Checked state here, so a menu shows it as a plain entry without a check mark, unlike
    ''' DotNetBar's CheckBoxItem.
    ''' </summary>
    Public Class CheckBoxItem
        Inherits BaseItem
    End Class

    Public Class ItemContainer
        Inherits BaseItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public Property LayoutOrientation As eOrientation
    End Class

    Public Class LabelItem
        Inherits BaseItem
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property BorderSide As eBorderSide
        Public Property BorderType As eBorderType
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingTop As Integer
        Public Property SingleLineColor As Color

        ''' <summary>
        ''' Only ForeColor carries over; BackColor, the border and the padding properties are not
        ''' drawn, though DotNetBar renders them.
        ''' </summary>
        Friend Overrides Function MakeMenuItem() As ToolStripItem
            Dim l As New ToolStripLabel(Text)
            If Not ForeColor.IsEmpty Then l.ForeColor = ForeColor
            l.Font = New Font(l.Font, FontStyle.Bold)
            Return l
        End Function
    End Class

    Public Class ComboBoxItem
        Inherits BaseItem
        Private ReadOnly _combo As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private _fontCombo As Boolean
        Public Property ItemHeight As Integer
        Public Property ComboWidth As Integer
        Public Property DropDownHeight As Integer
        Public Property DropDownWidth As Integer
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            AddHandler _combo.SelectedIndexChanged, Sub() RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _combo.Items
            End Get
        End Property

        Public Property SelectedItem As Object
            Get
                Return _combo.SelectedItem
            End Get
            Set(value As Object)
                _combo.SelectedItem = value
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _combo.SelectedIndex
            End Get
            Set(value As Integer)
                _combo.SelectedIndex = value
            End Set
        End Property

        ' A font combo lists the installed font families.
        Public Property FontCombo As Boolean
            Get
                Return _fontCombo
            End Get
            Set(value As Boolean)
                _fontCombo = value
                If value AndAlso _combo.Items.Count = 0 Then
                    _combo.Items.AddRange(FontFamily.Families.Select(Function(f) f.Name).Distinct().OrderBy(Function(n) n).ToArray())
                End If
            End Set
        End Property

        ' Shown in a menu as an entry whose sub-entries are the items; picking one selects it.
        Friend Overrides Function MakeMenuItem() As ToolStripItem
            Dim cap = If(Text <> "", Text, If(FontCombo, "Font", "Size"))
            Dim mi As New ToolStripMenuItem(If(SelectedItem Is Nothing, cap, cap & ": " & SelectedItem.ToString()))
            For i = 0 To Items.Count - 1
                Dim n = i
                Dim sub1 As New ToolStripMenuItem(Items(i).ToString()) With {.Checked = (i = SelectedIndex)}
                AddHandler sub1.Click, Sub() SelectedIndex = n
                mi.DropDownItems.Add(sub1)
            Next
            Return mi
        End Function
    End Class

    Public Class ColorPickerDropDown
        Inherits ButtonItem
        Private _color As Color = Color.Black
        Public Property SelectedColorImageRectangle As Rectangle
        Public Event SelectedColorChanged As EventHandler

        Public Property SelectedColor As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                If value = _color Then Return
                _color = value
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Opens the Windows Forms ColorDialog, where DotNetBar's ColorPickerDropDown shows its own
        ''' drop-down palette.
        ''' </summary>
        Friend Overrides Sub DoClick()
            Using dlg As New ColorDialog With {.Color = _color}
                If dlg.ShowDialog() = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
        End Sub
    End Class

    ' Shows its ButtonItems as a column of flat clickable entries.
    Public Class ItemPanel
        Inherits Panel
        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        Public Property LayoutOrientation As eOrientation
        Public Property LicenseKey As String

        Public Sub New()
            Items = New SubItemsCollection(AddressOf Rebuild)
            BackColor = Color.White
        End Sub

        Private Sub Rebuild()
            SuspendLayout()
            While Controls.Count > 0
                Controls(0).Dispose()
            End While
            For i = Items.Count - 1 To 0 Step -1
                Dim it = Items(i)
                If Not it.Visible Then Continue For
                Dim b As New Button With {.Text = it.Text, .Dock = DockStyle.Top, .Height = 28, .FlatStyle = FlatStyle.Flat,
                    .TextAlign = ContentAlignment.MiddleLeft, .Padding = New Padding(8, 0, 0, 0)}
                b.FlatAppearance.BorderSize = 0
                AddHandler b.Click, Sub() it.DoClick()
                Controls.Add(b)
                If it.BeginGroup AndAlso i > 0 Then Controls.Add(New Label With {.Dock = DockStyle.Top, .Height = 1, .BackColor = Color.Silver})
            Next
            ResumeLayout()
        End Sub
    End Class

    ' Invisible at run time; SetContextMenuEx gives a control a right-click menu made of an item's sub-items.
    ' Opening the menu focuses the control, as a right click does on Windows (the station's text menu acts on the focused box).
    Public Class ContextMenuBar
        Inherits Control
        Implements ISupportInitialize
        Public ReadOnly Property Items As New SubItemsCollection(Nothing)
        Public Property AntiAlias As Boolean
        Public Property DockSide As eDockSide
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            Visible = False
        End Sub

        Public Sub SetContextMenuEx(c As Control, item As BaseItem)
            Dim cms As New ContextMenuStrip With {.Font = Font}
            BaseItem.FillMenu(cms.Items, item.SubItems)
            AddHandler cms.Opening, Sub(s As Object, e As CancelEventArgs)
                                        c.Focus()
                                        cms.Items.Clear()
                                        BaseItem.FillMenu(cms.Items, item.SubItems)
                                        e.Cancel = False
                                    End Sub
            c.ContextMenuStrip = cms
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
