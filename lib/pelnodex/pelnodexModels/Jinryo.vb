' The maker's data models, written from how calbeLor uses them: one property per column it reads.
Imports System.ComponentModel.DataAnnotations.Schema

Namespace pelnodexModels.Jinryo

    Public Class JinryoReceipt
        ''' <summary>
        ''' jr_auto is the key that order lines point back to: JyMax and CalTextUpdate find a
        ''' visit's lines with jy_jrauto = jr_auto, which JinryoOrder holds as Jrauto, and
        ''' jrAutoSeek hands the same number back as a Double.
        ''' </summary>
        <Column("jr_auto")> Public Property Auto As Long
        <Column("jr_saup")> Public Property Saup As String
        <Column("jr_weibgu")> Public Property Weibgu As String
        <Column("jr_chart")> Public Property Chart As String
        <Column("jr_yuhyung")> Public Property Yuhyung As String
        <Column("jr_jinchal")> Public Property Jinchal As String
        <Column("jr_ymd")> Public Property Ymd As String
        <Column("jr_suname")> Public Property Suname As String
        <Column("jr_sex")> Public Property Sex As String
        <Column("jr_birthday")> Public Property Birthday As String
    End Class

    ''' <summary>
    ''' syTableInsert copies Jrauto, Auto, Saup, Chart, Ymd, Yscode, Myung, Ilto, Haesu, Chongto,
    ''' Yongbup and Chamgo into the sign log by these property names, so renaming one means changing
    ''' it there too.
    ''' </summary>
    Public Class JinryoOrder
        <Column("jy_auto")> Public Property Auto As Long
        <Column("jy_jrauto")> Public Property Jrauto As Long
        <Column("jy_saup")> Public Property Saup As String
        <Column("jy_weibgu")> Public Property Weibgu As String
        <Column("jy_chart")> Public Property Chart As String
        <Column("jy_yuhyung")> Public Property Yuhyung As String
        <Column("jy_jinchal")> Public Property Jinchal As String
        ''' <summary>
        ''' The first six characters of Ymd choose the month table: jyReduceInsert reads jy followed
        ''' by yyyyMM, and JiwonExist reads ch or hch with the same suffix.
        ''' </summary>
        <Column("jy_ymd")> Public Property Ymd As String
        <Column("jy_dup")> Public Property Dup As Integer
        <Column("jy_yscode")> Public Property Yscode As String
        <Column("jy_myung")> Public Property Myung As String
        ''' <summary>
        ''' Ilto is Double, so a fractional daily amount fits, while Haesu and Chongto hold only
        ''' whole numbers.
        ''' </summary>
        <Column("jy_ilto")> Public Property Ilto As Double
        <Column("jy_haesu")> Public Property Haesu As Integer
        <Column("jy_chongto")> Public Property Chongto As Integer
        <Column("jy_gu")> Public Property Gu As String
        <Column("jy_yongbup")> Public Property Yongbup As String
        <Column("jy_chamgo")> Public Property Chamgo As String
        <Column("jy_orderday")> Public Property Orderday As String
        ''' <summary>
        ''' For a surcharged line, dangaCalculate treats a dpGubun of "04" with a non-empty 요양기관기호
        ''' as sent out and adds base114 instead of base251; base114 of 10 on a 1000 won price gives
        ''' 1100.
        ''' </summary>
        <Column("jy_dpgubun")> Public Property Dpgubun As String
        <Column("jy_dpcode")> Public Property Dpcode As String
        <Column("jy_hcode")> Public Property Hcode As String
        <Column("jy_mcode")> Public Property Mcode As String
        <Column("jy_kumak")> Public Property Kumak As Double
        <Column("jy_etc2")> Public Property Etc2 As String
        <Column("jy_etc3")> Public Property Etc3 As String
        <Column("jy_etc22")> Public Property Etc22 As String
        <Column("jy_etc25")> Public Property Etc25 As String
        <Column("jy_bilto")> Public Property Bilto As Double
        <Column("jy_gschk")> Public Property Gschk As String
        <Column("jy_ordernumber")> Public Property Ordernumber As String
    End Class

End Namespace
