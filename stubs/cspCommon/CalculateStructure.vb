' Stand-in for the suite's cspCalculateStructure: the record structures of a visit (jrRecord), a patient (wjtRecord), an admission (ittRecord) and a history entry (ddRecord).
Namespace cspCalculateStructure

    Public Class clsCalculateStructure

        ' One visit; JrData fills it from jr_ columns of the same name (jr_indate -> inDate).
        Public Structure jrRecord
            Public Weibgu, ChkTime, Saup, Chart, Yuhyung, Jinchal, Suname, Jumin, Sex, Age, Ymd, Username As String
            Public jdConsult, Status, FromJinchal, jdRequest, ToJinchal, Consult, Jy, Chojae, inDate, Time, birthDay, Etc21 As String
            Public Med, Inj, Pt, Lab, Xray As String

            ' The order mark of a finished-list column (약, 주사, 물리, 검사, 방사): "●" when the visit has it.
            Public Function GetColumnValue(column As String) As String
                Dim v As String
                Select Case column
                    Case "약" : v = Med
                    Case "주사" : v = Inj
                    Case "물리" : v = Pt
                    Case "검사" : v = Lab
                    Case "방사" : v = Xray
                    Case Else : v = ""
                End Select
                Return If(v = "1", "●", "")
            End Function
        End Structure

        Public Structure wjtRecord
            Public Chart, Yuhyung, Jinchal, Suname, Sex, BirthDay As String
        End Structure

        Public Structure ittRecord
            Public Chart As String
        End Structure

        Public Structure ddRecord
            Public Chart As String
        End Structure

    End Class

End Namespace
