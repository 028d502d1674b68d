Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModComSpread


Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Class Declare"


#End Region

#Region "Variable Declare"

#End Region

#Region " Private Method - "

    Private Function CodeInsert(Row As Integer,
                                ysCode As String, ysMyung As String, Ilto As Double, Haesu As Integer, Chongto As Integer,
                                Yongbup As String, Chamgo As String, hCode As String, mCode As String) As Boolean

        Dim mySheet As FarPoint.Win.Spread.SheetView = sprSelf.Sheets(0)

        If Row = -1 Then
            Row = mySheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            If Row >= mySheet.RowCount Then mySheet.RowCount += 10
        End If

        If Not YsCodeExists(ysCode) Then
            Return False
        End If

        mySheet.Cells(Row, mySheet.Columns("코드").Index).Value = ysCode
        mySheet.Cells(Row, mySheet.Columns("약수가명칭").Index).Value = ysMyung
        mySheet.Cells(Row, mySheet.Columns("일투").Index).Value = Format(Ilto, "#,##0.0000")
        mySheet.Cells(Row, mySheet.Columns("D").Index).Value = Format(Haesu, "#,##0")
        mySheet.Cells(Row, mySheet.Columns("총투").Index).Value = Format(Chongto, "#,##0")
        mySheet.Cells(Row, mySheet.Columns("용법").Index).Value = Yongbup
        mySheet.Cells(Row, mySheet.Columns("참고사항").Index).Value = Chamgo
        mySheet.Cells(Row, mySheet.Columns("항").Index).Value = hCode
        mySheet.Cells(Row, mySheet.Columns("목").Index).Value = mCode

        mySheet.SetActiveCell(Row, 1)

        mySheet = Nothing

        Return True

    End Function



    ''' <summary>
    ''' Returns False when the user declines the far-future date, when any sheet row fails
    ''' validation, or when the sign or certificate checks fail. Every such return happens before
    ''' the per-day loop writes visit or item rows. Otherwise it writes records for each day from
    ''' the visit date through DateT and returns True.
    ''' </summary>
    Private Function selfSave() As Boolean

        Dim tmpYmd As String = JinryoRecord.Ymd

        ' Both sides are yyyyMMdd strings, so a plain string comparison orders them as dates. A
        ' visit date eight days ahead sorts after the limit and asks the user to confirm, and
        ' answering No cancels the whole save.
        If tmpYmd > DateTime.Now.AddDays(7).ToString("yyyyMMdd") Then
            If (Msg($"진료일자({getDate(JinryoRecord.Ymd, Date.MinValue):yyyy-MM-dd})가 현재일로부터 7일 이후입니다.{vbCrLf} 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No) Then
                Return False
            End If
        End If

        Dim MayNal As Integer

        Dim DateF As String
        Dim DateT As String
        Dim DateN As String

        Dim jrTable As String
        Dim jyTable As String
        Dim syTable As String
        Dim jiTable As String
        Dim hisTable As String

        Dim tmpYm As String
        Dim jrInsert As Boolean

        Dim signTable As String

        MayNal = 0

        DateF = ""
        DateT = ""
        DateN = ""

        jrTable = ""
        jyTable = ""
        syTable = ""
        jiTable = ""
        hisTable = ""

        tmpYm = ""
        jrInsert = False

        signTable = ""

        ' GetLastNonEmptyRow gives -1 when the sheet holds no data, so an empty sheet is rejected
        ' before any arrays are built.
        If sprSelf.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then
            Msg("등록된 코드가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim jyR() As pelnodexCalculateStructure.clsCalculateStructure.jyRecord
        Dim smhR() As SelfMedicineHistoryRecord

        ' Both arrays are cleared and then sized to one element, leaving index 0 as an unused
        ' placeholder. spreadToTypeOne appends from index 1, so UBound equals the number of
        ' accepted rows and the DayCheck loop below starts at 1.
        Erase jyR
        Erase smhR

        ReDim Preserve jyR(0)
        ReDim Preserve smhR(0)
        ' MayNal comes back holding the largest Chongto among all rows. It is passed by reference
        ' to a Long parameter, and the value is converted back on return.
        If Not spreadToType(jyR, MayNal, JinryoRecord.Ymd, smhR) Then
            Return False
        End If


        Dim Jrid As String = ""

        ' Signing is demanded only when Setup240 is "Y" in either case. EMRSIGN 1 makes sure the
        ' yearly sign table exists and asks the login library for a signature. EMRSIGN 2 takes
        ' Jrid from EMRSignFile and needs a nonzero EMRSignAuto. Any other value skips signing.
        If UCase(WSREC.Setup240) = "Y" Then
            Select Case EMRSIGN
                Case 1
                    ' The table name is "emrsign" followed by the four-digit year taken from the
                    ' visit date.
                    signTable = "emrsign" & Mid(JinryoRecord.Ymd, 1, 4)
                    TableExist(myCon, "emrsign", WSREC.DBDir, signTable, True)
                    If DllReflection("pelnodexLogin.dll", "clsLogin").EMRSignRequest(Jrid, CurrentUser.ID) = False Then
                        Msg("사인을 하셔야 저장 할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                        Return False
                    End If

                Case 2
                    Jrid = EMRSignFile
                    If Val(EMRSignAuto) = 0 Then
                        Msg("사인을 하셔야 저장 할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                        Return False
                    End If


            End Select


        End If

        ' certIndex 1 prompts a certificate login now and stores the result in certR.certYes.
        ' Index 2 only requires an earlier successful login, and other values do not block the
        ' save.
        Select Case certR.certIndex
            Case 1
                certR.certYes = DllReflection("pelnodexLogin.dll", "clsLogin").EMRCertLogin(True)
                If certR.certYes = False Then
                    Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    Return False
                End If

            Case 2
                If certR.certYes = False Then
                    Msg("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    Return False
                End If

        End Select


        ' This guarantees the date range covers at least the visit day itself.
        If MayNal = 0 Then MayNal = 1

        DateF = JinryoRecord.Ymd
        ' The end date is the visit date plus MayNal - 1 days. For example, MayNal 3 covers the
        ' visit day and the two days after it.
        DateT = Format(DateAdd("d", MayNal - 1, Dtrim(DateF)), "yyyyMMdd")

        ' A non-blank Jr20 caps the range, so no day after it is written even if some Chongto is
        ' longer.
        If Trim(JinryoRecord.Jr20) <> "" _
            And Trim(DateT) > Trim(JinryoRecord.Jr20) Then DateT = (JinryoRecord.Jr20)

        ' The history table depends on the chart and is created once before the loop, because
        ' every day writes into the same table.
        hisTable = HistoryTableNameSeek(JinryoRecord.Chart, HANBANG)

        TableCreate(myCon, "history", WSREC.DBDir, hisTable)

        DateN = DateF
        ' Both values are yyyyMMdd strings, and each pass, including a skipped day, moves DateN
        ' forward by exactly one day.
        Do Until Trim(DateN) > Trim(DateT)

            ' The four monthly tables are named with a prefix plus yyyyMM and are ensured only
            ' when the month changes. A range that crosses a month end therefore switches to the
            ' next month's tables partway through the loop.
            If Trim(tmpYm) <> Mid(DateN, 1, 6) Then
                jrTable = "jr" & Mid(DateN, 1, 6)
                jyTable = "jy" & Mid(DateN, 1, 6)
                syTable = "sy" & Mid(DateN, 1, 6)
                jiTable = "ji" & Mid(DateN, 1, 6)
                TableCreate(myCon, "jinryo", WSREC.JinryoDir & JinryoRecord.Saup, jrTable)
                TableCreate(myCon, "jinryo", WSREC.JinryoDir & JinryoRecord.Saup, jyTable)
                TableCreate(myCon, "jinryo", WSREC.JinryoDir & JinryoRecord.Saup, syTable)
                TableCreate(myCon, "jinryo", WSREC.JinryoDir & JinryoRecord.Saup, jiTable)

                tmpYm = Mid(DateN, 1, 6)
            End If

            ' This is reset every day, so only a day whose visit row is inserted here counts as
            ' new when passed to jyDayInsert.
            jrInsert = False

            Dim upjr As pelnodexCalculateStructure.clsCalculateStructure.jrRecord
            upjr = JinryoRecord

            ' The first day keeps JinryoRecord's own date, time and Auto. Later days get their own
            ' date, day-of-month and the current HHmm time, and Auto is reset.
            If Trim(DateF) <> Trim(DateN) Then
                upjr.Auto = 0
                upjr.Ymd = DateN
                upjr.Dd = Mid(upjr.Ymd, 7, 2)
                upjr.Time = Format(Now, "HHmm")
            End If

            ' This looks for an existing visit row for this day, and a result of 0 means none was
            ' found.
            upjr.Auto = jrAutoSeek(DBName, jrTable, upjr.Saup, upjr.Weibgu, upjr.Chart, upjr.Yuhyung, upjr.Jinchal, upjr.Ymd,
                                   upjr.Etc12, upjr.Etc3, upjr.Etc4, "", "", "", "", "", "", Nothing, Nothing)


            ' A new visit row is created only when DayCheck finds at least one item that applies
            ' to this date. Otherwise the day is skipped entirely, with no item rows and no
            ' CalTextUpdate.
            If upjr.Auto = 0 Then
                jrInsert = True

                Dim dayFound As Boolean = False
                For i As Integer = 1 To UBound(jyR)
                    If DayCheck(jyR(i), upjr) Then
                        dayFound = True
                    End If
                Next

                If Not dayFound Then
                    ' DateN must move forward before Continue Do, because skipping this step would
                    ' repeat the same date forever.
                    DateN = Format(DateAdd("d", 1, Dtrim(DateN)), "yyyyMMdd")
                    Continue Do
                End If


                jrTableInsert(upjr, jrTable)

                ' The lookup runs again after the insert, with the extra filters blanked, so that
                ' upjr carries the Auto of the row just written before items are attached to it.
                upjr.Auto = jrAutoSeek(DBName, jrTable, upjr.Saup, upjr.Weibgu, upjr.Chart, upjr.Yuhyung, upjr.Jinchal, upjr.Ymd,
                                       "", "", "", "", "", "", "", "", "", Nothing, Nothing)

            End If


            ' Items are written for every day that reaches this point, whether the visit row
            ' already existed or was just inserted. jrInsert tells jyDayInsert which of the two
            ' cases applies.
            jyDayInsert(upjr, jyR, jrTable, jyTable, syTable, jiTable, hisTable, jrInsert, smhR)
            CalTextUpdate(DBName, HANBANG, upjr, upjr.Ymd, jrTable, jyTable)

            DateN = Format(DateAdd("d", 1, Dtrim(DateN)), "yyyyMMdd")
        Loop

        Return True
    End Function

    ''' <summary>
    ''' Rows are converted from 0 to the last data row, stopping at the first invalid one. Earlier
    ''' rows stay appended, but the caller then abandons the save. The one-millisecond pause spaces
    ''' rows apart in time, and the generated orderNumber embeds the clock to the millisecond.
    ''' </summary>
    Private Function spreadToType(ByRef jyR() As pelnodexCalculateStructure.clsCalculateStructure.jyRecord, ByRef rIlsu As Long, Ymd As String, ByRef smhR() As SelfMedicineHistoryRecord) As Boolean
        For i As Integer = 0 To sprSelf.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            If Not spreadToTypeOne(i, jyR, rIlsu, Ymd, smhR) Then
                Return False
            End If
            Threading.Thread.Sleep(1)
        Next

        ' UBound is 0 only when no row was converted, which happens when the sheet has no data
        ' rows.
        If UBound(jyR) = 0 Then
            MsgBox("등록된 코드가 없습니다.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads one sheet row, validates it and fills fixed defaults. The resulting item and history
    ''' records are appended to jyR and smhR at the same index, so smhR(i) always pairs with jyR(i).
    ''' </summary>
    Private Function spreadToTypeOne(Row As Integer, ByRef jyR() As pelnodexCalculateStructure.clsCalculateStructure.jyRecord, ByRef rIlsu As Long, Ymd As String, ByRef smhR() As SelfMedicineHistoryRecord) As Boolean

        Dim tmpJyR As New pelnodexCalculateStructure.clsCalculateStructure.jyRecord
        Dim tmpSmhR As New SelfMedicineHistoryRecord

        tmpJyR.Initialize()

        Dim arrBD As Long

        Dim mySheet As FarPoint.Win.Spread.SheetView = sprSelf.Sheets(0)

        tmpJyR.ysCode = NumFormat(mySheet.Cells(Row, mySheet.Columns("코드").Index).Value)
        tmpJyR.Myung = SqlString(Trim(mySheet.Cells(Row, mySheet.Columns("약수가명칭").Index).Value))
        tmpJyR.Ilto = 0
        ' Blank or non-numeric cells stay at 0. The checks below then reject the row when Ilto or
        ' Chongto is 0, while Haesu is set to 1.
        If IsNumeric(mySheet.Cells(Row, mySheet.Columns("일투").Index).Value) Then
            tmpJyR.Ilto = CDec(mySheet.Cells(Row, mySheet.Columns("일투").Index).Value)
        End If
        tmpJyR.Haesu = 0
        If IsNumeric(mySheet.Cells(Row, mySheet.Columns("D").Index).Value) Then
            tmpJyR.Haesu = CInt(mySheet.Cells(Row, mySheet.Columns("D").Index).Value)
        End If
        tmpJyR.Chongto = 0
        If IsNumeric(mySheet.Cells(Row, mySheet.Columns("총투").Index).Value) Then
            tmpJyR.Chongto = CInt(mySheet.Cells(Row, mySheet.Columns("총투").Index).Value)
        End If
        tmpJyR.Yongbup = SqlStr(Trim(mySheet.Cells(Row, mySheet.Columns("용법").Index).Value), 0)
        tmpJyR.Chamgo = SqlStr(Trim(mySheet.Cells(Row, mySheet.Columns("참고사항").Index).Value), 0)

        tmpJyR.hCode = Trim(mySheet.Cells(Row, mySheet.Columns("항").Index).Value)
        tmpJyR.mCode = Trim(mySheet.Cells(Row, mySheet.Columns("목").Index).Value)

        '항목 코드가 없는경우 자동으로 찾아준다.
        If tmpJyR.hCode = "" Or tmpJyR.mCode = "" Then
            ' This fills in whichever code is missing by looking it up from ysCode. The check
            ' further down still rejects the row if either code is blank afterwards.
            Get_hmCode(tmpJyR.ysCode, tmpJyR.hCode, tmpJyR.mCode)
        End If

        '20200507
        '값을 변수에 저장
        tmpJyR.Jy9 = Trim(mySheet.Cells(Row, mySheet.Columns("반복").Index).Value)
        tmpJyR.Jy10 = Trim(mySheet.Cells(Row, mySheet.Columns("반복일자").Index).Value)

        '반복 체크가 없으면 31일 모두 1로 채워준다.
        If Trim(tmpJyR.Jy9) = "" Then
            ' Without a repeat mark, Jy10 becomes 31 tab-separated "1" values, which is thirty
            ' tabs in total, one value for each possible day of the month.
            tmpJyR.Jy10 = ""
            For i As Integer = 1 To 31
                If i = 1 Then
                    tmpJyR.Jy10 = "1"
                Else
                    tmpJyR.Jy10 = tmpJyR.Jy10 & vbTab & "1"
                End If
            Next
        End If

        mySheet = Nothing

        ' Messages report Row + 1, so the user sees one-based line numbers.
        If ysCodeSeek(tmpJyR.ysCode) = False Then
            Msg(Row + 1 & "번째줄의 코드는 등록된 코드가 아닙니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        ' Every self-medication item is saved with Gu "8" and Wecode "*".
        tmpJyR.Gu = "8"
        tmpJyR.Wecode = "*"

        If Trim(tmpJyR.Myung) = "" Then
            MsgBox(Row + 1 & "번째줄의 명칭를 입력하세요.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Return False
        End If

        If tmpJyR.Ilto = 0 Then
            MsgBox(Row + 1 & "번째줄의 일투를 입력하세요.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Return False
        End If

        ' Defaulting Haesu to 1 keeps the division for Htoyak from ever dividing by zero.
        If tmpJyR.Haesu = 0 Then tmpJyR.Haesu = 1
        If tmpJyR.Chongto = 0 Then
            MsgBox(Row + 1 & "번째줄의 총투를 입력하세요.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Return False
        End If
    '20200407 추가
    if tmpJyR.Chongto > 365 then
            MsgBox(Row+1 & "번째줄의 총투는 365일 이내로 입력하세요.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Return False
        End If

        If tmpJyR.hCode = "" Or tmpJyR.mCode = "" Then
            Msg(Row + 1 & "번째줄의 코드의 항목코드가 누락되었습니다. 올바르게 입력해주세요.", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        '1일당1회투약량
        tmpJyR.Htoyak = RoundD(tmpJyR.Ilto / tmpJyR.Haesu, 4, False, "")
        ' Price, score and amount are stored as zero for these items.
        tmpJyR.Danga = 0
        tmpJyR.Jumsu = 0
        tmpJyR.Kumak = 0

        tmpJyR.Send = "N"
        tmpJyR.Etc4 = "000"
        tmpJyR.Etc13 = "0"

        tmpJyR.TewonYak = "0"
        tmpJyR.DC = "0"

        ' OrderDay is the visit date, and OrderChongto keeps the row's total even when the save
        ' loop ends early because of Jr20.
        tmpJyR.OrderDay = Ymd
        tmpJyR.OrderChongto = tmpJyR.Chongto

        If Trim(tmpJyR.orderNumber) = "" Then
            ' The number is built from mIlto padded to 5 digits, the 8-digit Ymd and the 9-digit
            ' HHmmssfff time. For mIlto 12 it starts with "00012" and is 22 characters long.
            tmpJyR.orderNumber = Format(CInt(tmpJyR.mIlto), "00000") & Ymd & Format(Now, "HHmmssfff")
        End If

        ' This keeps the largest Chongto seen so far, and selfSave uses it as the number of days
        ' to write.
        If (rIlsu < tmpJyR.Chongto) Then rIlsu = tmpJyR.Chongto

        With sprSelf.Sheets(0)

            ' The history record shares orderNumber with the item and carries the row's hospital
            ' name, institution number and remark cells.
            tmpSmhR.OrderNumber = tmpJyR.orderNumber
            tmpSmhR.Ymd = Ymd
            tmpSmhR.HpName = .CellX(Row, "병원명").Value
            tmpSmhR.HpCode = .CellX(Row, "요양기호번호").Value
            tmpSmhR.Bigo = .CellX(Row, "비고").Value
        End With


        ' Both arrays grow together, so after two accepted rows each has UBound 2 with the
        ' placeholder still at index 0.
        arrBD = UBound(jyR) + 1
        ReDim Preserve jyR(arrBD)
        ReDim Preserve smhR(arrBD)
        jyR(arrBD) = tmpJyR
        smhR(arrBD) = tmpSmhR

        Return True

    End Function

    'jrR - 진료기록 구조체
    'jrTable - 저장할 테이블 명
    Private Sub jrTableInsert(ByVal jrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord, ByVal jrTable As String)

        ' Builds a single REPLACE INTO statement covering every visit column, so a row with the
        ' same key is overwritten rather than duplicated. Numeric fields and the encrypted Jumin
        ' go in unquoted, and the other fields are quoted. The insert time is MySQL's now()
        ' formatted as yyyyMMddHHmmss. The sign columns take EMRSignAuto and EMRDocSignAuto, the
        ' enctype column takes Setup237, and birthday takes Jr11.
        Dim SqlText As String = ""

        SqlText &= vbLf & "REPLACE INTO " & jrTable & " "

        SqlText &= vbLf & "  ( jr_auto, jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_chojae, jr_yewe, jr_time, jr_jy, jr_gongje, jr_gongsang, jr_toyak"
        SqlText &= vbLf & "  , jr_chong, jr_bon, jr_chung, jr_bigupyeo, jr_gyobu, jr_chongto, jr_gigan, jr_chktime, jr_username, jr_suname, jr_jumin, jr_sex, jr_age, jr_saupkiho"
        SqlText &= vbLf & "  , jr_jungno, jr_piboname, jr_jongbl, jr_kwamok, jr_sisulkiho, jr_sjhuhyu, jr_sjgubun, jr_stat, jr_simsa, jr_gongdong, jr_caltext, jr_etc1, jr_etc2"
        SqlText &= vbLf & "  , jr_etc3, jr_etc4, jr_etc5, jr_dc, jr_vcode, jr_np, jr_disnumber, jr_techongto, jr_indate, jr_docdate, jr_update, jr_dcdate, jr_docuser, jr_upuser"
        SqlText &= vbLf & "  , jr_dcuser, jr_insign, jr_docsign, jr_upsign, jr_dcsign, jr_incert, jr_doccert, jr_upcert, jr_dccert, jr_etc6, jr_etc7, jr_etc8, jr_etc9, jr_etc10"
        SqlText &= vbLf & "  , jr_etc11, jr_etc12, jr_etc13, jr_etc14, jr_etc15, jr_enctype, jr_birthday )  "
        SqlText &= vbLf & " VALUES ( "
        SqlText &= vbLf & " " & jrR.Auto & ", '" & jrR.Saup & "', '" & jrR.Weibgu & "', '" & jrR.Chart & "', '" & jrR.Yuhyung & "', '" & jrR.Jinchal & "', '" & jrR.Dd & "', '" & jrR.Ymd & "', '" & jrR.Chojae & "', "
        SqlText &= vbLf & " '" & jrR.Yewe & "', '" & jrR.Time & "', '" & jrR.Jy & "', '" & jrR.Gongje & "', '" & jrR.Gongsang & "', " & jrR.Toyak & ", " & jrR.Chong & ", " & jrR.Bon & ", " & jrR.Chung & ", "
        SqlText &= vbLf & " " & jrR.Bigub & ", " & jrR.Gyobu & ", " & jrR.Chongto & ", " & jrR.Gigan & ", '" & jrR.ChkTime & "', '" & jrR.Username & "', '" & jrR.Suname & "', " & Encryptsql(jrR.Jumin) & ", "
        SqlText &= vbLf & " '" & jrR.Sex & "', " & jrR.Age & ", '" & jrR.SaupKiho & "', '" & jrR.Jungno & "', '" & jrR.Piboname & "', '" & jrR.Jongbl & "', '" & jrR.Kwamok & "', '" & jrR.SisulKiho & "', "
        SqlText &= vbLf & " '" & jrR.sjHuhyu & "', '" & jrR.sjGubun & "', '" & jrR.Stat & "', '" & jrR.Simsa & "', '" & jrR.Gongdong & "', '" & jrR.Caltext & "', '" & jrR.Etc1 & "', '" & jrR.Etc2 & "', "
        SqlText &= vbLf & " '" & jrR.Etc3 & "', '" & jrR.Etc4 & "', '" & jrR.Etc5 & "', '" & jrR.DC & "', '" & jrR.Vcode & "', '" & jrR.Np & "', '" & jrR.disNumber & "', " & jrR.teChongto & ", "

        SqlText &= vbLf & " DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '', '" & EMRSignAuto & "', '" & EMRDocSignAuto & "', NULL, NULL, '', '', '', '', '" & jrR.Etc6 & "', '" & jrR.Etc7 & "', '" & jrR.Etc8 & "', "
        SqlText &= vbLf & " '" & jrR.Etc9 & "', '" & jrR.Etc10 & "', '" & jrR.Etc11 & "', '" & jrR.Etc12 & "', '" & jrR.Etc13 & "', '" & jrR.Etc14 & "', '" & jrR.Etc15 & "', '" & WSREC.Setup237 & "', '" & jrR.Jr11 & "' ) "

        ' The statement runs against the database for the record's own Saup, the same place
        ' selfSave creates the monthly tables.
        My_EXECUTE(myCon, SqlText, WSREC.JinryoDir & jrR.Saup)

    End Sub

#End Region


End Class
