' Stand-in for ComPublic's nurse record panel (frmNurseRecords): the visit it was handed and its record sheet (시간, 간호문제, 간호활동), kept in nso rows of that chart.
Imports cspModCommon
Imports FarPoint.Win.Spread

Namespace ComPublic

    Public Class frmNurseRecords
        Inherits UserControl

        Public Public_Main As Object
        Public ReadOnly sprNurseRecord As New FpSpread With {.Dock = DockStyle.Fill}
        Private ReadOnly lblVisit As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Private WithEvents btnSave As New Button With {.Text = "저장", .Dock = DockStyle.Right, .Width = 60}
        Private usr As cspVarSetup.clsVarSetup.userRecord
        Private chart As String = "", ymd As String = ""

        ' nso_code of a record row: which column its text belongs to.
        Private Const PROBLEM As String = "P", ACTIVITY As String = "A"

        Public Sub New(kind As Integer)
            sprNurseRecord.Sheets.Add(New SheetView())
            With sprNurseRecord.Sheets(0)
                .ColumnCount = 3
                .Columns(0).Label = "시간"
                .Columns(1).Label = "간호문제"
                .Columns(2).Label = "간호활동"
                .Columns(0).Width = 110
                .Columns(1).Width = 220
                .Columns(2).Width = 220
            End With
            Dim top As New Panel With {.Dock = DockStyle.Top, .Height = 24}
            top.Controls.Add(lblVisit)
            top.Controls.Add(btnSave)
            Controls.Add(sprNurseRecord)
            Controls.Add(top)
            mCancel(False)
        End Sub

        ' nShift is the host's shift combo; the visit fields are shown above the sheet.
        Public Sub Environment_Setting(onlyHistory As Boolean, tUsrR As cspVarSetup.clsVarSetup.userRecord, tEMRSIGN As Integer,
                                       tEMRSignFile As String, tEMRSignAuto As String, nShift As Object, Saup As String, Weibgu As String,
                                       Chart As String, Suname As String, Yuhyung As String, Ymd As String, Jinchal As String, Sex As String,
                                       Nai As String, Ibymd As String, Teymd As String, bsCode As String, Jumin As String)
            usr = tUsrR
            Me.chart = Trim(Chart & "")
            Me.ymd = Trim(Ymd & "")
            btnSave.Visible = Not onlyHistory
            lblVisit.Text = If(Me.chart = "", "", $"{Me.chart} {Suname} {Sex}/{Nai}  {ComDb.Ymd(Me.ymd)}  유형 {Yuhyung}  진찰 {Jinchal}")
        End Sub

        ' The records of the visit (chart and day) handed in Environment_Setting.
        Public Sub mSearch()
            Fill(Q("SELECT nso_auto, nso_ymd, nso_indate, nso_code, nso_neyong FROM " & ComDb.T(WSREC.DBDir, "nso") &
                   " WHERE nso_chart = @p0 AND nso_chart <> '' AND nso_ymd = @p1 AND nso_dc <> '1' ORDER BY nso_indate, nso_auto", chart, ymd), False)
        End Sub

        ' Every record of the chart up to ymd, newest first, the day shown with the time.
        Public Sub History(ymd As String, a As Boolean, b As Boolean)
            Fill(Q("SELECT nso_auto, nso_ymd, nso_indate, nso_code, nso_neyong FROM " & ComDb.T(WSREC.DBDir, "nso") &
                   " WHERE nso_chart = @p0 AND nso_chart <> '' AND nso_ymd <= @p1 AND nso_dc <> '1' ORDER BY nso_indate DESC, nso_auto DESC", chart, If(ymd = "", "99999999", ymd)), True)
        End Sub

        Public Sub History1(ymd As String, a As Boolean, b As Boolean, c As Boolean)
            History(ymd, a, b)
        End Sub

        Private Sub Fill(dt As DataTable, withDay As Boolean)
            With sprNurseRecord.Sheets(0)
                .RowCount = 0
                .RowCount = dt.Rows.Count + 30
                For i = 0 To dt.Rows.Count - 1
                    Dim r = dt.Rows(i)
                    Dim t As String = r("nso_indate") & "          "
                    .Cells(i, 0).Text = If(withDay, ComDb.Ymd(r("nso_ymd")) & " ", "") & Mid(t, 9, 2) & ":" & Mid(t, 11, 2)
                    .Cells(i, 0).Tag = r("nso_auto")
                    .Cells(i, If(r("nso_code") & "" = PROBLEM, 1, 2)).Value = r("nso_neyong") & ""
                Next
            End With
        End Sub

        ' Writes the text as a new row: chk "1" (or True) is 간호문제, else 간호활동.
        Public Sub CodeRecord(chk As String, text As String)
            With sprNurseRecord.Sheets(0)
                Dim row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                If row >= .RowCount Then .RowCount = row + 1
                .Cells(row, 0).Text = Format(Now, "HH:mm")
                .Cells(row, If(chk = "1" OrElse chk = "True", 1, 2)).Value = text
            End With
        End Sub

        ' Clears the sheet (and the visit) and leaves blank rows for NurseSoadd.
        Public Sub mCancel(flag As Boolean)
            chart = "" : ymd = ""
            lblVisit.Text = ""
            With sprNurseRecord.Sheets(0)
                .RowCount = 0
                .RowCount = 30
            End With
        End Sub

        ' New rows (no nso_auto in the time cell's tag) become nso rows of the visit, one per filled column.
        Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
            If chart = "" Then
                Msg("환자를 선택해 주세요!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            Dim n As Integer = 0
            With sprNurseRecord.Sheets(0)
                For i = 0 To .RowCount - 1
                    If .Cells(i, 0).Tag IsNot Nothing Then Continue For
                    Dim hm = Replace(.Cells(i, 0).Text & "", ":", "")
                    If hm = "" Then hm = Format(Now, "HHmm")
                    For c = 1 To 2
                        Dim text = Trim(.Cells(i, c).Text & "")
                        If text = "" Then Continue For
                        n += X("INSERT INTO " & ComDb.T(WSREC.DBDir, "nso") & " (nso_ymd, nso_chart, nso_code, nso_neyong, nso_indate, nso_inuser) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                               ymd, chart, If(c = 1, PROBLEM, ACTIVITY), text, ymd & Strings.Left(hm & "0000", 4) & "00", usr.ID)
                    Next
                Next
            End With
            mSearch()
            Msg($"간호기록 {n}건을 저장했습니다.", MessageBoxButtons.OK, 1, "")
        End Sub

    End Class

End Namespace
