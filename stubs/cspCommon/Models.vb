' Stand-in for the suite's cspModels: the row classes that Dapper fills (DpQuery).
Namespace cspModels.Cs2002

    ' A row of wj (wj_hptel -> Hptel).
    Public Class Wj
        Public Property Hptel As String
        Public Property Tel As String
    End Class

End Namespace
