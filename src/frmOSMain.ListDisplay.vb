' Fills the status columns of an outpatient list held in a FarPoint Spread sheet. OutDgController
' writes one row at a time for finished and in-consultation records and also fetches the day's
' doctors. DgInfoSet takes the controller's map from row index to record and turns its chart
' numbers into one quoted SQL list. Each display method then runs one query per source table for
' the controller's date and writes a text into the matching rows. Every write goes through the
' controller's CurrentSheet, so rows must keep their positions from the moment the map is built
' until the display methods finish.
Imports ComPublic
Imports cspModCommon
Imports cspModComSpread
Imports cspCalculateStructure

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    Partial Public Class OutDgController

        ''' <summary>
        ''' Writes a finished record into an existing row. The "보" check box is ticked when ChkTime
        ''' is "1". The time comes from characters 9 to 14 of inDate, so a value whose characters 9
        ''' to 14 are "093015" shows as "09:30:15". The "상태" text is always "완료".
        ''' </summary>
        Private Sub SetSpreadDisplay_완료자(jr As clsCalculateStructure.jrRecord, row As Int32)
            With CurrentSheet
                CellX(CurrentSheet, row, "보").Value = (jr.ChkTime = "1")
                .Cells(row, .Columns("시간").Index).Value = $"{Mid(jr.inDate, 9, 2)}:{Mid(jr.inDate, 11, 2)}:{Mid(jr.inDate, 13, 2)}"
                .Cells(row, .Columns("상태").Index).Value = "완료"
                ' The lambda writes into CurrentSheet through the enclosing With, into the column
                ' tagged sCol.
                Dim InitSubColValue = Sub(r As Int32, sCol As String, nCol As Int32)
                                          ' The body runs inside the With block, so it writes to
                                          ' CurrentSheet in the column whose key is sCol, using
                                          ' the value that the record returns for that key.
                                          .Cells(r, .Columns(sCol).Index).Value = jr.GetColumnValue(sCol)
                                      End Sub
                InitSubColValue(row, "약", 3)
                InitSubColValue(row, "주사", 4)
                InitSubColValue(row, "물리", 6)
                InitSubColValue(row, "검사", 9)
                InitSubColValue(row, "방사", 10)
                InitSubColValue(row, "방사", 11)
                InitSubColValue(row, "방사", 12)
                ' The "구분" value is read back from the sheet, so that cell must already be filled
                ' when this runs. Columns 0 to 16 get the green tint on "한방" rows, and Nothing
                ' resets the other rows to the default colour.
                .Cells(row, 0, row, 16).BackColor = If(CellX(CurrentSheet, row, "구분").Value = "한방", Color.FromArgb(216, 248, 184), Nothing)
            End With
        End Sub

        ''' <summary>
        ''' Writes a record that is waiting or in consultation. jd.time is read as HHMMSS, so
        ''' "143005" shows as "14:30:05". "진료중" appears only when check is "3", and any other value
        ''' shows "대기".
        ''' </summary>
        Private Sub SetSpreadDisplay_Consult(jr As clsCalculateStructure.jrRecord, jd As JdModel, row As Int32)
            With CurrentSheet
                CellX(CurrentSheet, row, "보").Value = (jd.boryu = "1")
                .Cells(row, .Columns("시간").Index).Value = $"{Strings.Left(jd.time, 2)}:{Mid(jd.time, 3, 2)}:{Mid(jd.time, 5, 2)}"
                .Cells(row, .Columns("상태").Index).Value = If(jd.check = "3", "진료중", "대기")
                ' The "초재진" cell is filled from jd.chojae1 only when the record has no Chojae
                ' value of its own.
                If jr.Chojae = "" Then .Cells(row, .Columns("초재진").Index).Value = GetChojaeText(jd.chojae1)
                If jr.Consult = "1" Then
                    .Cells(row, .Columns("협진").Index).Value = "●"
                    ' The consult marker and the doctor name share one colour. It comes from the
                    ' configured completion colour when Status is "1", and is blue otherwise.
                    .Cells(row, .Columns("협진").Index).ForeColor = If(jr.Status = "1", BaseListR.기타.Consult완료색상, Color.Blue)
                    .Cells(row, .Columns("담당의").Index).ForeColor = If(jr.Status = "1", BaseListR.기타.Consult완료색상, Color.Blue)
                End If
                If jr.Jy = "Y" Then
                    .Cells(row, .Columns("응급").Index).Value = "응급"
                    .Cells(row, .Columns("응급").Index).ForeColor = Color.Red
                End If
                ' The tint covers columns 0 to 11 here, which is a narrower range and a different
                ' colour than the finished-row method uses.
                .Cells(row, 0, row, 11).BackColor = If(CellX(CurrentSheet, row, "구분").Value = "한방", Color.FromArgb(255, 255, 217), Nothing)
            End With
        End Sub

        ''' <summary>
        ''' Maps a two-digit code to its label. Codes that are not listed, including an empty
        ''' string, give Nothing, which leaves a cell blank.
        ''' </summary>
        Private Function GetYuhyungText(yuhyung As String) As String
            Select Case yuhyung
                Case "04" : Return "보험"
                Case "05" : Return "의급"
                Case "06" : Return "일반"
                Case "07" : Return "자보"
                Case "08" : Return "산재"
                Case "09" : Return "100%"
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>
        ''' Maps the one-character code to its label, using the same fallback of Nothing for unknown
        ''' codes.
        ''' </summary>
        Private Function GetChojaeText(chojae As String) As String
            Select Case chojae
                Case "1" : Return "초진"
                Case "2" : Return "재진"
                Case "3" : Return "심야초진"
                Case "4" : Return "심야재진"
                Case "5" : Return "가산초진"
                Case "6" : Return "가산재진"
                Case "7" : Return "무료진찰"
                Case "8" : Return "기타"
                Case "9" : Return "물리(재진)"
                Case "A" : Return "재진(가족)"
                Case "B" : Return "가정간호"
                Case "C" : Return "가정심야"
                Case "D" : Return "원외(시설)"
                Case "E" : Return "검진(재청구)"
                Case "F" : Return "만성질환관리제"
                Case "G" : Return "만성질환관리(심야)"
                Case Else : Return Nothing
            End Select
        End Function

        ''' <summary>
        ''' Appends GROUP BY and ORDER BY on doctor_saup to the filter built for _dateYmd, giving
        ''' one row per doctor_saup in ascending order.
        ''' </summary>
        Private Function GetDocList() As List(Of DoctorModel)
            Dim docList = DoctorData.GetList("doctor_saup, doctor_kwamok, doctor_code, doctor_myung",
                                               String.Concat(DoctorData.GetWhereSql_InDoctor(_dateYmd, Nothing), " GROUP BY doctor_saup ORDER BY doctor_saup"))
            Return docList
        End Function

        Partial Public Class DgInfoSet
            ''' <summary>
            ''' Keys are used directly as sheet row indices in every Cells call below. The map is
            ''' captured once, in the constructor.
            ''' </summary>
            Private ReadOnly _rowRecords As Dictionary(Of Int32, clsCalculateStructure.jrRecord)
            ''' <summary>
            ''' Chart numbers joined as the inside of an SQL IN list. Charts A1 and O'B become
            ''' A1','O''B, and the queries wrap this as IN ('A1','O''B').
            ''' </summary>
            Private ReadOnly chartQ As String
            Private ReadOnly _controller As OutDgController

            Private ReadOnly Property Ymd() As String
                Get
                    Return _controller._dateYmd
                End Get
            End Property

            Private ReadOnly Property Sheet() As FarPoint.Win.Spread.SheetView
                Get
                    Return _controller.CurrentSheet
                End Get
            End Property

            Public Sub New(dgCtr As OutDgController)
                _rowRecords = dgCtr.GetDicJrBySpread()
                ' Backslashes are doubled before quotes are doubled, so each chart number stays
                ' inside its own quoted literal.
                chartQ = Join(_rowRecords.Values.Select(Function(x) Replace(Replace(x.Chart, "\", "\\"), "'", "''")).ToArray(), "','")
                _controller = dgCtr
            End Sub

            Private Function GetGd03List() As List(Of GdModel)
                '' GD 검사실
                Dim sFields = "gd_chart, gd_chk, gd_okchk, gd_jupchk"
                ' The fragment begins with AND, so it is joined to the condition that GetList
                ' builds. Rows with gd_dc set to '1' are left out.
                Dim sWhere = $"AND gd_ymd = '{Ymd}'
                 AND gd_chart IN ('{chartQ}')
                 AND gd_dc <> '1'"
                Return GdData.GetList("gd03", sFields, sWhere)
            End Function

            Private Function GetGd05List() As List(Of GdModel)
                '' GD 방사선실
                Dim sFields = "gd_chart, gd_chk, gd_okchk, gd_jupchk, gd_sebugubun, gd_yuhyung"
                Dim sWhere = $"AND gd_ymd = '{Ymd}'
                 AND gd_chart IN ('{chartQ}')
                 AND gd_dc <> '1'"
                ' Uses the same filter as the exam query, but on table gd05, and it also reads
                ' sebugubun and yuhyung.
                Return GdData.GetList("gd05", sFields, sWhere)
            End Function

            Private Function GetOpList() As List(Of OperationModel)
                '' 수술실
                '' 수술완료 된 대상 제외
                Dim sFields = "op_chart, op_gubun"
                ' A surgery counts for the day when any of its three start-date columns equals
                ' Ymd.
                Dim sWhere = $"
                     AND op_dc <> '1' 
                     AND op_gubun <> '1'
                     AND op_chart IN ('{chartQ}')
                     AND (op_y_symd = '{Ymd}' 
                     OR op_symd = '{Ymd}' 
                     OR op_h_symd = '{Ymd}') "
                Return OperationData.GetList(sFields, sWhere)
            End Function

            Private Function GetSdList() As List(Of SdModel)
                '' 수납대기
                Dim sFields = "sd_chart, sd_yuhyung, sd_jinchal"
                Dim sWhere = $"AND sd_ymd = '{Ymd}' AND sd_chart IN ('{chartQ}')"
                Return SdData.GetList(sFields, sWhere)
            End Function

            Private Function GetSnList() As List(Of SnModel)
                '' 수납완료
                Dim sYy = Strings.Left(Ymd, 4)
                ' The first four characters of Ymd select a per-year table, named sn followed by
                ' those characters.
                Dim sTable = $"sn{sYy}"
                Dim sFields = "sn_chart, sn_yuhyung, sn_jinchal"
                Dim sWhere = $"AND sn_ymd = '{Ymd}' AND sn_chart IN ('{chartQ}')"
                Return SnData.GetList(sTable, sFields, sWhere)
            End Function

            Private Function GetYkList() As List(Of YkModel)
                '' yk 예약
                Dim sFields = "yk_auto, yk_chart, yk_jinchal"
                Dim sWhere = $"AND yk_dymd = '{Ymd}' 
                    AND yk_chart IN ('{chartQ}')
                    AND yk_dc = '0' "
                Return YkData.GetList(sFields, sWhere)
            End Function

            ''' <summary>
            ''' 예약 display
            ''' </summary>
            ''' <remarks></remarks>
            Public Sub SetSpreadDisplay_Yk()
                ' One query covers all rows. Each row is then matched by chart number through a
                ' linear Exists scan. Rows with no match are not written, so they keep whatever
                ' value they already had.
                Dim lst = GetYkList()
                For Each key As Int32 In _rowRecords.Keys
                    Dim jr = _rowRecords(key)
                    '' 스프레드에서 해당 차트번호 찾기
                    Dim rYk = lst.Exists(Function(x) x.chart = jr.Chart)
                    If rYk Then
                        With Sheet
                            .Cells(key, .Columns("예약").Index).Value = "예약"
                            .Cells(key, .Columns("예약").Index).ForeColor = Color.BlueViolet
                        End With
                    End If
                Next key
            End Sub

            ''' <summary>
            ''' 검사, 방사선, 수술 display
            ''' </summary>
            ''' <remarks></remarks>
            Public Sub SetSpreadDisplay_Jiwon()
                ' Unlike the reservation and payment methods, this method writes all three columns
                ' on every row, even when the value is Nothing. A stale state is therefore
                ' cleared.
                Dim lstGd03 = GetGd03List()
                Dim lstGd05 = GetGd05List()
                Dim lstOp = GetOpList()

                For Each key As Int32 In _rowRecords.Keys
                    Dim jr = _rowRecords(key)
                    '' 검사실
                    Dim sText1 = GetState_검사(lstGd03, jr)
                    '' 방사선실
                    Dim sText2 = GetState_방사선(lstGd05, jr)
                    '' 수술실
                    Dim objText3 = GetState_수술(lstOp, jr)
                    With Sheet
                        .Cells(key, .Columns("검사실").Index).Value = sText1
                        .Cells(key, .Columns("방사선실").Index).Value = sText2
                        .Cells(key, .Columns("수술실").Index).Value = objText3
                    End With
                Next key
            End Sub

            ''' <summary>
            ''' 수납 display
            ''' </summary>
            ''' <remarks></remarks>
            Public Sub SetSpreadDisplay_Sunap()
                Dim lstSd = GetSdList()
                Dim lstSn = GetSnList()

                ' The completed check runs after the waiting check. A chart found in both lists
                ' therefore ends up showing "완료".
                For Each key As Int32 In _rowRecords.Keys
                    Dim jr = _rowRecords(key)
                    Dim rSd = lstSd.Exists(Function(x) x.chart = jr.Chart)
                    If rSd Then
                        With Sheet
                            .Cells(key, .Columns("수납").Index).Value = "대기"
                            .Cells(key, .Columns("수납").Index).ForeColor = Color.Green
                        End With
                    End If
                    Dim rSn = lstSn.Exists(Function(x) x.chart = jr.Chart)
                    If rSn Then
                        With Sheet
                            .Cells(key, .Columns("수납").Index).Value = "완료"
                            .Cells(key, .Columns("수납").Index).ForeColor = Color.Green
                        End With
                    End If
                Next key
            End Sub

            ''' <summary>
            ''' Checks the chart's orders against a fixed order of tests, and the first test that
            ''' any order satisfies decides the text. With Setup75 set to "Y", one order at chk 0,
            ''' okchk 0, jupchk 0 and another at chk 1, okchk 2 give "접수대기중". When no test matches,
            ''' the result is Nothing.
            ''' </summary>
            Private Function GetState_검사(gdList As List(Of GdModel), jr As clsCalculateStructure.jrRecord) As String
                '' 결과
                Dim rGd = gdList.FindAll(Function(x) x.chart = jr.Chart)
                If rGd.Count = 0 Then
                    Return Nothing
                End If

                ' Only when Setup75 is "Y" does jupchk split the waiting stage into three texts.
                ' In that branch the in-progress test looks at okchk alone.
                If WSREC.Setup75 = "Y" Then
                    If rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "0" AndAlso x.jupchk = "0") Then
                        Return "접수대기중"
                    ElseIf rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "0" AndAlso x.jupchk = "1") Then
                        Return "접수중"
                    ElseIf rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "0" AndAlso x.jupchk = "2") Then
                        Return "검사대기중"
                    ElseIf rGd.Exists(Function(x) x.okchk = "1") Then
                        Return "검사중"
                    ElseIf rGd.Exists(Function(x) x.chk = "1" AndAlso x.okchk = "2") Then
                        Return "검사완료"
                    End If
                Else
                    If rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "0") Then
                        Return "검사대기중"
                    ElseIf rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "1") Then
                        Return "검사중"
                    ElseIf rGd.Exists(Function(x) x.chk = "1" AndAlso x.okchk = "2") Then
                        Return "검사완료"
                    End If
                End If
                Return Nothing
            End Function

            ''' <summary>
            ''' Four flags are computed over all of the chart's orders. Which flags are used, and
            ''' how they combine, depends on how many orders there are.
            ''' </summary>
            Private Function GetState_방사선(gdList As List(Of GdModel), jr As clsCalculateStructure.jrRecord) As String
                '' 결과
                Dim rGd = gdList.FindAll(Function(x) x.chart = jr.Chart)

                If rGd.Count = 0 Then
                    Return Nothing
                Else
                    Dim bWait = rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "0" AndAlso x.jupchk = "0")
                    Dim bWaiting = rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "0" AndAlso x.jupchk = "1")
                    Dim bTesting = rGd.Exists(Function(x) x.chk = "0" AndAlso x.okchk = "1")
                    Dim bComplete = rGd.Exists(Function(x) x.chk = "1" AndAlso x.okchk = "2")

                    ' The count is at least 1 here, because the zero case has already returned.
                    Select Case rGd.Count
                        Case 1
                            '' 접수대기중
                            If bWait Then Return "접수대기중"
                            '' 검사대기
                            If bWaiting Then Return "검사대기중"
                            '' 검사중
                            If bTesting Then Return "검사중"
                            '' 검사완료
                            If bComplete Then Return "검사완료"

                        ' With several orders, waiting and reception flags together mean "접수중".
                        ' For example, one order at jupchk 0 and another at jupchk 1 give "접수중",
                        ' while a single order at jupchk 1 gives "검사대기중".
                        Case Is > 1
                            '' 접수대기중
                            If bWait AndAlso Not bWaiting Then Return "접수대기중"
                            '' 접수중
                            If bWait AndAlso bWaiting Then Return "접수중"
                            '' 검사대기
                            If Not bWait AndAlso bWaiting Then Return "검사대기중"
                            '' 검사중
                            If bTesting Then Return "검사중"
                            '' 검사완료
                            If bComplete Then Return "검사완료"
                    End Select
                End If
                Return Nothing
            End Function

        End Class

    End Class

End Class
