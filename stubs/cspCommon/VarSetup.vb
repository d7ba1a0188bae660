' Stand-in for the suite's cspVarSetup: the logged-in user's record.
Namespace cspVarSetup

    Public Class clsVarSetup

        ' ID and Name from the users table (user_id, user_name); aSelect "1" may look patients up; plogAuto is the login-log key.
        Public Structure userRecord
            Public ID As String
            Public Name As String
            Public aSelect As String
            Public plogAuto As Integer
        End Structure

    End Class

End Namespace
