' Helpers shared by the maker's embedded order screens (ComPublic.dll): sheets with tagged columns and the drug and fee codes.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexCalculateStructure.clsCalculateStructure

Namespace ComPublic

    Friend Module CodeSheets

        ''' <summary>A sheet named name whose columns carry the given tags as their tag and heading.</summary>
        Friend Function NewSheet(name As String, rowCount As Integer, ParamArray tags As String()) As SheetView
            Dim sheet As New SheetView With {.SheetName = name}
            sheet.ColumnCount = tags.Length
            For c As Integer = 0 To tags.Length - 1
                sheet.Columns(c).Tag = tags(c)
                sheet.Columns(c).Label = tags(c)
            Next
            sheet.RowCount = rowCount
            Return sheet
        End Function

        ''' <summary>The drug and fee code table: the oriental-medicine one (hyj) for a 한방 screen.</summary>
        Friend Function YjTable(hanbang As Boolean) As String
            Return If(hanbang, "hyj", "yj")
        End Function

        ''' <summary>The code's record (name, 항/목, kind); Code stays "" when the code is unknown.</summary>
        Friend Function ReadYakCode(code As String, Optional hanbang As Boolean = False) As wysRecord
            Dim rec As New wysRecord With {.Code = "", .Myung = "", .hCode = "", .mCode = "", .Yakgu = ""}
            If Trim(code & "") = "" Then Return rec
            Dim dt As DataTable = My_SELECT(myCon, "SELECT ys_code, jk_kormyung, ys_hcode, ys_mcode, ys_yakgu FROM " & YjTable(hanbang) &
                                                   " WHERE ys_code = @Code", WSREC.DBDir, New With {.Code = Trim(code)})
            If dt.Rows.Count = 0 Then Return rec
            With dt.Rows(0)
                rec.Code = .Item("ys_code") & ""
                rec.Myung = .Item("jk_kormyung") & ""
                rec.hCode = .Item("ys_hcode") & ""
                rec.mCode = .Item("ys_mcode") & ""
                rec.Yakgu = .Item("ys_yakgu") & ""
            End With
            Return rec
        End Function

    End Module

End Namespace
