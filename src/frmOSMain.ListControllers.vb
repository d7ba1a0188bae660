' Partial form logic for three spreads and two controllers. One spread ranks current doctors by
' waiting, in-progress and finished patient counts. Another lists waiting, finished or consult
' patients for the date chosen on the form. Each controller loads its rows in its constructor, and
' the caller then draws them with the controller's display methods. OutDgController keeps a
' receipt/visit pair per row in tpList, and SetSpreadDisplay writes it to whichever sheet
' CurrentSheet chooses for the controller's kind.
Imports ComPublic.clsSpreadPublic
Imports cspCalculateStructure.clsCalculateStructure
Imports cspControls
Imports cspModCommon.modCommon
Imports cspModCommon
Imports cspModCommon.DoctorModel
Imports cspModels

Imports cspVarSetup.clsVarSetup
Imports FarPoint.Win.Spread
Imports cspModSpread = ComPublic.clsSpreadPublic
Imports fentaDexBS = fentaDex.modBaseStruct
Imports Spd = cspModComSpread.modComSpread
Imports DoctorDataCmn = cspModCommon.DoctorData
Imports cspModComSpread
Imports GrapeCity.Spreadsheet

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    Private Sub LabelX10_DoubleClick(sender As Object, e As EventArgs) Handles LabelX10.DoubleClick
        ' The only argument that changes with the nurse form's out-patient check is the second
        ' one: "22" when it is checked, otherwise "07".
        If frmNursecode.OutChecked = True Then
            Ref.CspKicho.Jung(mUsrR, "22", "", "")
        Else
            Ref.CspKicho.Jung(mUsrR, "07", "", "")
        End If

    End Sub

    Private Sub HandleSpread0CellClick(s As Object, e As CellClickEventArgs)
        ' Only a left click on the top layout row of a column header sorts. After sorting,
        ' SetFixedFormData is called with the same spread index, and the search combo is hidden so
        ' it is not left over a moved row.
        If e.ColumnHeader Then
            If e.Button = MouseButtons.Left And e.ColumnHeader AndAlso e.ActualRowLayoutIndex = 0 Then
                Spd.SpreadSort(spr(0), e)
                spr(0).Refresh()
                SetFixedFormData(0)
                cmbSearch.Visible = False
            End If
        End If
    End Sub

    Private Sub HandleSpread1CellClick(s As Object, e As CellClickEventArgs)
        If e.ColumnHeader Then
            If e.Button = MouseButtons.Left And e.ColumnHeader AndAlso e.ActualRowLayoutIndex = 0 Then
                Spd.SpreadSort(spr(1), e)
                spr(1).Refresh()
                SetFixedFormData(1)
                cmbSearch.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler sorts spr(2) and passes index 2, in the same way as the two
    ''' handlers above.
    ''' </summary>
    Private Sub HandleSpread1HeaderSortClick(s As Object, e As CellClickEventArgs)
        If e.ColumnHeader Then
            If e.Button = MouseButtons.Left And e.ColumnHeader AndAlso e.ActualRowLayoutIndex = 0 Then
                Spd.SpreadSort(spr(2), e)
                spr(2).Refresh()
                SetFixedFormData(2)
                cmbSearch.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a doctor-by-status count table: one column per displayed doctor, and rows for
    ''' waiting, in progress, finished and total. Call SetRowHeader, SetColumnHeader and SetData
    ''' after construction.
    ''' </summary>
    Public Class WaitListController
        Private ReadOnly ymd As String
        ''' <summary>
        ''' Finished visit records keyed by saup. SetData looks up each doctor's saup here, and
        ''' SetJrDic adds one key for every saup in docList.
        ''' </summary>
        Private ReadOnly dicJr As New Dictionary(Of String, List(Of jrRecord))
        Private _Sv As SheetView
        Public ReadOnly Property Sv As SheetView
            Get
                Return _Sv
            End Get
        End Property
        Public docList As List(Of DoctorModel)

        Public Sub New(sv As SheetView, ymd As String)
            _Sv = sv
            Me.ymd = ymd
            ' A failure while loading is logged and leaves no doctors, so sepKwa draws nothing
            ' from a half-read list.
            Try
                SetDocList()
                SetJrDic()
            Catch ex As Exception
                ErrLog2(ex.Message, True)
                docList = New List(Of DoctorModel)
            End Try
        End Sub

        Public Sub SetRowHeader()
            ' Setting the count to zero first discards any earlier rows and values before the four
            ' fixed rows are recreated.
            Sv.RowCount = 0
            Sv.RowCount = 4
            Sv.RowHeader.Rows(0).Label = "대   기"
            Sv.RowHeader.Rows(1).Label = "진   행"
            Sv.RowHeader.Rows(2).Label = "완   료"
            Sv.RowHeader.Rows(3).Label = "총   계"
        End Sub

        Public Sub SetColumnHeader()
            ' Labels columns by position in docList. The sheet must already have at least
            ' docList.Count columns, because none are added here.
            For columnIdx As Integer = 0 To docList.Count - 1
                Sv.ColumnHeader.Columns(columnIdx).Label = docList(columnIdx).myung
            Next
        End Sub

        Public Sub SetData()
            ' One query fetches every waiting ('0') and in-progress ('3') receipt for the day.
            ' Each doctor's counts are then filtered from that list in memory by jinchal code.
            Dim jdList As List(Of JdModel) =
                JdData.GetList("jd_check, jd_jinchal", Nothing, Nothing, Nothing, Nothing, Nothing,
                               $"AND jd_ymd = '{ymd}' AND jd_check IN ('0', '3')")
            For columnIdx As Integer = 0 To docList.Count - 1
                With docList(columnIdx)
                    Sv.Cells(0, columnIdx).Value = jdList.FindAll(Function(x) x.check = "0" AndAlso x.jinchal = .code).Count
                    Sv.Cells(1, columnIdx).Value = jdList.FindAll(Function(x) x.check = "3" AndAlso x.jinchal = .code).Count
                    Sv.Cells(2, columnIdx).Value = dicJr(.saup).FindAll(Function(x) x.Jinchal = .code).Count
                    ' Rows 0 and 1 hold integers and row 2 goes through Val, so the total is
                    ' numeric. For example, 3 waiting, 1 in progress and 5 finished give 9.
                    Sv.Cells(3, columnIdx).Value = Sv.Cells(0, columnIdx).Value + Sv.Cells(1, columnIdx).Value + Val(Sv.Cells(2, columnIdx).Value)
                End With
            Next
        End Sub

        Private Sub SetDocList()
            docList = GetDoctorModels(display:=True)
        End Sub
        ''' <summary>
        ''' Returns doctors whose jungji is blank or not earlier than today, and whose doctor_ymd is
        ''' on or before today. With display set, rows whose doctor_etc3 is '1' are also excluded.
        ''' </summary>
        Private Function GetDoctorModels(Optional display As Boolean = False) As List(Of DoctorModel)
            Dim tpymd As String = Format(Date.Now, "yyyyMMdd")
            Dim query As String = $"
SELECT * 
FROM doctor
WHERE (doctor_jungji = '' OR (doctor_jungji <> '' AND doctor_jungji >= '{tpymd}'))
  AND doctor_ymd <= '{tpymd}'"
            If display = True Then
                query += $" And doctor_etc3 <> '1'"
            End If

            ' Sorting by code, then by doctor_ymd descending, puts each code's most recent row
            ' first, and the loop below keeps only that row. For example, two rows for one code
            ' keep the one with the later doctor_ymd.
            query += "ORDER BY doctor_code ASC, doctor_ymd DESC "

            Using dt = My_SELECT(myCon, query, WSREC.DBDir)
                Dim dList = New List(Of DoctorModel)
                Dim key As String = ""
                For Each r As DataRow In dt.Rows
                    Dim x = New DoctorModel(r)
                    ' Because rows arrive grouped by code, comparing with the previous code is
                    ' enough to drop duplicates.
                    If x.code <> key Then
                        key = x.code
                        dList.Add(x)
                    End If
                Next
                Return dList
            End Using
        End Function

        Private Sub SetJrDic()
            ' hanbang is a string comparison, so a kwamok of "80" or more, such as "82", chooses
            ' the MisDir database and the hjinryo template.
            Dim q = From x In docList Order By x.saup Select x.saup, hanbang = x.kwamok >= "80"
            Dim saupList = q.ToList
            Dim sGrpList = saupList.GroupBy(Function(x) x.saup)
            ' Grouping by saup means dicJr.Add never receives a duplicate key.
            For idx As Integer = 0 To sGrpList.Count - 1
                For Each item In sGrpList(idx)
                    Dim dir = If(item.hanbang = True, WSREC.MisDir, WSREC.JinryoDir) & item.saup
                    Dim table = $"jr{Strings.Left(ymd, 6)}"
                    ' TableCreate is called for the month table named "jr" plus the first six
                    ' characters of ymd before that table is read.
                    modCommon.TableCreate(myCon, If(item.hanbang = True, "hjinryo", "jinryo"), dir, table)

                    Dim value As List(Of jrRecord) =
                        JrData.GetList(dir, table, "jr_jinchal", $"And jr_saup = '{item.saup}' AND jr_ymd = '{ymd}' AND jr_weibgu = '2' AND jr_dc <> '1' ")
                    dicJr.Add(item.saup, value)
                    ' Only the first doctor in each saup group is used, so that doctor's hanbang
                    ' value decides the directory for the whole saup.
                    Exit For
                Next
            Next
        End Sub
    End Class

    Partial Public Class OutDgController
        ''' <summary>
        ''' Each entry pairs the visit record that is displayed with the receipt row it came from or
        ''' was matched to. For the finished kind, the pair is the jr record and its matching
        ''' consult receipt.
        ''' </summary>
        Private tpList As New List(Of Tuple(Of jrRecord, JdModel))
        Private ReadOnly frmMain As frmOSMain
        Private ReadOnly _dateYmd As String
        Private ReadOnly kind As DgKind
        ''' <summary>
        ''' Maps the controller's kind to its sheet: the waiting list, the finished list, and
        ''' otherwise the consult spread's active sheet.
        ''' </summary>
        Private ReadOnly Property CurrentSheet As SheetView
            Get
                If kind = DgKind.대기자 Then
                    Return frmMain.sprOutdg0.Sheets(0)
                ElseIf kind = DgKind.완료자 Then
                    Return frmMain.sprOutdg1.Sheets(0)
                Else
                    Return frmMain.sprConsult.ActiveSheet
                End If
            End Get
        End Property

        Public Sub New(frmMain As frmOSMain, kind As DgKind)
            Me.frmMain = frmMain
            Me.kind = kind
            ' The date is captured once here, so a later change to DateInput does not affect this
            ' instance's queries.
            _dateYmd = frmMain.DateInput.Value.ToString("yyyyMMdd")

            Select Case kind
                Case DgKind.대기자
                    SetTpList_대기자()
                Case DgKind.완료자
                    SetTpList_완료자()
                Case DgKind.Consult
                    SetTpList_Consult()
            End Select
        End Sub

        Private Sub SetTpList_대기자()
            ' When doctors are ticked in the checkbox list, the query is narrowed to their jinchal
            ' codes. With none ticked, every doctor is included.
            Dim jinchalList As List(Of String) = frmMain.GetJinchalListFromCheckboxItem()
            Dim addQuery As String = Nothing
            If jinchalList.Count > 0 Then
                addQuery = $" AND jd_jinchal IN ('{Join(jinchalList.ToArray, "','")}') "
            End If

            Dim jdList = JdData.GetList("jd_saup, jd_suname, jd_chart, jd_nai, jd_boryu, jd_sex, 
                jd_jinchal, jd_consultation, jd_status, jd_fromjinchal, jd_request, 
                jd_consult, jd_yuhyung, jd_ymd, jd_time, jd_chojae, jd_chojae1,
                jd_sayu, jd_boryu, jd_er, jd_check, jd_lab, 
                jd_xray, jd_pt", Nothing, Nothing, Nothing, Nothing, Nothing, addQuery & $" AND jd_check IN ('0', '3') AND jd_ymd = '{_dateYmd}' ORDER BY jd_saup, jd_time")
            If jdList.Count = 0 Then Exit Sub

            For i As Integer = 0 To jdList.Count - 1
                Dim jd = jdList(i)
                ' Fields with matching names are copied across. The assignments after it fill
                ' jrRecord fields whose receipt counterparts have different names.
                Dim jr = CsConvert.StructToStruct(Of jrRecord)(jd)

                jr.ChkTime = jd.boryu
                ' Age comes from the leading digits of nai. For example, a value starting "045"
                ' gives 45.
                jr.Age = Val(Strings.Left(jd.nai, 3))
                jr.Consult = jd.consultation
                jr.jdRequest = jd.request
                jr.jdConsult = jd.consult
                ' Every row takes ToJinchal from the form's current chart record, not from the
                ' row's own doctor.
                jr.ToJinchal = frmMain.ChartRecord.Jinchal
                jr.Jy = jd.er
                tpList.Add(Tuple.Create(Of jrRecord, JdModel)(jr, jd))
            Next
        End Sub

        Private Sub SetTpList_완료자()
            Dim jrList As New List(Of jrRecord)
            Dim docList As List(Of DoctorModel) = GetDocList()
            ' Finished visits are read doctor by doctor, each from that doctor's saup database and
            ' month table, and then concatenated.
            For Each doc In docList
                Dim dir = If(doc.kwamok >= "80", WSREC.MisDir, WSREC.JinryoDir) & doc.saup
                Dim table = $"jr{Strings.Left(_dateYmd, 6)}"
                Dim sWhere As String
                Dim jinchalList As List(Of String) = frmMain.GetJinchalListFromCheckboxItem
                sWhere = $"
AND jr_weibgu = '2'
AND jr_ymd = '{_dateYmd}'
AND jr_dc <> '1'"
                If jinchalList.Count > 0 Then
                    sWhere += $"
AND jr_jinchal IN ('{Join(jinchalList.ToArray, "','")}')"
                End If
                Dim tjrList =
                    JrData.GetList(dir, table,
                                          "jr_saup, jr_suname, jr_chart, jr_age, jr_sex, jr_chktime, jr_jinchal, jr_ymd, jr_yuhyung, jr_chojae, jr_indate, jr_time, jr_jy, jr_etc21",
                                          sWhere)
                jrList.AddRange(tjrList)
            Next

            ' Only consult receipts ('1') are fetched. They are matched below by chart, yuhyung
            ' and jinchal to copy consult state and time onto each visit.
            Dim jdList = JdData.GetList("jd_chart, jd_yuhyung, jd_jinchal, jd_time, jd_jinchal, jd_boryu,
                jd_consultation, jd_status, jd_fromjinchal, jd_request, jd_consult",
                Nothing, Nothing, Nothing, Nothing, Nothing,
                $"AND jd_ymd = '{_dateYmd}' AND jd_check IN ('0', '2', '3', '5') AND jd_consultation = '1' ")
            For idx As Integer = 0 To jrList.Count - 1
                Dim jr = jrList(idx)
                Dim jd = jdList.Find(Function(x) x.chart = jr.Chart And x.yuhyung = jr.Yuhyung And x.jinchal = jr.Jinchal)
                jr.Consult = jd.consultation
                jr.Status = jd.status
                jr.FromJinchal = jd.fromJinchal
                jr.jdRequest = jd.request
                jr.jdConsult = jd.consult
                jr.Time = jd.time
                ' On finished rows, ToJinchal is the row's own doctor.
                jr.ToJinchal = jr.Jinchal
                tpList.Add(Tuple.Create(Of jrRecord, JdModel)(jr, jd))
            Next
        End Sub

        ''' <summary>
        ''' Same as the waiting load, except that check '2' is also included and only consult
        ''' receipts are kept.
        ''' </summary>
        Private Sub SetTpList_Consult()
            Dim jinchalList As List(Of String) = frmMain.GetJinchalListFromCheckboxItem()
            Dim addQuery As String = Nothing
            If jinchalList.Count > 0 Then
                addQuery = $" AND jd_jinchal IN ('{Join(jinchalList.ToArray, "','")}') "
            End If

            Dim jdList = JdData.GetList("jd_saup, jd_suname, jd_chart, jd_nai, jd_boryu, jd_sex, 
                jd_jinchal, jd_consultation, jd_status, jd_fromjinchal, jd_request, 
                jd_consult, jd_yuhyung, jd_ymd, jd_time, jd_chojae, jd_chojae1,
                jd_sayu, jd_boryu, jd_er, jd_check, jd_lab, 
                jd_xray, jd_pt", Nothing, Nothing, Nothing, Nothing, Nothing, addQuery & $" AND jd_check IN ('0', 2, '3') AND jd_consultation = '1' " &
            $" AND jd_ymd = '{_dateYmd}' ORDER BY jd_ymd desc , jd_time")
            If jdList.Count = 0 Then Exit Sub

            For i As Integer = 0 To jdList.Count - 1
                Dim jd = jdList(i)
                Dim jr = CsConvert.StructToStruct(Of jrRecord)(jd)

                jr.ChkTime = jd.boryu
                jr.Age = Val(Strings.Left(jd.nai, 3))
                jr.Consult = jd.consultation
                jr.jdRequest = jd.request
                jr.jdConsult = jd.consult
                jr.ToJinchal = frmMain.ChartRecord.Jinchal
                jr.Jy = jd.er
                tpList.Add(Tuple.Create(Of jrRecord, JdModel)(jr, jd))
            Next
        End Sub

        Friend Sub SetSpreadDisplay()
            ' Remembers the current sort and position using the patient name column, so they can
            ' be restored after the rows are rebuilt.
            Dim tp = New clsSpread.Remember(CurrentSheet, CurrentSheet.Columns("수진자명").Index)
            tp.SortRows_Start(True)
            CurrentSheet.RowCount = 0
            ' Clearing to zero first drops stale rows, tags and colours before the new row count
            ' is set.
            CurrentSheet.RowCount = tpList.Count
            If tpList.Count = 0 Then Exit Sub

            ' Loads the doctor lookup that SetSpreadDisplay_공통 uses to resolve names, and clears
            ' it after all rows are written.
            DoctorData.Find.SetList("")

            For row As Integer = 0 To tpList.Count - 1
                With tpList(row)
                    Dim jr = .Item1
                    Dim jd = .Item2
                    SetSpreadDisplay_공통(jr, row)

                    Select Case kind
                        Case DgKind.대기자
                            SetSpreadDisplay_대기자(jr, jd, row)
                        Case DgKind.완료자
                            ' Finished rows are drawn without their receipt.
                            SetSpreadDisplay_완료자(jr, row)
                        Case DgKind.Consult
                            SetSpreadDisplay_Consult(jr, jd, row)
                    End Select
                End With
            Next
            ' Runs after every row is written, because it works from the rows already on the
            ' sheet. Payment columns are filled only for the finished list.
            Dim s = New DgInfoSet(Me)
            s.SetSpreadDisplay_Yk()
            s.SetSpreadDisplay_Jiwon()
            Select Case kind
                Case DgKind.완료자
                    s.SetSpreadDisplay_Sunap()
            End Select

            DoctorData.Find.Clear()
            tp.SortRows_End(True)
            tp.SortRows_SetActiveCell(False)
            tp.SortRows_SetViewPortTopRow()
        End Sub

        ''' <summary>
        ''' Rebuilds a row-to-record map from the jrRecord stored in each chart number cell's Tag.
        ''' Rows without such a tag are left out.
        ''' </summary>
        Private Function GetDicJrBySpread() As Dictionary(Of Integer, jrRecord)
            Dim retDic As New Dictionary(Of Integer, jrRecord)
            For Row As Integer = 0 To CurrentSheet.RowCount - 1
                If TypeOf (CurrentSheet.Cells(Row, CurrentSheet.Columns("차트번호").Index).Tag) Is jrRecord Then
                    Dim jr = DirectCast(CurrentSheet.Cells(Row, CurrentSheet.Columns("차트번호").Index).Tag, jrRecord)
                    retDic.Add(Row, jr)
                End If
            Next
            Return retDic
        End Function

        Private Sub SetSpreadDisplay_공통(jr As jrRecord, row As Integer)
            Dim cs = New modOSDataSeek.ChartStruct(jr)
            ' The hidden tags column stores the chart structure, and the phone and birthday
            ' columns below are read from it.
            CELLX(CurrentSheet, row, "tags").Tag = cs

            CurrentSheet.Cells(row, 0).Tag = jr.Saup
            CurrentSheet.Cells(row, 0).Value = GetYHText(jr.Saup)
            CurrentSheet.Cells(row, CurrentSheet.Columns("차트번호").Index).Tag = jr
            ' The patient name Tag identifies the visit as chart|yuhyung|jinchal, for example
            ' "123|1|05".
            CurrentSheet.Cells(row, CurrentSheet.Columns("수진자명").Index).Tag = $"{jr.Chart}|{jr.Yuhyung}|{jr.Jinchal}"
            CurrentSheet.Cells(row, CurrentSheet.Columns("수진자명").Index).Value = jr.Suname
            CurrentSheet.Cells(row, CurrentSheet.Columns("차트번호").Index).Value = jr.Chart
            CurrentSheet.Cells(row, CurrentSheet.Columns("나이").Index).Value = $"{jr.Sex}/{jr.Age}"
            CurrentSheet.Cells(row, CurrentSheet.Columns("초재진").Index).Value = GetChojaeText(jr.Chojae)
            CurrentSheet.Cells(row, CurrentSheet.Columns("담당의").Index).Value = (jr.Jinchal & " " & DoctorData.Find.GetModel(jr.Jinchal, _dateYmd).myung)
            CurrentSheet.Cells(row, CurrentSheet.Columns("유형").Index).Value = GetYuhyungText(jr.Yuhyung)

            ' For consult rows, status "1" colours the marker and doctor cells with the configured
            ' completed colour. Any other status makes them blue.
            If jr.Consult = "1" Then
                CurrentSheet.Cells(row, CurrentSheet.Columns("협진").Index).Value = "●"
                CurrentSheet.Cells(row, CurrentSheet.Columns("협진").Index).ForeColor = If(jr.Status = "1",
                                                                        BaseListR.기타.Consult완료색상,
                                                                        Color.Blue)

                CurrentSheet.Cells(row, CurrentSheet.Columns("담당의").Index).ForeColor = If(jr.Status = "1",
                                                                        BaseListR.기타.Consult완료색상,
                                                                        Color.Blue)
            End If

            If jr.Jy = "Y" Then
                CurrentSheet.Cells(row, CurrentSheet.Columns("응급").Index).Value = "응급"
                CurrentSheet.Cells(row, CurrentSheet.Columns("응급").Index).ForeColor = Color.Red
            End If
            CELLX(CurrentSheet, row, "핸드폰번호").Value = cs.PhoneNum
            CELLX(CurrentSheet, row, "생년월일").Value = cs.BirthDay
        End Sub

        Private Sub SetSpreadDisplay_대기자(jr As jrRecord, jd As JdModel, row As Integer)
            ' The 보 cell gets a Boolean, True only when boryu is "1".
            CELLX(CurrentSheet, row, "보").Value = jd.boryu = "1"
            CurrentSheet.Cells(row, CurrentSheet.Columns("시간").Index).Value =
                $"{Strings.Left(jd.time, 2)}:{Mid(jd.time, 3, 2)}:{Mid(jd.time, 5, 2)}"
            CurrentSheet.Cells(row, CurrentSheet.Columns("상태").Index).Value = If(jd.check = "3", "진료중", "대기")
            CurrentSheet.Cells(row, CurrentSheet.Columns("내원사유").Index).Value = jd.sayu
            ' Falls back to the receipt's chojae1 when the visit record has no chojae value.
            If jr.Chojae = "" Then CurrentSheet.Cells(row, CurrentSheet.Columns("초재진").Index).Value = GetChojaeText(jd.chojae1)
            ' Non-held patients with a pending lab, x-ray or physical therapy flag get the whole
            ' row in a dark red text colour.
            If jd.boryu = "0" And (jd.lab = "1" Or jd.xray = "1" Or jd.pt = "1") Then
                CurrentSheet.Rows(row).ForeColor = Color.FromArgb(141, 42, 42)
            End If
            ' Columns 0 to 11 are shaded green when the 구분 cell reads "한방". Otherwise Color.Empty
            ' is set, which leaves the default background.
            CurrentSheet.Cells(row, 0, row, 11).BackColor =
                        If(Spd.CellX(CurrentSheet, row, "구분").Value = "한방",
                            Color.FromArgb(216, 248, 184), New Color)
        End Sub

    End Class
End Class
