Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sanad_aftatahe

    ''' <summary>
    ''' Fills the opening voucher from the previous year chosen in TextBoxX3: one line per account
    ''' (with its dependent and cost-centre codes) of the permanent groups that year left with a
    ''' balance, leaving out its closing voucher (noe 2) and the groups sabt_k does not carry over.
    ''' A debit balance opens as a debit, a credit balance as a credit; TextBoxX6 and TextBoxX5 get
    ''' the debit and credit totals. The grid's columns are the ones Form_sabt_sanad posts (as in
    ''' Form_bastan_hasabDeh.hasab).
    ''' </summary>
    Private Sub hasab()
        If Trim(TextBoxX2.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBoxX3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مالی قبل را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim temporary As String = IIf(set_narmafzar.NoeMali = 3, " code_g<>6 and code_g<>7 ", " code_g<>7 and code_g<>8 ")
        Dim dt As New DataTable
        Using cmd As New SqlCommand(" select code_g,code_k,code_m,code_t,code_t2,isnull(code_mh,0) as code_mh,isnull(code_goroh,0) as code_goroh,isnull(code_zirgoroh,0) as code_zirgoroh," &
                                    " code_h, max(code_h_m) as code_h_m, max(name_h_m) as name_h_m, sum(mab_bad)-sum(mab_bas) as mande from sanad" &
                                    " where salmali=@salmali and isnull(noe,0)<>2 and" & temporary & " and code_g>0" &
                                    " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" &
                                    " group by code_g,code_k,code_m,code_t,code_t2,isnull(code_mh,0),isnull(code_goroh,0),isnull(code_zirgoroh,0),code_h" &
                                    " having sum(mab_bad)-sum(mab_bas)<>0 order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@salmali", CInt(Val(TextBoxX3.Text)))
            cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try
        DataGridView1.Rows.Clear()
        Dim bad As Decimal = 0, bas As Decimal = 0
        For Each r As DataRow In dt.Rows
            Dim mande As Decimal = CDec(Val(r("mande").ToString))
            Dim codeHM As String = Trim(r("code_h_m").ToString)
            If codeHM = "" Then codeHM = Trim(r("code_h").ToString)
            Dim d As Decimal = IIf(mande > 0, mande, 0D)
            Dim c As Decimal = IIf(mande < 0, -mande, 0D)
            DataGridView1.Rows.Add(codeHM, Trim(r("name_h_m").ToString), d, c, Trim(r("code_g").ToString), Trim(r("code_k").ToString), Trim(r("code_m").ToString),
                                   Trim(r("code_t").ToString), Trim(r("code_mh").ToString), Trim(r("code_h").ToString), Trim(r("code_t2").ToString),
                                   Trim(r("code_goroh").ToString), Trim(r("code_zirgoroh").ToString))
            bad += d
            bas += c
        Next
        TextBoxX6.Text = bad
        TextBoxX5.Text = bas
    End Sub
End Class
