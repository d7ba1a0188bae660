' Stand-in for the FarPoint Spread cell types: each decides how a cell's value shows as text and how typed text becomes a value.
Namespace FarPoint.Win.Spread.CellType
    Public MustInherit Class BaseCellType
        Public Overridable Function Format(value As Object) As String
            If value Is Nothing OrElse value Is DBNull.Value Then Return ""
            If TypeOf value Is Date Then
                Dim d = CDate(value)
                Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"))
            End If
            Return CStr(value)
        End Function

        Public Overridable Function Parse(text As String) As Object
            Return text
        End Function
    End Class

    Public Class TextCellType
        Inherits BaseCellType
    End Class

    Public Class CheckBoxCellType
        Inherits BaseCellType

        Friend Shared Function IsChecked(value As Object) As Boolean
            If value Is Nothing OrElse value Is DBNull.Value Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim s = CStr(value).Trim()
            Return s = "1" OrElse String.Equals(s, "True", StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public Enum DateTimeFormat
        ShortDate
        LongDate
        TimeOnly
        ShortDateWithTime
        UserDefined
    End Enum

    Public Class DateTimeCellType
        Inherits BaseCellType
        Public Property DateTimeFormat As DateTimeFormat
        Public Property UserDefinedFormat As String = ""
        ''' <summary>
        ''' Calendar, CalendarSurroundingDaysColor, MaximumTime and TimeDefault are only kept here.
        ''' There is no drop-down calendar and no time limit, unlike Spread's date cell.
        ''' </summary>
        Public Property Calendar As System.Globalization.Calendar
        Public Property CalendarSurroundingDaysColor As Color
        Public Property MaximumTime As TimeSpan
        Public Property TimeDefault As Date

        Private ReadOnly Property Pattern As String
            Get
                Select Case DateTimeFormat
                    Case DateTimeFormat.UserDefined : Return If(UserDefinedFormat = "", "yyyy-MM-dd", UserDefinedFormat)
                    Case DateTimeFormat.TimeOnly : Return "HH:mm:ss"
                    Case DateTimeFormat.LongDate : Return "yyyy년 M월 d일"
                    Case DateTimeFormat.ShortDateWithTime : Return "yyyy-MM-dd HH:mm"
                End Select
                Return "yyyy-MM-dd"
            End Get
        End Property

        Public Overrides Function Format(value As Object) As String
            If TypeOf value Is Date Then Return CDate(value).ToString(Pattern)
            Return MyBase.Format(value)
        End Function

        Public Overrides Function Parse(text As String) As Object
            If text.Trim() = "" Then Return Nothing
            Dim d As Date
            If Date.TryParseExact(text.Trim(), Pattern, Nothing, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(text, d) Then Return d
            Return text
        End Function
    End Class
End Namespace
