Imports ComPublic.clsFrmComPublic
Imports Microsoft.VisualBasic
Imports System.Drawing
imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win


Imports cspModCommon.modCommon
Imports cspModCommon.clsCommon
Imports ComPublic.frmPrescriptions
Imports DevExpress.Utils


Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

#Region " 특이사항  "

    ''' <summary>
    ''' Holds a patient's special-notes editor, its formatting toolbar and the patient context
    ''' record Gan. The toolbar handlers act on whichever rich text box is held in rtfText, and
    ''' focusing rtb_C02 makes that box the target and snapshots its text and RTF into Special_Str
    ''' and Special_Rtf. Saving writes rtb_C02's plain text and RTF to the existing wj row for the
    ''' chart number in txt_Chart, then refreshes the same snapshots. Gan is filled either from
    ''' ChartRecord by Gan_Load or from caller arguments by Environment_Setting, which also stores
    ''' the user and signature settings.
    ''' </summary>
    Public WithEvents txtBirth As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txtHp As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents FlyOutDisplay As DevComponents.DotNetBar.Controls.Flyout
#End Region

    Public Property frmPrescription() As ComPublic.frmPrescriptions
        Get
            Return _frmPrescription
        End Get
        Set(value As ComPublic.frmPrescriptions)
            _frmPrescription = value
        End Set
    End Property

    ''' <summary>
    ''' Returns WSREC.MisDir exactly when lblJinryo reads "한방" (the case where Hanbang is True), and
    ''' WSREC.JinryoDir for any other label text, including empty.
    ''' </summary>
    Public ReadOnly Property DbName() As String
        Get
            If lblJinryo.Text <> "한방" Then
                Return WSREC.JinryoDir
            End If
            Return WSREC.MisDir
        End Get
    End Property

    Public ReadOnly Property Hanbang() As Boolean
        Get
            Return lblJinryo.Text = "한방"
        End Get
    End Property

    ''' <summary>
    ''' Keeps the selection's current size and swaps only the family; any exception, such as
    ''' SelectionFont being Nothing over a mixed-font selection, is swallowed so the text keeps its
    ''' fonts.
    ''' </summary>
    Private Sub com_Font_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles com_Font.SelectedIndexChanged
        If Not com_Font Is Nothing Then
            If Not com_Font.SelectedItem Is Nothing Then
                Try
                    Dim s_Font As New Font(com_Font.SelectedItem.ToString, rtfText.SelectionFont.Size)
                    rtfText.SelectionFont = s_Font
                    Call rtb_C02.Refresh()
                Catch ex As Exception

                End Try

            End If
        End If
    End Sub

    Private Sub com_FontSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles com_FontSize.SelectedIndexChanged
        If Not com_FontSize Is Nothing Then
            ' A selection over several fonts has no SelectionFont and keeps its fonts.
            If Not com_FontSize.SelectedItem Is Nothing AndAlso rtfText.SelectionFont IsNot Nothing Then
                ' Each size item must parse as an integer; this handler has no Try, so a
                ' non-numeric item would raise here.
                Dim s_Font As New Font(rtfText.SelectionFont.FontFamily, Integer.Parse(com_FontSize.SelectedItem.ToString))
                rtfText.SelectionFont = s_Font
            End If
        End If
        rtb_C02.Refresh()
    End Sub

    Private Sub btn_FontBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FontBold.Click
        If rtfText.SelectionFont Is Nothing Then Exit Sub
        ' Clears only the Bold bit: Style And Not (Style And Bold) leaves other bits, so
        ' Bold+Italic (1+2=3) becomes Italic (2); the Else branch ORs the bit in.
        If rtfText.SelectionFont.Bold = True Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style And Not (rtfText.SelectionFont.Style And FontStyle.Bold))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style Or FontStyle.Bold)
        End If
        rtb_C02.Refresh()
    End Sub
    Private Sub btn_FontItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FontItalic.Click
        If rtfText.SelectionFont Is Nothing Then Exit Sub
        ' Same toggle as bold, on the Italic bit (value 2).
        If rtfText.SelectionFont.Italic = True Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style And Not (rtfText.SelectionFont.Style And FontStyle.Italic))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style Or FontStyle.Italic)
        End If
        rtb_C02.Refresh()
    End Sub

    Private Sub btn_Underline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Underline.Click
        If rtfText.SelectionFont Is Nothing Then Exit Sub
        ' Same toggle on the Underline bit: Bold+Underline (1+4=5) becomes Bold (1).
        If rtfText.SelectionFont.Underline = True Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style And Not (rtfText.SelectionFont.Style And FontStyle.Underline))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style Or FontStyle.Underline)
        End If
        rtb_C02.Refresh()
    End Sub

    Private Sub btn_FontStrike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FontStrike.Click
        If rtfText.SelectionFont Is Nothing Then Exit Sub
        ' Same toggle on the Strikeout bit (value 8).
        If rtfText.SelectionFont.Strikeout = True Then
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style And Not (rtfText.SelectionFont.Style And FontStyle.Strikeout))
        Else
            rtfText.SelectionFont = New Font(rtfText.SelectionFont, rtfText.SelectionFont.Style Or FontStyle.Strikeout)
        End If
        rtb_C02.Refresh()
    End Sub

    Private Sub btn_TextColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles btn_TextColor.SelectedColorChanged
        ' The color is applied only when the event comes from a ColorPickerDropDown; it affects
        ' the current selection in rtfText.
        If TypeOf sender Is DevComponents.DotNetBar.ColorPickerDropDown Then
            rtfText.SelectionColor = CType(sender, DevComponents.DotNetBar.ColorPickerDropDown).SelectedColor
        End If
    End Sub

    ''' <summary>
    ''' These edit commands all go to rtfText, so they follow whichever box last became the
    ''' formatting target.
    ''' </summary>
    Private Sub btn_Font_Undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Font_Undo.Click
        rtfText.Undo()
    End Sub

    Private Sub btn_Font_Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Font_Cut.Click
        rtfText.Cut()
    End Sub

    Private Sub btn_Font_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Font_Copy.Click
        rtfText.Copy()
    End Sub

    Private Sub btn_Font_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Font_Paste.Click
        rtfText.Paste()
    End Sub

    Private Sub btn_Font_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Font_All.Click
        rtfText.SelectAll()
    End Sub
    Private Sub btn_Font_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Font_Save.Click
        Dim sTemp As New DataTable
        Dim SQL As String
        Dim CHAMGO As String = ""
        Dim CHAMGO_RTF = ""
        ' With no chart number nothing is saved and the Special_Str/Special_Rtf snapshots are left
        ' unchanged.
        If txt_Chart.Text = "" Then
            Exit Sub
        End If

        ' Doubles backslashes and single quotes so the chart number can sit inside a quoted SQL
        ' literal; a'b becomes a''b.
        Dim chartKey As String = Replace(Replace(txt_Chart.Text, "\", "\\"), "'", "''")

        ' The plain text is right-trimmed before GetStr; the RTF goes to SqlStr untrimmed, and
        ' both results are placed directly inside quoted literals below.
        CHAMGO = GetStr(RTrim(rtb_C02.Text), 0)
        CHAMGO_RTF = SqlStr(rtb_C02.Rtf, 0)

        SQL = ""
        SQL = SQL & vbLf & "SELECT wj_chart"
        SQL = SQL & vbLf & "FROM wj "
        SQL = SQL & vbLf & "WHERE wj_chart = '" & chartKey & "'   "
        sTemp = My_SELECT(myCon, SQL, WSREC.DBDir)
        ' Only an existing wj row is updated; when the chart has no row nothing is inserted and no
        ' message appears, but the snapshots below are still refreshed.
        If sTemp.Rows.Count > 0 Then
            SQL = ""
            SQL = SQL & vbLf & "UPDATE wj SET "
            SQL = SQL & vbLf & "      wj_chamgo = '" & CHAMGO & "'"
            SQL = SQL & vbLf & "    , wj_rtf = '" & CHAMGO_RTF & "'"
            SQL = SQL & vbLf & "WHERE wj_chart = '" & chartKey & "' "
            Call My_EXECUTE(myCon, SQL, WSREC.DBDir)

            Msg("해당환자의 특이사항이 저장되었습니다.", MessageBoxButtons.OK, 1, "")
        End If
        ' Resets the snapshots to what the box now holds, so they match the saved content.
        Special_Str = rtb_C02.Text
        Special_Rtf = rtb_C02.Rtf


    End Sub
    Private Sub rtb_C02_GotFocus(sender As Object, e As EventArgs) Handles rtb_C02.GotFocus
        ' Makes the focused box the target of all toolbar handlers and records its contents at
        ' focus time.
        rtfText = sender
        Special_Str = rtb_C02.Text
        Special_Rtf = rtb_C02.Rtf
    End Sub

#Region "설정-가노 "


    ''' <summary>
    ''' Clears Gan, then copies chart fields from ChartRecord; Jumin and nShift stay empty because
    ''' they are cleared but not copied.
    ''' </summary>
    Public Sub Gan_Load()
        Call GanClear()
        '<---- 가노 Reading Part ---->
        With Gan
            .Weibgu = ChartRecord.Weibgu            '1.외래(O), 입원(U)
            .Saup = ChartRecord.Saup
            .Chart = ChartRecord.Chart                '2.차트번호
            .Suname = ChartRecord.Suname            '3.성명
            .Sex = ChartRecord.Sex                          '4.성별
            .Nai = ChartRecord.Age                         '5.나이
            .Jinchal = ChartRecord.Jinchal            '6.담당의사
            .Ymd = ChartRecord.Ymd           '7.진료일자
            .Yuhyung = ChartRecord.Yuhyung       '8.예약종류
        End With

        ' An empty date from ChartRecord defaults to today as an eight-digit yyyyMMdd string.
        If Gan.Ymd = "" Then
            Gan.Ymd = Format(Date.Now, "yyyyMMdd")
        End If
    End Sub

    ''' <summary>
    ''' Resets ten fields to empty strings; Weibgu, Ibymd, Teymd and bsCode are not touched here, so
    ''' after Gan_Load the last three keep whatever they held before.
    ''' </summary>
    Private Sub GanClear()
        '<---- 가노 Clear Part ---->
        With Gan
            .Chart = ""
            .Jinchal = ""
            .Jumin = ""
            .Nai = ""
            .nShift = ""
            .Saup = ""
            .Sex = ""
            .Suname = ""
            .Ymd = ""
            .Yuhyung = ""
        End With
    End Sub

#End Region

    ''' <summary>
    ''' ByRef lets the caller's variable be replaced by a new record whose Chk and Dc start as "0".
    ''' </summary>
    Private Sub nsDRGRecordClear(ByRef ndR As nsDRGRecord)
        ndR = New nsDRGRecord
        With ndR
            .Chk = "0"
            .Dc = "0"
        End With
    End Sub

#Region "Gan 변수 Class..."

#End Region

#Region "구조체..."


#End Region
    ''' <summary>
    ''' Implements the IPublicMainBy entry point: stores the user record and EMR signature settings
    ''' in form fields, then rebuilds Gan from the arguments.
    ''' </summary>
    Public Sub Environment_Setting(ByVal onlyHistory As Boolean, _
                               ByVal tUsrR As cspVarSetup.clsVarSetup.userRecord, _
                               ByVal tEMRSIGN As Integer, _
                               ByVal tEMRSignFile As String, _
                               ByVal tEMRSignAuto As String, _
                               ByVal nShift As String, _
                               ByVal Saup As String, _
                               ByVal Weibgu As String, _
                               ByVal Chart As String, _
                               ByVal Suname As String, _
                               ByVal Yuhyung As String, _
                               ByVal Ymd As String, _
                               ByVal Jinchal As String, _
                               ByVal Sex As String, _
                               ByVal Nai As String, _
                               ByVal Ibymd As String, _
                               ByVal Teymd As String, _
                               ByVal bsCode As String, _
                               ByVal Jumin As String) _
                                Implements ComPublic.IPublicMainBy.Environment_Setting


        mUsrR = tUsrR
        EMRSIGN = tEMRSIGN               '0:사용안함
        EMRSignFile = tEMRSignFile
        EMRSignAuto = tEMRSignAuto

#Region "1) 가노 Structure..."


        ' A new GanhoRecord, not GanClear, so every field, including Ibymd, Teymd and bsCode,
        ' starts fresh before the arguments are copied.
        Gan = New GanhoRecord
        '<---- 가노 Reading Part ---->

        Gan.nShift = nShift

        Gan.Saup = Saup
        Gan.Weibgu = Weibgu        '1.외래(O), 입원(U)
        Gan.Chart = Chart        '2.차트번호
        Gan.Suname = Suname    '3.성명
        Gan.Yuhyung = Yuhyung     '8.예약종류
        ' Unlike Gan_Load, an empty Ymd is stored as given, with no default to today.
        Gan.Ymd = Ymd                     '6.진료일자
        Gan.Jinchal = Jinchal        '7.담당의사
        Gan.Sex = Sex                     '4.성별
        Gan.Nai = Nai                     '5.나이
        Gan.Ibymd = Ibymd           '8.입원일자
        Gan.Teymd = Teymd           '9.퇴원일자
        Gan.bsCode = bsCode          '10.보험사코드
        Gan.Jumin = Jumin

#End Region

        'control Setting
        SuspendLayout()

        ResumeLayout()
    End Sub

End Class
