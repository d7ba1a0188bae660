' Stand-in for the suite's cspModCommon data classes: models and list/update queries over the tables jd, doctor, gd03/gd05, operation, sd, snYYYY, yk and jrYYYYMM.
Imports System.Reflection
Imports MySql.Data.MySqlClient

Namespace cspModCommon

    Friend Module DataFill
        ' Each column fills the field of its name without the table prefix (jd_fromjinchal -> fromJinchal), ignoring case.
        ' T is a structure; it is held as ValueType because VB copies boxed structures held As Object.
        Public Function FillList(Of T As Structure)(dt As DataTable) As List(Of T)
            Dim list As New List(Of T)
            For Each dr As DataRow In dt.Rows
                Dim o As ValueType = New T
                FillObject(o, dr)
                list.Add(CType(o, T))
            Next
            Return list
        End Function

        Public Sub FillObject(o As ValueType, dr As DataRow)
            For Each col As DataColumn In dr.Table.Columns
                Dim f = o.GetType().GetField(col.ColumnName.Substring(col.ColumnName.IndexOf("_"c) + 1), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If f Is Nothing Then Continue For
                Dim v = dr(col)
                If f.FieldType Is GetType(String) Then
                    f.SetValue(o, If(IsDBNull(v), "", Convert.ToString(v)))
                ElseIf Not IsDBNull(v) Then
                    f.SetValue(o, Convert.ChangeType(v, f.FieldType))
                End If
            Next
        End Sub

        ' A quoted, escaped value, for SQL text that is handed back to the caller (GetWhereSql_InDoctor).
        Friend Function Q(value As String) As String
            Return "'" & MySqlHelper.EscapeString(value) & "'"
        End Function

        ' values fill the @p0, @p1 ... of where (see JdData.KeyWhere).
        Friend Function SelectList(Of T As Structure)(fields As String, from As String, where As String, Optional db As String = Nothing, Optional values As List(Of Object) = Nothing) As List(Of T)
            Dim sql = "SELECT " & fields & " FROM " & from & " WHERE 1 = 1 " & where
            Return FillList(Of T)(ParamSelect(myCon, sql, If(db, WSREC.DBDir), If(values, New List(Of Object)).ToArray()))
        End Function
    End Module

    Public Structure DoctorModel
        Public code As String
        Public myung As String
        Public saup As String
        Public kwamok As String
        Public ymd As String
        Public jungji As String

        Public Sub New(dr As DataRow)
            code = Col(dr, "doctor_code")
            myung = Col(dr, "doctor_myung")
            saup = Col(dr, "doctor_saup")
            kwamok = Col(dr, "doctor_kwamok")
            ymd = Col(dr, "doctor_ymd")
            jungji = Col(dr, "doctor_jungji")
        End Sub

        Private Shared Function Col(dr As DataRow, name As String) As String
            Return If(dr.Table.Columns.Contains(name), dr(name) & "", "")
        End Function
    End Structure

    Public Class DoctorData
        Public Shared Function GetList(fields As String, where As String) As List(Of DoctorModel)
            Return SelectList(Of DoctorModel)(fields, "doctor", where)
        End Function

        ' Doctors working on ymd (started on or before it, not stopped before it); code limits it to one doctor.
        Public Shared Function GetWhereSql_InDoctor(ymd As String, Optional code As String = Nothing) As String
            Dim w = " AND doctor_ymd <= " & Q(ymd) & " AND (doctor_jungji = '' OR doctor_jungji >= " & Q(ymd) & ") "
            If Not String.IsNullOrEmpty(code) Then w &= " AND doctor_code = " & Q(code) & " "
            Return w
        End Function

        Public Shared ReadOnly Property Find As New DoctorFinder
    End Class

    ' The doctor rows kept in memory for lookups by code and date.
    Public Class DoctorFinder
        Private list As List(Of DoctorModel)

        Public Sub SetList(where As String)
            list = SelectList(Of DoctorModel)("*", "doctor", where & " ORDER BY doctor_code, doctor_ymd DESC")
        End Sub

        ' The row of that code valid on ymd (else its latest row, else an empty model).
        Public Function GetModel(code As String, ymd As String) As DoctorModel
            If list Is Nothing Then
                SetList("")
                Dim m = GetModel(code, ymd)
                list = Nothing
                Return m
            End If
            Dim rows = list.FindAll(Function(x) x.code = code)
            For Each m In rows
                If m.ymd <= ymd AndAlso (m.jungji = "" OrElse m.jungji >= ymd) Then Return m
            Next
            Return If(rows.Count > 0, rows(0), New DoctorModel)
        End Function

        Public Sub Clear()
            list = Nothing
        End Sub
    End Class

    Public Structure JdModel
        Public saup, suname, chart, nai, boryu, sex, jinchal, consultation, status, fromJinchal, request, consult As String
        Public yuhyung, ymd, time, chojae, chojae1, sayu, er, check, lab, xray, pt As String
    End Structure

    Public Class JdData
        Public Shared Function GetList(fields As String, saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String, where As String) As List(Of JdModel)
            Dim v As New List(Of Object)
            Return SelectList(Of JdModel)(fields, "jd", KeyWhere("jd", saup, ymd, chart, yuhyung, jinchal, v) & where, Nothing, v)
        End Function

        Public Shared Function Update(saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String, setSql As String, where As String) As Integer
            Dim v As New List(Of Object)
            Return ParamExecute(myCon, "UPDATE jd SET " & setSql & " WHERE 1 = 1 " & KeyWhere("jd", saup, ymd, chart, yuhyung, jinchal, v) & where, WSREC.DBDir, v.ToArray())
        End Function

        ' The conditions on the key columns that are given (Nothing or "" = any); their values are added to params as @p0, @p1 ...
        Friend Shared Function KeyWhere(prefix As String, saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String, params As List(Of Object)) As String
            Dim w = ""
            Dim names = {"saup", "ymd", "chart", "yuhyung", "jinchal"}
            Dim values = {saup, ymd, chart, yuhyung, jinchal}
            For i = 0 To 4
                If String.IsNullOrEmpty(values(i)) Then Continue For
                w &= " AND " & prefix & "_" & names(i) & " = @p" & params.Count
                params.Add(values(i))
            Next
            Return w & " "
        End Function
    End Class

    Public Class JrData
        ' The rows of a month table jrYYYYMM in database db (an empty list when the table is missing).
        Public Shared Function GetList(db As String, table As String, fields As String, where As String) As List(Of cspCalculateStructure.clsCalculateStructure.jrRecord)
            If Not TableExist(myCon, "", db, table) Then Return New List(Of cspCalculateStructure.clsCalculateStructure.jrRecord)
            Return SelectList(Of cspCalculateStructure.clsCalculateStructure.jrRecord)(fields, "`" & table & "`", where, db)
        End Function

        Public Shared Function Update(db As String, table As String, saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String, setSql As String, where As String) As Integer
            Dim v As New List(Of Object)
            Return ParamExecute(myCon, "UPDATE `" & table & "` SET " & setSql & " WHERE 1 = 1 " & JdData.KeyWhere("jr", saup, ymd, chart, yuhyung, jinchal, v) & where, db, v.ToArray())
        End Function
    End Class

    Public Structure GdModel
        Public chart, chk, okchk, jupchk, sebugubun, yuhyung As String
    End Structure

    Public Class GdData
        Public Shared Function GetList(table As String, fields As String, where As String) As List(Of GdModel)
            Return SelectList(Of GdModel)(fields, table, where)
        End Function
    End Class

    Public Structure OperationModel
        Public chart, gubun As String
    End Structure

    Public Class OperationData
        Public Shared Function GetList(fields As String, where As String) As List(Of OperationModel)
            Return SelectList(Of OperationModel)(fields, "operation", where)
        End Function
    End Class

    Public Structure SdModel
        Public chart, yuhyung, jinchal As String
    End Structure

    Public Class SdData
        Public Shared Function GetList(fields As String, where As String) As List(Of SdModel)
            Return SelectList(Of SdModel)(fields, "sd", where)
        End Function
    End Class

    Public Structure SnModel
        Public chart, yuhyung, jinchal As String
    End Structure

    Public Class SnData
        ' table = snYYYY; an empty list when that year's table is missing.
        Public Shared Function GetList(table As String, fields As String, where As String) As List(Of SnModel)
            If Not TableExist(myCon, "", WSREC.DBDir, table) Then Return New List(Of SnModel)
            Return SelectList(Of SnModel)(fields, table, where)
        End Function
    End Class

    Public Structure YkModel
        Public auto, chart, jinchal As String
    End Structure

    Public Class YkData
        Public Shared Function GetList(fields As String, where As String) As List(Of YkModel)
            Return SelectList(Of YkModel)(fields, "yk", where)
        End Function
    End Class

End Namespace
