' The maker's helpers for numbers and encrypted resident numbers, written from how calbeLor calls them.
Namespace pelnodexModCommon

    Partial Public Module modCommon

        ''' <summary>The number in text such as "1,234.5" (commas ignored); 0 when there is none.</summary>
        Public Function myVal(value As Object) As Double
            Return Val(Replace(value & "", ",", ""))
        End Function

        ''' <summary>
        ''' The SQL expression giving column col in clear, named alias: a value stored as Encryptsql stores
        ''' it is decrypted, any other value is taken as it is.
        ''' </summary>
        Public Function Decryptsql(col As String, aliasName As String) As String
            Return "IFNULL(CAST(AES_DECRYPT(FROM_BASE64(" & col & "), '" & CryptKey & "') AS CHAR), " & col & ") AS " & aliasName
        End Function

        ''' <summary>
        ''' A resident number in clear from a value read with its encryption kind: kind "" or "0" means
        ''' the value is clear already (as Decryptsql gives it); any other kind means it is still
        ''' encrypted as Encryptsql stores it. Without the dash.
        ''' </summary>
        Public Function DecryptValue(value As String, enctype As String) As String
            If Trim(enctype & "") = "" OrElse Trim(enctype) = "0" Then Return Replace(Trim(value & ""), "-", "")
            Dim dt As DataTable = My_SELECT(myCon, "SELECT IFNULL(CAST(AES_DECRYPT(FROM_BASE64(@V), '" & CryptKey & "') AS CHAR), @V) AS v", "",
                                            New With {.V = value & ""})
            Return Replace(Trim(dt.Rows(0)("v") & ""), "-", "")
        End Function

        ''' <summary>
        ''' The age in full years on ymd (yyyyMMdd) as "45세", from the birthday in a resident number
        ''' (YYMMDD and the century from its 7th digit), or from birthDay (yyyyMMdd) when given; "" when
        ''' neither gives a date.
        ''' </summary>
        Public Function NaiGaesan2(ymd As String, jumin As String, Optional birthDay As String = "") As String
            If Trim(birthDay & "") = "" Then
                Dim digits As String = New String((jumin & "").Where(Function(c) Char.IsDigit(c)).ToArray())
                If digits.Length < 7 Then Return ""
                Dim century As String = If("1256".Contains(digits(6)), "19", If("3478".Contains(digits(6)), "20", "18"))
                birthDay = century & Strings.Left(digits, 6)
            End If
            Return AgeCalculate(ymd, birthDay)
        End Function

    End Module

End Namespace
