Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents DateInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Public WithEvents txtSexAge As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_Suname As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents com_Jinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents txt_Chart As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents TypeComboBox As DevComponents.DotNetBar.Controls.ComboBoxEx
End Class
