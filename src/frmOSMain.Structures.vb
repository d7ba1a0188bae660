' Nested under the main form, this code declares a status enum for the grid controller, an
' operation-state lookup for patients in a grid data set, and plain value structures that hold
' patient, calendar and record fields. The lookup searches an operation list by chart number and
' turns its gubun code into display text. The structures carry no behavior, and their strings stay
' Nothing and their numbers zero until a caller fills them.
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    Partial Public Class OutDgController
        ''' <summary>
        ''' Members take the implicit values 0, 1 and 2 in declaration order, so reordering them
        ''' changes any integer value that is stored or compared.
        ''' </summary>
        Public Enum DgKind
            대기자
            완료자
            Consult
        End Enum

        Partial Public Class DgInfoSet
            ''' <summary>
            ''' Takes the first operation whose chart equals the record's chart and maps codes "2"
            ''' through "5" to stage text; for example, gubun "4" gives 회복중(회복실). Any other code,
            ''' including an empty one, yields Nothing, so the caller gets no state to show.
            ''' </summary>
            Private Function GetState_수술(opList As List(Of cspModCommon.OperationModel), jr As jrRecord)
                Dim gubun = opList.Find(Function(x) x.chart = jr.Chart).gubun

                Select Case gubun
                    Case "2"
                        Return "수술대기중"
                    Case "3"
                        Return "수술중"
                    Case "4"
                        Return "회복중(회복실)"
                    Case "5"
                        Return "수술완료(병실)"
                    Case Else
                        Return Nothing
                End Select
            End Function

        End Class
    End Class

    ''' <summary>
    ''' Every field is a String, so any date or count it carries must be parsed by the code that
    ''' reads it.
    ''' </summary>
    Public Structure CalendarInfo
        Dim Ymd As String
        Dim Yuhyung As String
        Dim taYuhyung As String
        Dim Chojae As String
    End Structure

    Public Structure GanhoRecord
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Suname As String
        Dim Ibymd As String
        Dim bsCode As String
        Dim Ymd As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Jumin As String
        Dim Sex As String
        Dim Nai As String
        Dim nShift As String
        Dim Teymd As String
        Dim Kwamok As String
        Dim Fymd As String

    End Structure

    ''' <summary>
    ''' Integer row and column pair; both default to 0 when the structure is declared without
    ''' assignment.
    ''' </summary>
    Public Structure CalendarCell
        Dim GHRow As Integer
        Dim GHCol As Integer
    End Structure

    Friend Structure SaupRecord
        Dim Hanbang As Boolean
        Dim DBName As String
    End Structure

    ''' <summary>
    ''' Private to the form. Apart from the two Double fields, every member is a String, so numeric
    ''' or date content must be converted by the code that fills or reads it.
    ''' </summary>
    Private Structure nsDRGRecord
        Dim Auto As Double
        Dim nsAuto As Double
        Dim Ymd As String
        Dim Chart As String
        Dim Suname As String
        Dim Sex As String
        Dim Nai As String
        Dim bsCode As String
        Dim Code As String
        Dim Neyong As String
        Dim Chk As String
        Dim Value As String
        Dim Bigo As String
        Dim Dc As String
        Dim inDate As String
        Dim Update As String
        Dim dcDate As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inSign As String
        Dim upSign As String
        Dim dcSign As String
        Dim inCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim COMNAME As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
    End Structure

End Class
