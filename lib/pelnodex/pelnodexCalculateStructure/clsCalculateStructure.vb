' The maker's order records, written from how calbeLor uses them.
Namespace pelnodexCalculateStructure

    Public Class clsCalculateStructure

        ''' <summary>One stay (it row): admission date, discharge date and time (hhmm).</summary>
        Public Structure itRecord
            Dim Chart As String
            Dim Ibymd As String
            Dim Teymd As String
            Dim TeTime As String
        End Structure

        ''' <summary>One visit (jr row).</summary>
        Public Structure jrRecord
            Dim Auto As Long
            Dim Saup As String
            Dim Weibgu As String
            Dim Chart As String
            Dim Yuhyung As String
            Dim Jinchal As String
            Dim Ymd As String
            Dim Suname As String
            Dim Sex As String
            Dim Age As Integer
            Dim birthDay As String
            Dim Chojae As String
            ''' <summary>jr_etc1: 진료구분 code.</summary>
            Dim Etc1 As String
            ''' <summary>jr_etc13: "1" when benefits are restricted (급여제한).</summary>
            Dim Etc13 As String
            ''' <summary>jr_etc15: "1" and the referral institution's dp code.</summary>
            Dim Etc15 As String
            ''' <summary>jr_pulv: "1" for a powdered-medicine prescription.</summary>
            Dim Pulv As String
            ''' <summary>jr_etc24: "1" when the dispensing fee is not charged.</summary>
            Dim jojeNotCalculate As String
            ''' <summary>jr_etc25: "1" when the infection-prevention fee is not charged.</summary>
            Dim notInfectSupervision As String
            ''' <summary>jr_dd: day of month of Ymd.</summary>
            Dim Dd As String
            Dim Yewe As String
            ''' <summary>jr_time: hhmm of the visit.</summary>
            Dim Time As String
            Dim Jy As String
            Dim Gongje As String
            Dim Gongsang As String
            Dim ChkTime As String
            Dim Jumin As String
            Dim SaupKiho As String
            Dim Jungno As String
            Dim Piboname As String
            Dim Jongbl As String
            Dim SisulKiho As String
            Dim Kwamok As String
            Dim Username As String
            Dim sjHuhyu As String
            Dim sjGubun As String
            Dim Stat As String
            Dim Simsa As String
            Dim Gongdong As String
            Dim DC As String
            Dim Np As String
            Dim Caltext As String
            Dim Vcode As String
            Dim disNumber As String
            Dim upCert As String
            Dim Etc2 As String, Etc3 As String, Etc4 As String, Etc5 As String, Etc6 As String, Etc7 As String
            Dim Etc8 As String, Etc9 As String, Etc10 As String, Etc11 As String, Etc12 As String, Etc14 As String
            ''' <summary>Amounts of the visit (jr_toyak .. jr_gigan, jr_techongto).</summary>
            Dim Toyak As Double, Chong As Double, Bon As Double, Chung As Double, Bigub As Double, Gyobu As Double
            Dim Chongto As Double, Gigan As Double, teChongto As Double
            ''' <summary>jr_birthday as the record keeps it (yyyyMMdd).</summary>
            Dim Jr11 As String
            ''' <summary>Admission date of the stay the visit belongs to.</summary>
            Dim Jr19 As String
            ''' <summary>Discharge date of that stay ("" while in hospital).</summary>
            Dim Jr20 As String
            Dim Ibymd As String
            ''' <summary>jr_docuser: the doctor who confirmed a verbal order; "" while unconfirmed.</summary>
            Dim docUser As String

            ''' <summary>A visit read from a jr row (jr_* columns); absent columns stay empty.</summary>
            Public Sub New(dr As DataRow)
                Dim col = Function(name As String) If(dr.Table.Columns.Contains(name), Trim(dr(name) & ""), "")
                Auto = CLng(Val(col("jr_auto")))
                Saup = col("jr_saup") : Weibgu = col("jr_weibgu") : Chart = col("jr_chart") : Yuhyung = col("jr_yuhyung")
                Jinchal = col("jr_jinchal") : Ymd = col("jr_ymd") : Suname = col("jr_suname") : Sex = col("jr_sex")
                Age = CInt(Val(col("jr_age"))) : birthDay = col("jr_birthday") : Chojae = col("jr_chojae")
                Etc1 = col("jr_etc1") : Etc13 = col("jr_etc13") : Etc15 = col("jr_etc15") : Pulv = col("jr_pulv")
                jojeNotCalculate = col("jr_etc24") : notInfectSupervision = col("jr_etc25") : docUser = col("jr_docuser")
            End Sub
        End Structure

        ''' <summary>One order line (jy row).</summary>
        Public Structure jyRecord
            Dim Auto As Long
            Dim jrAuto As Long
            Dim Jinchal As String
            Dim Ymd As String
            Dim Dup As Integer
            Dim ysCode As String
            Dim Myung As String
            Dim Gu As String
            Dim weCode As String
            Dim Ilto As Double
            Dim Haesu As Integer
            Dim Chongto As Integer
            Dim hToyak As String
            Dim Yongbup As String
            Dim Chamgo As String
            Dim userName As String
            Dim hCode As String
            Dim mCode As String
            Dim bCode As String
            Dim jCode As String
            Dim Bilto As Double
            Dim notPulv As String
            Dim Etc18 As String
            Dim Etc24 As String
            Dim Etc26 As String
            Dim Giwang As String
            Dim Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Dd As String
            Dim oAuto As Long, mcAuto As Long
            Dim Danga As Double, Jumsu As Double, Kumak As Double, Gyobu As Double
            Dim rIlto As Double, mIlto As Double, lIlto As Double, dIlto As Double
            Dim Simya As String, Extendcode As String, Gumsaymd As String, Changeymd As String, gsChk As String
            Dim dpGubun As String, dpCode As String, SutakKiho As String, Send As String, Bs As String, ybChasu As String
            Dim Etc1 As String, Etc2 As String, Etc3 As String, Etc4 As String, Etc5 As String, Etc6 As String, Etc7 As String, Etc8 As String
            Dim Etc9 As String, Etc10 As String, Etc11 As String, Etc12 As String, Etc13 As String, Etc14 As String, Etc15 As String
            ''' <summary>jy_etc fields kept by the order screens: Jy9 repeat flag, Jy10 tab-separated per-day flags, ...</summary>
            Dim Jy6 As String, Jy7 As String, Jy8 As String, Jy9 As String, Jy10 As String, Jy14 As String, Jy15 As String
            Dim TewonYak As String, DC As String
            ''' <summary>The day the order was given and its total days then.</summary>
            Dim OrderDay As String, OrderChongto As Integer
            Dim orderNumber As String
            Dim docUser As String, docDate As String, inCert As String, docCert As String

            ''' <summary>Empties the record: every text field "" and every number 0.</summary>
            Public Sub Initialize()
                Auto = 0 : jrAuto = 0 : oAuto = 0 : mcAuto = 0 : Dup = 0 : Ilto = 0 : Haesu = 0 : Chongto = 0 : Bilto = 0 : OrderChongto = 0
                Danga = 0 : Jumsu = 0 : Kumak = 0 : Gyobu = 0 : rIlto = 0 : mIlto = 0 : lIlto = 0 : dIlto = 0
                Jinchal = "" : Ymd = "" : ysCode = "" : Myung = "" : Gu = "" : weCode = "" : hToyak = "" : Yongbup = "" : Chamgo = ""
                userName = "" : hCode = "" : mCode = "" : bCode = "" : jCode = "" : notPulv = "" : Etc18 = "" : Etc24 = "" : Etc26 = ""
                Giwang = "" : Saup = "" : Weibgu = "" : Chart = "" : Yuhyung = "" : Dd = "" : Simya = "" : Extendcode = "" : Gumsaymd = ""
                Changeymd = "" : gsChk = "" : dpGubun = "" : dpCode = "" : SutakKiho = "" : Send = "" : Bs = "" : ybChasu = "" : Etc1 = ""
                Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : Etc6 = "" : Etc7 = "" : Etc8 = "" : Etc9 = "" : Etc10 = "" : Etc11 = "" : Etc12 = ""
                Etc13 = "" : Etc14 = "" : Etc15 = "" : Jy6 = "" : Jy7 = "" : Jy8 = "" : Jy9 = "" : Jy10 = "" : Jy14 = "" : Jy15 = "" : TewonYak = ""
                DC = "" : OrderDay = "" : orderNumber = "" : docUser = "" : docDate = "" : inCert = "" : docCert = ""
                Basis = "" : seCode = "" : Chim = "" : Hyul1 = "" : Hyul2 = "" : Hyul3 = ""
            End Sub

            ''' <summary>jy_basis, jy_secode, jy_chim, jy_hyul1-3: the 한방 prescription kind, its code, the acupuncture kind and points.</summary>
            Dim Basis As String
            Dim seCode As String
            Dim Chim As String
            Dim Hyul1 As String
            Dim Hyul2 As String
            Dim Hyul3 As String

            ''' <summary>An order line read from a row's jy_ columns; absent columns stay empty.</summary>
            Public Sub New(dr As DataRow)
                Dim col = Function(name As String) If(dr.Table.Columns.Contains(name), Trim(dr(name) & ""), "")
                Auto = CLng(Val(col("jy_auto"))) : jrAuto = CLng(Val(col("jy_jrauto"))) : Jinchal = col("jy_jinchal") : Ymd = col("jy_ymd")
                Dup = CInt(Val(col("jy_dup"))) : ysCode = col("jy_yscode") : Myung = col("jy_myung") : Gu = col("jy_gu") : weCode = col("jy_wecode")
                Ilto = Val(col("jy_ilto")) : Haesu = CInt(Val(col("jy_haesu"))) : Chongto = CInt(Val(col("jy_chongto"))) : hToyak = col("jy_htoyak")
                Yongbup = col("jy_yongbup") : Chamgo = col("jy_chamgo") : userName = col("jy_username") : hCode = col("jy_hcode") : mCode = col("jy_mcode")
                bCode = col("jy_bcode") : jCode = col("jy_jcode") : Bilto = Val(col("jy_bilto")) : notPulv = col("jy_notpulv") : Etc18 = col("jy_etc18")
                Etc24 = col("jy_etc24") : Etc26 = col("jy_etc26") : Giwang = col("jy_giwang") : Basis = col("jy_basis") : seCode = col("jy_secode")
                Chim = col("jy_chim") : Hyul1 = col("jy_hyul1") : Hyul2 = col("jy_hyul2") : Hyul3 = col("jy_hyul3") : Etc2 = col("jy_etc2")
            End Sub
            ''' <summary>The kind of line shown with the order (증상 for a line without a code).</summary>
            Dim Jy1 As String
            ''' <summary>The acting times of the order's daily slots ("0800,1300,1800"), from jy_etc24.</summary>
            Dim ActingTime As String

            ''' <summary>Fills the fields from the reader's jy_ columns of the current row; NULL leaves a field as it is.</summary>
            Public Sub SetFieldsFromStruct(r As IDataRecord)
                For i As Integer = 0 To r.FieldCount - 1
                    Dim v As Object = r.GetValue(i)
                    If IsDBNull(v) Then Continue For
                    Select Case LCase(r.GetName(i))
                        Case "jy_auto" : Auto = v
                        Case "jy_jrauto" : jrAuto = v
                        Case "jy_jinchal" : Jinchal = v
                        Case "jy_ymd" : Ymd = v
                        Case "jy_dup" : Dup = v
                        Case "jy_yscode" : ysCode = v
                        Case "jy_myung" : Myung = v
                        Case "jy_gu" : Gu = v
                        Case "jy_wecode" : weCode = v
                        Case "jy_ilto" : Ilto = v
                        Case "jy_haesu" : Haesu = v
                        Case "jy_chongto" : Chongto = v
                        Case "jy_htoyak" : hToyak = v
                        Case "jy_yongbup" : Yongbup = v
                        Case "jy_chamgo" : Chamgo = v
                        Case "jy_username" : userName = v
                        Case "jy_hcode" : hCode = v
                        Case "jy_mcode" : mCode = v
                        Case "jy_bcode" : bCode = v
                        Case "jy_jcode" : jCode = v
                        Case "jy_bilto" : Bilto = v
                        Case "jy_notpulv" : notPulv = v
                        Case "jy_etc18" : Etc18 = v
                        Case "jy_etc24" : Etc24 = v
                        Case "jy_etc26" : Etc26 = v
                        Case "jy_giwang" : Giwang = v
                        Case "jy_saup" : Saup = v
                    End Select
                Next
            End Sub
        End Structure

        ''' <summary>One patient (wj row) with the insurance (bh row) in force on the visit date.</summary>
        Public Structure wjtRecord
            Dim Chart As String, Suname As String, Jumin As String, Gonjeno As String, Chamgo As String, Yuhyung As String
            Dim SaupKiho As String, Saupmyung As String, Tel As String, Post As String, Bunji As String, Fymd As String, Lymd As String
            Dim Jinchal As String, Xray As String, IbDc As String, WeDc As String, Mansung As String, Kwamok As String, Chymd As String
            Dim Kwange As String, Piboname As String, Pibojumin As String, Jungno As String, Jongbl As String, Upchemyung As String
            Dim Sagoymd As String, Sungkiho As String, Okymd As String, BirthDay As String, SisulKiho As String
            ''' <summary>Further wj items: Wj3 wj_etc1, Wj4 wj_hptel, Wj9-Wj11 wj_etc3/6/7, Wj12-Wj13 wj_etc8, Wj14 wj_hanbang, Wj15 wj_juso, Wj25 wj_etc11.</summary>
            Dim Wj3 As String, Wj4 As String, Wj9 As String, Wj10 As String, Wj11 As String, Wj12 As String, Wj13 As String
            Dim Wj14 As String, Wj15 As String, Wj25 As String
        End Structure

        ''' <summary>One stay of an inpatient (it row): admission and discharge dates and the room.</summary>
        Public Structure ittRecord
            Dim Ibymd As String
            Dim Teymd As String
            ''' <summary>Room code: 3-character ward, 4-character room, 2-character bed.</summary>
            Dim Bscode As String
        End Structure

        ''' <summary>The institution's basics (kb row) in force on a date: its number, name and kind.</summary>
        Public Structure kibonRecord
            Dim Saup As String
            Dim Ymd As String
            ''' <summary>요양기관기호.</summary>
            Dim Kiho As String
            Dim Myung As String
            ''' <summary>종별 (kind of institution).</summary>
            Dim Jongbl As String
        End Structure

        ''' <summary>A drug or fee code (yj row) as an order line takes it.</summary>
        Public Structure wysRecord
            Dim Code As String
            Dim Myung As String
            Dim hCode As String
            Dim mCode As String
            Dim Yakgu As String
        End Structure

        ''' <summary>A line of the order history (dd row).</summary>
        Public Structure ddRecord
            Dim Chart As String
            Dim Ymd As String
            Dim Code As String
            Dim Myung As String
        End Structure

        ''' <summary>One daily acting slot of an order: its time and its state (Chk "1" acted, "2" skipped, else open).</summary>
        Public Structure TimeStampRecord
            Dim tTime As String
            Dim Chk As String
        End Structure

    End Class

End Namespace
