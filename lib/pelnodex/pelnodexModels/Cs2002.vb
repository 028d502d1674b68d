' The maker's data models, written from how calbeLor uses them: one property per column it reads.
Imports System.ComponentModel.DataAnnotations.Schema

Namespace pelnodexModels.Cs2002

    ''' <summary>
    ''' Each property carries a Column attribute that names the table column it maps to, so a
    ''' property can be renamed without touching the mapping, but the attribute text must match the
    ''' column exactly; every field here is String, so Index compares as text, where "10" sorts
    ''' before "9".
    ''' </summary>
    Public Class BatchCode
        <Column("bc_gubun")> Public Property Gubun As String
        <Column("bc_index")> Public Property Index As String
        <Column("bc_yscode")> Public Property YsCode As String
        <Column("bc_ysmyung")> Public Property YsMyung As String
        ''' <summary>
        ''' bc_myung is a separate column from bc_ysmyung, and the two properties are never filled
        ''' from each other.
        ''' </summary>
        <Column("bc_myung")> Public Property Myung As String
        <Column("bc_etc1")> Public Property Etc1 As String
        <Column("bc_etc2")> Public Property Etc2 As String
        <Column("bc_etc3")> Public Property Etc3 As String
    End Class

    ''' <summary>A department or outside institution (dp row); dp_gubun 04 are the referral institutions.</summary>
    Public Class Dp
        ''' <summary>
        ''' Only the name and 요양기관기호 columns are mapped, so dp_gubun never reaches this object and
        ''' the referral institutions (04) have to be picked in the query; a non-empty 요양기관기호 is
        ''' what dangaCalculate needs, with dpGubun "04", to rate a line as sent out.
        ''' </summary>
        <Column("dp_myung")> Public Property Myung As String
        <Column("dp_yoyangkiho")> Public Property Yoyangkiho As String
    End Class

    ''' <summary>A row of the general code list (baselist): code and name within a group (bl_gubun).</summary>
    Public Class Baselist
        ''' <summary>
        ''' There is no property for bl_gubun, so the group is fixed by the query; baseCodeMake, for
        ''' one, reads bl_myung of group '기본코드' by bl_code.
        ''' </summary>
        <Column("bl_code")> Public Property Code As String
        <Column("bl_myung")> Public Property Myung As String
    End Class

    Public Class SelfMedicineHistory
        <Column("smh_ordernumber")> Public Property OrderNumber As String
        ''' <summary>
        ''' Symd and Eymd are held as text, so range checks on them are string comparisons, which
        ''' order correctly only while both sides share one fixed-width digit format, as
        ''' monthTermSeek's comparisons also need.
        ''' </summary>
        <Column("smh_symd")> Public Property Symd As String
        <Column("smh_eymd")> Public Property Eymd As String
        <Column("smh_chart")> Public Property Chart As String
        <Column("smh_yoyangkiho")> Public Property Yoyangkiho As String
        <Column("smh_hospitalname")> Public Property HospitalName As String
        <Column("smh_bigo")> Public Property Bigo As String
        <Column("smh_user")> Public Property User As String
    End Class

    Public Class OrderDetail
        <Column("dd_saup")> Public Property Saup As String
        <Column("dd_weibgu")> Public Property Weibgu As String
        <Column("dd_chart")> Public Property Chart As String
        <Column("dd_yuhyung")> Public Property Yuhyung As String
        <Column("dd_jinchal")> Public Property Jinchal As String
        <Column("dd_chojae")> Public Property Chojae As String
        <Column("dd_ymd")> Public Property Ymd As String
        ''' <summary>
        ''' Dup maps to an Integer, so dd_dup has to hold whole numbers within Integer range; Seq,
        ''' by contrast, is text and sorts as text.
        ''' </summary>
        <Column("dd_dup")> Public Property Dup As Integer
        <Column("dd_seq")> Public Property Seq As String
        <Column("dd_gubun")> Public Property Gubun As String
        <Column("dd_code")> Public Property Code As String
        <Column("dd_myung")> Public Property Myung As String
        <Column("dd_ilto")> Public Property Ilto As String
        <Column("dd_haesu")> Public Property Haesu As String
        <Column("dd_chongto")> Public Property Chongto As String
        <Column("dd_yongbup")> Public Property Yongbup As String
        <Column("dd_chamgo")> Public Property Chamgo As String
        <Column("dd_hcode")> Public Property Hcode As String
        <Column("dd_mcode")> Public Property Mcode As String
        <Column("dd_username")> Public Property Username As String
    End Class

    Public Class Ns
        ''' <summary>
        ''' Auto is Long and is the only numeric field here; the shift, the texts and the dc flag
        ''' all stay as strings.
        ''' </summary>
        <Column("ns_auto")> Public Property Auto As Long
        <Column("ns_saup")> Public Property Saup As String
        <Column("ns_chart")> Public Property Chart As String
        <Column("ns_ymd")> Public Property Ymd As String
        <Column("ns_ibymd")> Public Property Ibymd As String
        <Column("ns_time")> Public Property Time As String
        <Column("ns_shift")> Public Property Shift As String
        <Column("ns_jinchal")> Public Property Jinchal As String
        <Column("ns_bscode")> Public Property Bscode As String
        <Column("ns_neyong1")> Public Property Neyong1 As String
        <Column("ns_neyong2")> Public Property Neyong2 As String
        <Column("ns_nurse")> Public Property Nurse As String
        <Column("ns_username")> Public Property Username As String
        <Column("ns_etc4")> Public Property Etc4 As String
        <Column("ns_etc5")> Public Property Etc5 As String
        <Column("ns_dc")> Public Property Dc As String
    End Class

    Public Class Wj
        <Column("wj_auto")> Public Property Auto As Long
        <Column("wj_chart")> Public Property Chart As String
        <Column("wj_suname")> Public Property Suname As String
        ''' <summary>
        ''' Sex and Birthday are stored columns read as they stand, not worked out from Jumin; by
        ''' comparison, birthDaySeek and sexSeek on a resident number whose 7th digit is 3 give a
        ''' birthday prefixed "20" and sex "1".
        ''' </summary>
        <Column("wj_sex")> Public Property Sex As String
        <Column("wj_birthday")> Public Property Birthday As String
        <Column("wj_jumin")> Public Property Jumin As String
        <Column("wj_jinchal")> Public Property Jinchal As String
        <Column("wj_kwamok")> Public Property Kwamok As String
    End Class

    ''' <summary>A code group (mc row); mc_hmcode 97 groups are the PRN order sets of a doctor room (mc_jinchal).</summary>
    Public Class Mc
        <Column("mc_code")> Public Property Code As String
        <Column("mc_myung")> Public Property Myung As String
    End Class

    ''' <summary>A line of a code group (mce row): a code, or with an empty code an instruction written in the note.</summary>
    Public Class Mce
        <Column("mce_code")> Public Property Code As String
        <Column("mce_yscode")> Public Property Yscode As String
        ''' <summary>
        ''' Dup is Integer, like Dup on JinryoOrder, so the lines of a group order numerically
        ''' rather than as text.
        ''' </summary>
        <Column("mce_dup")> Public Property Dup As Integer
        <Column("mce_chamgo")> Public Property Chamgo As String
    End Class

    ''' <summary>A drug or fee code with its price (yj row).</summary>
    Public Class Yj
        <Column("jk_kormyung")> Public Property Kormyung As String
    End Class

End Namespace
