' Stand-in for ComPublic's calendar, admission and prescription screens, which the station only constructs and hands values to.
Namespace ComPublic

    Public Class frmCalendar
        Inherits Form
        Public Property DBNAME As String
        Public Property JRTABLE As String
    End Class

    Public Class frmJdIb
        Inherits Form
    End Class

    Public Class frmPrescriptions
        Inherits Form
    End Class

End Namespace
