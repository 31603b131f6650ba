Option Compare Text
Imports System.Data.SqlClient
' sabt_ereor of Form_Kh_Darkhast1, written after its twin on Form_Kh_Takhsis1 for the request
' lines in darkhast2 (account code_g, amount mab) and the request total t5.
Partial Public Class Form_Kh_Darkhast1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks request t1 before it is saved: lines without an account or amount are removed once
    ''' the user agrees (answering No stops the save), then the total must have at most 15 digits
    ''' and be non-zero, and the date must lie in the fiscal year (date1).
    ''' </summary>
    Private Function sabt_ereor() As Boolean
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Const incomplete As String = " from darkhast2 where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and (code_g is null or code_g='0' or mab is null or mab=0)"
        Dim cmd As New SqlCommand("select count(*)" & incomplete, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_d", Val(t1.Text))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        If Val(cmd.ExecuteScalar().ToString) > 0 Then
            If Pmsgbox.ShowMessage(1, "اطلاعات برخی از ردیفها تکمیل نمی باشد آیا می خواهید حذف شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Return False
            End If
            cmd.CommandText = "delete" & incomplete
            cmd.ExecuteNonQuery()
            db_show()
        End If
        If Len(Trim(Replace(t5.Text, ",", ""))) > 15 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 15 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        If date1() = False Then
            t2.Focus()
            Return False
        End If
        If Val(Replace(t5.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات کامل وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

End Class
