' Computes and shows the tax payment amount for a chosen year and month, keeps the payment-source
' and check fields filled, and switches the entry controls between editing and viewing modes for
' this form. Choosing a month rebuilds a shared scratch table of payroll results for the current
' unit, refuses months that already have a tax voucher, then adds salary tax, bonus tax and a
' credit carried from another month. Every query is limited to the unit identified by the set_data
' code fields. The t16 to t19 boxes always sum into t20, and the value of t3 decides which
' controls and buttons are enabled.
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class Form_P_Pardakhte_Maliat
    Inherits System.Windows.Forms.Form

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' While Cclike is True a month change does nothing.
        If Cclike = True Then

            Exit Sub
        End If
        If c2.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' This clears this company's rows of the shared scratch table. It must run before the
        ' insert below so the monthly sum only sees freshly computed rows.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        ' Year comes from c1 and month is the 1-based item position, so the third item is month 3.
        objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                          " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(c1.Text) & " ," & Val(c2.SelectedIndex + 1) & " )" & _
                          " where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Dim dtshomare As New DataTable
        ' The record in t1 is excluded so it does not block itself. An empty t1 gives Val 0, so a
        ' new record is compared against Id 0.
        dtshomare = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where Id<>'" & Val(t1.Text).ToString & "' and Sal='" & Trim(c1.Text).Replace("'", "''") & "' and mah='" & Val(c2.SelectedIndex + 1).ToString & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtshomare.Rows.Count > 0 Then
            ' The first conflicting voucher Id is shown, and the amount and month are cleared so
            ' nothing can be saved for that month.
            Pmsgbox.ShowMessage(1, "برای ماه فوق در کد" & Trim(dtshomare.Rows(0).Item(0).ToString) & " سند مالیات ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t16.Clear()
            c2.SelectedItem = Nothing
            Exit Sub
        End If
        ' Only the two tax entry names are summed. The month passes through set_mah before the
        ' comparison, unlike the plain integer used for the bonus query.
        Dim dt As DataTable = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow  where  sal_jari='" & c1.Text.Trim.Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c2.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and    (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان')  ", ClsFunction.DataType.DataTable)
        Dim dteydi As New DataTable
        ' SUM always returns one row. With no saved bonus headers (sabt = '1') the value is NULL,
        ' and Val turns it into 0. Only the bonus rows of this unit's staff are summed.
        dteydi = objDbfunctions.FunQry("select sum(Maliayat) from p_M_Mohasebe_Eydi  where Id In (select Id from p_M_Mohasebe_EydiSarbarg  where  sal_jari='" & c1.Text.Trim.Replace("'", "''") & "' and mah_jari='" & (c2.SelectedIndex + 1) & "' and sabt ='1') and code_p in (select code_p from p_etlate_persnel where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        Dim maliate_eydi As Double = 0
        If dteydi.Rows.Count > 0 Then
            maliate_eydi = Val(dteydi.Rows(0).Item(0).ToString)
        End If
        Dim dt_avarezi As New DataTable
        If set_narmafzar.NoeMali = 3 Then

            ' The month here is SelectedIndex without +1, so it is the month before the chosen
            ' one, and 0 for the first item. Choosing the third item sums month 2.
            dt_avarezi = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ,0," & Val(c1.Text.Trim) & " ," & c2.SelectedIndex.ToString & " )" & _
                             " where    sal_jari=" & Val(c1.Text.Trim) & " and mah_jari=" & c2.SelectedIndex.ToString & _
                            "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and    name_amalkar=N'مالیات'   ", ClsFunction.DataType.DataTable)
        End If
        Dim maliat_avarezi As Double = 0
        If dt_avarezi.Rows.Count > 0 Then
            Dim i As Integer = 0
            ' Val turns a NULL sum into 0, so an empty result adds nothing.
            For i = 0 To dt_avarezi.Rows.Count - 1
                maliat_avarezi += Val(dt_avarezi.Rows(i).Item(0).ToString)
            Next
        End If
        ' Only a negative total is kept as a credit. For example, -500 reduces the tax by 500,
        ' while +300 becomes 0.
        If maliat_avarezi > 0 Then
            maliat_avarezi = 0
        End If
        If dt.Rows.Count > 0 Then
            ' Example: a salary tax of 1000, bonus tax of 200 and a credit of -500 gives t16 =
            ' 700.
            t16.Text = Val(dt.Rows(0).Item(0).ToString) + maliate_eydi + maliat_avarezi
            ' Commas are removed before Val, because Val stops at a comma and would read "1,250"
            ' as 1.
            t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
        Else
            ' This is the fallback when the salary sum returns no rows, so bonus tax and the
            ' credit are still shown.
            t16.Text = maliate_eydi + maliat_avarezi
            t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
        End If

    End Sub

    Private Sub t8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        Dim dt As New DataTable
        ' The payment account is looked up only when its group code is set and c3 is on item 0 or
        ' 4, which are also the modes that use check fields.
        If gMahalPay > 0 And (c3.SelectedIndex = 0 Or c3.SelectedIndex = 4) Then

            dt = objDbfunctions.FunQry("SELECT Shomarehesab,name_shobe,name_sazeman   from p_sazeman_show  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_g ='" & (gMahalPay) & " ' and code_k ='" & (kMahalPay) & " ' and code_m ='" & (mMahalPay) & " ' and code_t ='" & (tMahalPay) & " ' and code_t2 ='" & (t2MahalPay) & " '", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Puts the account number in t13, the branch name in t14, and the organisation
                ' name in t14.Tag.
                t13.Text = Trim(dt.Rows(0).Item(0).ToString)
                t14.Text = Trim(dt.Rows(0).Item(1).ToString)
                t14.Tag = Trim(dt.Rows(0).Item(2).ToString)
            Else
                t13.Clear()

                t14.Clear()
                t14.Tag = ""
            End If

        End If
        ' t10 is cleared on every change, so a check number from the previous account never stays.
        t10.Text = ""

        Dim dt_kotrol_shomare_chek As New DataTable
        dt_kotrol_shomare_chek = objDbfunctions.FunQry("select kotrol_sh_chek from samat       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt_kotrol_shomare_chek.Rows.Count > 0 Then
            ' When the unit has no samat row, control_shomare_chek keeps whatever value it had
            ' before.
            control_shomare_chek = CBool(dt_kotrol_shomare_chek.Rows(0).Item(0))
        End If
        If ((c3.SelectedIndex = 0 Or c3.SelectedIndex = 4) And control_shomare_chek) Then

            ' t10 is filled with the next free check number and t11 with the server date passed
            ' through tabdil.
            t10.Text = max_sh_chek()
            t11.Text = tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        End If


    End Sub
    ''' <summary>
    ''' Despite the name, returns the smallest check number whose vazeat is 0 or NULL for the
    ''' payment account, fiscal year and unit. It returns 0 when there are no rows (Val of an empty
    ''' value) or when the query throws.
    ''' </summary>
    Private Function max_sh_chek() As Decimal
        max_sh_chek = Nothing
        Try

            max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & gMahalPay & "'  and  code_kb ='" & kMahalPay & "'and code_mb ='" & mMahalPay & "' and  code_tb ='" & tMahalPay & "' and  code_t2b ='" & t2MahalPay & "'  and  salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString)
            Return max_sh_chek
        Catch ex As Exception
        End Try
    End Function

    Private Sub t16_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t16.KeyUp
        ' All four key-up handlers compute the same total, so which box each one is wired to does
        ' not change t20.
        t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
    End Sub

    Private Sub t17_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t17.KeyUp
        t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
    End Sub

    Private Sub t18_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t19.KeyUp
        t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
    End Sub

    Private Sub t19_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t18.KeyUp
        t20.Text = Val(t16.Text.Trim.Replace(",", "")) + Val(t17.Text.Trim.Replace(",", "")) + Val(t18.Text.Trim.Replace(",", "")) + Val(t19.Text.Trim.Replace(",", ""))
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' A zero or empty t3 means no voucher number, unless its Tag is -1, which forces view
        ' mode.
        If Val(t3.Text) = 0 And Not Val(t3.Tag) = -1 Then
            ' Clearing t3 raises this handler again. It takes the same branch and applies the same
            ' settings.
            t3.Clear()

            t2.Enabled = True
            t4.Enabled = False
            t6.Enabled = True
            t8.Enabled = True
            t16.Enabled = False
            ' t17 and t18 are enabled only when t7 has text.
            If Not Trim(t7.Text) = "" Then
                t17.Enabled = True
                t18.Enabled = True
            Else
                t17.Enabled = False
                t18.Enabled = False
            End If

            c1.Enabled = True
            c2.Enabled = True
            c3.Enabled = True
            t19.Enabled = True
            BtnSave.Enabled = True
            BtnEdite.Enabled = False
            BtnDelete.Enabled = True
            ' Outside c3 items 0 and 4, the check fields keep their previous enabled state.
            If (c3.SelectedIndex = 0 Or c3.SelectedIndex = 4) Then
                t10.Enabled = True
                t11.Enabled = True
                t12.Enabled = True
                t15.Enabled = True
            End If
        Else
            ' View mode: only t1 and the Edit and New buttons stay usable, so a loaded voucher
            ' cannot be changed until Edit is pressed.
            t2.Enabled = False
            t4.Enabled = False
            t6.Enabled = False
            t8.Enabled = False
            t16.Enabled = False
            t17.Enabled = False
            t18.Enabled = False
            t19.Enabled = False
            t1.Enabled = True
            c1.Enabled = False
            c2.Enabled = False
            c3.Enabled = False
            t10.Enabled = False
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
            BtnSave.Enabled = False
            BtnEdite.Enabled = True
            BtnDelete.Enabled = False
            BtnNew.Enabled = True
        End If
    End Sub
    Private Sub delete()

        ' Deletion follows the Delete button's state set by t3_TextChanged, so calls made while in
        ' view mode do nothing.
        If BtnDelete.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Deletes by the Id in t1 within the current fiscal year and unit. An empty t1 becomes Id
        ' 0.
        objDbfunctions.FunQry("delete from P_SanadPardakhtMaliyat where Id='" & (Val(t1.Text).ToString) & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        Reset()

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        delete()
    End Sub

    ''' <summary>
    ''' Copies the first cell of the clicked row into t1 only while t1 is editable. A missing
    ''' current row or empty cell is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            If t1.Enabled = True Then
                t1.Clear()
                t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Nothing happens when NoeMali is 0. set_data_mali_shardari runs before the voucher number
        ' is passed on.
        If Fensaro.set_narmafzar.NoeMali = 0 Then Exit Sub
        set_data.set_data_mali_shardari()
        Try
            ' An empty t3 gives 0. If the assignment throws, form_sanad_show still runs with
            ' whatever shomare_sanad held before.
            calriro.Form_show.shomare_sanad = CInt(Val(t3.Text))

        Catch ex As Exception
        End Try
        calriro.Form_show.form_sanad_show()
    End Sub
End Class
