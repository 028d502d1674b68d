Imports pelnodexModels.Cs2002
Imports pelnodexCalculateStructure

Public Class BatchBaseRepositoryTests

    <Fact>
    Public Sub SavedCodeIsFoundByGroupIndexAndCode()
        ' Clears group T1 first so the Single asserts below see only the code saved now.
        Db.Exec("DELETE FROM cs2002.batchcode WHERE bc_gubun = 'T1'")
        Assert.True(BatchBaseRepository.Save(New BatchCode With {.Gubun = "T1", .Index = "045", .YsCode = "TST001", .YsMyung = "테스트약", .Myung = "묶음"}))

        Assert.Equal("TST001", Assert.Single(BatchBaseRepository.FindBybcGubun("T1")).YsCode)
        Assert.Equal("045", Assert.Single(BatchBaseRepository.FindList("TST001", "T1", "", "045")).Index)
        ' Index 046 finds nothing, so FindList filters on the index and not only on code and
        ' group.
        Assert.Empty(BatchBaseRepository.FindList("TST001", "T1", "", "046"))
        Assert.Equal("테스트약", BatchBaseRepository.FindByYscode("TST001").YsMyung)
        ' A Tag of B045 must find the codes stored under index 045, the saved one among them.
        Assert.Contains(DirectCast(BatchBaseRepository.Find(New With {.Tag = "B045"}), IEnumerable(Of BatchCode)), Function(b) b.YsCode = "TST001")
    End Sub

End Class

