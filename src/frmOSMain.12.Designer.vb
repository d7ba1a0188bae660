Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

End Class
