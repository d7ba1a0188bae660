' Looks up patient details in the wj table by chart number and builds display rows and small icons
' for the outpatient screens. The phone and birthday lookups each query the database.
' ChartStruct's constructor calls both, so building one row can cost up to three round trips: one
' birthday query when the record lacks a birthday, plus two phone queries. MakeImage stands apart
' and turns a fixed hex text, chosen by index, into an image.
Imports cspModels.Cs2002
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure

Module modOSDataSeek

    ''' <summary>
    ''' Runs a parameterized query on the cs2002 connection and looks only at the first returned
    ''' row. That row's mobile number wins when it is non-empty; otherwise its landline is returned
    ''' even if the landline is also empty. Because VB string comparison treats Nothing as equal to
    ''' "", a null mobile number also falls through to the landline.
    ''' </summary>
    Public Function hpTelSeekByChart(Chart As String) As String

        Dim Sql = " SELECT wj_hptel, wj_tel FROM wj WHERE wj_chart = @Chart "

        Dim tList As IEnumerable(Of cspModels.Cs2002.Wj) = DpQuery(Of Wj) _
            (myCon, Sql, New With {.Chart = Chart}, "cs2002")

        ' A chart with no matching patient gives an empty string, which ChartStruct treats as no
        ' phone.
        If tList Is Nothing OrElse tList.Count = 0 Then
            Return ""
        Else
            For Each tWj In tList
                If tWj.Hptel <> "" Then
                    Return tWj.Hptel
                Else
                    Return tWj.Tel
                End If
            Next
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Reads the first matching patient row and returns its birthday text, passing the sex back
    ''' through the ByRef argument. Both come back as empty strings when no row matches, so callers
    ''' can omit Sex entirely.
    ''' </summary>
    Public Function wjBirthSeek(ByVal Chart As String, Optional ByRef Sex As String = "") As String
        Dim SQL As String
        Dim dt As DataTable

        SQL = ""
        SQL += vbLf + "SELECT wj_birthday, wj_sex FROM wj "
        ' Backslashes are doubled before single quotes so that the quotes added by the second
        ' Replace are not altered again; a chart of O'1 becomes O''1 inside the literal.
        SQL = SQL + vbLf + " WHERE wj_chart = '" & Replace(Replace(Chart, "\", "\\"), "'", "''") & "' "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            Sex = ""
            wjBirthSeek = ""
        Else
            ' Concatenating with "" turns a DBNull column into an empty string before trimming, so
            ' a null birthday or sex reads as empty.
            Sex = Trim(dt.Rows(0)("wj_sex") & "")
            wjBirthSeek = Trim(dt.Rows(0)("wj_birthday") & "")
        End If
        dt = Nothing

    End Function

    ''' <summary>
    ''' Holds one display row for a patient, filled from a jrRecord plus database lookups. Fields
    ''' the constructor does not set, such as Gumsa, Sangtae, row and isLoaded_FixedForm, keep their
    ''' defaults until the caller assigns them.
    ''' </summary>
    Public Structure ChartStruct

        Public SuName As String
        Public Chart As String
        Public Gumsa As String
        Public Bangsa As String
        Public Susulsil As String
        Public Age As String
        Public Chojaejin As String
        Public Doctor As String
        Public Consult As String
        Public Yuhyung As String
        Public Time As String
        Public Sangtae As String
        Public Emergency As String
        Public Reservation As String
        Public row As Integer
        Public isLoaded_FixedForm As Boolean
        Public BirthDay As String
        Public PhoneNum As String

        Public Sub New(JR As jrRecord)
            SuName = JR.Suname
            Chart = JR.Chart
            Age = JR.Age
            Chojaejin = JR.Chojae
            Doctor = JR.Jinchal
            Consult = JR.Status
            Yuhyung = JR.Yuhyung
            Time = JR.Time

            Dim tBirthStr As String = ""
            Dim tFormatBirthDay As String = ""
            ' The record's own birthday is preferred, and only an empty one triggers the extra wj
            ' query.
            If JR.birthDay = "" Then
                tBirthStr = wjBirthSeek(JR.Chart)
            Else
                tBirthStr = JR.birthDay
            End If


            Dim dt As DateTime
            tFormatBirthDay = ""

            ' Only an exact eight-digit year-month-day text is accepted; for example, "19800315"
            ' becomes "1980-03-15". Any other text, including an empty lookup result, leaves
            ' BirthDay as Nothing rather than an empty string.
            If (DateTime.TryParseExact _
                    (tBirthStr, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, dt)) Then
                tFormatBirthDay = dt.ToString("yyyy-MM-dd")
                BirthDay = tFormatBirthDay
            End If

            ' The same lookup runs again on the next line, so the phone is queried twice whenever
            ' one exists.
            If Not hpTelSeekByChart(JR.Chart) = "" Then
                PhoneNum = hpTelSeekByChart(JR.Chart)
                ' Hyphens are removed only for this length check. "010-123-4567" counts 10
                ' characters and passes, while "02-123-456" counts 8 and is cleared. Exit Sub
                ' skips nothing else, because the phone is the last field set.
                Dim tCount As Integer = Replace(PhoneNum, "-", "").Length
                If tCount < 10 Then
                    PhoneNum = ""
                    Exit Sub
                End If

                ' Only numbers starting with 01 are kept and reformatted by
                ' GetCellPhoneFormatString; any other prefix, such as a landline area code, is
                ' blanked.
                If Left(PhoneNum, 2) = "01" Then
                    PhoneNum = CsString.GetCellPhoneFormatString(PhoneNum)
                Else
                    PhoneNum = ""
                End If
            Else
                PhoneNum = ""

            End If

        End Sub

    End Structure

    ''' <summary>
    ''' Index picks one fixed hex text from 0 to 9, and any other index leaves buf empty. The chosen
    ''' text is turned into bytes by Hex_To_Bytes and handed to ImgLoad, so changing a case means
    ''' supplying a complete hex string of an image's bytes.
    ''' </summary>
    Friend Function MakeImage(ByVal Index As Integer) As Drawing.Image
        Dim buf As String = ""
        Dim buf1 As String = ""

        Select Case Index


            Case 0 '원장
                buf = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000" &
                   "B18F0BFC61050000002D49444154384F631805A3603082B7322AFF49C1506DB80148D1FF7A75A2F0C019480A866A1B05A36010010606009FA971A13F9" &
                   "4BC3D0000000049454E44AE426082"

            Case 1 '대진의사
                buf = "89504E470D0A1A0A0000000D494844520000001400000014080600000" & "08D891D0D000000017352474200AECE1CE90000000467414D410000" &
                      "B18F0BFC61050000004F49444154384F631805B4074A1B7DFE2363A830F90064C8D667B2603C4C0D046942C7C806A263A836DC00A40866002" & "13C7006A2636403D031541BF100A4892417110243C340640C151E0534030C0C00F54BBEE5CF89779B0000000049454E44AE426082"
            Case 2 '접수
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F0806000" & "0003BD6954A000000017352474200AECE1CE90000000467414D41" &
                   "0000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000007449444154384F63F8FFFF3FD91" &
                   "8C2C8F363F89F68FBFF7F88EE7F308D0B83E4F3FC406C14CDFFFF6F9807920419821B83E441EA4006C135834CDC300F22894D130C433443D4C335439C8" &
                   "5A918371ED58C264908534B33C5F14C4A0A03A54824CD90240A3211E205EC18260FCA0B70CD64E1FF0C00E4D1EC41658EE34B0000000049454E44AE4260" &
                   "82"

            Case 3 '창구
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F0806000" & "0003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F6" &
                    "26520496D616765526561647971C9653C000000D949444154384F63F8FFFF3FD9184200C1FF44DBFFFF4374FF83695C18249FE707D600D70C12F8BF611" &
                    "EC4140200A40E6C105C33D044A81C5100EC02B866A0495071A200AACD0434FF5FD8F3FFBF29FBFFFFE70E83D5E1D4FCFFD43E1483FE77E5FDFFA30F549" &
                    "6648750834DF3FF937B200A811AFE5F3DFDFF7FB6F7FFBF7A407E55DCFFFF2F5F8B837502016E9B136C201A7C94210675E7C3E56000B7E6C7372BFE87E" &
                    "AFDFF6FC0F8FFFF9685181A4100A766184076263A40D54C693C9394C2402912A6192C081200990832081786CA83D5C36D260BFF6700009D9D6C82370D1DC4" &
                    "0000000049454E44AE426082"

            Case 4 '진료
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F0806000" & "0003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F6" & "26520496D616765526561647971C9653C0000006B49444154384F63F8FFFF3FD9184200C1FF35FEFFFF2F75F80FA6716190FCE638" &
                   "B006B86690C0FFABCB21A6100020756083E09A812642E588026017C035034D828A1305506D1ED54C10505133A5F14C520A03A5489866B02048006422C" &
                   "8205C182A0F560FB7992CFC9F01008C7A37C4C6E9874E0000000049454E44AE426082"

            Case 5 '접수 -미활용
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F0806000" & "0003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F6" &
                    "26520496D616765526561647971C9653C0000010A49444154384F9DD33F4A035110C7F1B9848A8567B0B5D42E8D682FE4045E41EFA008F68249111B2195E5" &
                    "23451A214DB0B330224925165A095FE7B793AC9BF09E608A616777E6336FFFBC3560ED88A4DF36EE8EE0769FEA580AD5FB6DE54B18C65D1535A41CAAAB4F" &
                    "836AAC89E36E1473E8F1DAF87C335E87C2D15FE3B8AD689C0C8C74664C470194076E5538FA3278924A18AE7670BC58A48869E096E770B1E1F563E1C2CA15" &
                    "4CD128301DC1FD899F6FC2C3297CBC248F02FE9A99C72EBDC300377BF341E7F03DDBAA6011EBA206BC3F43E7002EB7E1A9276C8E9BF04F6C8ED59C1CFB0B" &
                    "9BE35FB88273DF7979A588D82499EFFC9F1DA61DD9C0B14535311E211F8BBAFE851AAF15D80F6F65611E2CD6CCDE0000000049454E44AE426082"

            Case 6 '간호
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F0806000" & "0003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000005C49444154384F63A00A08581EF0DF7181E37F10" &
                    "8D0B83E4E3D6C7FD876A810090C0F2CBCB51057100903A9041502E0303C84428932880A21EC52422008AFA51CD8401F534531CCFA4A430AC49146422C820" &
                    "5C18260FD5420960600000F2FC6FF1A306916F0000000049454E44AE426082"


            Case 7 '간호2
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F0806000" & "0003BD6954A000000017352474200AECE1CE90000000467414D41000" &
                      "0B18F0BFC6105000000C349444154384F63A00A08581EF0DF7181E37F108D0B83E4E3D6C7FD876A810090C0F2CBCB51057100903A9041502" &
                      "E0303C84428932880A21EC52422008A7A429AA79F9EFE5FAE5FEEFF89C727C0EA706A3EF2E8088A4175FBEAFE8B7589FD0F5C110817C7AAF9D0C3436" &
                      "085200DE79F9FBF15B336E6BF78B7F8FF9C6D392806E2B4D96F991F5883E51C4BB041F5FBEB513482004ECD20E0B4C0E9BF548FD4FFD5575763680401BC9" &
                      "A090114F514C73329290C6B1205990832081786C943B550021818007598A5A21012E32B0000000049454E44AE426082"

            Case 8 '회진
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE9000000046" &
           "7414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000003949444154384F63F8F" &
           "FFF3FD9184CAC5FBF1E84FF93805134830548C0406DA39AD115E0C3A39AD124096114CD60011230581F98200FFF670000C1A02DE030A3A1270000000049" &
           "454E44AE426082"

            Case 9 '횟수 치료구분용
                buf = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B1" &
       "8F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000005B49444154384FD58BC10DC03008033376D" &
       "7E824EC93655C8C424423350D79B58F43607C05C03636448420C14DB620816A7F916367593E15FE9764EE147C27B5DDBD33932387E2BFDE7992FD1EB3C85" &
       "47EE323B20509CCB3B107CA0584C83C48FA1AB9350000000049454E44AE426082"

        End Select

        ' Unknown indexes return Nothing here, so Hex_To_Bytes and ImgLoad never receive empty
        ' input.
        If buf = "" Then Return Nothing
        Return ImgLoad(buf.Hex_To_Bytes)

    End Function


End Module
