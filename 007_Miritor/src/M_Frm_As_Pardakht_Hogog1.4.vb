' Handles cheque and payment details on the payment form: loading a saved record's fields,
' deleting a record and checking cheque numbers. Every query is limited to the current fiscal year
' (id_salmali) and the set_data.code_a, code_sh, code_b, code_da and code_dy scope. Typing a
' positive value in t3 builds the noe_atf key and copies the newest matching sanad2 row into the
' form, including c2 and the cheque number in t11. max_sh_chek proposes a cheque number and
' test_sh_chek validates one. Both skip their work when c2 is at index 1 or control_shomare_chek
' is False.
Imports System.Data.SqlClient
Imports Fensaro
Imports TextboxX_fensaroAll


Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the smallest sh_chek in moror_dasta_chek for the account held in code_g through
    ''' code_t2 whose vazeat is 0 or null. It returns 0 when the check is switched off, when no row
    ''' matches, or when the query throws.
    ''' </summary>
    Private Function max_sh_chek() As Decimal
        max_sh_chek = 0
        If Me.c2.SelectedIndex = 1 Or control_shomare_chek = False Then Exit Function
        Try
            ' The exception is swallowed, so a failed lookup gives 0, the same as having no free
            ' cheque.
            max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "'  and  salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString)

        Catch ex As Exception

        End Try
    End Function

    '------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' A lone "0" is cleared so the field is empty instead of holding a zero value.
        If Trim(t3.Text) = "0" Then t3.Clear()

        If Val(t3.Text) > 0 Then
            ' With t6 "5", c1 at index 2 and t1 "17", the key is "sphm_5_" followed by set_mah(3)
            ' and then "_17".
            noe_atf = Trim("sphm" & "_" & Trim(t6.Text) + "_" & set_mah(c1.SelectedIndex + 1).ToString + "_" + Trim(t1.Text))

            Dim dta As New DataTable
            ' Only lines with mab_bas > 0 are read, and the highest shomare comes first, so
            ' Rows(0) is the newest line. The subquery pulls date_s from the sanad1 header that
            ' has the same salmali, code_dy, code_da, code_b, code_sh, code_s and code_a.
            dta = objDbfunctions.FunQry(" SELECT    (select  date_s from  sanad1 where  salmali=a.salmali and code_dy=a.code_dy and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_s=code_s  and a.code_a=code_a), sharh_articl, code_h, shomare, dae_ch, vagh,adres,Nazadebank,Telephone,ShomareSheba   FROM sanad2  as a  WHERE     mab_bas > 0  and noe_atf='" & noe_atf.Replace("'", "''") & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by  shomare DESC ", ClsFunction.DataType.DataTable)
            If dta.Rows.Count > 0 Then

                t9.Text = Trim(dta.Rows(0).Item(2).ToString)
                c2.SelectedIndex = 0
                ' c2 becomes 0 only when the row has a positive shomare and the account is 1/11/2
                ' with NoeMali other than 3, or 1/12 with NoeMali 3. For example, code_g=1,
                ' code_k=11, code_m=2, NoeMali=1 and shomare 1005 give index 0.
                If Val(dta.Rows(0).Item(3).ToString) > 0 And ((code_g = 1 And code_k = 11 And code_m = 2 And NoeMali <> 3) Or (NoeMali = 3 And code_g = 1 And code_k = 12)) Then
                    c2.SelectedIndex = 0
                Else
                    c2.SelectedIndex = 1
                End If


                ' Columns are read by position, so they must stay in the order of the SELECT list:
                ' date, description, code_h, shomare, then the four bank fields into tt1 to tt4.
                t2.Text = Trim(dta.Rows(0).Item(0).ToString)
                t7.Text = Trim(dta.Rows(0).Item(1).ToString)
                t9.Text = Trim(dta.Rows(0).Item(2).ToString)
                t11.Text = Trim(dta.Rows(0).Item(3).ToString)
                t12.Text = Trim(dta.Rows(0).Item(4).ToString)
                t15.Text = Trim(dta.Rows(0).Item(5).ToString)
                tt1.Text = Trim(dta.Rows(0).Item(6).ToString)
                tt2.Text = Trim(dta.Rows(0).Item(7).ToString)
                tt3.Text = Trim(dta.Rows(0).Item(8).ToString)
                tt4.Text = Trim(dta.Rows(0).Item(9).ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only while the delete button is enabled and the user answers Yes to the confirmation.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton2.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        Try
            ' Rows for code Val(t1.Text) are removed from the three payment tables one at a time.
            ' If a later statement fails, the earlier deletes stay in place and the error is shown
            ' in a message box.
            objDbfunctions.FunQry(" delete from p_As_Pardakht_HogogMazya where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_As_Pardakht_mazayahogo  where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_As_Pardakht_HogogMazya_sarbarg where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' Also removes this user's FrmFlag entry for this form and code, through the system
            ' connection.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(t1.Text) & " and salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Re-enables ToolStripButton15, then reset() clears the form for the next entry.
            Me.ToolStripButton15.Enabled = True
            reset()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        delete()
    End Sub
    ''' <summary>
    ''' Returns True without any lookup when c2 is at index 1 or cheque control is off.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        test_sh_chek = True
        If Me.c2.SelectedIndex = 1 Then Exit Function
        If control_shomare_chek = False Then Exit Function
        Dim dt As New DataTable

        ' Looks for the number in t11 among the account's cheques whose vazeat is '0', null or
        ' empty.
        dt = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "'  and   salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sh_chek='" & Val(t11.Text) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)
        ' If no row is found, the user is told, focus moves to t11 and the result is False so the
        ' caller can stop.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t11.Focus()
            Return False
        End If
    End Function

End Class
