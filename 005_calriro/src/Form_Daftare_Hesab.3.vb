' Exports the selected account's ledger to Excel, but only after checking that the current user
' has no blocking row for that account in DatstrasiHesab. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports Janus.Data.OleDb
Imports System.Drawing.Printing
Imports TextBox
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_Daftare_Hesab
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' A blank or whitespace-only account box stops here with an error, and nothing is queried.
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim dt As DataTable = New DataTable
            ' A row matches when IdKarbar equals set_data.code and either the code_v1/code_v2 pair
            ' matches (code_v2=0 covers every code_v2), or g1 is above zero and the
            ' code_g/code_k/code_m/code_t/code_t2 chain matches down to a level whose next code is
            ' zero.
            dt = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "' and  (('" & g & "'=code_v1 and '" & z & "'=code_v2   ) or ('" & g & "'=code_v1 and  code_v2=0 )  " _
            & "or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k  and code_m=0 ) or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m and code_t=0 ) " _
           & "or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m  and '" & t1 & "'=code_t and code_t>0 and code_t2=0 )or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m  and '" & t1 & "'=code_t and '" & t12 & "'=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable)

            ' Any matching row denies the view, so the export runs only when none is found.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                ' db_show runs before the export reads dtxeil.
                Form_Show_Dafater.db_show()
                ' When TextBox6 is filled, the third argument joins TextBoxX1 and TextBox6, and
                ' TextBox5 replaces TextBoxX2 as the last argument.
                If TextBox6.Text.Trim <> "" Then
                    ClsFunction.ExportToExceDaftar(dtxeil, "", TextBoxX1.Text.Trim & TextBox6.Text.Trim, TextBox5.Text.Trim)

                Else
                    ClsFunction.ExportToExceDaftar(dtxeil, "", TextBoxX1.Text.Trim, TextBoxX2.Text.Trim)

                End If
                Pmsgbox.ShowMessage(1, "ارسال به اکسل به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        End If
    End Sub


End Class