Public Class JinryoJoinedRepositoryTests

    ''' <summary>
    ''' Writes one jr visit and links each order line to it through LAST_INSERT_ID as jy_jrauto.
    ''' Each line is dup|code|dc, named as its code plus 명, ordered on the visit day with a total of
    ''' 3.
    ''' </summary>
    Private Shared Sub AddVisit(chart As String, name As String, ymd As String, lines As String())
        Db.Exec($"INSERT INTO jinryo01.jr209901 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_suname, jr_sex, jr_birthday)
                  VALUES ('01', '1', '{chart}', '1', '01', '{ymd}', '{name}', 'M', '19800101')")
        Dim jrAuto = Db.Scalar("SELECT LAST_INSERT_ID()")
        For Each line In lines
            Dim p = line.Split("|"c)
            Db.Exec($"INSERT INTO jinryo01.jy209901 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_orderday, jy_orderchongto, jy_dc)
                      VALUES ({jrAuto}, '01', '1', '{chart}', '1', '01', '{ymd}', {p(0)}, '{p(1)}', '{p(1)}명', '{ymd}', 3, '{p(2)}')")
        Next
    End Sub

    Private Shared Sub Prepare()
        ' The year tables are copied from the jr and jy templates and emptied; bsh gives W0001
        ' ward code 1010101 and W0002 ward code 2020202.
        Db.Exec("CREATE TABLE IF NOT EXISTS jinryo01.jr209901 LIKE jinryo01.jr; CREATE TABLE IF NOT EXISTS jinryo01.jy209901 LIKE jinryo01.jy;
                 DELETE FROM jinryo01.jr209901; DELETE FROM jinryo01.jy209901;
                 REPLACE INTO cs2002.bsh (bsh_chart, bsh_ymd, bsh_bscode) VALUES ('W0001', '20990101', '1010101'), ('W0002', '20990101', '2020202')")
        AddVisit("W0001", "김가", "20990110", {"1|A1|0", "2|A2|1"})
        AddVisit("W0002", "이나", "20990110", {"1|B1|0"})
    End Sub

    Private Shared Function Read(showOnlyDC As Boolean, Optional stationSql As String = "") As List(Of JinryoWardRecordModel)
        ' Every call reads the same unit and day, so only showOnlyDC and stationSql vary between
        ' tests.
        Return JinryoJoinedRepository.GetJinryoWardRecords("jinryo01", "jr209901", "jy209901", "01", "20990110", "", showOnlyDC, "",
                                                            False, False, Nothing, Nothing, "", stationSql).ToList()
    End Function

    <Fact>
    Public Sub ReturnsEveryPatientsOrdersOfTheDayWithWardAndLastDay()
        Prepare()
        Dim rows = Read(False).OrderBy(Function(r) r.Jy.Yscode).ToList()

        ' A2 has jy_dc 1 and is left out when showOnlyDC is False, leaving one line per patient.
        Assert.Equal({"A1", "B1"}, rows.Select(Function(r) r.Jy.Yscode))
        Assert.Equal({"김가", "이나"}, rows.Select(Function(r) r.Jr.Suname))
        Assert.Equal("1010101", rows(0).Other.BsCode)
        ' Lastday counts the total of 3 from the order day itself, so it falls two days later.
        Assert.Equal(New Date(2099, 1, 12), rows(0).Other.Lastday)
        Dim record = rows(0).ToDataRecord("20990110")
        ' The age counted from jr_birthday to the given day is 119.
        Assert.Equal("119", record.Age)
    End Sub

    <Fact>
    Public Sub DcOnlyAndWardFiltersNarrowTheRows()
        Prepare()
        Assert.Equal("A2", Assert.Single(Read(True)).Jy.Yscode)
        ' With a stationSql of '202', only W0002 remains, the patient whose ward code is 2020202.
        Assert.Equal("B1", Assert.Single(Read(False, "'202'")).Jy.Yscode)
    End Sub

End Class

Public Class JyRepositoryTests

    Private Shared Sub Prepare()
        ' The middle month's table is created and left empty, so the searches must step over a
        ' month with no rows.
        For Each m In {"209812", "209901", "209902"}
            Db.Exec($"CREATE TABLE IF NOT EXISTS jinryo01.jy{m} LIKE jinryo01.jy; DELETE FROM jinryo01.jy{m}")
        Next
        For Each row In {"209812|20981230|Y1|아스피린", "209812|20981231|Y1|아스피린", "209812|20981231|Y2|아세트", "209902|20990203|Y1|아스피린"}
            Dim p = row.Split("|"c)
            Db.Exec($"INSERT INTO jinryo01.jy{p(0)} (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_yscode, jy_myung, jy_ordernumber, jy_ilto, jy_haesu)
                      VALUES ('01', '1', 'J0001', '1', '01', '{p(1)}', '{p(2)}', '{p(3)}', 'ON1', 1.5, 3)")
        Next
    End Sub

    ''' <summary>
    ''' Matches Prepare's rows on chart J0001, code Y1 and order number ON1.
    ''' </summary>
    Private Shared ReadOnly Record As New DataRecord With {.saup = "01", .Chart = "J0001", .yuhyung = "1", .Jinchal = "01", .ysCode = "Y1", .orderNumber = "ON1"}

    <Fact>
    Public Sub FindsLastOrderDayAcrossMonthTablesAndTheNextOrderDay()
        Prepare()
        Dim repository As New JyRepository("jinryo01")

        ' The range covers the December table and the empty January one; the last Y1 day is the
        ' later December row.
        Assert.Equal("20981231", repository.GetLastYmdOfOrder(New Date(2098, 12, 1), New Date(2099, 1, 20), Record))
        Assert.Equal("20990203", repository.GetYmdOfNextOrder("20990125", Record))
        ' Starting from the day of the last order returns Nothing, so only later days count.
        Assert.Null(repository.GetYmdOfNextOrder("20990203", Record))
    End Sub

    <Fact>
    Public Sub ListsOrderLinesByCodeOrByNamePrefix()
        Prepare()
        Dim jr As New clsCalculateStructure.jrRecord With {.Saup = "01", .Weibgu = "1", .Chart = "J0001", .Yuhyung = "1", .Jinchal = "01"}
        Dim repository As New JyRepository("jinryo01")

        Dim byCode = repository.GetAllCodeList("jy209812", jr, "20981201", "20981231", "Y1", "")
        Assert.Equal({"20981230", "20981231"}, byCode.Select(Function(j) j.Ymd).OrderBy(Function(y) y))
        ' Ilto keeps its decimal value of 1.5.
        Assert.Equal(1.5, byCode(0).Ilto)
        ' An empty code with the name prefix 아세 matches only 아세트, not 아스피린.
        Assert.Equal("Y2", Assert.Single(repository.GetAllCodeList("jy209812", jr, "20981201", "20981231", "", "아세")).ysCode)
    End Sub

End Class
