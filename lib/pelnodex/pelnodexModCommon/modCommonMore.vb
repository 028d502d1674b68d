' More of the maker's shared helpers (names of codes, formats, wards, message pumping), written from how calbeLor calls them.
Namespace pelnodexModCommon

    Partial Public Module modCommon

        Private _lastDoEvents As Date = Date.MinValue

        ''' <summary>Lets the screen handle its messages, at most once every ms milliseconds, so a long loop stays responsive without slowing down.</summary>
        Public Sub DoEvents(Optional ms As Integer = 0)
            If (Date.Now - _lastDoEvents).TotalMilliseconds < ms Then Exit Sub
            Application.DoEvents()
            _lastDoEvents = Date.Now
        End Sub

        ''' <summary>Same as DllReflection: creates class cls of dll in the program's folder.</summary>
        Public Function DllRef(dll As String, cls As String) As Object
            Return DllReflection(dll, cls)
        End Function

        ''' <summary>The digits of value laid into mask ("0000-00-00" gives 2026-12-01); "" for empty text.</summary>
        Public Function sFormat(value As Object, mask As String) As String
            Dim s As String = Trim(value & "")
            If s = "" Then Return ""
            If IsNumeric(s) Then Return Format(Val(s), mask)
            Return s
        End Function

        ''' <summary>A time hhmm or hhmmss as "hh:mm"; other text comes back as it is.</summary>
        Public Function Ttrim(hhmm As String) As String
            Dim s As String = Mtrim(hhmm)
            If s.Length < 4 Then Return Trim(hhmm & "")
            Return Mid(s, 1, 2) & ":" & Mid(s, 3, 2)
        End Function

        ''' <summary>The wards of nursing station as a quoted list for SQL IN ( ) ("'101','102'"; "''" when it has none).</summary>
        Public Function stationSeek(station As Object) As String
            Dim wards = BsBaseData.GetWardsByStation(station)
            If wards.Count = 0 Then Return "''"
            Return QuotedList(wards)
        End Function

        ''' <summary>Name of a bsbase code of kind gubun ("1" stations: bsb_stationname); "" when not found.</summary>
        Public Function bsBaseNameSeek(gubun As String, code As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT bsb_stationname FROM bsbase WHERE bsb_index = @Gubun AND bsb_station = @Code", WSREC.DBDir,
                                                   New With {.Gubun = gubun & "", .Code = code & ""})
            Return If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)(0) & ""))
        End Function

        ''' <summary>Name of the doctor of room jinchal working on ymd (saup, when given, limits the unit); "" when none.</summary>
        Public Function jinchalMyungSeek(jinchal As String, ymd As String, saup As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT doctor_myung FROM doctor " & DoctorData.GetWhereSql_InDoctor(ymd, saup) &
                                                   " AND doctor_code = @Jinchal ORDER BY doctor_ymd DESC LIMIT 1", WSREC.DBDir, New With {.Jinchal = jinchal & ""})
            Return If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)(0) & ""))
        End Function

        ''' <summary>
        ''' Name of code in the code group gubun (baselist bl_gubun, e.g. "유형"); withCode puts the code
        ''' in front, notFound is given when there is no such code, hanbang reads the 한방 group (bl_gubun "h"+gubun).
        ''' </summary>
        Public Function CodeMyungSeek(gubun As String, code As String, withCode As Boolean, notFound As String, hanbang As Boolean) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT bl_myung FROM baselist WHERE bl_gubun = @Gubun AND bl_code = @Code", WSREC.DBDir,
                                                   New With {.Gubun = If(hanbang, "h", "") & gubun, .Code = code & ""})
            If dt.Rows.Count = 0 Then Return notFound
            Return If(withCode, code & " ", "") & Trim(dt.Rows(0)(0) & "")
        End Function

        ''' <summary>A typed code tidied for lookup: no spaces, upper case.</summary>
        Public Function NumFormat(text As String) As String
            Return UCase(Trim(text & "")).Replace(" ", "")
        End Function

        ''' <summary>
        ''' Makes a text box a chart picker: Enter or its search button (ButtonCustom2) looks the typed chart
        ''' (or name) up in wj and shows "chart name" with the chart in Tag (Tag "" and the box cleared when
        ''' nothing is found); clearing the text (or its custom button "ALL") clears Tag, meaning all charts.
        ''' </summary>
        Public Sub txtChartEvent_Setting(txt As DevComponents.DotNetBar.Controls.TextBoxX)
            txt.Tag = ""
            Dim lookup = Sub()
                             Dim key As String = Trim(txt.Text)
                             If key = "" Then txt.Tag = "" : Exit Sub
                             Dim dt As DataTable = My_SELECT(myCon, "SELECT wj_chart, wj_suname FROM wj WHERE wj_chart = @Key OR wj_suname = @Key ORDER BY wj_chart LIMIT 1", WSREC.DBDir, New With {.Key = key})
                             If dt.Rows.Count = 0 Then
                                 txt.Tag = "" : txt.Text = ""
                             Else
                                 txt.Tag = Trim(dt.Rows(0)("wj_chart") & "")
                                 txt.Text = txt.Tag & " " & Trim(dt.Rows(0)("wj_suname") & "")
                             End If
                         End Sub
            AddHandler txt.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then lookup()
            AddHandler txt.ButtonCustom2Click, Sub() lookup()
            AddHandler txt.TextChanged, Sub() If Trim(txt.Text) = "" Then txt.Tag = ""
            AddHandler txt.ButtonCustomClick, Sub() txt.Text = ""
        End Sub

    End Module

End Namespace
