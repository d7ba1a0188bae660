' Stand-in for ComPublic's support-room results window (frmJiwonResult): the chosen patient's rows of a room's gd table on a day.
Imports cspModCommon

Namespace ComPublic

    Public Class frmJiwonResult
        Inherits Form

        Public mUsrR As cspVarSetup.clsVarSetup.userRecord
        Public Public_Main As Object
        Public ReadOnly txt_Chart As New TextBox With {.ReadOnly = True, .Width = 80}
        Public ReadOnly txt_SuName As New TextBox With {.ReadOnly = True, .Width = 80}
        Public ReadOnly txt_age As New TextBox With {.ReadOnly = True, .Width = 80}
        Public ReadOnly dt_STymd As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
        Public ReadOnly TabItem_Gaumsa As New Label With {.Text = "검사", .AutoSize = True}
        Public ReadOnly TabItem_Blood As New Label With {.Text = "혈액", .AutoSize = True}
        Public ReadOnly lstResult As DataGridView = NewList()
        Private ReadOnly lblRoom As New Label With {.AutoSize = True}

        Public Sub New()
            Text = "지원결과"
            Size = New Size(560, 360)
            Dim top As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30}
            top.Controls.AddRange({New Label With {.Text = "차트", .AutoSize = True}, txt_Chart, New Label With {.Text = "성명", .AutoSize = True}, txt_SuName,
                                   New Label With {.Text = "나이", .AutoSize = True}, txt_age, dt_STymd})
            Dim tabs As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 22}
            tabs.Controls.AddRange({TabItem_Gaumsa, TabItem_Blood, lblRoom})
            Controls.Add(lstResult)
            Controls.Add(tabs)
            Controls.Add(top)
        End Sub

        ' True when the host's chosen patient (its ChartRecord) has rows in gd & code (gd05 for "05") on ymd; they fill the list.
        Public Function JiwonResult(ymd As String, code As String, flag As Boolean) As Boolean
            Dim chart As String = ""
            Try
                chart = Trim(Public_Main.ChartRecord.Chart & "")
            Catch
            End Try
            If chart = "" OrElse Not IsNumeric(code) Then Return False
            lblRoom.Text = If(code = "05", "방사선", "gd" & code)
            Dim dt = Q("SELECT gd_ymd, gd_yuhyung, gd_sebugubun, gd_chk, gd_okchk, gd_jupchk FROM " & ComDb.T(WSREC.DBDir, "gd" & code) &
                       " WHERE gd_chart = @p0 AND gd_ymd = @p1 AND gd_dc <> '1'", chart, ymd)
            lstResult.DataSource = Heads(dt, "일자", "유형", "세부", "처방", "결과", "접수")
            Return dt.Rows.Count > 0
        End Function

    End Class

End Namespace
