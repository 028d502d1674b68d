' The maker's cached code lookups (fee codes, prices, doctors, wards, tables), written from how calbeLor calls them.
Namespace pelnodexModCommon

    ''' <summary>One fee code's kind (yakgu) and its no-points flags (etc4, notjumsu).</summary>
    Public Class YsModel
        Public code As String = ""
        Public yakgu As String = ""
        Public etc4 As String = ""
        Public notjumsu As String = ""
        ''' <summary>True when the row was found.</summary>
        Public hasData As Boolean
    End Class

    ''' <summary>Fee-code (ys/hys) rows of a set of codes, read once and looked up by code.</summary>
    Public Class YsData

        ''' <summary>The first fee-code row (ys, or hys when hanbang) matching whereSql ("AND ..."), with the columns asked for; hasData False when none.</summary>
        Public Shared Function GetModel(columns As String, whereSql As String, hanbang As Boolean) As YsModel
            Dim dt As DataTable = My_SELECT(myCon, "SELECT " & columns & " FROM " & If(hanbang, "hys", "ys") & " WHERE 1=1 " & whereSql & " LIMIT 1", WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return New YsModel
            Dim m As YsModel = FromRow(dt.Rows(0))
            m.hasData = True
            Return m
        End Function

        ''' <summary>The model of a ys row, from the columns the row has.</summary>
        Private Shared Function FromRow(dr As DataRow) As YsModel
            Dim m As New YsModel
            Dim cols As DataColumnCollection = dr.Table.Columns
            If cols.Contains("ys_code") Then m.code = Trim(dr("ys_code") & "")
            If cols.Contains("ys_yakgu") Then m.yakgu = Trim(dr("ys_yakgu") & "")
            If cols.Contains("ys_etc4") Then m.etc4 = Trim(dr("ys_etc4") & "")
            If cols.Contains("ys_notjumsu") Then m.notjumsu = Trim(dr("ys_notjumsu") & "")
            Return m
        End Function

        Public Class Find
            Private _columns As String = "ys_code, ys_yakgu, ys_etc4, ys_notjumsu"
            Private _codes As String() = {}
            Private _data As Dictionary(Of String, YsModel)

            ''' <summary>The columns to read (ys_code first).</summary>
            Public Sub SetFromQuery(columns As String)
                _columns = columns
                _data = Nothing
            End Sub

            Public Sub SetCodeArray(codes As String())
                _codes = codes
                _data = Nothing
            End Sub

            ''' <summary>Reads the codes once, from hys when hanbang, else from ys.</summary>
            Public Sub SetData(hanbang As Boolean)
                If _data IsNot Nothing Then Exit Sub
                _data = New Dictionary(Of String, YsModel)
                Dim list As String = QuotedList(_codes.Where(Function(c) c <> "").Distinct())
                If list = "" Then Exit Sub
                Dim dt As DataTable = My_SELECT(myCon, "SELECT " & _columns & " FROM " & If(hanbang, "hys", "ys") & " WHERE ys_code IN (" & list & ")", WSREC.DBDir)
                For Each dr As DataRow In dt.Rows
                    Dim m As YsModel = FromRow(dr)
                    _data(m.code) = m
                Next
            End Sub

            ''' <summary>The row of code; an empty model when it is not there.</summary>
            Public Function GetModel(code As String) As YsModel
                Dim m As YsModel = Nothing
                If _data IsNot Nothing AndAlso _data.TryGetValue(code & "", m) Then Return m
                Return New YsModel With {.code = code & ""}
            End Function
        End Class

    End Class

    ''' <summary>Price (jk/hjk) rows of a set of codes with their start dates, read once.</summary>
    Public Class JkData

        Public Class JkModel
            Public code As String = ""
            Public ymd As String = ""
            Public bodanga As String = "0"
            Public ildanga As String = "0"
            Public jbdanga As String = "0"
            Public bogasan As String = ""
            Public jbgasan As String = ""
            Public sjgasan As String = ""
        End Class

        Public Class Find
            Private _columns As String = "jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga, jk_bogasan, jk_jbgasan, jk_sjgasan"
            Private _codes As String() = {}
            Private _data As List(Of JkModel)

            Public Sub SetFromQuery(columns As String)
                _columns = columns
                _data = Nothing
            End Sub

            Public Sub SetCodeArray(codes As String())
                _codes = codes
                _data = Nothing
            End Sub

            ''' <summary>Reads every price row of the codes once, from hjk when hanbang, else from jk.</summary>
            Public Sub SetData(hanbang As Boolean)
                If _data IsNot Nothing Then Exit Sub
                _data = New List(Of JkModel)
                Dim list As String = QuotedList(_codes.Where(Function(c) c <> "").Distinct())
                If list = "" Then Exit Sub
                Dim dt As DataTable = My_SELECT(myCon, "SELECT " & _columns & " FROM " & If(hanbang, "hjk", "jk") & " WHERE jk_code IN (" & list & ") ORDER BY jk_code, jk_ymd DESC", WSREC.DBDir)
                Dim col = Function(dr As DataRow, name As String, def As String) If(dt.Columns.Contains(name), Trim(dr(name) & ""), def)
                For Each dr As DataRow In dt.Rows
                    _data.Add(New JkModel With {.code = col(dr, "jk_code", ""), .ymd = col(dr, "jk_ymd", ""), .bodanga = col(dr, "jk_bodanga", "0"),
                              .ildanga = col(dr, "jk_ildanga", "0"), .jbdanga = col(dr, "jk_jbdanga", "0"), .bogasan = col(dr, "jk_bogasan", ""),
                              .jbgasan = col(dr, "jk_jbgasan", ""), .sjgasan = col(dr, "jk_sjgasan", "")})
                Next
            End Sub

            ''' <summary>The price of code in force on ymd (latest jk_ymd on or before it); an empty model when none.</summary>
            Public Function GetModel(code As String, ymd As String) As JkModel
                If _data IsNot Nothing Then
                    Dim m = _data.FirstOrDefault(Function(x) x.code = (code & "") AndAlso String.CompareOrdinal(x.ymd, ymd & "") <= 0)
                    If m IsNot Nothing Then Return m
                End If
                Return New JkModel With {.code = code & ""}
            End Function
        End Class

    End Class

    ''' <summary>Doctors (doctor table): a cached finder by doctor room and date, and list queries.</summary>
    Public Class DoctorData

        Public Class DoctorModel
            Public code As String = ""
            Public myung As String = ""
            Public saup As String = ""
            Public kwamok As String = ""
            Public ymd As String = ""
            Public jungji As String = ""
            ''' <summary>The doctor's name (same as myung).</summary>
            Public ReadOnly Property name As String
                Get
                    Return myung
                End Get
            End Property
        End Class

        ''' <summary>Where clause of the doctors working on ymd; saup, when given, limits to that unit.</summary>
        Public Shared Function GetWhereSql_InDoctor(ymd As String, saup As String) As String
            Dim d As String = MySqlHelper.EscapeString(ymd & "")
            Dim sql As String = " WHERE doctor_ymd <= '" & d & "' AND (doctor_jungji = '' OR doctor_jungji >= '" & d & "') "
            If saup <> "" Then sql &= " AND doctor_saup = '" & MySqlHelper.EscapeString(saup) & "' "
            Return sql
        End Function

        ''' <summary>Doctor rows with the columns named (doctor_ prefix) and the where/group/order text after FROM doctor.</summary>
        Public Shared Function GetList(columns As String, whereSql As String) As List(Of DoctorModel)
            Dim dt As DataTable = My_SELECT(myCon, "SELECT " & columns & " FROM doctor " & whereSql, WSREC.DBDir)
            Dim list As New List(Of DoctorModel)
            For Each dr As DataRow In dt.Rows
                list.Add(ToModel(dt, dr))
            Next
            Return list
        End Function

        Private Shared Function ToModel(dt As DataTable, dr As DataRow) As DoctorModel
            Dim col = Function(name As String) If(dt.Columns.Contains(name), Trim(dr(name) & ""), "")
            Return New DoctorModel With {.code = col("doctor_code"), .myung = col("doctor_myung"), .saup = col("doctor_saup"),
                                         .kwamok = col("doctor_kwamok"), .ymd = col("doctor_ymd"), .jungji = col("doctor_jungji")}
        End Function

        ''' <summary>Every doctor row read once; GetDoctorModel picks the one of a room on a date.</summary>
        Public Class Find
            Implements IDisposable
            Private _list As List(Of DoctorModel)

            Public Sub SetData()
                _list = GetList("doctor_code, doctor_myung, doctor_saup, doctor_kwamok, doctor_ymd, doctor_jungji", " ORDER BY doctor_code, doctor_ymd DESC")
            End Sub

            ''' <summary>The doctor of room jinchal working on ymd (else the latest of that room); an empty model when none.</summary>
            Public Function GetDoctorModel(jinchal As String, ymd As String) As DoctorModel
                If _list Is Nothing Then SetData()
                Dim rows = _list.Where(Function(x) x.code = Trim(jinchal & "")).ToList()
                Dim m = rows.FirstOrDefault(Function(x) String.CompareOrdinal(x.ymd, ymd & "") <= 0 AndAlso (x.jungji = "" OrElse String.CompareOrdinal(x.jungji, ymd & "") >= 0))
                Return If(m, If(rows.FirstOrDefault(), New DoctorModel With {.code = jinchal & ""}))
            End Function

            Public Sub Dispose() Implements IDisposable.Dispose
                _list = Nothing
            End Sub
        End Class

    End Class

    ''' <summary>Whether tables exist, asked once per database and table.</summary>
    Public Class TableManagement
        Public Shared ReadOnly Property Instance As New TableManagement
        Private ReadOnly _known As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>True when table is in database db; a table found is remembered, a missing one is asked again.</summary>
        Public Function Exists(db As String, table As String) As Boolean
            Dim key As String = db & "." & table
            If _known.ContainsKey(key) Then Return True
            If Not TableExists(db, table) Then Return False
            _known(key) = True
            Return True
        End Function
    End Class

    ''' <summary>Inpatient (it/ich) code names.</summary>
    Public Class clsIt
        ''' <summary>Flat-rate (정액) kinds of ich.ch_etc4: code to name, from baselist bl_gubun '정액'.</summary>
        Public Shared Function GetDictOf정액() As Dictionary(Of String, String)
            Return BaseList("정액")
        End Function

        ''' <summary>Special-case (특정구분) kinds of ich.ch_etc9: code to name, from baselist bl_gubun '특정구분'.</summary>
        Public Shared Function GetDictOf특정구분() As Dictionary(Of String, String)
            Return BaseList("특정구분")
        End Function

        Private Shared Function BaseList(gubun As String) As Dictionary(Of String, String)
            Dim dic As New Dictionary(Of String, String)
            For Each dr As DataRow In My_SELECT(myCon, "SELECT bl_code, bl_myung FROM baselist WHERE bl_gubun = @Gubun ORDER BY bl_code", WSREC.DBDir, New With {.Gubun = gubun}).Rows
                dic(Trim(dr("bl_code") & "")) = Trim(dr("bl_myung") & "")
            Next
            Return dic
        End Function
    End Class

    ''' <summary>Wards and nursing stations (bsbase: bsb_index '1' stations, '2' wards with their station).</summary>
    Public Class BsBaseData
        ''' <summary>The ward codes (bsb_ward) of nursing station; empty when none is chosen.</summary>
        Public Shared Function GetWardsByStation(station As Object) As List(Of String)
            Dim list As New List(Of String)
            If Trim(station & "") = "" Then Return list
            For Each dr As DataRow In My_SELECT(myCon, "SELECT bsb_ward FROM bsbase WHERE bsb_index = '2' AND bsb_station = @Station ORDER BY bsb_ward", WSREC.DBDir, New With {.Station = station & ""}).Rows
                list.Add(Trim(dr("bsb_ward") & ""))
            Next
            Return list
        End Function
    End Class

    ''' <summary>Texts of the e-signature (EMR 인증) screens.</summary>
    Public Class EMR인증
        ''' <summary>The kind (구분) of an order line.</summary>
        Public Class JyGubun
            ''' <summary>
            ''' The kind of an order line as text: the stored kind jy_etc25 when it is set, else worked out
            ''' from its codes — no code gives "지시", 항 codes 01-02 "진찰", 03 "투약", 04 "주사",
            ''' 05 "마취", 06 "물리치료", 07 "정신요법", 08 "처치", 09 "수술", 10 "검사", 11-12 "영상",
            ''' 13 "혈액", 14 "식대", other codes "기타". gu, when given, overrides with its own text.
            ''' </summary>
            Public Shared Function GetText(gubun As String, gu As String, hCode As String, mCode As String, code As String) As String
                If Trim(gubun & "") <> "" Then Return Trim(gubun)
                If Trim(gu & "") <> "" Then Return Trim(gu)
                If Trim(code & "") = "" Then Return "지시"
                Select Case Left(Trim(hCode & "") & "00", 2)
                    Case "01", "02" : Return "진찰"
                    Case "03" : Return "투약"
                    Case "04" : Return "주사"
                    Case "05" : Return "마취"
                    Case "06" : Return "물리치료"
                    Case "07" : Return "정신요법"
                    Case "08" : Return "처치"
                    Case "09" : Return "수술"
                    Case "10" : Return "검사"
                    Case "11", "12" : Return "영상"
                    Case "13" : Return "혈액"
                    Case "14" : Return "식대"
                    Case Else : Return "기타"
                End Select
            End Function
        End Class
    End Class

End Namespace
