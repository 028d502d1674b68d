' Opens the program's order-related forms for a caller, with each public method opening one form.
' A typical method checks the user's permission through authReadFromID, or closes an instance of
' the same form already found in OpenForms by name. It then copies its arguments onto a new form's
' properties, runs that form's setup routine and shows it, either modelessly with Show or modally
' with ShowDialog. Several methods first fill the shared certR record and call ComNameSeek. The
' private Set_Saup picks a business number from "01" to "04" when the caller's value is outside
' that range.
Imports MySql.Data.MySqlClient
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModels
Imports pelnodexControls
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modSpread
Imports pelnodexRefInterface.RefCode
Imports pelnodexModComRecord.ModComReCord

''' <summary>
''' Holds no state of its own; the methods work only through the new form's properties and shared
''' records such as certR, WSREC and WKSREC.
''' </summary>
Public Class clsDaysOrder
    Public Sub orderDayList(ByVal tCon As MySqlConnection, ByVal sRec As SuRec, ByVal KSRec() As KwaSuRec, ByVal tJinchal As String, _
                            Optional ByVal tUser As userRecord = Nothing, Optional ByVal tappPath As String = "", _
                            Optional ByVal tHanbang As Boolean = False, Optional ByVal callProgram As String = "")
        ' The form opens only when authReadFromID grants the user this permission name; otherwise
        ' the method does nothing.
        If authReadFromID(tUser, "오더일자별리스트", True) = True Then
            ' A new form is built only when FormActing returns False for this form name, so no
            ' second copy is created through this path.
            If FormActing("frmOrderDayList", True) = False Then
                Dim frmC1 As New frmOrderDayList
                frmC1.PJINCHAL = tJinchal
                frmC1.Hanbang = tHanbang
                frmC1.mUsrR = tUser
                frmC1.firstSetting()
                frmC1.Show()
            End If
        End If

    End Sub

    Public Sub orderMonthList(ByVal Saup As String, ByVal tJinchal As String, _
                            Optional ByVal tUser As userRecord = Nothing, _
                            Optional ByVal tHanbang As Boolean = False, Optional ByVal callProgram As String = "")

        ' OpenForms is indexed by the form's Name, so an open instance is found and closed before
        ' a fresh one is built with the new arguments.
        Dim tsfrmOrderMonthList As Form = System.Windows.Forms.Application.OpenForms("frmOrderMonthList")
        If Not tsfrmOrderMonthList Is Nothing Then '이폼이 열려 있으면.
            tsfrmOrderMonthList.Close() '기존꺼 닫고 새로 연다.
        End If

        ' The Saup argument is replaced by what Set_Saup returns for Nothing, so the business
        ' number always comes from the WKSREC scan, or falls back to "01".
        Saup = Set_Saup(Nothing, tHanbang)

        Dim frmc1 As New frmOrderMonthList(Saup)
        frmc1.PJINCHAL = tJinchal
        frmc1.mUsrR = tUser
        frmc1.Environment_Setting()
        frmc1.Show()
    End Sub
    Public Sub daysWardRecord(ByVal tCon As MySqlConnection, ByVal sRec As SuRec, ByVal KSRec() As KwaSuRec, ByVal tJinchal As String, _
                            Optional ByVal tUser As userRecord = Nothing, Optional ByVal tappPath As String = "", _
                            Optional ByVal tHanbang As Boolean = False, Optional ByVal callProgram As String = "")
        ' Closing and then disposing the old instance frees it before the new form is shown.
        Dim tsfrmDaysWardRecord As Form = System.Windows.Forms.Application.OpenForms("frmDaysWardRecord")
        If Not tsfrmDaysWardRecord Is Nothing Then '이폼이 열려 있으면.
            tsfrmDaysWardRecord.Close()
            tsfrmDaysWardRecord.Dispose()
        End If
        With New frmDaysWardRecord
            .PJINCHAL = tJinchal
            .HANBANG = tHanbang
            .mUsrR = tUser
            .Environment_Setting()
            ' The trimmed department code "11" preselects the user's own Jinchal value in the ward
            ' combo; any other department starts on the first entry.
            If Trim(tUser.Bu) = "11" Then
                .com_bydong.SelectedValue = tUser.Jinchal
            Else
                .com_bydong.SelectedIndex = 0
            End If

            .Show()
        End With

    End Sub
    Public Sub BatchOrder(ByVal tSaup As String, ByVal tHanbang As Boolean, Optional ByVal tUser As userRecord = Nothing, Optional ByVal tappPath As String = "", _
                                 Optional ByVal tEMRSIGN As Integer = 0, Optional ByVal tEMRSignAuto As String = "", Optional ByVal tEMRDocSignAuto As String = "", _
                                 Optional ByVal tEMRSignFile As String = "", _
                                 Optional ByVal certID As String = "", Optional ByVal certPass As String = "", _
                                 Optional ByVal certDN As String = "", Optional ByVal certIndex As Integer = 0, _
                                 Optional ByVal certYes As Boolean = False, Optional ByVal tPJinchal As String = "", Optional certLib As Object = Nothing, _
                                 Optional ByVal Dong As String = "", Optional tWeibgu As String = "1", Optional CalYmd As String = "")
        ' Permission is checked before an open instance is closed, so a denied user leaves any
        ' existing batch-order form untouched.
        If authReadFromID(tUser, "처방일괄입력", True) = True Then
            Dim tsForm As Form = System.Windows.Forms.Application.OpenForms("frmBatchOrder")

            If Not tsForm Is Nothing Then '이폼이 열려 있으면.
                tsForm.Close()
                tsForm.Dispose()
            End If

            With New frmBatchOrder
                .Weibgu = tWeibgu
                .mUsrR = tUser
                ' Set_Saup keeps tSaup when its numeric value is 1 to 4; otherwise it chooses one
                ' from WKSREC according to tHanbang.
                .Saup = Set_Saup(tSaup, tHanbang)
                .HANBANG = tHanbang
                .EMRSIGN = tEMRSIGN
                .EMRSignAuto = tEMRSignAuto
                .EMRDocSignAuto = tEMRDocSignAuto
                .EMRSignFile = tEMRSignFile
                .PJINCHAL = tPJinchal
                ' EMRJINSU is set only when the shared setup flag is "Y" in any letter case;
                ' otherwise the form keeps its own default.
                If UCase(WSREC.Setup204) = "Y" Then .EMRJINSU = 1
                .CalYmd = CalYmd
                ' All properties are assigned before Environment_Setting runs, since the form's
                ' setup reads them.
                .Environment_Setting()
                .Show()
            End With
        End If
    End Sub

    Public Sub BatchVerbalOrder(ByVal tCon As MySqlConnection, ByVal sRec As SuRec, ByVal KSRec() As KwaSuRec, ByVal tJinchal As String, _
                             Optional ByVal tusR As userRecord = Nothing, Optional ByVal tappPath As String = "", Optional ByVal tEMRSIGN As Integer = 0, _
                            Optional ByVal tEMRSignAuto As String = "", Optional ByVal tEMRSignFile As String = "", _
                            Optional ByVal certID As String = "", Optional ByVal certPass As String = "", _
                            Optional ByVal certDN As String = "", Optional ByVal certIndex As Integer = 0, _
                            Optional ByVal certYes As Boolean = False, Optional certLib As Object = Nothing, Optional ByVal Hanbang As Boolean = False)

        If authReadFromID(tusR, "버발오더일괄확인", True) = True Then
            With New frmBatchVerbal
                ' The certificate arguments are written into the shared certR record rather than
                ' onto the form, and ComNameSeek runs right after they are stored.
                With certR
                    .certID = certID
                    .certPass = certPass
                    .certDN = certDN
                    .certIndex = certIndex
                    .certYes = certYes
                    .certLib = certLib
                End With
                ComNameSeek()

                .PJINCHAL = tJinchal
                .EMRSIGN = tEMRSIGN
                .EMRSignAuto = tEMRSignAuto
                .EMRSignFile = tEMRSignFile

                .mUsrR = tusR
                .Hanbang = Hanbang
                .firstSetting()
                .Show()
            End With
        End If

    End Sub
    Public Sub codeList(ByVal tCon As MySqlConnection, ByVal sRec As SuRec, ByVal KSRec() As KwaSuRec, ByVal twjR As jrRecord, _
                        ByVal tysCode As String, ByVal tysMyung As String, ByVal tjyIndex As String, _
                        Optional ByVal tbsCode As String = "", Optional ByVal tappPath As String = "", _
                        Optional JINSU As Boolean = False, Optional EMRJINSU As Integer = 0, _
                        Optional ByVal tUser As userRecord = Nothing, Optional ByVal tEMRSIGN As Integer = 0, _
                        Optional ByVal tEMRSignAuto As String = "", Optional ByVal tEMRSignFile As String = "", _
                        Optional ByVal certID As String = "", Optional ByVal certPass As String = "", _
                        Optional ByVal certDN As String = "", Optional ByVal certIndex As Integer = 0, _
                        Optional ByVal certYes As Boolean = False, Optional ByVal callProgram As String = "", _
                        Optional ByVal tHanBang As Boolean = False, Optional ByVal ActCheck As Boolean = False, Optional ByVal PrescriptionDataMoved As Boolean = False)
        Dim tsfrmCodeList As Form = System.Windows.Forms.Application.OpenForms("frmCodeList")

        If Not tsfrmCodeList Is Nothing Then '이폼이 열려 있으면.
            tsfrmCodeList.Close()
        End If


        Dim frmC1 As New frmCodeList
        ' certR is reset and then refilled from the certificate arguments, so values from an
        ' earlier call are not kept; certLib is not set on this path.
        certR = Nothing
        certR.certID = certID
        certR.certPass = certPass
        certR.certDN = certDN
        certR.certIndex = certIndex
        certR.certYes = certYes

        Call ComNameSeek()

        With frmC1
            .ActCheck = ActCheck '검진항목 사용 설정 체킹(Y)
            .PrescriptionDataMoved = PrescriptionDataMoved
            .CurrentUser = tUser
            .EMRSIGN = tEMRSIGN
            .EMRSIGNAUTO = tEMRSignAuto
            .EMRSIGNFILE = tEMRSignFile
            .ysCode = tysCode
            .ysMyung = tysMyung
            .bsCode = tbsCode
            .EMRJINSU = EMRJINSU
            .JINSU = JINSU
            .Hanbang = tHanBang
            ' The database name joins a prefix with the business number; for example, tHanBang
            ' False and Saup "01" give "jinryo01", while True gives "han01".
            .JinDB = IIf(tHanBang, "han", "jinryo") & twjR.Saup
            ' The history table name is looked up from the chart number and the tHanBang flag
            ' before codeList loads data.
            .ddTable = HistoryTableNameSeek(twjR.Chart, tHanBang)
            ' The dialog is shown modally, and only when the form's codeList load of twjR returns
            ' True; a False result means nothing is displayed.
            If .codeList(twjR) = True Then
                .ShowDialog()
            End If
        End With

    End Sub

    Public Sub codeHistory(ByVal tCon As MySqlConnection, ByVal sRec As SuRec, ByVal KSRec() As KwaSuRec, ByVal twjr As jrRecord, _
                           ByVal ysCode As String, ByVal ysMyung As String, _
                           Optional ByVal tappPath As String = "", Optional ByVal tUser As userRecord = Nothing, _
                           Optional ByVal callProgram As String = "", Optional ByVal tHanBang As Boolean = False)


        ' The open form is cast straight to frmCodeHistory, so the same variable can be closed and
        ' then reused for the new instance.
        Dim tfrm As frmCodeHistory = System.Windows.Forms.Application.OpenForms("frmCodeHistory")

        If Not tfrm Is Nothing Then '이폼이 열려 있으면.
            tfrm.Close()
        End If

        tfrm = New frmCodeHistory
        tfrm.mUsrR = tUser
        tfrm.JR = twjr
        tfrm.HanBang = tHanBang
        ' The code and name boxes are filled directly on the form before Show, so it opens with
        ' this item already entered.
        tfrm.txt_Code.Text = ysCode
        tfrm.txt_CodeName.Text = ysMyung
        tfrm.Show()
    End Sub
    Public Sub selfMedicineAdd(ByVal tCon As MySqlConnection, ByVal sRec As SuRec, ByVal KSRec() As KwaSuRec, _
                               ByVal jrAuto As Double, ByVal Saup As String, ByVal Weibgu As String, _
                               ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String, _
                               ByVal Ibymd As String, ByVal Teymd As String, _
                               Optional ByVal tUser As userRecord = Nothing, Optional ByVal tappPath As String = "", _
                               Optional ByVal tEMRSIGN As Integer = 0, Optional ByVal tEMRSignAuto As String = "", Optional ByVal tEMRDocSignAuto As String = "", Optional ByVal tEMRSignFile As String = "", _
                               Optional ByVal certID As String = "", Optional ByVal certPass As String = "", _
                                Optional ByVal certDN As String = "", Optional ByVal certIndex As Integer = 0, _
                                Optional ByVal certYes As Boolean = False, Optional certLib As Object = Nothing, Optional ByVal callProgram As String = "", Optional PJinchal As String = "")
        Call ComNameSeek()
        With New frmSelfMedicine
            ' The new form is created before the old one is closed; only the instance found by
            ' name in OpenForms is closed.
            If FormActing("frmSelfMedicine") = True Then
                System.Windows.Forms.Application.OpenForms("frmSelfMedicine").Close()
            End If

            .EMRSIGN = tEMRSIGN
            .EMRSignAuto = tEMRSignAuto
            .EMRDocSignAuto = tEMRDocSignAuto
            .EMRSignFile = tEMRSignFile
            .PJINCHAL = PJinchal
            .CurrentUser = tUser
            ' firstSetting receives the patient and admission values, and ShowDialog runs only
            ' when it returns True, which blocks the caller until the form closes.
            If .firstSetting(jrAuto, Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, Ibymd, Teymd) = True Then
                .ShowDialog()
            End If
        End With
    End Sub

    Public Sub batchCertList(ByVal tJinchal As String, Optional ByVal tusrR As userRecord = Nothing, _
                             Optional ByVal tHanbang As Boolean = False, Optional ByVal callProgram As String = "")
        With New frmEMRCertList

            If FormActing("frmEMRCertList") = True Then
                System.Windows.Forms.Application.OpenForms("frmEMRCertList").Close()
            End If

            Call ComNameSeek()

            ' The form's certRecordClear empties certR first, so certificate fields from another
            ' user are not carried into this list.
            .certRecordClear(certR)

            ' Certificate values come from the user record itself, not from separate arguments as
            ' in the other methods.
            With certR
                .certID = tusrR.certID
                .certPass = tusrR.certPass
                .certDN = tusrR.certDN
                .certIndex = tusrR.certIndex
                .certYes = tusrR.certYes
                .certLib = tusrR.certLib
            End With

            .mUsrR = tusrR
            .PJINCHAL = tJinchal
            .HANBANG = tHanbang
            If .firstSetting() = True Then
                .Show()
            End If
        End With
    End Sub

    Public Sub SpecificPrescription(ByVal tusrR As userRecord, Optional ByVal Ymd As String = "", Optional ByVal Hanbang As Boolean = False _
                                    , Optional ByVal Chart As String = "", Optional ByVal Weibgu As String = "1", Optional ByVal IbYmd As String = "", Optional ByVal Suname As String = "")

        Dim tsfrmSpecificPrescription As Form = System.Windows.Forms.Application.OpenForms("frmSpecificPrescription")

        If Not tsfrmSpecificPrescription Is Nothing Then '이폼이 열려 있으면.
            tsfrmSpecificPrescription.Close()
        End If

        ' TableCreate is called for the "usersetting" table before the form's FirstSetting runs.
        TableCreate(myCon, "", WSREC.DBDir, "usersetting")
        With New frmSpecificPrescription
            ' The outpatient/inpatient option is checked only when Weibgu is "2"; the default "1"
            ' leaves it unchecked.
            .optWe.Checked = IIf(Weibgu = "2", True, False)
            .mUsrR = tusrR
            .FirstSetting(Ymd, Hanbang)

            ' Patient data is loaded only when a chart number is given; an empty Chart leaves only
            ' the FirstSetting defaults.
            If Chart <> "" Then
                .JinryoSetting(Chart, Suname, IbYmd, True)

            End If


        End With

    End Sub

    Public Sub batchBase(ByVal batchGubun As String, ByVal UsrR As userRecord, Optional ByVal tappPath As String = "", Optional ByVal callProgram As String = "")

        Dim tsfrmBatchBase As Form = System.Windows.Forms.Application.OpenForms("frmBatchBase")

        If Not tsfrmBatchBase Is Nothing Then '이폼이 열려 있으면.
            tsfrmBatchBase.Close()
        End If

        ' With no calling program name the form opens without a permission check; otherwise
        ' callProgram itself is the permission name checked.
        If callProgram = "" Then
            ' Both branches call TableCreate for "batchcode" before the modal form opens.
            TableCreate(myCon, "", WSREC.DBDir, "batchcode")
            Dim frm As New frmBatchBase_New
            With frm
                .mUsrR = UsrR
                .bcGubun = batchGubun

                .ShowDialog()
            End With
        Else
            If authReadFromID(UsrR, callProgram, True) = True Then
                TableCreate(myCon, "", WSREC.DBDir, "batchcode")
                Dim frm As New frmBatchBase_New
                With frm
                    .mUsrR = UsrR
                    .bcGubun = batchGubun

                    .ShowDialog()
                End With

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens a modal settings dialog and returns the code it leaves in rtysCode once the user
    ''' closes it.
    ''' </summary>
    Public Function MakeCode_SelfMed(ByVal tUsrR As userRecord, ByVal yCode As String, ByVal Myung As String, ByVal Ymd As String, ByVal Toyeo As String) As String
        Dim frm As New frmSelfMedSetting
        frm.mUsrR = tUsrR
        frm.Toyeo = Toyeo
        frm.chkInsulin.Checked = False
        ' Toyeo is assigned before this check, and the insulin box is visible only when Toyeo
        ' equals "주사"; it always starts unchecked.
        frm.chkInsulin.Visible = IIf(frm.Toyeo = "주사", True, False)
        frm.txtycode.Text = yCode
        frm.txtMyung.Text = Myung
        ' Make_ysCode runs after Toyeo and the item code and name are set, so the suggested code
        ' uses those values.
        frm.txtysCode.Text = frm.Make_ysCode()
        ' An eight-digit yyyymmdd value gets dashes inserted as yyyy-mm-dd; empty or non-numeric
        ' input becomes 0 and formats as "0000-00-00", which IsDate rejects, so the current date
        ' is used.
        Dim tYmd As String = Format(Val(Ymd), "0000-00-00")
        If IsDate(tYmd) Then
            frm.dtiYmd.Value = CDate(tYmd)
        Else
            frm.dtiYmd.Value = DateTime.Now
        End If
        frm.ShowDialog()
        ' This is read after ShowDialog returns, so it holds whatever the dialog set while open.
        Return frm.rtysCode
    End Function

    ''' <summary>
    ''' The constructor takes all values, and the modal dialog blocks the caller until it is closed.
    ''' </summary>
    Public Sub JrBatchLoad(ByVal Hanbang As Boolean, Optional ByVal Chart As String = Nothing, Optional ByVal defaultWeibgu As String = "1")
        Dim frm As New frmJrBatch(Hanbang, Chart, defaultWeibgu)
        frm.ShowDialog()
    End Sub

    Public Sub certVerification(ByVal tChart As String, ByVal tYmd As String, Optional ByVal tusrR As userRecord = Nothing)
        With New frmEMRCertVerification

            ' Any existing verification form is closed before ComNameSeek and setup, and the new
            ' one is shown only when firstSetting returns True.
            If FormActing("frmEMRCertVerification") = True Then
                System.Windows.Forms.Application.OpenForms("frmEMRCertVerification").Close()
            End If

            Call ComNameSeek()

            .mUsrR = tusrR
            .Chart = tChart
            .Ymd = tYmd
            If .firstSetting() = True Then
                .Show()
            End If
        End With
    End Sub

    ''' <summary>
    ''' hanbang is an Integer here, with -1 as its default, and is passed unchanged to the form's
    ''' constructor together with the user record.
    ''' </summary>
    Public Sub JaboSanjaeLoad(ByVal mUsrR As userRecord, Optional ByVal hanbang As Integer = -1)
        Dim tsForm As Form = System.Windows.Forms.Application.OpenForms("frm자보산재환자리스트")
        If Not tsForm Is Nothing Then
            tsForm.Close()
            tsForm.Dispose()
        End If
        With New frm자보산재환자리스트(mUsrR, hanbang)
            .Show()
        End With
    End Sub

    Public Sub dischargeOrderArrange(ByVal Chart As String, ByVal Ibymd As String, ByVal tusrR As userRecord, Optional ByVal temrSignAuto As Double = 0)
        ' Any exception raised while building, setting up or showing the dialog is caught, so it
        ' does not reach the caller.
        Try
            With New frmDischargeOrderArrange
                .musrR = tusrR
                .EMRSignAuto = temrSignAuto
                If .firstSetting(Chart, Ibymd) = True Then
                    .ShowDialog()
                End If
            End With
        Catch ex As Exception
            ' The stack trace is shown to the user in a message box with a single confirm button.
            MyMsg(ex.StackTrace, "확인", "", "", 1, "가나 시스템 (주)")
        End Try

    End Sub

    '처방사업자설정
    Private Function Set_Saup(ByVal tSaup As String, ByVal tHanbang As Boolean)
        ' A business number counts as valid only when its numeric value is 1 to 4; for example
        ' "03" is kept, while "", "0" or "07" trigger the scan.
        If Val(tSaup) < 1 Or Val(tSaup) > 4 Then
            For xK As Integer = 1 To 4
                If tHanbang = True Then
                    '한방이면
                    '버튼에 불이 들어와 있으면 그 해당 사업자로 ....
                    If WKSREC(xK).kSetup11 = "Y" Then
                        ' For the herbal flag, the first business from 1 to 4 whose kSetup11 is
                        ' "Y" wins, formatted with two digits, so 2 becomes "02".
                        tSaup = Format(xK, "00")
                        Exit For
                    End If
                Else
                    '양방이면
                    '버튼에 불이 켜져있지 않은 사업자로 
                    If WKSREC(xK).kSetup11 <> "Y" Then
                        ' Otherwise the first business whose kSetup11 is not "Y" is chosen
                        ' instead.
                        tSaup = Format(xK, "00")
                        Exit For
                    End If
                End If

            Next xK

            ' When no business matches, for example herbal mode with no kSetup11 set to "Y", tSaup
            ' is still out of range and falls back to "01".
            If Val(tSaup) < 1 Or Val(tSaup) > 4 Then
                tSaup = "01"
            End If
        End If

        ' The result is a two-digit string when the scan ran, or the caller's valid value
        ' unchanged.
        Return tSaup
    End Function

End Class
