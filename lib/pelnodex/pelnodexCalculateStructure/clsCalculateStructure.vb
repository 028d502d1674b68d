' The maker's order records, written from how calbeLor uses them.
Namespace pelnodexCalculateStructure

    Public Class clsCalculateStructure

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

            ''' <summary>A visit read from a jr row (jr_* columns); absent columns stay empty.</summary>
            Public Sub New(dr As DataRow)
                Dim col = Function(name As String) If(dr.Table.Columns.Contains(name), Trim(dr(name) & ""), "")
                Auto = CLng(Val(col("jr_auto")))
                Saup = col("jr_saup") : Weibgu = col("jr_weibgu") : Chart = col("jr_chart") : Yuhyung = col("jr_yuhyung")
                Jinchal = col("jr_jinchal") : Ymd = col("jr_ymd") : Suname = col("jr_suname") : Sex = col("jr_sex")
                Age = CInt(Val(col("jr_age"))) : birthDay = col("jr_birthday") : Chojae = col("jr_chojae")
                Etc1 = col("jr_etc1") : Etc13 = col("jr_etc13") : Etc15 = col("jr_etc15") : Pulv = col("jr_pulv")
                jojeNotCalculate = col("jr_etc24") : notInfectSupervision = col("jr_etc25")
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
            Dim Saup As String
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

        ''' <summary>One daily acting slot of an order: its time and its state (Chk "1" acted, "2" skipped, else open).</summary>
        Public Structure TimeStampRecord
            Dim tTime As String
            Dim Chk As String
        End Structure

    End Class

End Namespace
