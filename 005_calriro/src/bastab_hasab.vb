Imports System.Data.SqlClient

''' <summary>Whether the chosen fiscal year is closed, i.e. has its closing voucher (sanad1.noe 2).</summary>
Public Class bastab_hasab
    ''' <summary>True, after telling the user, when the year is closed and vouchers may not change.</summary>
    Public Shared Function test() As Boolean
        Dim cmd As New SqlCommand("select count(*) from sanad1 where noe=2 and salmali=@salmali and code_a=@a and code_sh=@sh and code_b=@b and code_da=@da and code_dy=@dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali & ""))
        cmd.Parameters.AddWithValue("@a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@dy", set_data.code_dy & "")
        If Val(cmd.ExecuteScalar & "") > 0 Then
            Pmsgbox.ShowMessage(1, "سال مالی بسته شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return True
        End If
        Return False
    End Function
End Class
