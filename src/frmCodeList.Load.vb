' Clears the sprList grid, reloads the branch lookup table, then walks the chosen date range one
' month at a time, passing each month's existing table to jyInserting with that month's clipped
' start and end days. Table-name prefixes depend on the Hanbang flag, on PrescriptionDataMoved and
' on the inpatient-split rule in Is입원수납분리.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend ActCheck As Boolean = False
    Friend JrActCheck As Boolean = False
    Friend PrescriptionDataMoved As Boolean = False
    Dim chkChgBool As Boolean = False
    Dim FormLoadChk As Boolean = False
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
    End Sub

    Private Sub frmCodeList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadChk = True
        ' The junior-check box is shown only when ActCheck is False.
        If ActCheck = False Then chkJrActChk.Visible = True
    End Sub

    Private ReadOnly Property Is입원수납분리() As Boolean
        Get
            ' True only when Hanbang is off, EMRJINSU is 2 and the current record's Weibgu is "1";
            ' JyIndex then picks the "ji" prefix.
            Return Not Hanbang AndAlso EMRJINSU = 2 AndAlso _calcRecord.Weibgu = "1"
        End Get
    End Property
    Private ReadOnly Property JrIndex() As String
        Get
            Return IIf(PrescriptionDataMoved, "cjr", "jr")
        End Get
    End Property
    Private ReadOnly Property JyIndex() As String
        Get
            ' PrescriptionDataMoved takes precedence, so "cjy" wins over the split rule.
            Return IIf(PrescriptionDataMoved, "cjy", If(Is입원수납분리, "ji", "jy"))
        End Get
    End Property
    Private ReadOnly Property Tbl(TableName As String) As String
        Get
            ' With Hanbang set, "h" is prefixed, so "br" becomes "hbr".
            Return IIf(Hanbang, "h" + TableName, TableName)
        End Get
    End Property

    Private Sub DataTableSetting_Br()
        ' The previous table is disposed so repeated loads do not pile up old copies.
        If Not _branchTable Is Nothing Then
            _branchTable.Dispose()
            _branchTable = Nothing
        End If

        Dim strSql As String = " SELECT br_code, br_myung, br_username, br_toyak FROM " & If(Hanbang, "hbr", "br")
        _branchTable = My_SELECT(myCon, strSql, WSREC.DBDir)
        ' Keying on br_code lets rows be found by branch code.
        _branchTable.PrimaryKey = New DataColumn() {_branchTable.Columns("br_code")}
    End Sub

    Private Function ListLoad() As Boolean
        Dim BoolChk As Boolean = False
        Dim ListLoadSymd As Date = dtiSymd.Value
        Dim ListLoadLoopSymd As Date = ListLoadSymd
        Dim ListLoadEymd As Date = dtiEymd.Value


        ' yyyyMMdd strings sort in the same order as the dates, so a string comparison is enough.
        If Format(ListLoadSymd, "yyyyMMdd") > Format(ListLoadEymd, "yyyyMMdd") Then
            Msg("시작일자가 종료일자보다 큽니다.!!", Windows.Forms.MessageBoxButtons.OK, 1, "")
            Return False
        Else
            sprList.Sheets(0).RowCount = 0
            DataTableSetting_Br()
            Do
                Dim StartDay As String = ""
                Dim EndDay As String = ""

                ' Only the first month starts on the chosen day; later months start on day 01.
                If Format(ListLoadLoopSymd, "yyyyMM") = Format(ListLoadSymd, "yyyyMM") Then
                    StartDay = Format(ListLoadSymd, "yyyyMMdd")
                Else
                    StartDay = Format(ListLoadLoopSymd, "yyyyMM01")
                End If

                If Format(ListLoadLoopSymd, "yyyyMM") = Format(ListLoadEymd, "yyyyMM") Then
                    EndDay = Format(ListLoadEymd, "yyyyMMdd")
                Else
                    ' For a 30-day month that ends before the end month, EndDay is that month's
                    ' yyyyMM followed by 30.
                    EndDay = Format(ListLoadLoopSymd, "yyyyMM") & Date.DaysInMonth(ListLoadLoopSymd.Year, ListLoadLoopSymd.Month)
                End If

                Dim MY_TABLE As String = JyIndex & Format(ListLoadLoopSymd, "yyyyMM")
                ' A month with no table is skipped without failing the load.
                If TableExist(myCon, "", JinDB, MY_TABLE, False) Then
                    If jyInserting(MY_TABLE, StartDay, EndDay) Then
                        ' The result is True if any single month reports success.
                        BoolChk = True

                    End If
                End If
                ' AddMonths may shift the day, for example from the 31st to the 28th, but the loop
                ' only uses yyyyMM, so this does no harm.
                ListLoadLoopSymd = ListLoadLoopSymd.AddMonths(1)

            Loop Until Format(ListLoadLoopSymd, "yyyyMM") > Format(ListLoadEymd, "yyyyMM")
            ' Runs once, after every month has been loaded.
            ActingColumnSet()
            Return BoolChk
        End If

    End Function

End Class
