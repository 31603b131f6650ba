Partial Class Form_Kh_Vosol1
    ''' <summary>
    ''' False when another user has document t1 of this year and organisation open (FrmFlagShow),
    ''' unless it is the one this form already holds (TextBox22); namekarbar then names that user.
    ''' </summary>
    Private Function test_shabake() As Boolean
        If Trim(t1.Text) = "" Then Return True
        Dim dt As DataTable = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Name.Trim & "'  and   CodeKarbar <>" & Val(set_data.code) & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 AndAlso Trim(t1.Text) <> Trim(TextBox22.Text) Then
            namekarbar = Trim(dt.Rows(0)("NameKarbar").ToString)
            Return False
        End If
        Return True
    End Function
End Class
