' Stand-in for ComPublic's visit history panel (frmHistorys): lists the visits of the host's chosen patient from the month tables jrYYYYMM.
Imports cspModCommon

Namespace ComPublic

    Public Class frmHistorys
        Inherits Form

        Public Public_Main As Object
        Public ReadOnly chkHanbang As New CheckBox With {.Text = "한방", .Dock = DockStyle.Right, .Width = 60}
        Public ReadOnly lstHistory As DataGridView = NewList()
        Private ReadOnly lblPatient As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}

        Public Sub New()
            TopLevel = False
            FormBorderStyle = FormBorderStyle.None
            Text = "진료이력"
            Dim top As New Panel With {.Dock = DockStyle.Top, .Height = 22}
            top.Controls.Add(lblPatient)
            top.Controls.Add(chkHanbang)
            Controls.Add(lstHistory)
            Controls.Add(top)
        End Sub

        ' The host's ChartRecord gives the chart and saup; the database is jinryo or hjinryo (chkHanbang) followed by the saup.
        Public Sub mSearch(args As ComPublicMSearchArgs)
            If args.FormClear Then mCancel()
            Dim chart As String = "", saup As String = "", name As String = ""
            Try
                Dim r = Public_Main.ChartRecord
                chart = Trim(r.Chart & "") : saup = Trim(r.Saup & "") : name = Trim(r.Suname & "")
            Catch
            End Try
            If chart = "" Then Exit Sub
            If saup = "" Then saup = "01"

            Dim db = If(chkHanbang.Checked, WSREC.MisDir, WSREC.JinryoDir) & saup
            Dim tables = Q("SELECT table_name FROM information_schema.tables WHERE table_schema = @p0 AND table_name REGEXP '^jr[0-9]{6}$' ORDER BY table_name DESC", db)
            Dim parts As New List(Of String)
            For Each t As DataRow In tables.Rows
                parts.Add("SELECT jr_ymd, jr_time, jr_jinchal, jr_yuhyung, jr_chojae, jr_caltext FROM " & ComDb.T(db, t(0)) &
                          " WHERE jr_chart = @p0 AND jr_dc <> '1'")
            Next
            Dim dt As New DataTable
            If parts.Count > 0 Then dt = Q(String.Join(" UNION ALL ", parts) & " ORDER BY 1 DESC, 2 DESC", chart)
            For Each r As DataRow In dt.Rows
                r(0) = Ymd(r(0))
            Next
            lstHistory.DataSource = Heads(dt, "진료일자", "시간", "진찰", "유형", "초재진", "메모")
            lblPatient.Text = $"{chart} {name}  {dt.Rows.Count}건  ({Ymd(args.Ymd)})"
        End Sub

        Public Sub mCancel()
            lstHistory.DataSource = Nothing
            lblPatient.Text = ""
        End Sub

        ' The stand-in list has no double-click action to remove.
        Public Sub DoubleClickEventRemove()
        End Sub

    End Class

End Namespace
