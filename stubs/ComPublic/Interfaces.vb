' Stand-in for ComPublic's host interface IPublicMainBy, the history search arguments and the clsSpreadPublic name the station imports.
Namespace ComPublic

    ' What a host screen (the station) takes from another screen: a user, the sign settings and a visit.
    Public Interface IPublicMainBy
        Sub Environment_Setting(onlyHistory As Boolean, tUsrR As cspVarSetup.clsVarSetup.userRecord, tEMRSIGN As Integer,
                                tEMRSignFile As String, tEMRSignAuto As String, nShift As String, Saup As String, Weibgu As String,
                                Chart As String, Suname As String, Yuhyung As String, Ymd As String, Jinchal As String, Sex As String,
                                Nai As String, Ibymd As String, Teymd As String, bsCode As String, Jumin As String)
    End Interface

    Public Class ComPublicMSearchArgs
        Public Property Ymd As String
        Public Property FormClear As Boolean
    End Class

    ' Only named by an alias import in the station.
    Public Class clsSpreadPublic
    End Class

End Namespace
