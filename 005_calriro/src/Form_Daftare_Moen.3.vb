' Reformats a numeric text box with thousands separators as the user types, and on load closes the
' form when either of two access checks fails.
Option Compare Text
Imports Microsoft.Office.Interop
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Resources
Partial Public Class Form_Daftare_Moen
    Inherits System.Windows.Forms.Form

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        ' Commas are stripped before testing, so non-numeric or empty text is left as typed.
        If Not IsNumeric(Replace(TextBox8.Text, ",", "")) Then Exit Sub
        ' For example, 1234567 becomes 1,234,567.
        TextBox8.Text = Format(CDec(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###,###,##0")
        ' Moves the caret to the end, because replacing the text resets it.
        TextBox8.SelectionStart = Len(TextBox8.Text)
    End Sub

    Private Sub Form_Daftare_Moen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TestShow("گزارش دفاتر", "دفتر معین") = False Then
            Me.Close()
        Else
            Try
                ' Closes the form unless the flag, column 30 of the first row, or code 110 grants
                ' access; any exception here is swallowed, leaving the form open.
                If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item(30) = False And Val(set_data.code) <> 110 Then
                    Me.Close()
                End If
                If Val(set_data.code) <> 110 Then
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

End Class
