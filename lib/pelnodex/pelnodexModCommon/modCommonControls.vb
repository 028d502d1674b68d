' The maker's shared helpers that fill the screens' combos and grids, written from how calbeLor calls them.
Imports DevComponents.DotNetBar.SuperGrid

Namespace pelnodexModCommon

    Partial Public Module modCommon

        ''' <summary>Where clause of the doctors that work on @Ymd (no stop date, or stopped on or after it).</summary>
        Private Const DoctorOnDate As String = "doctor_ymd <= @Ymd AND (doctor_jungji = '' OR doctor_jungji >= @Ymd)"

        ''' <summary>Where clause of western (kwamok under 80) or oriental-medicine doctors; "1=1" for both.</summary>
        Private Function DoctorKwamok(allKwamok As Boolean, hanbang As Boolean) As String
            If allKwamok Then Return "1=1"
            Return If(hanbang, "doctor_kwamok >= '80'", "doctor_kwamok < '80'")
        End Function

        ''' <summary>
        ''' Fills cmb with the business units (doctor_saup) that have doctors working on ymd, shown as
        ''' "01 사업자" with the unit and its 한방 flag (its setting WKSREC(unit).kSetup11 = "Y") as values; addAll puts
        ''' "전체" (value "") first. The first item is selected.
        ''' </summary>
        Public Sub ComboSet_Saup(cmb As ComboBox, ymd As String, Optional addAll As Boolean = False, Optional allKwamok As Boolean = False, Optional hanbang As Boolean = False)
            Dim dt As DataTable = My_SELECT(myCon, "SELECT doctor_saup FROM doctor WHERE " & DoctorOnDate & " AND " & DoctorKwamok(allKwamok, hanbang) &
                                                   " GROUP BY doctor_saup ORDER BY doctor_saup", WSREC.DBDir, New With {.Ymd = ymd & ""})
            cmb.Items.Clear()
            If addAll Then CsCombo.ItemsAdd(cmb, "전체", "")
            For Each dr As DataRow In dt.Rows
                Dim saup As String = Trim(dr("doctor_saup") & "")
                CsCombo.ItemsAdd(cmb, saup & " 사업자", saup, WKSREC(CInt(Val(saup))).kSetup11 = "Y")
            Next
            If cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' Fills cmb with the doctors working on ymd, shown as "code name" with the code as value;
        ''' addAll puts "전체" (value "") first. The first item is selected.
        ''' </summary>
        Public Sub ComboSet_Doctor(cmb As ComboBox, ymd As String, Optional addAll As Boolean = False, Optional allKwamok As Boolean = False, Optional hanbang As Boolean = False)
            Dim dt As DataTable = My_SELECT(myCon, "SELECT doctor_code, MAX(doctor_myung) AS doctor_myung FROM doctor WHERE " & DoctorOnDate & " AND " & DoctorKwamok(allKwamok, hanbang) &
                                                   " GROUP BY doctor_code ORDER BY doctor_code", WSREC.DBDir, New With {.Ymd = ymd & ""})
            cmb.Items.Clear()
            If addAll Then CsCombo.ItemsAdd(cmb, "전체", "")
            For Each dr As DataRow In dt.Rows
                Dim code As String = Trim(dr("doctor_code") & "")
                CsCombo.ItemsAdd(cmb, code & " " & Trim(dr("doctor_myung") & ""), code)
            Next
            If cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' Sets up column col of a SuperGrid panel: width, header text, text alignment and read-only.
        ''' The column takes the header text as its name (so cells can be found by it) unless name is given;
        ''' dataField binds it to a data column.
        ''' </summary>
        Public Sub SetGrid(grid As GridPanel, col As Integer, width As Integer, headerText As String, align As Style.Alignment,
                           Optional name As String = "", Optional dataField As String = "", Optional readOnlyColumn As Boolean = False)
            With grid.Columns(col)
                .Width = width
                .HeaderText = headerText
                .Name = If(name = "", headerText, name)
                .DataPropertyName = dataField
                .CellStyles.Default.Alignment = align
                .ReadOnly = readOnlyColumn
            End With
        End Sub

    End Module

End Namespace
