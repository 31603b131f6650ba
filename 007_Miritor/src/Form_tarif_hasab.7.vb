' Packs up to five positive level codes into one account number string by shifting each level left
' by powers of ten taken from TedadKol, TedadMoein, TedadT1 and TedadT2.
Imports System.Data.SqlClient
Imports Miritor.Public_class
Imports Bravara

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    Public Function code_hasabSh(ByVal code_g As Object, ByVal code_k As Object, ByVal code_m As Object, ByVal code_t As Object, ByVal code_t2 As Object) As String
        Dim code_hesab As String = ""
        ' Branches run from deepest to shallowest, and a level counts only when it and every level
        ' above it are positive.
        If code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 And code_t2 > 0 Then
            code_hesab = code_g * (10 ^ (TedadKol + TedadMoein + TedadT1 + TedadT2)) + code_k * (10 ^ (TedadMoein + TedadT1 + TedadT2)) + code_m * (10 ^ (TedadT1 + TedadT2)) + code_t * (10 ^ TedadT2) + code_t2
        Else
            If code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 Then
                code_hesab = code_g * (10 ^ (TedadKol + TedadMoein + TedadT1)) + code_k * (10 ^ (TedadMoein + TedadT1)) + code_m * (10 ^ TedadT1) + code_t
            Else
                If code_g > 0 And code_k > 0 And code_m > 0 Then
                    ' With TedadKol = 2 and TedadMoein = 2, codes 1, 5 and 3 give 10000 + 500 + 3
                    ' = 10503.
                    code_hesab = code_g * (10 ^ (TedadKol + TedadMoein)) + code_k * (10 ^ TedadMoein) + code_m
                Else
                    If code_g > 0 And code_k > 0 Then
                        code_hesab = code_g * (10 ^ TedadKol) + code_k
                    End If
                End If
            End If
        End If

        ' Stays empty when code_g or code_k is not positive.
        Return code_hesab
    End Function

End Class
