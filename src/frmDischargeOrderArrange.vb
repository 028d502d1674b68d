' Lets a user tidy up the records a patient still has after a discharge has been recorded. It
' lists what is left of each kind, and when the user confirms, it marks, deletes or shortens the
' kinds that were ticked. firstSetting loads the stay into itR and raises btnSeek_Click, which
' bounds the search by the next admission of the chart and calls listLoad. listLoad runs one check
' per kind; each check returns a dischargeOrderListRecord with its date span, and each record that
' was found is kept in the Tag of a grid row. btnOk_Click asks for confirmation and, when
' configured, an EMR signature and a certificate login, then sends each ticked row to its Arrange
' routine by the row's orderType text. Clinical records go month by month through jinryoArrange
' and jinryoMonthArrange, whose steps each catch and show their own errors.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.clsCert
Imports pelnodexModCommon.clsJiwon
Imports pelnodexModComRecord.modComRecord
Imports pelnodexModComSpread

''' <summary>
''' Form state shared by all handlers: itR is the stay being worked on, musrR supplies the user ID
''' written into the dcuser and upuser columns, and EMRSignAuto is the signature number written into
''' the dcsign columns.
''' </summary>
Public Class frmDischargeOrderArrange
    ''' <summary>
    ''' One listed kind of leftover data. The check functions fill orderType, Chart, the Symd/Eymd
    ''' span and some stay fields. jinryoArrange later fills the database, directory and month table
    ''' names and Fymd/Lymd for each month. Being a structure, the copy read back from a grid row's
    ''' Tag is separate from the boxed value, so fields set while arranging never reach the grid.
    ''' </summary>
    Private Structure dischargeOrderListRecord
        Public orderType As String
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Ibymd As String
        Public Teymd As String
        Public teTime As String
        Public Symd As String
        Public Eymd As String
        Public Bigo As String
        Public Hanbang As Boolean

        ''' <summary>
        ''' Month tables named by a two-letter prefix plus yyyyMM. jinryoArrange rebuilds them for
        ''' each month it processes, and they stay empty until then.
        ''' </summary>
        Public jrTbl As String
        Public jnTbl As String
        Public jcTbl As String
        Public jsTbl As String
        Public kbTbl As String
        Public jyTbl As String
        Public jiTbl As String
        Public syTbl As String
        Public chTbl As String

        ''' <summary>
        ''' laTbl is monthly like the tables above. gdTbl is overwritten by gdArrange on each pass
        ''' of its loop.
        ''' </summary>
        Public laTbl As String
        Public gdTbl As String

        ''' <summary>
        ''' Set by jinryoArrange from Hanbang and Saup, in the same way that jinryoCheck names the
        ''' database it reads.
        ''' </summary>
        Public jinryoDbName As String
        Public jinryoDir As String
        ''' <summary>
        ''' Bounds of the current month's part of Symd..Eymd. Every month-level statement in
        ''' jinryoMonthArrange filters its date column on Fymd..Lymd.
        ''' </summary>
        Public Fymd As String
        Public Lymd As String
        Public EMRSignAuto As Double
        ''' <summary>
        ''' Prefix "Saup,Weibgu,Chart". The la, blwait, eqwait and bloodout steps match their keys
        ''' against it with LIKE.
        ''' </summary>
        Public laKey As String


        ''' <summary>
        ''' New on a structure leaves the strings as Nothing. Initialize gives every field a known
        ''' empty value, and listLoad reads an orderType that is still empty as "nothing found".
        ''' </summary>
        Public Sub Initialize()
            orderType = ""
            Saup = ""
            Weibgu = ""
            Ibymd = ""
            Teymd = ""
            teTime = ""
            Chart = ""
            Symd = ""
            Eymd = ""
            Bigo = ""
            Hanbang = False

            jrTbl = ""
            jnTbl = ""
            jcTbl = ""
            jsTbl = ""
            kbTbl = ""
            jyTbl = ""
            jiTbl = ""
            syTbl = ""
            chTbl = ""

            laTbl = ""
            gdTbl = ""

            jinryoDbName = ""
            jinryoDir = ""
            Fymd = ""
            Lymd = ""
            EMRSignAuto = 0
            laKey = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Also used by btnOk_Click for certYes and the certificate Login, and passed to EMRSignRequest
    ''' and HIRADUR2Cancel.
    ''' </summary>
    Public musrR As pelnodexVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Zero means no signature has been made yet. btnOk_Click requests one only while the value is
    ''' zero, so a value that is already set skips the request.
    ''' </summary>
    Public EMRSignAuto As Double '전자서명을 위한 변수

    ''' <summary>
    ''' Filled by firstSetting with the chart, admission date, discharge date and discharge time.
    ''' btnSeek_Click and btnOk_Click read it afterwards.
    ''' </summary>
    Private itR As pelnodexCalculateStructure.clsCalculateStructure.itRecord

    ''' <summary>
    ''' Escapes a value for use between single quotes in the concatenated SQL, and turns Nothing
    ''' into an empty string. Table names are concatenated without it.
    ''' </summary>
    Private Shared Function SqlStr(value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Looks for another stay of the chart admitted before oTeymd that is either still open (empty
    ''' it_teymd) or discharged after oTeymd. If one exists, its admission date is shown and the
    ''' result is True. With DESC order the latest such admission is the one reported.
    ''' </summary>
    Private Function ibwonIngSeek(Chart As String, oTeymd As String) As Boolean
        Dim SQL As String = " SELECT it_ibymd FROM it 
                WHERE it_chart = '" & SqlStr(Chart) & "'
                AND it_ibymd < '" & SqlStr(oTeymd) & "'        
                AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd > '" & SqlStr(oTeymd) & "' ))
                ORDER BY it_ibymd DESC "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then

            ibwonIngSeek = False
        Else
            Dim iBymd As String = Trim(CStr(dt.Rows(0)("it_ibymd") & ""))
            Msg("미완료된 입퇴원이 존재합니다.!!" & vbCr & vbCr & "입원일자:" & Dtrim(iBymd), MessageBoxButtons.OK, 1)
            ibwonIngSeek = True
        End If
        dt.Dispose() : dt = Nothing
    End Function

    ''' <summary>
    ''' Returns the earliest admission of the chart strictly after Teymd and hands back its
    ''' discharge date through nextTeymd; both are empty when there is none. The dates are compared
    ''' as yyyyMMdd text, which sorts the same way as the dates do.
    ''' </summary>
    Private Function nextIbymdSeek(Chart As String, Ibymd As String, Teymd As String, ByRef nextTeymd As String) As String
        Dim SQL As String = " SELECT it_ibymd, it_teymd FROM it 
                WHERE it_chart = '" & SqlStr(Chart) & "'
                AND it_ibymd > '" & SqlStr(Teymd) & "'        
                ORDER BY it_ibymd ASC "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            nextIbymdSeek = ""
            nextTeymd = ""
        Else
            nextTeymd = Trim(CStr(dt.Rows(0)("it_teymd") & ""))
            nextIbymdSeek = Trim(CStr(dt.Rows(0)("it_ibymd") & ""))
        End If
        dt.Dispose() : dt = Nothing
    End Function

    ''' <summary>
    ''' Appends odolR at index dolCnt+1, so records sit at 1..dolCnt and slot 0 stays empty. It also
    ''' widens nSymd and nEymd to the earliest start and latest end seen so far. Example: with nSymd
    ''' "" the first record's Symd is taken; a later record with a smaller Symd replaces it, and one
    ''' with a larger Symd leaves it.
    ''' </summary>
    Private Sub dolArrayAdd(ByRef dolR() As dischargeOrderListRecord, ByRef dolCnt As Integer, odolR As dischargeOrderListRecord, ByRef nSymd As String, ByRef nEymd As String)
        dolCnt += 1
        ReDim Preserve dolR(dolCnt)
        dolR(dolCnt) = odolR
        ' Plain string comparison works here because every date is an 8-digit yyyyMMdd string.
        nSymd = If(Trim(nSymd) = "" OrElse Trim(nSymd) > Trim(odolR.Symd), odolR.Symd, nSymd)
        nEymd = If(Trim(nEymd) = "" OrElse Trim(nEymd) < Trim(odolR.Eymd), odolR.Eymd, nEymd)
    End Sub

    ''' <summary>
    ''' Clears the grid, runs the seven checks in a fixed order and writes one row per kind found.
    ''' The window for the checks runs from the day after discharge (fTeymd) to the day before the
    ''' next admission (eTeymd), or has no end when there is no next admission. Only some checks use
    ''' the window; stayOverListCheck uses the stay itself. Returns False and leaves the grid empty
    ''' when no check finds anything.
    ''' </summary>
    Private Function listLoad(oitR As pelnodexCalculateStructure.clsCalculateStructure.itRecord, nextIbymd As String) As Boolean
        Dim dolR() As dischargeOrderListRecord = Nothing ' 퇴원환자 오더리스트 

        Dim dolrr As New dischargeOrderListRecord  ' 한개의 오더 

        ' The window starts the day after discharge. Checks that filter by it therefore ignore
        ' records dated on the discharge day itself.
        Dim fTeymd As String = Format(DateAdd("d", 1, Dtrim(oitR.Teymd)), "yyyyMMdd")
        ' An empty nextIbymd gives Val 0 and the text "0000-00-00", which IsDate rejects, so
        ' eTeymd stays empty and the checks put no upper limit on the dates.
        Dim eTeymd As String = If(IsDate(Format(Val(nextIbymd), "0000-00-00")), Format(DateAdd("d", -1, Dtrim(nextIbymd)), "yyyyMMdd"), "")
        Dim rcount As Integer = 0   ' 오더리스트 건수 
        Dim Saup As String = ""
        Dim maxSymd As String = "", maxEymd As String = ""
        Dim sprShtR As Integer

        With sprList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        ' Makes dolR a one-element array, so UBound works even when nothing is added. Index 0 is
        ' the unused slot that dolArrayAdd skips.
        ReDim Preserve dolR(0)

        ' The stay's ich rows with ch_kwamok below 80 give the Saup for the clinical database. The
        ' second call, with tHanbang, uses the rows at 80 and above and the Hanbang database.
        ' Either check is skipped when no such rows exist.
        If ichKwamokCheck(oitR.Chart, oitR.Ibymd, Saup) Then '청구수가 
            dolrr = jinryoCheck(Saup, oitR.Chart, oitR.Ibymd, fTeymd, eTeymd)
            If Trim(dolrr.orderType) <> "" Then
                dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd) 'jinryo
            End If
        End If

        If ichKwamokCheck(oitR.Chart, oitR.Ibymd, Saup, True) Then '청구수가 
            dolrr = jinryoCheck(Saup, oitR.Chart, oitR.Ibymd, fTeymd, eTeymd, True)  ' 한방진료기록 
            If Trim(dolrr.orderType) <> "" Then
                dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd)
            End If
        End If

        ' Diet rows are searched by chart and window only, not by admission.
        dolrr = foodCheck(oitR.Chart, fTeymd, eTeymd)
        If Trim(dolrr.orderType) <> "" Then
            dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd)
        End If

        ' Carries the discharge date and time along, because stayOverListArrange writes them as
        ' the return date and time.
        dolrr = stayOverListCheck(oitR.Chart, oitR.Ibymd, oitR.Teymd, oitR.TeTime)
        If Trim(dolrr.orderType) <> "" Then
            dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd)
        End If


        dolrr = prnCheck(oitR.Chart, oitR.Ibymd, oitR.Teymd, fTeymd, eTeymd)
        If Trim(dolrr.orderType) <> "" Then
            dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd)
        End If

        dolrr = ptScheduleCheck(oitR.Chart, oitR.Ibymd, oitR.Teymd, fTeymd, eTeymd)
        If Trim(dolrr.orderType) <> "" Then
            dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd)
        End If

        dolrr = trustListCheck(oitR.Chart, oitR.Ibymd, oitR.Teymd, fTeymd, eTeymd)
        If Trim(dolrr.orderType) <> "" Then
            dolArrayAdd(dolR, rcount, dolrr, maxSymd, maxEymd)
        End If
        ' UBound 0 means only the empty slot is present, so no check found anything.
        If UBound(dolR) < 1 Then
            listLoad = False : Exit Function
        End If


        sprShtR = -1
        With sprList.ActiveSheet
            ' dolR.Count includes slot 0, so the row count equals the number of records found.
            ' Example: three records give Count 4 and three rows, 0 to 2.
            .RowCount = dolR.Count - 1
            For i As Integer = 1 To UBound(dolR)
                sprShtR += 1
                .Cells(sprShtR, .Columns("데이터종류").Index).Value = dolR(i).orderType
                .Cells(sprShtR, .Columns("시작일자").Index).Value = Format(Val(dolR(i).Symd), "0000-00-00")
                .Cells(sprShtR, .Columns("종료일자").Index).Value = Format(Val(dolR(i).Eymd), "0000-00-00")
                .Cells(sprShtR, .Columns("비고").Index).Value = dolR(i).Bigo
                ' The whole record is kept in the row's Tag; btnOk_Click reads it back to know
                ' what to arrange and over which span.
                .Rows(sprShtR).Tag = dolR(i)
            Next
        End With

        If Trim(maxSymd) < Trim(fTeymd) Then maxSymd = fTeymd

        listLoad = True


    End Function

    ''' <summary>
    ''' Returns True and the ch_saup of the stay's ich rows whose ch_kwamok is below 80, or 80 and
    ''' above when tHanbang is set. Only the first row of the DISTINCT result is used. With no rows,
    ''' Saup becomes empty and the result is False.
    ''' </summary>
    Private Function ichKwamokCheck(Chart As String, Ibymd As String, ByRef Saup As String, Optional tHanbang As Boolean = False) As Boolean
        Dim SQL As String = " SELECT DISTINCT ch_saup FROM ich 
                WHERE ch_chart = '" & SqlStr(Chart) & "'                
                AND ch_ibymd = '" & SqlStr(Ibymd) & "'
                AND ch_kwamok " & IIf(tHanbang, ">= 80", "< 80") & " "
        Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            Saup = ""
            ichKwamokCheck = False
        Else
            Saup = Trim(CStr(dt.Rows(0)("ch_saup") & ""))
            ichKwamokCheck = True
        End If
        dt.Dispose() : dt = Nothing
    End Function

    ''' <summary>
    ''' Scans the monthly jrYYYYMM tables, starting with the month of sSymd. It returns the earliest
    ''' and latest live visit-type-1 dates for the chart. The scan stops at the first month whose
    ''' table is missing, which has no matching rows or which comes after sEymd. The record comes
    ''' back empty if that happens in the first month.
    ''' </summary>
    Private Function jinryoCheck(Saup As String, Chart As String, Ibymd As String, sSymd As String, sEymd As String, Optional tHanbang As Boolean = False) As dischargeOrderListRecord
        Dim dolrR As New dischargeOrderListRecord
        ' Hanbang records are read from MisDir plus Saup under hjinryo, and the others from
        ' JinryoDir plus Saup under jinryo. jinryoArrange builds the same names when it arranges.
        Dim jinryodbNm As String = If(tHanbang, WSREC.MisDir, WSREC.JinryoDir) & Saup
        Dim jinryoDir As String = If(tHanbang, "hjinryo", "jinryo")
        Dim SQL As String
        Dim fTeymd As String = ""
        Dim eTeymd As String = ""

        Dim cdt As DataTable

        ' Starts on the 1st of sSymd's month. Because tblymd always stays on a 1st, adding a month
        ' at the end of each pass never runs past the end of a month.
        Dim tblymd As String = Strings.Left(sSymd, 6) & "01"

        Dim symd As String, eymd As String


        dolrR.Initialize()

        Do While True
            Dim jrTbl As String = "jr" & Strings.Left(tblymd, 6)
            ' With an empty sEymd there is no month limit, so only a missing table or a month
            ' without visits ends the scan.
            If TableExist(myCon, jinryoDir, jinryodbNm, jrTbl) = False OrElse (Trim(sEymd) <> "" AndAlso tblymd > sEymd) Then
                jinryoCheck = dolrR : Exit Function
            End If
            ' The first month starts at sSymd and later months start on the 1st. The month holding
            ' sEymd ends at sEymd, and every other month ends on the day NalsuGaesan2 returns for
            ' that year and month. Example: sSymd on the 15th of month 03 and sEymd on the 10th of
            ' month 05 give the passes 03 (15th to end), 04 (whole month) and 05 (1st to 10th).
            If Strings.Left(tblymd, 6) = Strings.Left(sSymd, 6) Then
                symd = sSymd
                If Trim(sEymd) <> "" AndAlso Strings.Left(tblymd, 6) = Strings.Left(sEymd, 6) Then
                    eymd = sEymd
                Else
                    eymd = Strings.Left(tblymd, 6) & NalsuGaesan2(Val(Strings.Left(tblymd, 4)), Val(Mid(tblymd, 5, 2)))
                End If
            Else
                If Trim(sEymd) <> "" AndAlso Strings.Left(tblymd, 6) = Strings.Left(sEymd, 6) Then
                    symd = Strings.Left(tblymd, 6) & "01"
                    eymd = sEymd
                Else
                    symd = Strings.Left(tblymd, 6) & "01"
                    eymd = Strings.Left(tblymd, 6) & NalsuGaesan2(Val(Strings.Left(tblymd, 4)), Val(Mid(tblymd, 5, 2)))
                End If
            End If
            ' GROUP BY jr_chart makes the query return no row at all when nothing matches, instead
            ' of one row with empty MIN and MAX. That missing row is how a month without visits
            ' ends the loop.
            SQL = " SELECT IFNULL(MIN(jr_ymd), '') AS jrsymd, IFNULL(MAX(jr_ymd), '') AS jreymd FROM " & jrTbl & "
                    WHERE jr_saup = '" & SqlStr(Saup) & "'
                    AND jr_weibgu = '1'
                    AND jr_chart = '" & SqlStr(Chart) & "'
                    AND jr_ymd >=  '" & SqlStr(symd) & "'
                    AND jr_ymd <=  '" & SqlStr(eymd) & "'
                    AND jr_dc <> '1'
                    GROUP BY jr_chart "
            cdt = My_SELECT(myCon, SQL, jinryodbNm)
            If cdt.Rows.Count < 1 Then
                cdt.Dispose() : cdt = Nothing
                jinryoCheck = dolrR : Exit Function
            End If
            fTeymd = Trim(CStr(cdt.Rows(0)("jrsymd") & ""))
            eTeymd = Trim(CStr(cdt.Rows(0)("jreymd") & ""))

            dolrR.orderType = If(tHanbang, "한방진료기록", "진료기록")
            dolrR.Saup = Saup
            dolrR.Weibgu = "1"
            dolrR.Chart = Chart
            ' Over the months, Symd keeps the earliest visit date and Eymd the latest one.
            If Trim(dolrR.Symd) = "" OrElse Trim(dolrR.Symd) > Trim(fTeymd) Then
                dolrR.Symd = Trim(fTeymd)
            End If
            If Trim(dolrR.Eymd) = "" OrElse Trim(dolrR.Eymd) < Trim(eTeymd) Then
                dolrR.Eymd = Trim(eTeymd)
            End If
            dolrR.Hanbang = tHanbang
            ' Copies the form's EMRSignAuto as it is when the list loads. btnOk_Click copies it
            ' again once the signature is made, and the dc-sign columns use that copy.
            dolrR.EMRSignAuto = EMRSignAuto


            cdt.Dispose() : cdt = Nothing
            tblymd = Format(DateAdd("m", 1, Format(Val(tblymd), "0000-00-00")), "yyyyMMdd")
        Loop

    End Function

    ''' <summary>
    ''' Finds the first and last diet dates of the chart from Symd on, and up to Eymd when Eymd is
    ''' given. The result is not tied to an admission.
    ''' </summary>
    Private Function foodCheck(Chart As String, Symd As String, Eymd As String) As dischargeOrderListRecord
        Dim SQL As String, dt As DataTable
        Dim dolrr As New dischargeOrderListRecord
        dolrr.Initialize()

        SQL = " SELECT IFNULL(MIN(bl_ymd), '') AS blsymd, IFNULL(MAX(bl_ymd), '') AS bleymd FROM besiklist
                WHERE bl_chart = '" & SqlStr(Chart) & "'
                AND bl_ymd >=  '" & SqlStr(Symd) & "' "
        If Trim(Eymd) <> "" Then
            SQL += vbLf & "  AND bl_ymd <=  '" & SqlStr(Eymd) & "' "
        End If
        ' A row counts unless all four of its cancel flags are '1'.
        SQL += vbLf & " And NOT( bl_b_cancel = '1' AND bl_l_cancel = '1' AND bl_d_cancel = '1' AND bl_k_cancel = '1' )
                GROUP BY bl_chart "

        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        ' GROUP BY makes the result empty rather than one row of empty values when nothing
        ' matches, so the record returns with an empty orderType. The other checks below rely on
        ' the same behaviour.
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            foodCheck = dolrr : Exit Function
        End If
        dolrr.orderType = "식이"
        dolrr.Chart = Chart
        dolrr.Symd = Format(dt.Rows(0)("blsymd") & "", "")
        dolrr.Eymd = Format(dt.Rows(0)("bleymd") & "", "")
        dt.Dispose() : dt = Nothing
        foodCheck = dolrr
    End Function

    ''' <summary>
    ''' Finds the stay-out rows of this admission that are still pending (sol_check '0') and not dc.
    ''' Symd is the earliest start and Eymd the latest end among them.
    ''' </summary>
    Private Function stayOverListCheck(Chart As String, Ibymd As String, Teymd As String, teTime As String) As dischargeOrderListRecord
        Dim SQL As String, dt As DataTable
        Dim dolrr As New dischargeOrderListRecord
        dolrr.Initialize()

        SQL = " SELECT IFNULL(MIN(sol_symd), '') AS solsymd, IFNULL(MAX(sol_eymd), '') AS soleymd FROM stayoverlist
                WHERE sol_chart = '" & SqlStr(Chart) & "'
                AND sol_ibymd =  '" & SqlStr(Ibymd) & "'
                AND sol_check = '0'
                AND sol_dc <> '1'
                GROUP BY sol_chart "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            stayOverListCheck = dolrr : Exit Function
        End If
        dolrr.orderType = "외출외박리스트"
        dolrr.Chart = Chart
        dolrr.Ibymd = Ibymd
        dolrr.Teymd = Teymd
        dolrr.teTime = teTime

        dolrr.Symd = Format(dt.Rows(0)("solsymd") & "", "")
        dolrr.Eymd = Format(dt.Rows(0)("soleymd") & "", "")
        dt.Dispose() : dt = Nothing
        stayOverListCheck = dolrr
    End Function

    ''' <summary>
    ''' Finds live orders of this admission that start on or after the admission date and whose
    ''' or_eymd reaches the day after discharge, that is, orders that run past the discharge. Symd
    ''' and Eymd are the earliest and latest or_ymd among them.
    ''' </summary>
    Private Function prnCheck(Chart As String, Ibymd As String, Teymd As String, Symd As String, Eymd As String) As dischargeOrderListRecord
        Dim SQL As String, dt As DataTable
        Dim dolrr As New dischargeOrderListRecord
        dolrr.Initialize()
        SQL = " SELECT IFNULL(MIN(or_ymd), '') AS prnsymd, IFNULL(MAX(or_ymd), '') AS prneymd FROM odr
                WHERE or_chart = '" & SqlStr(Chart) & "'
                AND or_ibymd =  '" & SqlStr(Ibymd) & "'
                AND or_ymd >= '" & SqlStr(Ibymd) & "'
                AND or_eymd >= '" & SqlStr(Symd) & "'
                AND or_dc <> '1'
                GROUP BY or_chart "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            prnCheck = dolrr : Exit Function
        End If
        dolrr.orderType = "PRN"
        dolrr.Chart = Chart
        dolrr.Ibymd = Ibymd
        dolrr.Teymd = Teymd
        dolrr.Symd = Format(dt.Rows(0)("prnsymd") & "", "")
        dolrr.Eymd = Format(dt.Rows(0)("prneymd") & "", "")
        dt.Dispose() : dt = Nothing
        prnCheck = dolrr
    End Function


    ''' <summary>
    ''' Finds the chart's schedules that start before the day after discharge and last until that
    ''' day or later, that is, schedules that cross the discharge. Eymd is the latest io_lymd among
    ''' them.
    ''' </summary>
    Private Function ptScheduleCheck(Chart As String, Ibymd As String, Teymd As String, Symd As String, Eymd As String) As dischargeOrderListRecord
        Dim dt As DataTable = Nothing
        Dim SQL As String = ""
        Dim dolrr As New dischargeOrderListRecord
        dolrr.Initialize()

        SQL = " SELECT IFNULL(MIN(io_ymd), '') AS iosymd, IFNULL(MAX(io_lymd), '') AS ioeymd FROM instrorder
                WHERE io_chart = '" & SqlStr(Chart) & "'
                AND io_ymd < '" & SqlStr(Symd) & "'
                AND io_lymd >= '" & SqlStr(Symd) & "'
                AND io_dc <> '1'
                GROUP BY io_chart "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            ptScheduleCheck = dolrr : Exit Function
        End If
        dolrr.orderType = "물리치료스케줄"
        dolrr.Weibgu = "1"
        dolrr.Chart = Chart
        dolrr.Ibymd = Ibymd
        dolrr.Teymd = Teymd
        dolrr.Symd = Format(dt.Rows(0)("iosymd") & "", "")
        dolrr.Eymd = Format(dt.Rows(0)("ioeymd") & "", "")
        dt.Dispose() : dt = Nothing
        ptScheduleCheck = dolrr
    End Function

    ''' <summary>
    ''' Finds live trustlist rows of this admission dated from the day after discharge on. Their
    ''' span later bounds the memo, disease and treatment updates in trustListArrange.
    ''' </summary>
    Private Function trustListCheck(Chart As String, Ibymd As String, Teymd As String, Symd As String, Eymd As String) As dischargeOrderListRecord
        Dim dt As DataTable = Nothing
        Dim SQL As String = ""
        Dim dolrr As New dischargeOrderListRecord
        dolrr.Initialize()

        SQL = " SELECT IFNULL(MIN(tl_ymd), '') AS tlsymd, IFNULL(MAX(tl_ymd), '') AS tleymd FROM trustlist
                WHERE tl_chart = '" & SqlStr(Chart) & "'
                AND tl_ibymd = '" & SqlStr(Ibymd) & "'
                AND tl_ymd >= '" & SqlStr(Symd) & "'
                AND tl_dc <> '1'
                GROUP BY tl_chart "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count < 1 Then
            dt.Dispose() : dt = Nothing
            trustListCheck = dolrr : Exit Function
        End If
        dolrr.orderType = "위탁진료관리"
        dolrr.Weibgu = "1"
        dolrr.Chart = Chart
        dolrr.Ibymd = Ibymd
        dolrr.Teymd = Teymd
        dolrr.Symd = Format(dt.Rows(0)("tlsymd") & "", "")
        dolrr.Eymd = Format(dt.Rows(0)("tleymd") & "", "")
        dt.Dispose() : dt = Nothing
        trustListCheck = dolrr
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes the form once it has closed, so the form cannot be shown again after Close.
    ''' </summary>
    Private Sub frmDischargeOrderArrange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' nextIbymdSeek only returns admissions after the discharge date, or nothing. Both outcomes
    ''' pass the test below, so the list is rebuilt, and the next admission only bounds the window.
    ''' </summary>
    Private Sub btnSeek_Click(sender As Object, e As EventArgs) Handles btnSeek.Click
        Dim nextIbymd As String
        Dim nextTeymd As String = ""

        nextIbymd = nextIbymdSeek(itR.Chart, itR.Ibymd, itR.Teymd, nextTeymd)
        If Trim(nextIbymd) = "" OrElse Trim(nextIbymd) > Trim(itR.Teymd) Then
            listLoad(itR, nextIbymd)
        End If

    End Sub

    ''' <summary>
    ''' Loads the stay of Chart from Ibymd out of it into itR and lists what is left after its
    ''' discharge, as btnSeek does. False, and nothing to show, when the stay is not found, is not
    ''' discharged yet or has nothing left.
    ''' </summary>
    Public Function firstSetting(Chart As String, Ibymd As String) As Boolean
        ' This query passes its values as parameters; appending "" turns a Nothing argument into
        ' an empty string.
        Dim dt As DataTable = My_SELECT(myCon, "SELECT it_chart, it_ibymd, it_teymd, it_tetime FROM it WHERE it_chart = @Chart AND it_ibymd = @Ibymd",
                                        WSREC.DBDir, New With {.Chart = Chart & "", .Ibymd = Ibymd & ""})
        If dt.Rows.Count < 1 Then
            Msg("입퇴원 내역이 없습니다.!!", MessageBoxButtons.OK, 1) : Return False
        End If
        itR.Chart = Trim(dt.Rows(0)("it_chart") & "")
        itR.Ibymd = Trim(dt.Rows(0)("it_ibymd") & "")
        itR.Teymd = Trim(dt.Rows(0)("it_teymd") & "")
        itR.TeTime = Trim(dt.Rows(0)("it_tetime") & "")
        dt.Dispose()
        If itR.Teymd = "" Then
            Msg("퇴원등록이 되지 않은 입원입니다.!!", MessageBoxButtons.OK, 1) : Return False
        End If

        ' The button handler is called directly so that the list is built exactly as in a manual
        ' search. The result is whether any row was listed.
        btnSeek_Click(btnSeek, EventArgs.Empty)
        Return sprList.ActiveSheet.RowCount > 0
    End Function

    ''' <summary>
    ''' A click on the header of the 선택 column ticks or unticks every row. The header cell's Tag
    ''' holds "C" after a tick-all, so the next header click clears the ticks.
    ''' </summary>
    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        If e.ColumnHeader Then
            With sprList.ActiveSheet
                If e.Column = .Columns("선택").Index Then
                    Dim flg As Boolean = UCase(.Cells(e.Row, e.Column).Tag) <> "C"
                    spreadChecked(flg)
                    .Cells(e.Row, e.Column).Tag = If(flg = True, "C", "")
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Writes nChecked into column 0 of each row from the first to the last row holding data.
    ''' </summary>
    Private Sub spreadChecked(nChecked As Boolean)
        With sprList.ActiveSheet
            For i As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                oneChecked(i, 0, nChecked)
            Next
        End With
    End Sub

    Private Sub oneChecked(Row As Integer, Col As Integer, nChecked As Boolean)
        sprList.ActiveSheet.Cells(Row, Col).Value = nChecked
    End Sub

    ''' <summary>
    ''' Nothing changes until the user confirms and the signature and certificate steps pass. Rows
    ''' are then handled top to bottom, one Arrange call per ticked row. The form closes only when
    ''' at least one row was ticked.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim TmpS As String
        Dim odolR As New dischargeOrderListRecord
        Dim rTmp As Boolean = False
        Dim res As MsgBoxResult

        res = MsgBox("선택한 데이터를 정리하시겟습니까?" & vbCrLf & "실행하시면, 오더에서 삭제됩니다.!!", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "가 온 시 스 템 (주)")
        If res = MsgBoxResult.No Then
            Exit Sub
        End If

        ' When Setup240 is Y a signature is needed before any change. If the request fails, the
        ' handler leaves with nothing changed.
        If UCase(WSREC.Setup240) = "Y" AndAlso EMRSignAuto = 0 Then
            If EMRSignRequest(musrR, "", "퇴원환자데이터정리", itR.Teymd, "", EMRSignAuto) = False Then
                Msg("사인을 하셔야 퇴원환자 데이터정리를 할 수 있습니다.!!", MessageBoxButtons.OK, 1) : Exit Sub
            End If
        End If
        ' A Setup32 value of 2 skips the certificate login. With any other value, a user not yet
        ' logged in with a certificate must log in, or the handler leaves with nothing changed.
        If UCase(WSREC.Setup30) = "Y" Then  '인증서 설정 1-원무포함전체 2-원무제외전체 3-진료또는마약
            If Val(WSREC.Setup32) <> 2 Then
                If musrR.certYes = False Then   ' 인증서 로그인 한후 정리 
                    musrR.certYes = Login(musrR, True, False)
                    If musrR.certYes = False Then
                        Msg("인증서 로그인을 하지 않으면 퇴원환자 데이터정리를 할 수 없습니다.!!", MessageBoxButtons.OK, 1) : Exit Sub
                    End If
                End If
            End If
        End If

        With sprList.ActiveSheet
            For i As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If .Cells(i, .Columns("선택").Index).Value <> False Then
                    rTmp = True
                    ' Casting the Tag gives a copy of the record, so the names and spans
                    ' jinryoArrange fills in do not carry over to other rows.
                    odolR = .Rows(i).Tag
                    odolR.EMRSignAuto = EMRSignAuto

                    ' An orderType that matches none of the cases is skipped silently, although
                    ' the row still counts as ticked for the final message.
                    TmpS = UCase(odolR.orderType)
                    Select Case TmpS
                        Case "진료기록", "한방진료기록"
                            jinryoArrange(odolR)
                        Case "식이"
                            foodArrange(odolR)
                        Case "외출외박리스트"
                            stayOverListArrange(odolR)
                        Case "PRN"
                            prnArrange(odolR)
                        Case "물리치료스케줄"
                            ptScheduleArrange(odolR)
                        Case "위탁진료관리"
                            trustListArrange(odolR)
                    End Select
                End If
            Next
        End With

        Msg(IIf(rTmp = False, "선택된 데이터가 없습니다.!!", "선택된 데이터를 정리하였습니다.!!"), MessageBoxButtons.OK, 1)
        If rTmp = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' For records that are not Hanbang, it first checks for completed drug reports and, when
    ''' configured, calls HIRADUR2Cancel; any failed check returns before data is touched. It then
    ''' walks each month from Symd's month to Eymd's month. For each month whose jr table exists, it
    ''' sets the month's table names and span and runs jinryoMonthArrange.
    ''' </summary>
    Private Sub jinryoArrange(odolR As dischargeOrderListRecord)
        ' Example: Symd in month 03 and Eymd in month 05 give passes for 03, 04 and 05, because
        ' the loop compares yyyyMM prefixes.
        Dim mTableName As String = Strings.Left(odolR.Symd, 6) & "01"
        odolR.jinryoDbName = If(odolR.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & odolR.Saup
        odolR.jinryoDir = If(odolR.Hanbang, "hjinryo", "jinryo")

        '**********************************************************************************************************************

        If Not odolR.Hanbang Then
            ' With UseJojeBogo the user may choose to go on when reported data exist. Without it,
            ' any completed report blocks the whole arrangement for this record.
            If WSREC.UseJojeBogo Then
                If DrugJojeListRepository.IsTermBogoExists(odolR.Saup, odolR.Chart, odolR.Symd, odolR.Eymd, odolR.Weibgu) Then
                    If Msg("`마약류통합관리시스템`에 조제보고 완료된 데이터가 존재합니다. 그래도 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2) = System.Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            Else
                If JyRepository.IsNimsReportCompletedTerm(odolR.Saup, odolR.Symd, odolR.Eymd, odolR.Chart, odolR.Weibgu) Then
                    Msg("`마약류통합관리시스템`에 보고완료된 데이터가 존재합니다.!!" & vbCrLf & "삭제할 수 없습니다..!!", MessageBoxButtons.OK, 1)
                    Exit Sub
                End If
            End If

            ' The index passed to HIRADUR2Cancel is 0 when the site's kSetup10 is M or kSetup28 is
            ' Y, and 1 otherwise. A False result stops before any table is changed. Saup must
            ' convert with CInt to index WKSREC.
            If UCase(WSREC.Setup64) <> "Y" AndAlso Trim(WSREC.Setup179) = "1" Then '약국전송을 안함 
                Dim IIF_index As Integer = 1
                If UCase(Trim(WKSREC(CInt(odolR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(odolR.Saup)).kSetup28)) = "Y" Then    '맥스처리를 하는경우 
                    IIF_index = 0
                End If
                If HIRADUR2Cancel(musrR, odolR.Saup, odolR.Weibgu, odolR.Chart, odolR.Symd, odolR.Eymd, IIF_index) = False Then Exit Sub


            End If
        End If
        '**********************************************************************************************************************
        '1) 진료 데이터를 년월별로 정리한다. 
        ' 
        Do While Strings.Left(mTableName, 6) <= Strings.Left(odolR.Eymd, 6)
            odolR.jrTbl = "jr" & Strings.Left(mTableName, 6)
            ' A month without a jr table is skipped, but the loop still moves on to the next
            ' month.
            If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.jrTbl) = True Then
                odolR.jnTbl = "jn" & Strings.Left(mTableName, 6)
                odolR.jcTbl = "jc" & Strings.Left(mTableName, 6)
                odolR.jsTbl = "js" & Strings.Left(mTableName, 6)
                odolR.kbTbl = "kb" & Strings.Left(mTableName, 6)
                odolR.jyTbl = "jy" & Strings.Left(mTableName, 6)
                odolR.jiTbl = "ji" & Strings.Left(mTableName, 6)
                odolR.syTbl = "sy" & Strings.Left(mTableName, 6)
                odolR.chTbl = "ch" & Strings.Left(mTableName, 6)
                odolR.laTbl = "la" & Strings.Left(mTableName, 6)

                ' Fills Fymd and Lymd for this month from Symd, Eymd and the month. Every step in
                ' jinryoMonthArrange depends on them.
                clsCalcModule.monthTermSeek(Strings.Left(mTableName, 6), odolR.Symd, odolR.Eymd, odolR.Fymd, odolR.Lymd)
                jinryoMonthArrange(odolR)
            End If
            mTableName = Format(DateAdd("m", 1, Format(Val(mTableName), "0000-00-00")), "yyyyMMdd")

        Loop

        '****************************************************************************************************************************************

    End Sub

    ''' <summary>
    ''' Runs the month steps in a fixed order. deletePhamacyUpdateFromMonth reads jy rows that are
    ''' not yet dc, so it has to run before jyArrange marks them. ptListArrange reads ch rows that
    ''' are not yet dc, so it has to run before chArrange. Each step catches and shows its own
    ''' error, so a failure in one step does not stop the later ones.
    ''' </summary>
    Private Sub jinryoMonthArrange(odolR As dischargeOrderListRecord)
        ' 1) 수정이력(editHistory-hmd)
        historyArrange(odolR)

        '약품 반품 10/29
        If Not odolR.Hanbang Then
            deletePhamacyUpdateFromMonth(odolR)
        End If

        If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.jyTbl) = True Then
            jyArrange(odolR)
        End If

        ' The ji table is arranged only when Setup204 is Y.
        If UCase(WSREC.Setup204) = "Y" Then
            If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.jiTbl) = True Then
                jiArrange(odolR)
            End If
        End If

        If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.jsTbl) = True Then
            jsArrange(odolR)
        End If

        If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.jcTbl) = True Then
            jcArrange(odolR)
        End If

        If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.kbTbl) = True Then
            kbArrange(odolR)
        End If

        If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.jnTbl) = True Then
            jnArrange(odolR)
        End If
        ' jr is not checked for existence here because jinryoArrange only calls this method for
        ' months whose jr table exists.
        jrArrange(odolR)

        If TableExist(myCon, odolR.jinryoDir, odolR.jinryoDbName, odolR.syTbl) = True Then
            syArrange(odolR)

        End If

        gdArrange(odolR)
        ptListArrange(odolR)

        ' The ch and la tables are looked up under the support directory of the main DBDir
        ' database, not the clinical one.
        If TableExist(myCon, "support", WSREC.DBDir, odolR.chTbl) = True Then
            chArrange(odolR)
        End If

        '*****************************************************************************************************************************************************
        ' 8) 환자별 내역 (lastindo-hrm)

        odolR.laKey = String.Format("{0},{1},{2}", odolR.Saup, odolR.Weibgu, odolR.Chart)
        ' laKey has to be set before this step and the blwait, eqwait and bloodout steps, which
        ' all match their keys by this prefix.
        If TableExist(myCon, "support", WSREC.DBDir, odolR.laTbl) = True Then
            laArrange(odolR)
        End If
        '*****************************************************************************************************************************************************
        ' 9) EMR파란형광지 (blwait)
        blWaitArrange(odolR)

        ' 10) EMR초록형광지(eqwait)
        eqWaitArrange(odolR)

        ' 11) 혈액반출(bloodOut)
        bloodOutArrange(odolR)

        ' 12) 보고서 발송(breport)
        bReportArrange(odolR)

        ' 13-1) 의사소견서(md-hmd)
        mdArrange(odolR)

        ' 13-2) 장기요양재가급여용 정보 (fd-hmd) : 사업장, 환자번호, 작성일자 
        fdArrange(odolR)

    End Sub

    ''' <summary>
    ''' Deletes the chart's edit-history rows in Fymd..Lymd from the table that HistoryTableNameSeek
    ''' names for the chart and the Hanbang flag. The rows are deleted from DBDir, not the clinical
    ''' database.
    ''' </summary>
    Private Sub historyArrange(odolR As dischargeOrderListRecord)
        Dim tblName As String = HistoryTableNameSeek(odolR.Chart, odolR.Hanbang)
        Dim mySql As String
        Try
            mySql = " DELETE FROM " & tblName & "
                WHERE dd_saup = '" & SqlStr(odolR.Saup) & "' 
                AND dd_weibgu= '" & SqlStr(odolR.Weibgu) & "' 
                AND dd_chart = '" & SqlStr(odolR.Chart) & "' 
                AND dd_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND dd_ymd <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, mySql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub
    ''' <summary>
    ''' For each live jy row with jy_bcode '01' in the span, it finds the linked ch row through
    ''' jy_jrauto and jy_auto. When a link exists (chAuto above 0), it calls DCOutageSetting with
    ''' "DC" and the row's jy_ilto, jy_haesu and jy_chongto.
    ''' </summary>
    Private Sub deletePhamacyUpdateFromMonth(odolR As dischargeOrderListRecord)
        Try
            Dim SQL As String = " SELECT jy_auto, jy_jrauto, jy_ilto, jy_haesu, jy_chongto FROM " & odolR.jyTbl & "
                WHERE jy_saup = '" & SqlStr(odolR.Saup) & "'
                AND jy_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND jy_chart = '" & SqlStr(odolR.Chart) & "'
                AND jy_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND jy_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND jy_bcode = '01'
                AND jy_dc <> '1' "
            Dim jydt As DataTable = My_SELECT(myCon, SQL, odolR.jinryoDbName)
            If jydt.Rows.Count = 0 Then
                jydt.Dispose() : jydt = Nothing : Exit Sub
            End If
            For Each jydr As DataRow In jydt.Rows
                ' The DataRow values are converted directly. A DBNull in any of these columns
                ' throws; the Catch below shows it, and the remaining rows are not processed.
                Dim jy_jrauto As Double = jydr("jy_jrauto")
                Dim jy_auto As Double = jydr("jy_auto")
                Dim jy_ilto As Double = jydr("jy_ilto")
                Dim jy_haesu As Integer = jydr("jy_haesu")
                Dim jy_chongto As Integer = jydr("jy_chongto")

                Dim chAuto As Double = YakGuk.GetChAutoFromJoje(odolR.chTbl, jy_jrauto, jy_auto, "01")
                If chAuto > 0 Then
                    YakGuk.DCOutageSetting(odolR.chTbl, chAuto, "DC", jy_ilto, jy_haesu, jy_chongto)
                End If
            Next
            jydt.Dispose() : jydt = Nothing
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the live jy rows in the span with dc '1', the current time, the signature number and
    ''' the user ID. Rows that are already dc keep their earlier stamp.
    ''' </summary>
    Private Sub jyArrange(odolR As dischargeOrderListRecord)
        Try
            Dim tSql As String = " UPDATE " & odolR.jyTbl & " SET 
                jy_dc = '1',
                jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
                jy_dcsign = '" & odolR.EMRSignAuto & "',
                jy_dcuser = '" & SqlStr(musrR.ID) & "' 
                WHERE jy_saup = '" & SqlStr(odolR.Saup) & "'
                AND jy_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND jy_chart = '" & SqlStr(odolR.Chart) & "'
                AND jy_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND jy_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND jy_dc <> '1' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    ''' <summary>
    ''' The ji table uses the same jy_ column names as jy and is stamped in the same way.
    ''' </summary>
    Private Sub jiArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE " & odolR.jiTbl & " SET 
                    jy_dc = '1',
                    jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
                    jy_dcsign = '" & odolR.EMRSignAuto & "',
                    jy_dcuser = '" & SqlStr(musrR.ID) & "'
                    WHERE jy_saup = '" & SqlStr(odolR.Saup) & "'
                    AND jy_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                    AND jy_chart = '" & SqlStr(odolR.Chart) & "'
                    AND jy_ymd >= '" & SqlStr(odolR.Fymd) & "'
                    AND jy_ymd <= '" & SqlStr(odolR.Lymd) & "'
                    AND jy_dc <> '1' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    ''' <summary>
    ''' The js, jc and kb rows in the span are deleted rather than marked.
    ''' </summary>
    Private Sub jsArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM " & odolR.jsTbl & "
                WHERE js_saup = '" & SqlStr(odolR.Saup) & "'
                AND js_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND js_chart = '" & SqlStr(odolR.Chart) & "'
                AND js_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND js_ymd <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub
    Private Sub jcArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM " & odolR.jcTbl & "
                WHERE jc_saup = '" & SqlStr(odolR.Saup) & "'
                AND jc_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND jc_chart = '" & SqlStr(odolR.Chart) & "'
                AND jc_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND jc_ymd <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    Private Sub kbArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM " & odolR.kbTbl & "
                WHERE kb_saup = '" & SqlStr(odolR.Saup) & "'
                AND kb_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND kb_chart = '" & SqlStr(odolR.Chart) & "'
                AND kb_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND kb_ymd <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other steps there is no date filter. Every row of this chart, Saup and Weibgu in
    ''' the month's jn table is deleted.
    ''' </summary>
    Private Sub jnArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM " & odolR.jnTbl & "
                WHERE jn_saup = '" & SqlStr(odolR.Saup) & "'
                AND jn_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND jn_chart = '" & SqlStr(odolR.Chart) & "' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the jr visit rows in the span. These are the rows jinryoCheck counted, so a later
    ''' check finds nothing for these dates.
    ''' </summary>
    Private Sub jrArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE " & odolR.jrTbl & " SET 
                jr_dc = '1',
                jr_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
                jr_dcsign = '" & odolR.EMRSignAuto & "',
                jr_dcuser = '" & SqlStr(musrR.ID) & "' 
                WHERE jr_saup = '" & SqlStr(odolR.Saup) & "'
                AND jr_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND jr_chart = '" & SqlStr(odolR.Chart) & "'
                AND jr_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND jr_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND jr_dc <> '1' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Stamps the sy rows in the span in the same way as jy and jr.
    ''' </summary>
    Private Sub syArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE " & odolR.syTbl & " SET 
                sy_dc = '1',
                sy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
                sy_dcsign = '" & odolR.EMRSignAuto & "',
                sy_dcuser = '" & SqlStr(musrR.ID) & "' 
                WHERE sy_saup = '" & SqlStr(odolR.Saup) & "'
                AND sy_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND sy_chart = '" & SqlStr(odolR.Chart) & "'
                AND sy_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND sy_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND sy_dc <> '1' "
            My_EXECUTE(myCon, tSql, odolR.jinryoDbName)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    ''' <summary>
    ''' The loop runs i from 1 to 23 but only touches gd01–gd05, gd09, gd20, gd22 and gd23, nine
    ''' tables that are not monthly and live in DBDir. Only gd_dc is set. The Try wraps the whole
    ''' loop, so an error in one table skips the tables after it.
    ''' </summary>
    Private Sub gdArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String

        Try

            For i As Integer = 1 To 23
                Select Case i
                    Case 1, 2, 3, 4, 5, 9, 20, 22, 23
                        odolR.gdTbl = "gd" & Format(i, "00")
                        tSql = " UPDATE " & odolR.gdTbl & " SET
                        gd_dc = '1' 
                        WHERE gd_saup = '" & SqlStr(odolR.Saup) & "'
                        And gd_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                        And gd_chart = '" & SqlStr(odolR.Chart) & "'
                        AND gd_ymd >= '" & SqlStr(odolR.Fymd) & "'
                        AND gd_ymd <= '" & SqlStr(odolR.Lymd) & "'
                        And gd_dc <> '1' "
                        My_EXECUTE(myCon, tSql, WSREC.DBDir)
                End Select

            Next
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub


    ''' <summary>
    ''' Takes the live ch rows with gubun '04' in the span. For each one with a nonzero ch_auto, it
    ''' marks the ptlist rows linked by date, ch_auto and yscode, and the ptprogress rows linked by
    ''' date, ch_auto and chart.
    ''' </summary>
    Private Sub ptListArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Dim dt As DataTable

        Try
            tSql = " SELECT ch_auto, ch_ymd, ch_yscode
                FROM " & odolR.chTbl & " 
                WHERE ch_saup = '" & SqlStr(odolR.Saup) & "' 
                AND ch_weibgu = '" & SqlStr(odolR.Weibgu) & "' 
                AND ch_chart = '" & SqlStr(odolR.Chart) & "' 
                AND ch_gubun = '04' 
                AND ch_dc <> '1' 
                AND ch_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND ch_ymd <= '" & SqlStr(odolR.Lymd) & "' "
            dt = My_SELECT(myCon, tSql, WSREC.DBDir)

            If dt.Rows.Count < 1 Then
                dt.Dispose() : dt = Nothing : Exit Sub
            End If
            For Each dr As DataRow In dt.Rows
                Dim ch_auto As Double = dr("ch_auto")
                Dim ch_ymd = Trim(CStr(dr("ch_ymd") & ""))
                Dim ch_yscode = Trim(CStr(dr("ch_yscode") & ""))
                If ch_auto <> 0 Then
                    tSql = " UPDATE ptlist SET 
                    pl_dc = '1' 
                    WHERE pl_ymd = '" & SqlStr(ch_ymd) & "' 
                    AND pl_chauto = " & ch_auto & " 
                    AND pl_yscode = '" & SqlStr(ch_yscode) & "' 
                    AND pl_dc <> '1' "
                    My_EXECUTE(myCon, tSql, WSREC.DBDir)

                    tSql = " UPDATE ptprogress SET 
                    pp_dc = '1',
                    pp_dcsign = '" & odolR.EMRSignAuto & "',
                    pp_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'),
                    pp_dcuser = '" & SqlStr(musrR.ID) & "',
                    pp_dccert = '' 
                    WHERE pp_ymd = '" & SqlStr(ch_ymd) & "' 
                    AND pp_chauto = " & ch_auto & " 
                    AND pp_chart = '" & SqlStr(odolR.Chart) & "' 
                    AND pp_dc <> '1' "
                    My_EXECUTE(myCon, tSql, WSREC.DBDir)
                End If
            Next
            dt.Dispose() : dt = Nothing
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the ch rows in the span as dc. Rows with gubun '01' and ch_outage '2' are left live.
    ''' </summary>
    Private Sub chArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try


            tSql = " UPDATE " & odolR.chTbl & " SET
                ch_dc = '1' 
                WHERE ch_saup = '" & SqlStr(odolR.Saup) & "'
                AND ch_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND ch_chart = '" & SqlStr(odolR.Chart) & "'
                AND ch_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND ch_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND ( ch_gubun <> '01' OR ( ch_gubun = '01' AND ch_outage <> '2' ))
                AND ch_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Matches la_key by the laKey prefix, and compares the 8 characters that start at position 21
    ''' with Fymd..Lymd as text.
    ''' </summary>
    Private Sub laArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE " & odolR.laTbl & " SET 
                la_dc = '1'
                WHERE la_key Like '" & SqlStr(odolR.laKey) & "%' 
                AND MID(la_key, 21, 8) >= '" & SqlStr(odolR.Fymd) & "'
                AND MID(la_key, 21, 8) <= '" & SqlStr(odolR.Lymd) & "'
                And la_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the blwait rows whose keys match the same prefix and position test as laArrange.
    ''' eqWaitArrange below does the same for eqwait.
    ''' </summary>
    Private Sub blWaitArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM blwait
                WHERE bw_key LIKE '" & SqlStr(odolR.laKey) & "%'
                AND MID(bw_key, 21, 8) >= '" & SqlStr(odolR.Fymd) & "'
                AND MID(bw_key, 21, 8) <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    Private Sub eqWaitArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM eqwait
                WHERE ew_key LIKE '" & SqlStr(odolR.laKey) & "%'
                AND MID(ew_key, 21, 8) >= '" & SqlStr(odolR.Fymd) & "'
                AND MID(ew_key, 21, 8) <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Sets bo_dc only, using the same key test as laArrange. Rows that are already dc are matched
    ''' again.
    ''' </summary>
    Private Sub bloodOutArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE bloodout SET
                bo_dc = '1'
                WHERE bo_key LIKE '" & SqlStr(odolR.laKey) & "%'
                AND MID(bo_key, 21, 8) >= '" & SqlStr(odolR.Fymd) & "'
                AND MID(bo_key, 21, 8) <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the breport rows in the span for this Saup, Weibgu and chart.
    ''' </summary>
    Private Sub bReportArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE breport SET
                bre_dc = '1' 
                WHERE bre_saup = '" & SqlStr(odolR.Saup) & "'
                AND bre_weibgu = '" & SqlStr(odolR.Weibgu) & "'
                AND bre_chart = '" & SqlStr(odolR.Chart) & "'                
                AND bre_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND bre_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND bre_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the hmd table for Hanbang records and md otherwise. There is no Weibgu filter, so all
    ''' rows of the chart in the span are marked.
    ''' </summary>
    Private Sub mdArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE " & If(odolR.Hanbang, "hmd", "md") & " SET
                md_dc = '1' 
                WHERE md_saup = '" & SqlStr(odolR.Saup) & "'
                AND md_chart = '" & SqlStr(odolR.Chart) & "'                
                AND md_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND md_ymd <= '" & SqlStr(odolR.Lymd) & "'
                AND md_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the fd rows of the chart in the span, with no Weibgu filter.
    ''' </summary>
    Private Sub fdArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM fd
                WHERE fd_saup = '" & SqlStr(odolR.Saup) & "'
                AND fd_chart = '" & SqlStr(odolR.Chart) & "'
                AND fd_ymd >= '" & SqlStr(odolR.Fymd) & "'
                AND fd_ymd <= '" & SqlStr(odolR.Lymd) & "' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every besiklist row of the chart in the listed span. Rows whose four cancel flags
    ''' are all '1' are deleted too, because foodCheck's cancel test is not applied here.
    ''' </summary>
    Private Sub foodArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " DELETE FROM besiklist 
                    WHERE bl_chart = '" & SqlStr(odolR.Chart) & "' 
                    AND bl_ymd >= '" & SqlStr(odolR.Symd) & "'
                    AND bl_ymd <= '" & SqlStr(odolR.Eymd) & "' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try

    End Sub
    ''' <summary>
    ''' Closes the pending stay-out rows of the admission. sol_check becomes '2', and the discharge
    ''' date and time are recorded as the return date and time.
    ''' </summary>
    Private Sub stayOverListArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Dim rTime As String
        ' "00" is appended for the seconds, so a four-character time such as 1430 becomes 143000.
        ' Without a discharge time, the current time is used instead.
        rTime = If(odolR.teTime = "", Format(Now(), "HHmmss"), odolR.teTime & "00")
        Try
            tSql = " UPDATE stayoverlist SET
                sol_check = '2', 
                sol_rymd = '" & SqlStr(odolR.Teymd) & "', 
                sol_rtime = '" & SqlStr(rTime) & "',
                sol_update = DATE_FORMAT(now(), '%Y%m%d%H%i%s'),
                sol_upuser = '" & SqlStr(musrR.ID) & "'
                WHERE sol_chart = '" & SqlStr(odolR.Chart) & "'
                AND sol_ibymd =  '" & SqlStr(odolR.Ibymd) & "'
                AND sol_check = '0'
                AND sol_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Cuts live orders of the admission that end on or after the discharge date, so that they end
    ''' on it. This also matches orders ending exactly on the discharge day, which prnCheck did not
    ''' list; for those only the update fields and or_etc1 change.
    ''' </summary>
    Private Sub prnArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE odr SET 
                or_ibymd = '" & SqlStr(odolR.Ibymd) & "',
                or_eymd = '" & SqlStr(odolR.Teymd) & "', 
                or_update = DATE_FORMAT(Now(),'%Y%m%d%H%i%s'),
                or_upuser = '" & SqlStr(musrR.ID) & "', 
                or_etc1 = '" & SqlStr(musrR.ID) & "가 입퇴원등록에서 퇴원등록'
                WHERE or_chart = '" & SqlStr(odolR.Chart) & "'
                AND or_ibymd = '" & SqlStr(odolR.Ibymd) & "'
                AND or_ymd >= '" & SqlStr(odolR.Ibymd) & "'
                AND or_eymd >= '" & SqlStr(odolR.Teymd) & "'
                AND or_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Physiotherapy schedules are not voided. Those that begin by the discharge date and run past it,
    ''' as ptScheduleCheck finds them, end on the discharge date.
    ''' </summary>
    Private Sub ptScheduleArrange(odolR As dischargeOrderListRecord)
        Try
            ' io_ymd <= Teymd and io_lymd > Teymd select the same rows as ptScheduleCheck's
            ' conditions against the day after discharge. The schedules are selected by chart
            ' only, not by admission.
            DpExecute(myCon, " UPDATE instrorder SET 
                io_lymd = @Teymd, 
                io_update = DATE_FORMAT(Now(),'%Y%m%d%H%i%s'),
                io_upuser = @User, 
                io_etc1 = @Memo
                WHERE io_chart = @Chart
                AND io_ymd <= @Teymd
                AND io_lymd > @Teymd
                AND io_dc <> '1' ",
                New With {.Teymd = odolR.Teymd & "", .User = musrR.ID & "", .Memo = musrR.ID & "가 입퇴원등록에서 퇴원등록", .Chart = odolR.Chart & ""}, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the memo, disease and treatment rows of the chart in the listed span, then the
    ''' trustlist rows of this admission. Only the last update is limited to this admission. An
    ''' exception skips the statements after it, and the earlier ones stay applied.
    ''' </summary>
    Private Sub trustListArrange(odolR As dischargeOrderListRecord)
        Dim tSql As String
        Try
            tSql = " UPDATE trustmemo SET 
                tm_dc = '1', 
                tm_dcdate = DATE_FORMAT(Now(),'%Y%m%d%H%i%s'),
                tm_dcuser = '" & SqlStr(musrR.ID) & "', 
                tm_etc1 = '" & SqlStr(musrR.ID) & "가 입퇴원등록에서 퇴원등록'
                WHERE tm_chart = '" & SqlStr(odolR.Chart) & "'
                AND tm_ymd >= '" & SqlStr(odolR.Symd) & "'
                AND tm_ymd <= '" & SqlStr(odolR.Eymd) & "'
                AND tm_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
            tSql = " UPDATE trustdisease SET 
                td_dc = '1', 
                td_dcdate = DATE_FORMAT(Now(),'%Y%m%d%H%i%s'),
                td_dcuser = '" & SqlStr(musrR.ID) & "', 
                td_etc1 = '" & SqlStr(musrR.ID) & "가 입퇴원등록에서 퇴원등록'
                WHERE td_chart = '" & SqlStr(odolR.Chart) & "'
                AND td_ymd >= '" & SqlStr(odolR.Symd) & "'
                AND td_ymd <= '" & SqlStr(odolR.Eymd) & "'
                AND td_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
            tSql = " UPDATE trusttreatment SET 
                tt_dc = '1', 
                tt_dcdate = DATE_FORMAT(Now(),'%Y%m%d%H%i%s'),
                tt_dcuser = '" & SqlStr(musrR.ID) & "', 
                tt_etc1 = '" & SqlStr(musrR.ID) & "가 입퇴원등록에서 퇴원등록'
                WHERE tt_chart = '" & SqlStr(odolR.Chart) & "'
                AND tt_ymd >= '" & SqlStr(odolR.Symd) & "'
                AND tt_ymd <= '" & SqlStr(odolR.Eymd) & "'
                AND tt_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
            tSql = " UPDATE trustlist SET 
                tl_dc = '1', 
                tl_dcdate = DATE_FORMAT(Now(),'%Y%m%d%H%i%s'),
                tl_dcuser = '" & SqlStr(musrR.ID) & "', 
                tl_etc1 = '" & SqlStr(musrR.ID) & "가 입퇴원등록에서 퇴원등록'
                WHERE tl_chart = '" & SqlStr(odolR.Chart) & "'
                AND tl_ibymd = '" & SqlStr(odolR.Ibymd) & "'
                AND tl_ymd >= '" & SqlStr(odolR.Symd) & "'
                AND tl_ymd <= '" & SqlStr(odolR.Eymd) & "'
                AND tl_dc <> '1' "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        Catch ex As Exception
            Msg(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MessageBoxButtons.OK, 1)
        End Try
    End Sub

    Private Sub pnlTop_Paint(sender As Object, e As PaintEventArgs) Handles pnlTop.Paint

    End Sub
End Class
