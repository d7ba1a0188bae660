' Stand-in for DevComponents Editors: ComboItem and DateTimeAdv.DateTimeInput (a DateTimePicker with two custom buttons).
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Namespace Global.DevComponents.Editors
    Public Enum eDateTimePickerFormat
        [Long] = 1
    End Enum

    Public Enum eHorizontalAlignment
        Center = 1
    End Enum

    Public Class ComboItem
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class InputButtonSettings
        Private ReadOnly _button As Control
        Private _visible As Boolean
        ''' <summary>
        ''' Symbol and Shortcut are only stored: the arrow buttons always draw a scroll arrow and no
        ''' key presses them, unlike DotNetBar, which draws the symbol and clicks the button on its
        ''' shortcut.
        ''' </summary>
        Public Property Symbol As String = ""
        Public Property Shortcut As eShortcut

        Friend Sub New(button As Control)
            _button = button
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _button IsNot Nothing Then _button.Visible = value
            End Set
        End Property
    End Class
End Namespace

Namespace Global.DevComponents.Editors.DateTimeAdv
    ''' <summary>
    ''' None of these settings reach the picker's drop-down calendar, whose buttons, size and shown
    ''' month stay the DateTimePicker's own, unlike DotNetBar, which applies them to the popup
    ''' calendar.
    ''' </summary>
    Public Class MonthCalendarSettings
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public Property TodayButtonVisible As Boolean
        Public Property DisplayMonth As Date
    End Class

    Friend Class ArrowButton
        Inherits Control
        Public Kind As ScrollButton
        Private _down As Boolean

        Public Sub New()
            Dock = DockStyle.Right
            Width = 20
            Visible = False
            SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, False)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ControlPaint.DrawScrollButton(e.Graphics, ClientRectangle, Kind, If(_down, ButtonState.Pushed, ButtonState.Normal))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _down = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _down = False
            Invalidate()
            MyBase.OnMouseUp(e)
            ' Every press is a click, also a quick second one.
            If e.Button = MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then OnClick(EventArgs.Empty)
        End Sub
    End Class

    ' ButtonCustom (next month) and ButtonCustom2 (previous month) sit right of the date box.
    Public Class DateTimeInput
        Inherits UserControl
        Implements ISupportInitialize
        ' Mono draws the days of the drop-down calendar only with a larger calendar font.
        Private ReadOnly _picker As New DateTimePicker With {.Dock = DockStyle.Fill, .Format = DateTimePickerFormat.Short, .CustomFormat = "yyyy-MM-dd dddd",
            .CalendarFont = New Font(FontFamily.GenericSansSerif, 11)}
        Private ReadOnly _prev As New ArrowButton With {.Kind = ScrollButton.Left}
        Private ReadOnly _next As New ArrowButton With {.Kind = ScrollButton.Right}
        Private _format As eDateTimePickerFormat
        Private _dropped As Boolean
        Public ReadOnly Property ButtonCustom As New InputButtonSettings(_next)
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings(_prev)
        ''' <summary>
        ''' Built on no control, so setting Visible only stores the flag and the picker's own
        ''' drop-down arrow stays, unlike DotNetBar's DateTimeInput, where this shows or hides the
        ''' calendar button.
        ''' </summary>
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings(Nothing)
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property MonthCalendar As New MonthCalendarSettings
        Public Property InputHorizontalAlignment As eHorizontalAlignment
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As eDotNetBarStyle
        Public Event ValueChanged As EventHandler
        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonCustom2Click As EventHandler
        Public Event PopupClose As EventHandler

        Public Sub New()
            Controls.Add(_picker)
            Controls.Add(_prev)
            Controls.Add(_next)
            Height = 21
            AddHandler _picker.ValueChanged, Sub()
                                                 RaiseEvent ValueChanged(Me, EventArgs.Empty)
                                                 EndPopup()
                                             End Sub
            AddHandler _picker.DropDown, Sub() _dropped = True
            AddHandler _picker.CloseUp, AddressOf EndPopup
            AddHandler _picker.KeyDown, Sub(s As Object, e As KeyEventArgs) OnKeyDown(e)
            AddHandler _next.Click, Sub() RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
            AddHandler _prev.Click, Sub() RaiseEvent ButtonCustom2Click(Me, EventArgs.Empty)
        End Sub

        ' Mono does not raise CloseUp, so a date picked while the calendar is down also ends the popup.
        Private Sub EndPopup()
            If Not _dropped Then Return
            _dropped = False
            RaiseEvent PopupClose(Me, EventArgs.Empty)
        End Sub

        Public Property Value As Date
            Get
                Return _picker.Value
            End Get
            Set(value As Date)
                _picker.Value = value
            End Set
        End Property

        Public Property Format As eDateTimePickerFormat
            Get
                Return _format
            End Get
            Set(value As eDateTimePickerFormat)
                _format = value
                _picker.Format = If(value = eDateTimePickerFormat.Long, DateTimePickerFormat.Custom, DateTimePickerFormat.Short)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
