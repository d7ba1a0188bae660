' Stand-in for ComPublic's vital-sign graph (frmKichoGumsa): a dialog listing the patient's kc rows by date.
Imports cspModCommon

Namespace ComPublic

    Public Class frmKichoGumsa
        Inherits Form

        Public ReadOnly lstKc As DataGridView = NewList()

        ' callback runs when the dialog closes.
        Public Sub New(chartRecord As cspCalculateStructure.clsCalculateStructure.jrRecord, user As cspVarSetup.clsVarSetup.userRecord, callback As Action)
            Dim chart = Trim(chartRecord.Chart & "")
            Text = $"기초검사 그래프 {chart} {chartRecord.Suname}"
            Size = New Size(640, 360)
            StartPosition = FormStartPosition.CenterParent
            Controls.Add(lstKc)
            Dim dt = Q("SELECT kc_ymd, kc_kctime, kc_1, kc_2, kc_3, kc_4, kc_5, kc_6, kc_7, kc_8, kc_9, kc_10, kc_username FROM " &
                       ComDb.T(WSREC.DBDir, "kc") & " WHERE kc_chart = @p0 AND length(kc_kctime) = 4 ORDER BY kc_ymd, kc_kctime", chart)
            For Each r As DataRow In dt.Rows
                r(0) = Ymd(r(0))
            Next
            With WSREC
                lstKc.DataSource = Heads(dt, "검사일자", "시간", .KichoGum0, .KichoGum1, .KichoGum2, .KichoGum3, .KichoGum4, .KichoGum5,
                                         .KichoGum6, .KichoGum7, .KichoGum8, .KichoGum9, "UserName")
            End With
            AddHandler FormClosed, Sub() callback?.Invoke()
        End Sub

    End Class

End Namespace
