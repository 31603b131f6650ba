' Joins level codes into one account number, shifting each code left by the digit counts of the
' levels below it; the longest positive run of codes from code_g picks how many levels join.
Option Compare Text

Partial Public Class Form_tarif_hasab
    Inherits Form


    Public Function code_hasabSh(ByVal code_g, ByVal code_k, ByVal code_m, ByVal code_t, ByVal code_t2) As String
        Dim strReturn As String = ""
        ' Checks all five levels first, then falls back to fewer.
        If code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 And code_t2 > 0 Then
            strReturn = 10 ^ (TedadKol + TedadMoein + TedadT1 + TedadT2) * code_g + _
            10 ^ (TedadMoein + TedadT1 + TedadT2) * code_k + _
            10 ^ (TedadT1 + TedadT2) * code_m + _
            10 ^ (TedadT2) * code_t + _
            code_t2

        ElseIf code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 Then
            strReturn = 10 ^ (TedadKol + TedadMoein + TedadT1) * code_g + _
            10 ^ (TedadMoein + TedadT1) * code_k + _
            10 ^ (TedadT1) * code_m + code_t
        ElseIf code_g > 0 And code_k > 0 And code_m > 0 Then
            strReturn = 10 ^ (TedadKol + TedadMoein) * code_g + _
            10 ^ (TedadMoein) * code_k + code_m
        ElseIf code_g > 0 And code_k > 0 Then
            ' With TedadKol 2, code_g 1 and code_k 5, this gives 100 + 5, returned as "105".
            strReturn = 10 ^ (TedadKol) * code_g + code_k
        End If

        ' Stays empty when code_g or code_k is not positive.
        Return strReturn
    End Function

End Class
