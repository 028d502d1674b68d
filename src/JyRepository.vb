' Queries monthly order tables named "jy" plus yyyyMM. Instance methods share one database name
' and a per-instance cache of table existence, so each month table is checked at most once per
' repository object. The shared NIMS methods build the database name from WSREC.JinryoDir plus the
' unit and check existence on every call. The lookups find the last order date by walking back
' over months, find the next order date by walking forward up to one month, list order lines,
' fetch one line by its auto key, and report NIMS status.
Imports MySql.Data.MySqlClient
Imports pelnodexModels.Jinryo
Imports pelnodexModCommon
Imports pelnodexCalculateStructure
Imports ConvenientLib.Common.Sqls

Public Class JyRepository
    Private ReadOnly _dbName As String
    ''' <summary>
    ''' Maps table name to existence. Entries are never refreshed, so a table created later still
    ''' reads as missing for this instance.
    ''' </summary>
    Private _existingTableDict As Dictionary(Of String, Boolean)

    Public Sub New(dbName As String)
        _dbName = dbName
        _existingTableDict = New Dictionary(Of String, Boolean)
    End Sub

    Private Function ExistingTable(jyTbl As String) As Boolean
        Dim exists As Boolean

        If Not _existingTableDict.TryGetValue(jyTbl, exists) Then
            exists = modCommon.TableExists(_dbName, jyTbl)

            _existingTableDict(jyTbl) = exists
        End If

        Return exists
    End Function

    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    Friend Function GetLastYmdOfOrder(minDate As Date, maxDate As Date, dtR As DataRecord) As String
        ' Months are walked from maxDate down to minDate, so the first month with a match yields
        ' the latest date. On no rows, MAX is wrapped by IFNULL into '', which counts as no match
        ' and moves the search to the next older month.
        If dtR.ysCode = "" Then Return Nothing

        For Each d In DateUtils.LoopMonthRangeDesc(maxDate, minDate)
            Dim jyTbl As String = $"jy{d:yyyyMM}"

            If ExistingTable(jyTbl) Then
                Dim sql As String =
$"SELECT IFNULL(MAX(jy_ymd), '') maxymd FROM {jyTbl}
WHERE jy_saup = '{SqlText(dtR.saup)}'
AND jy_weibgu = '1'
AND jy_chart = '{SqlText(dtR.Chart)}'
AND jy_yuhyung = '{SqlText(dtR.yuhyung)}'
AND jy_jinchal = '{SqlText(dtR.Jinchal)}'
AND jy_yscode = '{SqlText(dtR.ysCode)}'
AND jy_ordernumber = '{SqlText(dtR.orderNumber)}'
AND jy_dc <> '1' "

                ' Any query error is swallowed and that month is skipped.
                Try

                    Using reader = MyReader(myCon, sql, _dbName)
                        If reader.Read() AndAlso reader("maxymd") & "" <> "" Then
                            Return CStr(reader("maxymd"))
                        End If
                    End Using

                Catch
                End Try
            End If

        Next

        Return Nothing
    End Function

    Friend Function GetYmdOfNextOrder(EndYmd As String, dtR As DataRecord) As String
        ' An unparsable EndYmd leaves the default Date, and the method returns Nothing. For
        ' example, 20240131 searches 20240201 to 20240301, in jy202402 and then jy202403. Unlike
        ' GetLastYmdOfOrder, orderNumber is not filtered and errors propagate.
        Dim startDate As Date = getDate(EndYmd, Nothing)

        If startDate = Nothing Then Return Nothing

        startDate = startDate.AddDays(1)

        Dim endDate As Date = startDate.AddMonths(1)

        For Each d As Date In DateUtils.LoopMonthRange(startDate, endDate)
            Dim jyTbl As String = $"jy{d:yyyyMM}"

            If ExistingTable(jyTbl) Then
                Dim sql As String =
