Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    Public WithEvents chk_jrchkAll As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents com_Font As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents com_FontSize As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Private WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents btn_FontBold As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_FontItalic As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_Underline As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_FontStrike As DevComponents.DotNetBar.ButtonItem
    Private WithEvents btn_TextColor As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents rtb_C02 As DevComponents.DotNetBar.Controls.RichTextBoxEx
End Class
