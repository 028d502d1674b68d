' Prepares the form for one patient visit. firstSetting checks the visit through wjRead, fills the
' shared JinryoRecord from its arguments and PatientRecord, shows key fields in the controls, and
' loads codes and history. FormLoadChk controls the date picker. While it is False, picker changes
' are ignored, so firstSetting can set the picker without re-entering itself. After Load, a date
' change reruns firstSetting with the new date, and a rejected date is reverted.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComRecord.modComRecord
Imports pelnodexModComSpread.modComSpread
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports pelnodexControls
Imports pelnodexVarSetup.clsVarSetup

Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Stays False until the form's Load event fires.
    ''' </summary>
    Dim FormLoadChk As Boolean = False
    Dim PageN As Integer = 0

    ReadOnly Property DBName As String
        Get
            ' Uses MisDir when HANBANG is True and JinryoDir otherwise; IIf evaluates both and
            ' returns Object, converted to String.
            DBName = IIf(HANBANG, WSREC.MisDir, WSREC.JinryoDir)
        End Get
    End Property
    Public PJINCHAL As String = ""
    Public HANBANG As Boolean = False

    Public EMRSIGN As Integer = 0
    Public EMRSignAuto As String = ""
    Public EMRDocSignAuto As String = ""
    Public EMRSignFile As String = ""
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤 초기화 코드를 추가하세요.
        LoadLayout(Me, LAYOUT_KEY)

        SpreadSetCursor(Me)
        TxtSelectALL(txtChongto, txtCode, txtCodeName)
        Comboset_YakgaSearch()
        Comboset_Hospital()
    End Sub
    Public Function firstSetting(ByVal jrAuto As Double, ByVal Saup As String, ByVal Weibgu As String,
                                 ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String,
                                 ByVal Ymd As String, ByVal Ibymd As String, ByVal Teymd As String) As Boolean

        ' A non-blank result stops setup: the message is shown without its first character, and
        ' False leaves JinryoRecord unchanged.
        Dim wjMsg As String = wjRead(Chart, Yuhyung, Ymd, "")
        If Trim(wjMsg) <> "" Then
          Msg(Mid(wjMsg, 2), MessageBoxButtons.OK, 1, "")
          Return False
        End If

        tab_Main.SelectedTabIndex = 0
        ' The passed Teymd is replaced by a value looked up from Chart and Ibymd before it is
        ' stored in Jr20.
        Teymd = tewonDateSeek(Chart, Ibymd)

        With JinryoRecord
            .Auto = jrAuto
            .Saup = Saup
            .Weibgu = Weibgu
            .Chart = Chart
            .Yuhyung = Yuhyung
            .Jinchal = Jinchal

            .Ymd = Ymd
            ' Takes characters 7–8, the day part of a yyyyMMdd string such as the one
            ' dtiYmd_ValueChanged supplies.
            .Dd = Mid(Ymd, 7, 2)
            .Chojae = "1"
            .Yewe = "*"
            .Time = Format(Date.Now, "HHmm")
            .Jy = "N"
            .Gongje = "0"
            .Gongsang = "0"
            .ChkTime = "0"

            .Suname = PatientRecord.Suname
            .Jumin = Trim(PatientRecord.Jumin)
            .Sex = sexSeek((.Jumin))
            ' Age is the first three characters of NaiGaesan's result, converted with Val.
            .Age = Val(Mid(NaiGaesan(.Ymd, PatientRecord.Jumin), 1, 3))
            .SaupKiho = PatientRecord.SaupKiho
            .Jungno = PatientRecord.Jungno
            .Piboname = PatientRecord.Piboname
            .Jongbl = PatientRecord.Jongbl
            ' The patient's Jongbl is kept only for Yuhyung "05"; any other type stores "0".
            If Trim(.Yuhyung) <> "05" Then
                .Jongbl = "0"
            End If
            .SisulKiho = PatientRecord.SisulKiho

            .Etc9 = .Jinchal

            Dim jinchalMyung As String = ""
            jinchalMyungSeek(.Jinchal, .Ymd, jinchalMyung, .Etc10, .Etc11)
            .Kwamok = jinchalMyung
            .Username = CurrentUser.ID
            .sjHuhyu = "0"
            .sjGubun = "0"
            .Stat = "0"
            .Simsa = "0"
            .Gongdong = "0"
            .Etc1 = "0"
            .Etc2 = "0"
            .Etc3 = "0"
            .Etc4 = "0"
            .DC = "0"
            .Np = "0"
            .Etc6 = "0"
            .Etc7 = "0"
            .Etc8 = "0"
            .Etc13 = "0"
            .Etc14 = "0"
            .Etc15 = "0"

            .Jr19 = Ibymd
            .Jr20 = Teymd
            .Jr11 = birthDaySeek(.Jumin)
        End With

        txtChart.Text = JinryoRecord.Chart
        txtSuname.Text = JinryoRecord.Suname
        txtIbymd.Text = Dtrim(JinryoRecord.Jr19)
        ' Before Load, the picker is set from Ymd. After Load, the picker is already the source of
        ' the date, so it is left alone.
        If FormLoadChk = False Then
          dtiYmd.Value = getDate(JinryoRecord.Ymd, Date.MinValue)
        End If

        ' Saving is disabled only when the feature is enabled, the user's Part is "8", and
        ' GetCheckMsg returns a message.
        If BaseListR.수납마감.사용 Then
            If CurrentUser.Part = "8" Then
                If PStatusData.GetCheckMsg(CurrentUser, JinryoRecord.Saup, JinryoRecord.Chart, "1", Ymd, JinryoRecord.ibymd) <> "" Then
                    cmdSave.Enabled = False
                End If
            End If
        End If

        codeListLoad("03", "", "")
        TableExist(myCon, "", WSREC.DBDir, "selfmedicinehistory", True)
        ' The first tab was already selected above, so a True result only re-selects it.
        If historyLoad("", False) = True Then tab_Main.SelectedTabIndex = 0
        Return True
    End Function

    Private Sub dtiYmd_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtiYmd.ValueChanged
        If FormLoadChk = False Then Return
        ' Reruns setup with jrAuto 0 and the current record's fields, changing only the date.
        If firstSetting(0, JinryoRecord.Saup, JinryoRecord.Weibgu, JinryoRecord.Chart, JinryoRecord.Yuhyung, JinryoRecord.Jinchal, dtiYmd.Value.ToString("yyyyMMdd"), JinryoRecord.Jr19, JinryoRecord.Jr20) = False Then
            ' The flag is cleared so that restoring the previous date does not trigger this
            ' handler again.
            FormLoadChk = False
            dtiYmd.Value = getDate(JinryoRecord.Ymd, Date.MinValue)
            FormLoadChk = True
        End If
    End Sub
    Private Sub frmSelfMedicine_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmSelfMedicine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' From here on, date picker changes reload the visit.
        FormLoadChk = True
    End Sub

End Class
