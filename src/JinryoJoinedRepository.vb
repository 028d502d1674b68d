' Builds one SQL text that joins a receipt table to its order table for a single unit and date,
' then maps each row into a JinryoWardRecordModel through a three-way split. Optional arguments
' append filters to the WHERE text. String values go through SqlText, while table names and
' stationSql are inserted as they stand. The final DpQuery argument names jy_chart and lastday,
' which in the select list are where the order columns and the computed columns begin.
Imports MySql.Data.MySqlClient
Imports pelnodexModels.Jinryo
Imports pelnodexModCommon

Public Class JinryoJoinedRepository
    Public Shared Function GetJinryoWardRecords(dbName As String, jrTbl As String, jyTbl As String, saup As String, ymd As String, jinchal As String, showOnlyDC As Boolean, sChart As String,
                                                exceptSelf As Boolean, exceptJisi As Boolean, dpCodeArr() As String, hCodeArr() As String, pulv As String, stationSql As String) As IEnumerable(Of JinryoWardRecordModel)
        Dim sqlFrom As String =
$"
SELECT jr_saup, jr_yuhyung, jr_ymd, jr_suname, jr_sex, jr_birthday, jy_chart, jy_yuhyung, jy_jinchal, jy_dup, jy_yscode,
       jy_myung, jy_ilto, jy_haesu, jy_chongto, jy_gu, jy_yongbup, jy_chamgo, jy_orderday, jy_dpgubun, jy_dpcode, jy_hcode,
       jy_mcode, jy_kumak, jy_etc2, jy_etc25, jy_bilto, jy_gschk, jy_ordernumber,
       DATE_ADD(STR_TO_DATE(jy_orderday, '%Y%m%d'), INTERVAL (jy_orderchongto - 1) DAY) lastday,
       (SELECT bsh_bscode 
        FROM {WSREC.DBDir}.bsh 
        WHERE bsh_chart = jr_chart AND bsh_ymd <= jr_ymd 
        ORDER BY bsh_ymd DESC 
        LIMIT 1) bscode
FROM {jrTbl}
INNER JOIN {jyTbl} 
    ON jr_auto = jy_jrauto
WHERE jr_saup = '{SqlText(saup)}'
  AND jr_ymd = '{SqlText(ymd)}'"

        Dim sqlWhere As String = $""

        If Not String.IsNullOrEmpty(jinchal) Then
            sqlWhere &= $" AND jr_jinchal = '{SqlText(jinchal)}'"
        End If

        ' jr_weibgu '1' is always required. showOnlyDC switches the order filter between
        ' discontinued lines only and non-discontinued lines only.
        sqlWhere &= $" AND jr_weibgu = '1'
             AND jy_dc {If(showOnlyDC, "= '1'", "<> '1'")}"

        If Not String.IsNullOrEmpty(sChart) Then
            sqlWhere &= $" AND jr_chart = '{SqlText(sChart)}'"
        End If

        If Not showOnlyDC Then
            sqlWhere &= " AND jr_dc <> '1'"
        End If

        If exceptSelf Then
            sqlWhere &= " AND jy_gu <> '8'"
        End If

        If exceptJisi Then
            sqlWhere &= " AND jy_yscode <> ''"
        End If

        ' Codes are escaped and joined with "','", so {"A","B"} becomes IN ('A','B'). An empty
        ' array becomes IN (''), which matches only empty codes.
        If dpCodeArr IsNot Nothing Then
            Dim quoted As String = String.Join("','", dpCodeArr.Select(Function(code) SqlText(code)))
            sqlWhere &= $" AND jy_dpgubun = '04'
                 AND jy_dpcode IN ('{quoted}')"
        End If

        If hCodeArr IsNot Nothing Then
            Dim quoted As String = String.Join("','", hCodeArr.Select(Function(code) SqlText(code)))
            sqlWhere &= $" AND jy_hcode IN ('{quoted}')"
        End If

        If Not String.IsNullOrEmpty(pulv) Then
            sqlWhere &= " AND jr_pulv = '1' AND jy_notpulv <> '1'"
        End If

        ' HAVING is used because bscode is a select alias. stationSql must already be a comma list
        ' of quoted values.
        If Not String.IsNullOrEmpty(stationSql) Then
            sqlWhere &= $" HAVING LEFT(bscode, 3) IN ({stationSql})"
        End If

        DapperMapper.SetTypeMap(New Type() {GetType(JinryoWardRecordOtherData)})

        Return DpQuery(
            Of JinryoReceipt, JinryoOrder, JinryoWardRecordOtherData, JinryoWardRecordModel
        )(
             myCon, sqlFrom & sqlWhere,
             Function(jr, jy, other) New JinryoWardRecordModel(jr, jy, other),
             Nothing,
             dbName,
             "jy_chart, lastday")
    End Function

    ''' <summary>
    ''' Returns "" for Nothing. Otherwise it escapes the value so it can sit inside single quotes in
    ''' the SQL text.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

End Class
