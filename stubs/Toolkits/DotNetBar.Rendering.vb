' Stand-in for DevComponents DotNetBar's renderer: GlobalManager.Renderer, an Office2007Renderer whose colour table holds the button colour schemes.
Namespace Global.DevComponents.DotNetBar.Rendering
    Public Class BaseRenderer
    End Class

    Public Class LinearGradientColorTable
        Public Property Start As Color = Color.Empty
        Public Property [End] As Color = Color.Empty
    End Class

    Public Class Office2007ButtonItemStateColorTable
        Public ReadOnly Property TopBackground As New LinearGradientColorTable
        Public ReadOnly Property BottomBackground As New LinearGradientColorTable
        Public ReadOnly Property BottomBackgroundHighlight As New LinearGradientColorTable
        Public Property Text As Color = Color.Empty
    End Class

    Public Class Office2007ButtonItemColorTable
        Public Property Name As String = ""
        Public Property [Default] As New Office2007ButtonItemStateColorTable
        Public Property MouseOver As New Office2007ButtonItemStateColorTable
        Public Property Pressed As New Office2007ButtonItemStateColorTable
    End Class

    Public Class Office2007ColorTable
        Public ReadOnly Property ButtonItemColors As New List(Of Office2007ButtonItemColorTable)

        ' The built-in schemes: eight entries, so the station adds its own two once.
        Public Sub New()
            For Each n In {"Default", "Blue", "BlueWithBackground", "Orange", "OrangeWithBackground", "Magenta", "Flat", "Custom"}
                ButtonItemColors.Add(New Office2007ButtonItemColorTable With {.Name = n})
            Next
        End Sub
    End Class

    Public Class Office2007Renderer
        Inherits BaseRenderer
        ''' <summary>
        ''' These tables only hold values and nothing here paints with them, unlike DotNetBar, whose
        ''' Office 2007 renderer draws button items from its colour table.
        ''' </summary>
        Public Property ColorTable As New Office2007ColorTable
    End Class

    Public Class GlobalManager
        Public Shared Property Renderer As BaseRenderer = New Office2007Renderer
    End Class
End Namespace
