''' <summary>
''' The station's base list settings: colours the lists use.
''' </summary>
Module modBaseStruct
    Public BaseListR As New BaseListRecord

    Public Class BaseListRecord
        Public 기타 As New 기타Record
    End Class

    Public Class 기타Record
        ' A finished consultation is drawn in this colour; one still open in blue.
        Public Consult완료색상 As Color = Color.Gray
    End Class
End Module
