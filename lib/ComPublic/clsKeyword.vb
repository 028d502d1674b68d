' The maker's keyword search popup (ComPublic.dll, also loaded by file name), written from how calbeLor calls it.
Namespace ComPublic

    ''' <summary>Called back with the period and the keywords the user asked for.</summary>
    Public Delegate Sub docDelegate(sDt As Date, eDt As Date, ListKeyword As List(Of String))

    ''' <summary>
    ''' A small popup under a control asking for keywords (separated by spaces or commas) and a period;
    ''' 찾기 hands them to the caller's delegate. The last keywords are kept for KeywordAnd.
    ''' </summary>
    Public Class clsKeyword

        Public Delegate Sub keyWordDelegate(sDt As Date, eDt As Date, ListKeyword As List(Of String))

        ''' <summary>The keywords of the last search.</summary>
        Public Shared Property LastKeywords As New List(Of String)

        ''' <summary>
        ''' Opens the popup under popUpCtrl: keywords (the last ones, or keywords when given) and a period
        ''' ending on Ymd (yyyyMMdd) and starting a month before. 찾기 (or Enter) closes it and calls
        ''' myDelegate(start, end, keywords); Escape closes it without a search.
        ''' </summary>
        Public Shared Sub Search(Ymd As String, popUpCtrl As Control, myDelegate As [Delegate], Optional keywords As List(Of String) = Nothing)
            Dim eDate As Date
            If Not Date.TryParseExact(Ymd & "", "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, eDate) Then eDate = Date.Today
            Dim frm As New Form With {.Text = "키워드 검색", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.Manual,
                                      .ClientSize = New Size(330, 64), .ShowInTaskbar = False, .KeyPreview = True}
            If popUpCtrl IsNot Nothing Then frm.Location = popUpCtrl.PointToScreen(New Point(0, 0))
            Dim txt As New TextBox With {.Name = "txtKeyword", .Location = New Point(4, 4), .Width = 250,
                                         .Text = String.Join(" ", If(keywords, LastKeywords))}
            Dim dtS As New DateTimePicker With {.Name = "dtSymd", .Format = DateTimePickerFormat.Short, .Location = New Point(4, 34), .Width = 120, .Value = eDate.AddMonths(-1)}
            Dim dtE As New DateTimePicker With {.Name = "dtEymd", .Format = DateTimePickerFormat.Short, .Location = New Point(134, 34), .Width = 120, .Value = eDate}
            Dim btn As New Button With {.Name = "btnSearch", .Text = "찾기", .Location = New Point(262, 3), .Size = New Size(64, 56)}
            frm.Controls.AddRange({txt, dtS, dtE, btn})
            frm.AcceptButton = btn
            AddHandler btn.Click, Sub()
                                      Dim list = txt.Text.Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries).ToList()
                                      LastKeywords = list
                                      frm.Close()
                                      myDelegate.DynamicInvoke(dtS.Value.Date, dtE.Value.Date, list)
                                  End Sub
            AddHandler frm.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then frm.Close()
            AddHandler frm.FormClosed, Sub() frm.Dispose()
            frm.Show(popUpCtrl?.FindForm())
        End Sub

        ''' <summary>The condition that field holds every keyword of the last search ("1=1" when there is none).</summary>
        Public Shared Function KeywordAnd(field As String) As String
            If LastKeywords.Count = 0 Then Return "1=1"
            Return "(" & String.Join(" AND ", LastKeywords.Select(Function(k) field & " LIKE '%" & MySqlHelper.EscapeString(k) & "%'")) & ")"
        End Function

    End Class

    ''' <summary>Where-clause builders.</summary>
    Public Class clsWhere
        ''' <summary>A builder of the condition that a field holds any of keywords ("1=1" when there is none).</summary>
        Public Shared Function WhereKeywordIn(keywords As List(Of String)) As Func(Of String, String)
            Return Function(field As String)
                       If keywords Is Nothing OrElse keywords.Count = 0 Then Return "1=1"
                       Return "(" & String.Join(" OR ", keywords.Select(Function(k) field & " LIKE '%" & MySqlHelper.EscapeString(k) & "%'")) & ")"
                   End Function
        End Function
    End Class

End Namespace
