' Stand-in for PresentationControls' CheckBoxComboBox: a Windows Forms ComboBox listing the items the station adds.
Namespace Global.PresentationControls
    Public Class CheckBoxProperties
        Public Property ForeColor As Color
    End Class

    Public Class CheckBoxComboBox
        Inherits ComboBox
        Public Property CheckBoxProperties As New CheckBoxProperties
        Public Property DisplayMemberSingleItem As String = ""
    End Class
End Namespace