$"SELECT IFNULL(MIN(jy_ymd), '') minymd FROM {jyTbl}
WHERE jy_saup = '{SqlText(dtR.saup)}'
AND jy_weibgu = '1'
AND jy_chart = '{SqlText(dtR.Chart)}'
AND jy_yuhyung = '{SqlText(dtR.yuhyung)}'
AND jy_jinchal = '{SqlText(dtR.Jinchal)}'
AND jy_yscode = '{SqlText(dtR.ysCode)}'
AND jy_ymd >= '{startDate:yyyyMMdd}'
AND jy_ymd <= '{endDate:yyyyMMdd}'
AND jy_dc <> '1' "

                Using reader = MyReader(myCon, sql, _dbName)
                    If reader.Read() AndAlso reader("minymd") & "" <> "" Then
                        Return CStr(reader("minymd"))
                    End If
                End Using
            End If
        Next

        Return Nothing
    End Function

    ''' <remarks> jy_dc <> '1' </remarks>
    Friend Function GetAllCodeList(jyTbl As String, jr As clsCalculateStructure.jrRecord, fymd As String, lymd As String, ysCode As String, ysMyung As String, Optional jyAuto As Long = 0) As List(Of clsCalculateStructure.jyRecord)
        Dim sql As String
        sql = $"
SELECT 
  jy_auto, jy_jrauto, jy_jinchal, jy_ymd, jy_dup, jy_yscode,
  jy_myung, jy_gu, jy_wecode, jy_ilto, jy_haesu, jy_chongto,
  jy_htoyak, jy_yongbup, jy_chamgo, jy_username, jy_hcode,
  jy_mcode, jy_bcode, jy_jcode, jy_bilto, jy_notPulv,
  jy_etc18, jy_etc24, jy_etc26, jy_giwang
FROM {jyTbl} 
WHERE jy_saup = '{SqlText(jr.Saup)}' 
AND jy_weibgu = '{SqlText(jr.Weibgu)}' 
AND jy_chart = '{SqlText(jr.Chart)}' 
AND jy_yuhyung = '{SqlText(jr.Yuhyung)}' 
AND jy_jinchal = '{SqlText(jr.Jinchal)}' 
AND jy_ymd >= '{SqlText(fymd)}' 
AND jy_ymd <= '{SqlText(lymd)}'
AND jy_dc <> '1' "

        ' A positive jyAuto narrows the result to that single line.
        If jyAuto > 0 Then
            sql &= $"
AND jy_auto = {jyAuto}"
        End If

        ' Without a code, lines are matched by name prefix, and an empty ysMyung becomes LIKE '%',
        ' which matches every name.
        If String.IsNullOrEmpty(ysCode) Then
            sql &= $" 
AND jy_myung LIKE '{SqlText(ysMyung)}%' "
        Else
            sql &= $" 
AND jy_yscode = '{SqlText(ysCode)}' "
        End If

        ' Each row is copied into a new jyRecord. The reader is disposed when the list is returned
        ' from inside the Using block.
        Using reader = MyReader(myCon, sql, _dbName)

            Dim jyRecords As New List(Of clsCalculateStructure.jyRecord)

            While reader.Read

                Dim jyRecord As New clsCalculateStructure.jyRecord
                jyRecord.SetFieldsFromStruct(reader)
                jyRecords.Add(jyRecord)

            End While

            Return jyRecords

        End Using
    End Function

    Friend Function FindByAuto(jytbl As String, auto As Long) As JinryoOrder
        Dim sql As String =
$"
SELECT * FROM {jytbl}
  WHERE jy_auto = @Jyauto "

        Return DpQueryFirst(Of JinryoOrder)(myCon, sql, New With {.Jyauto = auto}, _dbName)

    End Function

    ''' <summary>
    ''' True when any live order line of chart (weibgu) from symd to eymd, in the month tables of unit
    ''' saup's order database, is reported to the narcotics system (jy_etc18 '1', 마약류통합관리).
    ''' Months without a table are skipped.
    ''' </summary>
    Public Shared Function IsNimsReportCompletedTerm(saup As String, symd As String, eymd As String, chart As String, weibgu As String) As Boolean
        Dim startDate As Date = getDate(symd, Nothing)
        Dim endDate As Date = getDate(eymd, Nothing)
        ' Either date being unparsable gives False. The search stops at the first month whose
        ' count is above zero. Appending "" turns Nothing arguments into empty strings.
        If startDate = Nothing OrElse endDate = Nothing Then Return False
        Dim dbName As String = WSREC.JinryoDir & saup

        For Each d As Date In DateUtils.LoopMonthRange(startDate, endDate)
            Dim jyTbl As String = $"jy{d:yyyyMM}"
            If Not modCommon.TableExists(dbName, jyTbl) Then Continue For

            Dim sql As String =
$"SELECT COUNT(*) FROM {jyTbl}
WHERE jy_saup = @Saup
AND jy_weibgu = @Weibgu
AND jy_chart = @Chart
AND jy_ymd >= @Symd
AND jy_ymd <= @Eymd
AND jy_etc18 = '1'
AND jy_dc <> '1' "
            If DpQueryFirst(Of Long)(myCon, sql, New With {.Saup = saup & "", .Weibgu = weibgu & "", .Chart = chart & "", .Symd = symd & "", .Eymd = eymd & ""}, dbName) > 0 Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' True when order jyAuto of ymd in unit saup has been reported to the narcotics system (NIMS):
    ''' jy_etc18 '1' in the unit's order month table. A month without a table has no report.
    ''' </summary>
    Friend Shared Function IsNimsReportCompleted(saup As String, ymd As String, jyAuto As Long) As Boolean
        Dim db As String = WSREC.JinryoDir & saup
        ' The table comes from the first six characters of ymd, so "20240315" reads jy202403.
        Dim jyTbl As String = $"jy{Strings.Left(ymd, 6)}"
        If Not modCommon.TableExists(db, jyTbl) Then Return False

        Dim sql As String =
$"SELECT COUNT(*) FROM {jyTbl}
  WHERE jy_auto = @Jyauto
  AND jy_etc18 = '1' "

        Return DpQueryFirst(Of Long)(myCon, sql, New With {.Jyauto = jyAuto}, db) > 0
    End Function
End Class
