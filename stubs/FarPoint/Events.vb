' Stand-in for the FarPoint Spread event argument classes (cell clicks, check-box buttons, text tips, dialog keys).
Namespace FarPoint.Win.Spread
    Public Class CellClickEventArgs
        Inherits EventArgs
        Public Property Row As Integer
        Public Property Column As Integer
        Public Property X As Integer
        Public Property Y As Integer
        Public Property Button As MouseButtons
        Public Property ColumnHeader As Boolean
        Public Property RowHeader As Boolean
        ' The header row that was clicked (0 = the top header row).
        Public Property ActualRowLayoutIndex As Integer
        Public Property Cancel As Boolean

        Public Sub New()
        End Sub

        Public Sub New(row As Integer, column As Integer, button As MouseButtons, Optional columnHeader As Boolean = False,
                       Optional rowHeader As Boolean = False, Optional x As Integer = 0, Optional y As Integer = 0)
            Me.Row = row : Me.Column = column : Me.Button = button
            Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader : Me.X = x : Me.Y = y
            If columnHeader Then ActualRowLayoutIndex = row
        End Sub
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public Property Row As Integer
        Public Property Column As Integer

        Public Sub New(row As Integer, column As Integer)
            Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class TextTipFetchEventArgs
        Inherits EventArgs
        Public Property Row As Integer
        Public Property Column As Integer
        Public Property ColumnHeader As Boolean
        Public Property RowHeader As Boolean
        Public Property TipText As String
        Public Property ShowTip As Boolean

        Public Sub New(row As Integer, column As Integer, Optional columnHeader As Boolean = False, Optional rowHeader As Boolean = False)
            Me.Row = row : Me.Column = column : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub
    End Class

    Public Class DialogKeyEventArgs
        Inherits EventArgs
        Public ReadOnly Property KeyData As Keys
        Public Property Handled As Boolean

        Public Sub New(keyData As Keys)
            Me.KeyData = keyData
        End Sub

        Public ReadOnly Property KeyCode As Keys
            Get
                Return KeyData And Keys.KeyCode
            End Get
        End Property
    End Class
End Namespace
