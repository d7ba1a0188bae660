' Backs the main form's visit screen: it embeds the nurse-record and nurse-code child forms, and
' reads and saves a patient's remark text in the wj table. It builds business-site database names
' and table-name globals, loads one patient's visit for a date into ChartRecord, and moves a
' waiting patient to another room. Much of it shares form-level state: ChartRecord, the table-name
' variables set by Table_Name, and DateInput, whose value picks the month table in JrSet. The
' date-input handlers rebuild the calendar through Makecal, and the clear routines reset the
' patient fields and child forms before a new patient or day is shown.
Imports ComPublic.Com1
Imports cspModels
Imports cspModels.Wait
Imports ComPublic
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon_File
Imports cspModels.PHR

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    ''' <summary>
    ''' Embeds the two nurse-record forms in their tab containers and the nurse-code form in
    ''' pnljiwonBtn. It then gives both record forms an environment with every patient field empty,
    ''' so they start with no patient.
    ''' </summary>
    Private Sub BaseSetting()

        '간호사 코드 불러오기
        frmNurseRecords.Public_Main = Me
        frmNurseRecords2.Public_Main = Me
        stc_NurseRBack.Controls.Add(frmNurseRecords)
        stc_NurseRBackP.Controls.Add(frmNurseRecords2)

        '가감버튼 기능
        frmNursecode.Public_Main = Me
        ' TopLevel must be False before the form is added to pnljiwonBtn.Controls, because
        ' WinForms refuses to parent a top-level form inside another control.
        frmNursecode.TopLevel = False
        frmNursecode.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        frmNursecode.Dock = DockStyle.Fill
        frmNursecode.Public_Main = Me
        frmNursecode.pnlCode.Visible = False

        pnljiwonBtn.Controls.Add(frmNursecode)

        ' Nurse codes are loaded before the record forms get their environment, so the code list
        ' is ready when they first show.
        Call LoadNurse()

        ' The two record forms differ only in the first flag, False here and True for
        ' frmNurseRecords2; "2" matches the Weibgu value JrSet later passes.
        frmNurseRecords.Environment_Setting(False, mUsrR, _sign.EMRSIGN, _sign.EMRSignFile, _sign.EMRSignAuto, com_nShift, "", "2", "", "", "", "", "", "", "", "", "", "", "")
        frmNurseRecords2.Environment_Setting(True, mUsrR, _sign.EMRSIGN, _sign.EMRSignFile, _sign.EMRSignAuto, com_nShift, "", "2", "", "", "", "", "", "", "", "", "", "", "")

        frmNursecode.Show()
        sct_recordBack.SelectedTabIndex = 0

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing or empty input; otherwise MySqlHelper.EscapeString escapes quotes and
    ''' backslashes, so the value can sit between single quotes in the built SQL. For example,
    ''' O'Neil becomes O\'Neil.
    ''' </summary>
    Private Shared Function EscapeSqlValue(ByVal value As String) As String
        If String.IsNullOrEmpty(value) Then
            Return ""
        End If
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Saves the remark box as plain text and RTF, but only updates an existing wj row for the
    ''' chart; no row is inserted when the chart is missing.
    ''' </summary>
    Private Sub btnChamgoSave_Click(sender As System.Object, e As System.EventArgs) Handles btnChamgoSave.Click
        Dim SQL_Syntax As String
        Dim WHERE_Syntax As String
        Dim Chamgo As String = ""
        Dim ChamgoRtf As String = ""
        ' The plain text is right-trimmed before GetStr and the RTF goes through SqlStr, so these
        ' two values are not passed through EscapeSqlValue.
        Chamgo = GetStr(RTrim(rtb_C02.Text), 0)
        ChamgoRtf = SqlStr(rtb_C02.Rtf, 0)
        SQL_Syntax = ""
        WHERE_Syntax = ""
        SQL_Syntax = SQL_Syntax & vbLf & "SELECT wj_chart"
        SQL_Syntax = SQL_Syntax & vbLf & "FROM wj "
        WHERE_Syntax = vbLf & "WHERE wj_chart = '" & EscapeSqlValue(txt_Chart.Text) & "'   "
        If My_SELECT(myCon, (SQL_Syntax & WHERE_Syntax), WSREC.DBDir).Rows.Count > 0 Then
            SQL_Syntax = ""
            SQL_Syntax = SQL_Syntax & vbLf & "UPDATE wj SET "
            SQL_Syntax = SQL_Syntax & vbLf & "      wj_chamgo = '" & Chamgo & "'"
            SQL_Syntax = SQL_Syntax & vbLf & "    , wj_rtf = '" & ChamgoRtf & "'"
            WHERE_Syntax = vbLf & "WHERE wj_chart = '" & EscapeSqlValue(txt_Chart.Text) & "' "
            My_EXECUTE(myCon, (SQL_Syntax & WHERE_Syntax), WSREC.DBDir)
        End If
        ' The cached Special_Str and Special_Rtf and the confirmation message are updated even
        ' when no wj row matched and nothing was written.
        Special_Str = rtb_C02.Text
        Special_Rtf = rtb_C02.Rtf

        Msg("해당환자의 특이사항이 저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>
    ''' Builds a five-slot array in which only slots 1 to 4 are filled, one per business site coded
    ''' "01" to "04". A slot gets a database name only if an active doctor (empty doctor_jungji)
    ''' belongs to that site.
    ''' </summary>
    Friend Function SetSaupRecord() As SaupRecord()
        Dim DTJungji As DataTable
        Dim SaupRec(4) As SaupRecord
        Dim SQL_Syntax As String
        Dim I As Integer

        ' Table_Name runs first so the shared table-name globals are set for the caller.
        Table_Name()

        SQL_Syntax = "SELECT DISTINCT doctor_saup FROM doctor where doctor_jungji = '' ORDER BY doctor_saup "
        DTJungji = My_SELECT(myCon, (SQL_Syntax), WSREC.DBDir)
        For I = 1 To 4
            If DTJungji.Select("doctor_saup = '" & Format(I, "00") & "' ").Length > 0 Then
                ' kSetup11 is compared case-insensitively. For example, I = 3 with kSetup11 "y"
                ' gives Hanbang True and DBName = MisDir & "03"; with "N" it gives JinryoDir &
                ' "03".
                SaupRec(I).Hanbang = (UCase(WKSREC(I).kSetup11) = "Y")
                SaupRec(I).DBName = If(SaupRec(I).Hanbang = True, WSREC.MisDir, WSREC.JinryoDir) & Format(I, "00")

                ' SHOW DATABASES LIKE confirms the schema exists; a missing one leaves DBName as
                ' "", so callers can tell a configured site with no database from a usable one.
                SQL_Syntax = " SHOW DATABASES LIKE '" & SaupRec(I).DBName & "' "
                If My_SELECT(myCon, (SQL_Syntax), Nothing).Rows.Count = 0 Then
                    SaupRec(I).DBName = ""
                End If
            End If
        Next I

        DTJungji = Nothing

        Return SaupRec
    End Function


    ''' <summary>
    ''' Adds one "code name" item per doctor model without clearing the list first. btnJRchange
    ''' later reads the first two characters of this text as the room code.
    ''' </summary>
    Private Sub AddComponentItemsJinchalChange()

        Dim listJinchal = GetDoctorModels(False)
        For Each jinchal In listJinchal
            Dim strJinchal = $"{jinchal.code} {jinchal.myung}"
            com_Jinchal.Items.Add(strJinchal)
        Next

    End Sub


    ''' <summary>
    ''' Fills the remark box from wj for the chart. Text is set first, and a non-null RTF then
    ''' replaces it with the formatted version. With several rows the last one wins, and with none
    ''' the box keeps its current content.
    ''' </summary>
    Private Sub chamgo(chart As String)
        Dim dt As DataTable = Nothing
        Dim SQL_Syntax As String

        SQL_Syntax = " Select wj_chamgo, wj_rtf FROM wj"
        SQL_Syntax = SQL_Syntax + " WHERE wj_chart = '" + EscapeSqlValue(chart) + "' "
        dt = My_SELECT(myCon, (SQL_Syntax), WSREC.DBDir)
        For Each dr As DataRow In dt.Rows
            rtb_C02.Text = dr!wj_chamgo
            If Not IsDBNull(dr!wj_rtf) Then
                rtb_C02.Rtf = dr!wj_rtf
            End If
        Next

    End Sub

    ''' <summary>
    ''' HAN picks the hsjc table instead of sjc; only rows with sjc_index '0' are read. The last row
    ''' wins, and if there are no rows ResultTextBox is left unchanged.
    ''' </summary>
    Private Sub chamgoSjc(chart As String, HAN As Boolean)

        Dim dtSjc As DataTable = Nothing

        Dim sql As String = " SELECT sjc_jc FROM "

        If HAN = True Then
            sql = sql + "hsjc where " + " sjc_index = '0' and sjc_chart = '" + EscapeSqlValue(chart) + "' "
        Else
            sql = sql + "sjc where " + " sjc_index = '0' and sjc_chart = '" + EscapeSqlValue(chart) + "' "
        End If

        dtSjc = My_SELECT(myCon, (sql), WSREC.DBDir)

        For Each dr As DataRow In dtSjc.Rows
            ResultTextBox.Text = dr!sjc_jc
        Next

    End Sub

    ''' <summary>
    ''' Sets the shared table-name variables. The "c"-prefixed set is used only when FromEntry is
    ''' True and Setup4 is "Y"; in every other case the base names are used.
    ''' </summary>
    Public Sub Table_Name()
        If FromEntry = False Then
            JITEM = "jinryo"
            JRTABLE = "jr"
            JYTABLE = "jy"
            JSTABLE = "js"
            JNTABLE = "jn"
            JCTABLE = "jc"
            KBTABLE = "kb"
        ElseIf FromEntry = True Then
            If UCase(WSREC.Setup4) = "Y" Then
                JITEM = "chung"
                JRTABLE = "cjr"
                JYTABLE = "cjy"
                ' Within the prefixed set, JSTABLE becomes "cjs" only when JungmyungPrt is also
                ' "Y"; otherwise it stays "js".
                If UCase(WSREC.JungmyungPrt) = "Y" Then
                    JSTABLE = "cjs"
                Else
                    JSTABLE = "js"
                End If
                JCTABLE = "cjc"
                JNTABLE = "cjn"
                KBTABLE = "ckb"
            Else
                JITEM = "jinryo"
                JRTABLE = "jr"
                JYTABLE = "jy"
                JSTABLE = "js"
                JNTABLE = "jn"
                JCTABLE = "jc"
                KBTABLE = "kb"
            End If
        End If
        ' These six names are the same in every branch.
        JITABLE = "ji"
        SYTABLE = "sy"
        CHTABLE = "ch"
        LATABLE = "la"
        SNTABLE = "sn"
        SKTABLE = "sk"
    End Sub

    Public Sub WjSet(ByVal chart As String, ByVal yuhyung As String, ByVal jinchal As String, ByVal ymd As String, ByVal DbName As String, ByVal saup As String)

        WJ = Nothing


    End Sub


    ''' <summary>
    ''' Loads one patient visit into ChartRecord. It tries the monthly registration table first,
    ''' then the jd table joined to wj, and finally falls back to the bare keys passed in. It then
    ''' refreshes the history, calculation, nurse-code and nurse-record views for that patient.
    ''' </summary>
    Public Sub JrSet(ByVal chart As String, ByVal yuhyung As String, ByVal jinchal As String, ByVal ymd As String, ByVal DbName As String, ByVal saup As String)
        Dim SQL_Syntax As String
        Dim WHERE_Syntax As String
        Dim dt As DataTable = Nothing
        ' The month comes from DateInput, not from ymd: the first six digits of the picker value
        ' with dashes removed select the jr table, for example jr plus yyyyMM.
        Dim yymm As String = Strings.Left(Replace(DateInput.Value, "-", ""), 6)

        ' ChartRecord is reset so fields from the previous patient cannot survive into a partial
        ' load.
        ChartRecord = Nothing

        SQL_Syntax = " SELECT jr_saup, jr_chart, " + Decryptsql("jr_jumin", "jr_jumin") + ", jr_yuhyung, jr_suname, jr_sex, jr_age, jr_chktime , jr_jinchal, jr_ymd "
        SQL_Syntax = SQL_Syntax & " ,jd_time, jd_jinchal, jd_consultation, jd_status, jd_fromjinchal, jd_request, jd_consult "
        SQL_Syntax = SQL_Syntax & " FROM " & DbName & saup & ".jr" & yymm & " "
        SQL_Syntax = SQL_Syntax & " LEFT JOIN " & WSREC.DBDir & ".jd "
        ' Because this is a LEFT JOIN limited to consultation '1' and checks 0, 2, 3 and 5, the jd
        ' columns may be DBNull. The `& ""` below turns DBNull into an empty string before Trim.
        SQL_Syntax = SQL_Syntax & " ON jd_consultation = '1' " & vbCrLf &
                 "                 AND jd_check IN ('0', '2', '3', '5')" & vbCrLf &
                 "                 AND jr_ymd = jd_ymd " & vbCrLf &
                 "                 AND jr_chart = jd_chart " & vbCrLf &
                 "                 AND jr_yuhyung = jd_yuhyung " & vbCrLf &
                 "                 AND jr_jinchal = jd_jinchal "

        WHERE_Syntax = " WHERE jr_weibgu = '2' AND jr_chart = '" & EscapeSqlValue(chart) & "' "
        ' Room is an optional filter on the monthly table, but the jd fallback below always
        ' filters on jinchal, even when it is empty.
        If jinchal <> "" Then
            WHERE_Syntax = WHERE_Syntax & " And jr_jinchal = '" & EscapeSqlValue(jinchal) & "' "
        End If
        WHERE_Syntax = WHERE_Syntax & " And jr_ymd = '" & EscapeSqlValue(ymd) & "' "

        dt = My_SELECT(myCon, (SQL_Syntax & WHERE_Syntax), (DbName & saup))

        If dt.Rows.Count <> 0 Then
            ChartRecord.Weibgu = "2"
            ChartRecord.ChkTime = Trim(dt.Rows(0)("jr_chktime") & "")
            ChartRecord.Saup = Trim(dt.Rows(0)("jr_saup") & "")
            ChartRecord.Chart = Trim(dt.Rows(0)("jr_chart") & "")
            ChartRecord.Yuhyung = Trim(dt.Rows(0)("jr_yuhyung") & "")
            ChartRecord.Jinchal = Trim(dt.Rows(0)("jr_jinchal") & "")
            ChartRecord.Suname = Trim(dt.Rows(0)("jr_suname") & "")
            ChartRecord.Jumin = DecryptValue(Trim(dt.Rows(0)("jr_jumin") & ""), "")
            ChartRecord.Sex = Trim(dt.Rows(0)("jr_sex") & "")
            ChartRecord.Age = Trim(dt.Rows(0)("jr_Age") & "")
            ChartRecord.Ymd = Trim(dt.Rows(0)("jr_ymd") & "")
            ChartRecord.Username = mUsrR.ID
            ChartRecord.Consult = Trim(dt.Rows(0)("jd_consultation") & "")
            ChartRecord.Status = Trim(dt.Rows(0)("jd_status") & "")
            ChartRecord.FromJinchal = Trim(dt.Rows(0)("jd_fromjinchal") & "")
            ChartRecord.jdRequest = Trim(dt.Rows(0)("jd_request") & "")
            ChartRecord.jdConsult = Trim(dt.Rows(0)("jd_consult") & "")
        Else
            SQL_Syntax = " SELECT a.jd_saup, a.jd_chart, a.jd_yuhyung, a.jd_suname, a.jd_sex, a.jd_nai, jd_boryu, a.jd_jinchal, a.jd_ymd, " & Decryptsql("wj_jumin", "wjjumin") & ""
            SQL_Syntax = SQL_Syntax & " , a.jd_consultation, a.jd_status, a.jd_fromjinchal, a.jd_request, a.jd_consult "
            SQL_Syntax = SQL_Syntax & " FROM jd a, wj b  "

            WHERE_Syntax = " WHERE jd_chart = wj_chart AND jd_chart = '" & EscapeSqlValue(chart) & "' AND jd_yuhyung = '" & EscapeSqlValue(yuhyung) & "' AND jd_jinchal = '" & EscapeSqlValue(jinchal) & "' AND jd_ymd = '" & EscapeSqlValue(ymd) & "' "

            dt = My_SELECT(myCon, (SQL_Syntax & WHERE_Syntax), WSREC.DBDir)
            If dt.Rows.Count <> 0 Then
                ChartRecord.Weibgu = "2"
                ' In this fallback, jd_boryu takes the place of jr_chktime.
                ChartRecord.ChkTime = Trim(dt.Rows(0)("jd_boryu") & "")
                ChartRecord.Saup = Trim(dt.Rows(0)("jd_saup") & "")
                ChartRecord.Chart = Trim(dt.Rows(0)("jd_chart") & "")
                ChartRecord.Yuhyung = Trim(dt.Rows(0)("jd_yuhyung") & "")
                ChartRecord.Jinchal = Trim(dt.Rows(0)("jd_jinchal") & "")
                ChartRecord.Suname = Trim(dt.Rows(0)("jd_suname") & "")
                ChartRecord.Jumin = DecryptValue(Trim(dt.Rows(0)("wjjumin") & ""), "")
                ChartRecord.Sex = Trim(dt.Rows(0)("jd_sex") & "")
                ChartRecord.Username = mUsrR.ID
                ChartRecord.Consult = Trim(dt.Rows(0)("jd_consultation") & "")
                ChartRecord.Status = Trim(dt.Rows(0)("jd_status") & "")
                ChartRecord.FromJinchal = Trim(dt.Rows(0)("jd_fromjinchal") & "")
                ChartRecord.jdRequest = Trim(dt.Rows(0)("jd_request") & "")
                ChartRecord.jdConsult = Trim(dt.Rows(0)("jd_consult") & "")

                ' jd_nai is read as a three-character zero-padded age. "005" gives "5", "045"
                ' gives "45", and "102" gives "102".
                If Strings.Left(Trim(dt.Rows(0)("jd_nai") & ""), 1) = "0" Then
                    If Strings.Left(Trim(dt.Rows(0)("jd_nai") & ""), 2) = "00" Then
                        ChartRecord.Age = Mid(Trim(dt.Rows(0)("jd_nai") & ""), 3, 1)
                    Else
                        ChartRecord.Age = Mid(Trim(dt.Rows(0)("jd_nai") & ""), 2, 2)
                    End If
                Else
                    ChartRecord.Age = Strings.Left(Trim(dt.Rows(0)("jd_nai") & ""), 3)
                End If
                ChartRecord.Ymd = Trim(dt.Rows(0)("jd_ymd") & "")
            Else
                ' With no row in either source, only the key fields are filled and the rest keep
                ' their reset values.
                ChartRecord.Weibgu = "2"
                ChartRecord.Saup = saup
                ChartRecord.Chart = chart
                ChartRecord.Yuhyung = yuhyung
                ChartRecord.Jinchal = jinchal
                ChartRecord.Ymd = ymd
            End If

        End If
        ' This only sets the box; it is not cleared here when another database is used.
        If DbName = WSREC.MisDir Then
            frmHistory.chkHanbang.Checked = True
        End If

        Call frmHistory.mSearch(New ComPublicMSearchArgs With {.Ymd = ymd, .FormClear = True})
        Call CalSet(ChartRecord.Saup, ChartRecord.Weibgu, ChartRecord.Chart, ChartRecord.Yuhyung, ChartRecord.Jinchal)
        Call Gan_Load()

        ' Environment_Setting must run before mSearch, because it hands the nurse-record form the
        ' patient keys that mSearch searches by.
        Call frmNurseRecords.Environment_Setting(False, mUsrR, _sign.EMRSIGN, _sign.EMRSignFile, _sign.EMRSignAuto, com_nShift, ChartRecord.Saup, "2", ChartRecord.Chart, ChartRecord.Suname, ChartRecord.Yuhyung, ChartRecord.Ymd, ChartRecord.Jinchal, ChartRecord.Sex, ChartRecord.Age, "", "", "", "")
        Call frmNurseRecords.mSearch()

    End Sub

    ''' <summary>
    ''' Returns 0 and leaves the sheet untouched when the controller finds no doctors for the picker
    ''' date. Otherwise it writes the headers and data and returns the doctor count.
    ''' </summary>
    Public Function sepKwa()
        Dim obj As New WaitListController(KwaSpread.Sheets(0), Format(DateInput.Value, "yyyyMMdd"))
        If obj.docList.Count = 0 Then
            Return 0
        End If

        obj.SetRowHeader()
        obj.SetColumnHeader()
        obj.SetData()
        Return obj.docList.Count
    End Function

    Private Sub ComBoxSet(ByVal Ymd As String)
        ' Each item starts with a two-digit type code. Items are appended, so a second call
        ' duplicates them.
        With TypeComboBox.Items
            .Add("04 보    험")
            .Add("05 의료급여")
            .Add("06 일    반")
            .Add("07 자    보")
            .Add("08 산    재")
            .Add("09 보험100%")
        End With

        ' Index -1 leaves no type selected after the list is filled.
        TypeComboBox.SelectedIndex = -1

    End Sub

    Private Sub btnJRchange_Click(sender As System.Object, e As System.EventArgs) Handles btnJRchange.Click
        Dim ymd As String = Format(DateInput.Value, "yyyyMMdd")

        ' Needs a chart, a name and a selected room; the room code is the first two characters of
        ' the combo text, as built by AddComponentItemsJinchalChange.
        If txt_Chart.Text <> "" And txt_Suname.Text <> "" And com_Jinchal.SelectedItem <> "" Then
            Dim jinchal As String = Strings.Left(com_Jinchal.Text, 2)
            Dim chart As String = txt_Chart.Text

            Dim SQL As String = $" SELECT * from jd WHERE jd_chart = '{EscapeSqlValue(chart)}' 
      And jd_check = '0' AND jd_ymd = '{ymd}' "
            Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
            ' Only visits still waiting (jd_check '0') on the picker date can be moved. If the
            ' first waiting row already has the chosen room, nothing happens and no message is
            ' shown.
            If dt.Rows.Count <> 0 Then   '입력받은 환자가 대기상태로 접수 되어있다면...
                If jinchal <> dt.Rows(0)("jd_jinchal") Then   '대기상태(jd_check) 0 에서 진료실을 변경하면
                    If Msg($" [{txt_Suname.Text}] 환자의 진료실을 [{com_Jinchal.Text}] 진료실로 변경하시겠습니까?",
                           MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then

                        SQL = $" UPDATE jd SET "
                        SQL = SQL & $" jd_jinchal = '{EscapeSqlValue(jinchal)}' "
                        ' The update has no room condition, so every waiting row for the chart on
                        ' that date gets the new room. Outdg then reloads the list.
                        SQL = SQL & $" WHERE jd_chart = '{EscapeSqlValue(chart)}' AND jd_check = '0' AND jd_ymd = '{ymd}' "

                        My_EXECUTE(myCon, SQL, WSREC.DBDir)
                        Call Outdg()
                    Else
                        Msg("진료실 변경이 취소되었습니다.", MessageBoxButtons.OK, 1, "")
                    End If

                End If
            Else
                Msg("진료실 변경은 상태가 대기상태에서만 변경 가능합니다.", MessageBoxButtons.OK, 1, "")
            End If

        Else
            Msg("진료실 변경할 환자를 더블클릭하여 선택해 주세요!", MessageBoxButtons.OK, 1, "")
        End If
    End Sub

    ''' <summary>
    ''' Clears the patient fields and child forms for a new date. Unlike ClearSet it neither
    ''' rebuilds the calendar nor reloads through Outdg; it just empties sprOutdg1.
    ''' </summary>
    Private Sub ChangeCalDate()
        txt_Chart.Text = ""
        txt_Suname.Text = ""
        txtSexAge.Text = ""
        txtHp.Text = ""
        txtBirth.Text = ""
        RtxtClear()
        newstart = True
        ChartRecord = Nothing
        With CbskSpread.Sheets(0)
            .Rows.Count = 0
            ' Setting Rows.Count to 0 and then RowCount to 1 leaves exactly one empty row.
            .RowCount = 1
        End With
        TypeComboBox.Text = ""
        txtSearchDg.Text = ""
        com_Jinchal.SelectedIndex = -1
        frmNurseRecords.mCancel(False)
        frmNursecode.mCancel()
        Call LoadNurse()
        sprOutdg1.Sheets(0).Rows.Count = 0
    End Sub
    '신규화면 열었을 경우 필요한 초기화
    Private Sub ClearSet(Optional callOutDg As Boolean = True)
        ' Besides the fields cleared in ChangeCalDate, this sets ChangeCal and rebuilds the
        ' calendar through Makecal(True). Outdg reloads the list unless the caller passes False.
        txt_Chart.Text = ""
        txt_Suname.Text = ""
        txtSexAge.Text = ""
        txtHp.Text = ""
        txtBirth.Text = ""
        RtxtClear()
        ChangeCal = True
        Call Makecal(True)
        newstart = True
        ChartRecord = Nothing
        With CbskSpread.Sheets(0)
            .Rows.Count = 0
            .RowCount = 1
        End With
        TypeComboBox.Text = ""
        txtSearchDg.Text = ""
        com_Jinchal.SelectedIndex = -1

        frmNurseRecords.mCancel(False)
        frmNursecode.mCancel()
        Call LoadNurse()
        If callOutDg Then
            Call Outdg()
        End If
    End Sub

    Private Sub LoadNurse()

        ' Setting value 4 loads nurses through LoadOutpatientNurse; any other value uses
        ' nurseSoLoad with the same arguments.
        If SettingsInt.OutNursingStation = 4 Then
            Call frmNursecode.LoadOutpatientNurse(False, "", "")
        Else
            Call frmNursecode.nurseSoLoad(False, "", "")
        End If

    End Sub

    Private Sub btnToday_Click(sender As System.Object, e As System.EventArgs) Handles btnToday.Click
        ' Changing the value also raises ValueChanged, which rebuilds the calendar; ClearSet then
        ' sets ChangeCal and calls Makecal again.
        DateInput.Value = Date.Now
        ChangeCal = True
        Call Makecal(True)
        Call ClearSet(True)

    End Sub


    Private Sub dtiYmd_ButtonCustom2Click(sender As System.Object, e As System.EventArgs) Handles DateInput.ButtonCustom2Click '달력 이전달 버튼 눌렀을 때
        ' MonthChange(-1) moves the picker back one month.
        Call MonthChange(-1)
    End Sub

    Private Sub dtiYmd_ButtonCustomClick(sender As System.Object, e As System.EventArgs) Handles DateInput.ButtonCustomClick
        ' MonthChange(1) moves the picker forward one month.
        Call MonthChange(1)
    End Sub

    Private Sub dtiYmd_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateInput.ValueChanged '달력에서 값 수정
        ' Keeps Schedule in step with the picker and redraws the calendar, but does not load the
        ' day. Loading waits for Leave, Enter or the popup closing, so typing a date does not
        ' reload on every change.
        Schedule = DateInput.Value
        Call Makecal(True)
    End Sub

    Private Sub dtiYmd_Leave(sender As System.Object, e As System.EventArgs) Handles DateInput.Leave
        ' On leaving, the calendar is rebuilt before CallCalendarLoad loads the chosen day.
        Call Makecal(True)
        Call CallCalendarLoad()
    End Sub

    Private Sub dtiYmd_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DateInput.KeyDown
        ' Only Enter loads the day; other keys are ignored.
        If e.KeyCode = Keys.Enter Then
            Call CallCalendarLoad()
        End If
    End Sub


    ''' <summary>
    ''' Runs when the popup closes, so the day is loaded after a pick.
    ''' </summary>
    Private Sub dtiYmd_PopupClose(sender As System.Object, e As System.EventArgs) Handles DateInput.PopupClose
        Call CallCalendarLoad()
    End Sub


End Class
