Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The station's images in My/Resources.resx, blank placeholders.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("fentaDex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bo_employee() As Byte()
            Get
                Return CType(ResourceManager.GetObject("bo_employee"), Byte())
            End Get
        End Property

        Friend ReadOnly Property saveandnew_16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveandnew_16x16"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
