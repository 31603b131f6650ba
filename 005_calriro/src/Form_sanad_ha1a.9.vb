' Builds a Rial amount phrase from the text in TextBox5 by passing its digit groups to Three and
' Adad and joining their results.
Option Compare Text

Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Imports System.Data.OleDb
Imports calriro.fensaroTexbox

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

  Public Function tabdel_harf() As String
        tabdel_harf = ""
        If Len(Trim(TextBox5.Text)) > 3 Then
            ' For "12345", the last three digits "345" go to Three and the rest, padded as
            ' "12000", goes to Adad.
            If Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) = "" Then
                tabdel_harf = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " ریال"
            Else
                tabdel_harf = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) & " ریال"
            End If
        Else
            ' Up to three characters go through Val, so non-numeric text reaches Three as "0".
            tabdel_harf = Three(Trim(Val(TextBox5.Text))) & " ریال"
        End If
    End Function

End Class
