' Builds, saves, reverses and prints a closing voucher for budget accounts, always limited to the
' fiscal year and organisation codes held in set_data. hasab reads net balances from sanad2 and
' puts each non-zero balance on the opposite side in DataGridView1, with debit and credit totals
' in TextBoxX3 and TextBoxX4. sabt checks the grid, the balance and the budget and posting state,
' then writes one sanad1 header with noe -1 and one sanad2 line per grid row. db_show reloads a
' saved noe -1 voucher, b_sabt deletes it and print sends it to a Crystal report. Whether
' TextBoxX2 holds a voucher number is the shared state these methods use to tell whether a voucher
' already exists.
Option Compare Text
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.Ribbon
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv


Public Class Form_bastan_hasabKhB
    ''' <summary>
    ''' dt1 is scratch space reused by sabt, db_show, hasab and b_sabt, so it holds whichever query
    ''' ran last. Once db_show binds it to the grid, it is also the grid's data source until it is
    ''' reassigned.
    ''' </summary>
    Dim dt1 As New DataTable
    Dim dt2 As New DataTable
    Dim dt3 As New DataTable
    ''' <summary>
    ''' Passes the saved voucher number to Form_sanad_ha1a's TextBoxX1 and shows that form modally.
    ''' It does nothing while no voucher has been saved, that is, while TextBoxX2 is blank.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Trim(TextBoxX2.Text) <> "" Then
            Form_sanad_ha1a.TextBoxX1.Text = Trim(TextBoxX2.Text)
            Form_sanad_ha1a.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Saves the grid as a new closing voucher. Each failed check shows a message and returns
    ''' before anything is written. The budget-system warnings, by contrast, only inform and do not
    ''' stop the save. On success TextBoxX2 receives the new voucher number.
    ''' </summary>
    Private Sub sabt()
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' If any sanad1 voucher of type 2 exists for this year and organisation, the save is
        ' refused; the message reports the permanent accounts as already closed.
        dt1 = objDbfunctions.FunQry("select  code_s from  sanad1 where  (noe=2) AND salmali='" & set_data.id_salmali.ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابهای دائمی بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The check compares the formatted total strings, for example "1,250" against "1,250", not
        ' numbers. An empty credit total also fails. Because a zero total formats to an empty
        ' string, a grid whose credit side sums to zero is rejected here.
        If TextBoxX4.Text.Trim <> TextBoxX3.Text.Trim Or TextBoxX3.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "سند فوق تراز نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This whole block runs only for the budget system (SystemB True).
        If set_narmafzar.SystemB = True Then
            Dim rrDate As DataTable
            Dim rr2 As DataTable

            Dim days1, days2, days3 As Double
            rrDate = New DataTable
            ' The budget warnings and the flag updates below run only while no budje_date row for
            ' this year and organisation has sabt_motamem = '1'. The update further down sets that
            ' flag, so later saves skip this block.
            rrDate = objDbfunctions.FunQry(" select sabt_motamem from budje_date where sabt_motamem='1' and  salmali=" & Trim(set_data.id_salmali) & " and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If rrDate.Rows.Count < 1 Then
                rr2 = New DataTable
                rrDate = objDbfunctions.FunQry(" select sabt_motamem from budje_date where sabt_motamem='1' and  salmali=" & Trim(set_data.id_salmali) & " and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If rrDate.Rows.Count < 1 Then


                    ' days1 is the total amended revenue. days2 is the current expense and days3
                    ' the capital credit. A SUM over no rows comes back as NULL, whose ToString is
                    ' "", and Val("") gives 0.
                    rr2 = objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If rr2.Rows.Count > 0 Then
                        days1 = Val(rr2.Rows(0).Item(0).ToString)
                    Else
                        days1 = 0
                    End If
                    rr2 = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If rr2.Rows.Count > 0 Then
                        days2 = Val(rr2.Rows(0).Item(0).ToString)
                    Else
                        days2 = 0
                    End If
                    rr2 = objDbfunctions.FunQry("select sum(mt_etabar_pishnahadi) from budje_pishnahadi_hazineomrani_manabetamin where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If rr2.Rows.Count > 0 Then
                        days3 = Val(rr2.Rows(0).Item(0).ToString)
                    Else
                        days3 = 0
                    End If
                    ' This is only a warning. For example, revenue 1000 against current expense
                    ' 600 plus capital 300 leaves 100 and warns, but the save continues.
                    If days1 - (days2 + days3) <> 0 Then
                        Pmsgbox.ShowMessage(1, "هزینه با درآمد برابر نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    Dim da, mdaramad, mhazine As Double
                    ' da is the current-revenue share: each revenue amount times its current
                    ' percentage over 100, summed and rounded. For example, 1000 at 30 percent
                    ' contributes 300.
                    rr2 = objDbfunctions.FunQry("select round(sum((mab_boje_motamem*sahm_jarie_motamem)/100),0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If rr2.Rows.Count > 0 Then
                        da = Val(rr2.Rows(0).Item(0).ToString)
                    Else
                        da = 0
                    End If
                    ' When NoeMali is 5, the cap is skipped. When it is 3, the share may reach 40
                    ' percent of days1; otherwise it may reach 60 percent. Example: days1 = 1000
                    ' and da = 450 warns under type 3 (400 < 450) but not under the others (600 ≥
                    ' 450).
                    If set_narmafzar.NoeMali <> 5 Then
                        If set_narmafzar.NoeMali = 3 Then
                            If Math.Round(days1 * 40 / 100) < da Then
                                Pmsgbox.ShowMessage(1, "درآمد جاری بیشتر از چهل درصد می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                        Else
                            If Math.Round(days1 * 60 / 100) < da Then
                                Pmsgbox.ShowMessage(1, "درآمد جاری بیشتر از شصت درصد می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End If
                        End If
                    End If
                    ' mhazine is the amended current expense, re-read here for the comparison
                    ' below.
                    rr2 = objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If rr2.Rows.Count > 0 Then
                        mhazine = Val(rr2.Rows(0).Item(0).ToString)
                    Else
                        mhazine = 0
                    End If
                    ' mdaramad is the current-revenue share again. This time the product is
                    ' summed, divided by 100 and then rounded.
                    rr2 = objDbfunctions.FunQry("select round(sum(mab_boje_motamem * sahm_jarie_motamem)/100,0) from budje_pishnahadi_daramad where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
                    If rr2.Rows.Count > 0 Then
                        mdaramad = Val(rr2.Rows(0).Item(0).ToString)
                    Else
                        mdaramad = 0
                    End If
                    ' Both branches warn when current expense exceeds the current-revenue share.
                    ' As with the other budget checks, the save goes on.
                    If set_narmafzar.NoeMali = 3 Then
                        If mhazine > mdaramad Then
                            Pmsgbox.ShowMessage(1, "هزینه جاری بزرگتر از درآمد جاری می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    Else
                        If mhazine > mdaramad Then
                            Pmsgbox.ShowMessage(1, "هزینه جاری بزرگتر از درآمد جاری می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    End If
                    ' Sets every proposal, approved and amended stage flag in budje_date to 1 and
                    ' stamps date_motamem with the voucher date from TextBoxX1. Setting
                    ' sabt_motamem is what keeps this block from running on the next save.
                    Dim cm9 As New SqlCommand
                    cm9.Connection = ClsFunction.setcon()
                    cm9.CommandText = " update budje_date set sabt_pishnahadi=@sabt_pishnahadi,sabt_daramad_pishnahadi=@sabt_daramad_pishnahadi,sabt_hazinejari_pishnahadi=@sabt_hazinejari_pishnahadi , sabt_mosavab=@sabt_mosavab,sabt_daramad_mosavab=@sabt_daramad_mosavab,sabt_hazinejari_mosavab=@sabt_hazinejari_mosavab  , sabt_motamem_p=@sabt_motamem_p,sabt_daramad_motamem_p=@sabt_daramad_motamem_p,sabt_hazinejari_motamem_p=@sabt_hazinejari_motamem_p  , date_motamem=@date_motamem,sabt_motamem=@sabt_motamem,sabt_daramad_motamem=@sabt_daramad_motamem,sabt_hazinejari_motamem=@sabt_hazinejari_motamem  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
                    ' A value of 1 corresponds to CommandType.Text.
                    cm9.CommandType = 1
                    cm9.Parameters.AddWithValue("@sabt_pishnahadi", 1)
                    cm9.Parameters.AddWithValue("@sabt_daramad_pishnahadi", 1)
                    cm9.Parameters.AddWithValue("@sabt_hazinejari_pishnahadi", 1)

                    cm9.Parameters.AddWithValue("@sabt_mosavab", 1)
                    cm9.Parameters.AddWithValue("@sabt_daramad_mosavab", 1)
                    cm9.Parameters.AddWithValue("@sabt_hazinejari_mosavab", 1)

                    cm9.Parameters.AddWithValue("@sabt_motamem_P", 1)
                    cm9.Parameters.AddWithValue("@sabt_daramad_motamem_P", 1)
                    cm9.Parameters.AddWithValue("@sabt_hazinejari_motamem_P", 1)
                    cm9.Parameters.AddWithValue("@date_motamem", Trim(TextBoxX1.Text))
                    cm9.Parameters.AddWithValue("@sabt_motamem", 1)
                    cm9.Parameters.AddWithValue("@sabt_daramad_motamem", 1)
                    cm9.Parameters.AddWithValue("@sabt_hazinejari_motamem", 1)
                    cm9.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cm9.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cm9.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cm9.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cm9.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cm9.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                    cm9.ExecuteNonQuery()
                    ' Marks the capital-expense rows of this year and organisation with the same
                    ' stage flags.
                    objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani set pi_sabt='1',ms_sabt='1',p_mt_sabt='1' ,mt_sabt='1' where    code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                End If
            End If
        End If

        If (set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5 Or set_narmafzar.NoeMali = 2) And set_narmafzar.SystemB = False Then
            dt1 = objDbfunctions.FunQry("select  sabt_b from  boje where   salmali='" & set_data.id_salmali.ToString & "' and (sabt_b=1)", ClsFunction.DataType.DataTable)
            Try
                If dt1.Rows.Count < 1 Then
                End If
            Catch ex As Exception

            End Try
            dt1 = objDbfunctions.FunQry("select  sabt_m from  boje where   salmali='" & set_data.id_salmali.ToString & "' and (sabt_m=1 )", ClsFunction.DataType.DataTable)
            Try
                If dt1.Rows.Count < 1 Then
                End If
            Catch ex As Exception
            End Try
        End If
        Dim rr As New DataTable
        ' When any samat row has KontrolSabtDaramadha = '1', a daramad1 row of this year with
        ' sanad = '0' blocks the save.
        rr = objDbfunctions.FunQry("select KontrolSabtDaramadha from samat where KontrolSabtDaramadha='1' ", ClsFunction.DataType.DataTable)
        If rr.Rows.Count > 0 Then
            rr = objDbfunctions.FunQry("select sanad from daramad1 where sanad='0' and salmali='" & set_data.id_salmali.ToString & "'", ClsFunction.DataType.DataTable)
            If rr.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای برخی از درآمد ها سند ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' If the date fails the check, sabt returns without a message of its own. TextBoxX2 equal
        ' to 0, or blank since Val("") is 0, means no voucher has been saved yet. Any other number
        ' reports the form as already saved.
        If Form_sanad_ha1a.chek_date(TextBoxX1.Text) = True Then
            If Val(TextBoxX2.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    Dim ghd As DataTable
                    ' Any sanad1 voucher whose sabt_m is 0 or NULL for this year and organisation
                    ' blocks the save.
                    ghd = objDbfunctions.FunQry("select  code_s from  sanad1 where  (sabt_m=0 or sabt_m is null) AND salmali='" & set_data.id_salmali.ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If ghd.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "برخی از اسناد ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' Nothing is written unless the user answers Yes.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                        Dim dt As DataTable
                        ' The new number is the current maximum plus one. For example, a maximum
                        ' of 57 gives 58. With no vouchers, MAX is NULL, Val("") is 0, and the
                        ' number is 1.
                        dt = objDbfunctions.FunQry("select  max(code_s) from  sanad1 where salmali='" & set_data.id_salmali.ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        Dim x As Integer
                        If dt.Rows.Count > 0 Then
                            x = Val(dt.Rows(0).Item(0).ToString) + 1
                        Else
                            x = 1
                        End If
                        Dim cm As New SqlCommand
                        cm.Connection = ClsFunction.setcon()
                        cm.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@noe,@sum_bad,@sum_bas,@ekhtalaf,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cm.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        cm.Parameters.AddWithValue("@code_s", x)
                        ' The number shown in TextBoxX2 is what later makes sabt refuse, and what
                        ' lets b_sabt and print treat the voucher as existing.
                        TextBoxX2.Text = x
                        cm.Parameters.AddWithValue("@date_s", Trim(TextBoxX1.Text))
                        cm.Parameters.AddWithValue("@sharh", "بابت بستن حسابهای بودجه ای")
                        cm.Parameters.AddWithValue("@taraz", True)
                        cm.Parameters.AddWithValue("@sabt_m", True)
                        cm.Parameters.AddWithValue("@sabt_g", False)
                        ' noe -1 is the type db_show, print and the reload after b_sabt look for.
                        cm.Parameters.AddWithValue("@noe", -1)
                        ' Thousands separators are stripped before CDec. TextBoxX3 holds the debit
                        ' total and TextBoxX4 the credit total, as hasab fills them.
                        cm.Parameters.AddWithValue("@sum_bad", CDec(Replace(TextBoxX3.Text, ",", "")))
                        cm.Parameters.AddWithValue("@sum_bas", CDec(Replace(TextBoxX4.Text, ",", "")))
                        cm.Parameters.AddWithValue("@ekhtalaf", 0)
                        cm.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cm.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cm.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cm.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                        cm.ExecuteNonQuery()

                        Dim rr3 As New DataTable
                        ' rr3 decides the line description. When samat has CopyNameHesab = '1' for
                        ' this organisation, each line takes its account name from grid column 1;
                        ' otherwise it takes the fixed closing text.
                        rr3 = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                        ' Grid columns as hasab fills them: 0 combined account code, 1 name, 2
                        ' debit, 3 credit, 4 to 7 code_g/code_k/code_m/code_t, 8 code_mh, 9
                        ' code_h, 10 code_t2, 11 code_goroh, 12 code_zirgoroh, 13 to 15 code_m1 to
                        ' code_m3.
                        For i As Integer = 0 To DataGridView1.Rows.Count - 1
                            Dim rr33 As New DataTable
                            ' rr33 is new for every row and stays empty unless the row is in group
                            ' 6 (group 7 when NoeMali is 3). For those rows, sanad2 is re-queried
                            ' with the row's full key to read its grouping codes.
                            If (set_narmafzar.NoeMali <> 3 And Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)) = 6) Or (set_narmafzar.NoeMali = 3 And Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)) = 7) Then
                                rr33 = objDbfunctions.FunQry("SELECT       sum( mab_bad-mab_bas), code_goroh,code_zirgoroh,  code_m1, code_m2,  code_m3  FROM            sanad2  where code_goroh>0 and  salmali=" & Trim(set_data.id_salmali) & "    and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_b='" & set_data.code_b & "'  and code_sh='" & set_data.code_sh & "'  and code_a='" & set_data.code_a & "'    and code_g='" & Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)) & "'    and code_k='" & Val(Trim(DataGridView1.Rows(i).Cells(5).Value.ToString)) & "'   and code_m='" & Val(Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)) & "'   and code_t='" & Val(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'    and code_t2='" & Val(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "'     and code_goroh='" & Val(Trim(DataGridView1.Rows(i).Cells(11).Value.ToString)) & "'    and code_zirgoroh='" & Val(Trim(DataGridView1.Rows(i).Cells(12).Value.ToString)) & "'   and code_m1='" & Val(Trim(DataGridView1.Rows(i).Cells(13).Value.ToString)) & "'   and code_m2='" & Val(Trim(DataGridView1.Rows(i).Cells(14).Value.ToString)) & "'    and code_m3='" & Val(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "'    GROUP BY code_goroh, code_zirgoroh,  code_m1, code_m2,  code_m3    ", ClsFunction.DataType.DataTable)

                            End If
                            Dim cm2 As New SqlCommand
                            cm2.Connection = ClsFunction.setcon()

                            cm2.CommandText = "insert into sanad2(noe_atf,salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3)values(@noe_atf,@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3)"

                            cm2.Parameters.AddWithValue("@noe_atf", "بستن بودجه ای")
                            cm2.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                            cm2.Parameters.AddWithValue("@code_s", x)
                            cm2.Parameters.AddWithValue("@r", i + 1)
                            ' r numbers the lines from 1 in grid order. The loop variable i starts
                            ' at 0.
                            cm2.Parameters.AddWithValue("@code_h", Trim(DataGridView1.Rows(i).Cells(9).Value.ToString))
                            cm2.Parameters.AddWithValue("@code_g", Val(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)))
                            cm2.Parameters.AddWithValue("@code_k", Val(Trim(DataGridView1.Rows(i).Cells(5).Value.ToString)))
                            cm2.Parameters.AddWithValue("@code_m", Val(Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)))
                            cm2.Parameters.AddWithValue("@code_t", Val(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)))

                            ' code_mh comes from three possible sources. If a zirgroh_vabaste
                            ' mapping exists for the grouping, it is that mapping's code_boje.
                            ' Without a mapping, it is the goroh and zirgoroh digits joined as
                            ' text, so goroh 12 and zirgoroh 3 give "123". Rows without rr33 keep
                            ' grid column 8.
                            If rr33.Rows.Count > 0 Then
                                Dim rr55 As New DataTable
                                rr55 = objDbfunctions.FunQry("select code_boje from zirgroh_vabaste  where code_groh='" & Val(Trim(rr33.Rows(0).Item(1).ToString)).ToString & "' and   code_m='" & Val(Trim(rr33.Rows(0).Item(2).ToString)).ToString & "'  and   code_m1='" & Val(Trim(rr33.Rows(0).Item(3).ToString)).ToString & "'  and   code_m2='" & Val(Trim(rr33.Rows(0).Item(4).ToString)).ToString & "' and   code_m3='" & Val(Trim(rr33.Rows(0).Item(5).ToString)).ToString & "'   and  salmali='" & set_data.id_salmali.ToString & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                                If rr55.Rows.Count > 0 Then
                                    cm2.Parameters.AddWithValue("@code_mh", Val(rr55.Rows(0).Item(0).ToString))
                                Else
                                    cm2.Parameters.AddWithValue("@code_mh", Val(Trim(rr33.Rows(0).Item(1).ToString)).ToString & Val(Trim(rr33.Rows(0).Item(2).ToString)).ToString)
                                End If
                            Else
                                cm2.Parameters.AddWithValue("@code_mh", Val(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)))
                            End If
                            If rr3.Rows.Count < 1 Then
                                cm2.Parameters.AddWithValue("@sharh_articl", "بابت بستن حسابهای بودجه ای")
                            Else
                                cm2.Parameters.AddWithValue("@sharh_articl", Trim(DataGridView1.Rows(i).Cells(1).Value.ToString))
                            End If

                            ' Grid debit and credit are already absolute values, and one of the
                            ' two is 0 on every row.
                            cm2.Parameters.AddWithValue("@mab_bad", CDec(DataGridView1.Rows(i).Cells(2).Value.ToString))
                            cm2.Parameters.AddWithValue("@mab_bas", CDec(DataGridView1.Rows(i).Cells(3).Value.ToString))
                            cm2.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                            cm2.Parameters.AddWithValue("@shomare", 0)

                            cm2.Parameters.AddWithValue("@code_a", set_data.code_a)

                            cm2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cm2.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cm2.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cm2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            cm2.Parameters.AddWithValue("@code_t2", Val(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)))

                            ' With rr33, all five grouping codes come from the re-read sanad2
                            ' group. Otherwise goroh and zirgoroh come from the grid, and m1 to m3
                            ' are written as 0 even when the grid holds other values.
                            If rr33.Rows.Count > 0 Then
                                cm2.Parameters.AddWithValue("@code_goroh", Val(Trim(rr33.Rows(0).Item(1).ToString)).ToString)
                                cm2.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(rr33.Rows(0).Item(2).ToString)).ToString)
                                cm2.Parameters.AddWithValue("@code_m1", Val(Trim(rr33.Rows(0).Item(3).ToString)).ToString)
                                cm2.Parameters.AddWithValue("@code_m2", Val(Trim(rr33.Rows(0).Item(4).ToString)).ToString)
                                cm2.Parameters.AddWithValue("@code_m3", Val(Trim(rr33.Rows(0).Item(5).ToString)).ToString)
                            Else
                                cm2.Parameters.AddWithValue("@code_goroh", Val(Trim(DataGridView1.Rows(i).Cells(11).Value.ToString)))
                                cm2.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(DataGridView1.Rows(i).Cells(12).Value.ToString)))
                                cm2.Parameters.AddWithValue("@code_m1", 0)
                                cm2.Parameters.AddWithValue("@code_m2", 0)
                                cm2.Parameters.AddWithValue("@code_m3", 0)
                            End If
                            ' A failing insert shows the database message and leaves sabt. The
                            ' header and any lines already inserted stay in the tables, because
                            ' nothing here removes them.
                            Try
                                cm2.ExecuteNonQuery()
                            Catch ex As Exception
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End Try
                        Next
                        ' Sets sabt_g = 1 on every sanad1 voucher of this year and organisation,
                        ' not only the new one. b_sabt sets it back to 0.
                        objDbfunctions.FunQry("update     sanad1 set sabt_g=1  where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Entering either total box or the voucher-number box sends focus to the grid, so the keyboard
    ''' cannot edit them directly.
    ''' </summary>
    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter, TextBoxX4.Enter, TextBoxX2.Enter

        Me.ActiveControl = DataGridView1
    End Sub
    ''' <summary>
    ''' Shows the saved closing voucher if one exists. If none exists, it resets the form for a new
    ''' one. A noe -1 row in sanad_kol means a voucher is saved.
    ''' </summary>
    Private Sub db_show()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        dt1 = objDbfunctions.FunQry("select * from sanad_kol where salmali=" & Trim(set_data.id_salmali.ToString) & " and noe=-1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count < 1 Then
            ' With no voucher saved, the date defaults to the latest voucher date of this
            ' organisation. If that is missing or blank, it falls back to set_data.date_roze.
            dt2 = objDbfunctions.FunQry("select  max(date_s) from  sanad1 where    salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                If Trim(dt2.Rows(0).Item(0).ToString) <> "" Then
                    TextBoxX1.Text = Trim(dt2.Rows(0).Item(0).ToString)
                Else
                    TextBoxX1.Text = set_data.date_roze
                End If
            Else
                TextBoxX1.Text = set_data.date_roze
            End If
            TextBoxX1.Focus()
            TextBoxX1.SelectAll()
            TextBoxX2.Clear()
            TextBoxX3.Clear()
            TextBoxX4.Clear()
            DataGridView1.DataSource = Nothing
        Else
            ' The header fields come from sanad_kol columns by position: 2 is the date, 1 the
            ' number, 7 the debit total and 8 the credit total. Changing the view's column order
            ' would break this.
            TextBoxX1.Text = Trim(dt1.Rows(0).Item(2).ToString)
            TextBoxX2.Text = Trim(dt1.Rows(0).Item(1).ToString)
            TextBoxX3.Text = Trim(dt1.Rows(0).Item(7).ToString)
            TextBoxX4.Text = Trim(dt1.Rows(0).Item(8).ToString)
            DataGridView1.DataSource = Nothing
            ' Turning off auto-generation keeps the designer's columns, and only columns 0 to 3
            ' are bound by name. The code columns that sabt reads stay empty for a reloaded
            ' voucher, but sabt refuses a saved voucher anyway.
            DataGridView1.AutoGenerateColumns = False

            DataGridView1.DataSource = dt1
            DataGridView1.Columns(0).DataPropertyName = "code_h_m"
            DataGridView1.Columns(1).DataPropertyName = "name_m"
            DataGridView1.Columns(2).DataPropertyName = "mab_bad"
            DataGridView1.Columns(3).DataPropertyName = "mab_bas"

        End If

    End Sub
    ''' <summary>
    ''' Fills the grid with the lines that would close the budget accounts. It is refused once a
    ''' voucher number is present, so a saved voucher cannot be overwritten in the grid.
    ''' </summary>
    Private Sub hasab()
        If Trim(TextBoxX2.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' When code_dy is "1", accounts in group 1 under ledger 12 are closed along with group 6;
        ' otherwise only group 6 is closed.
        If set_data.code_dy = "1" Then
            ' Each result row is one account key with its net debit minus credit, and zero nets
            ' are dropped by HAVING. code_h_m is code_h alone when code_mh is 0; otherwise it is
            ' code_h followed by code_mh, so 1201 and 5 give "12015". name_m is looked up from
            ' code_hasab, and name_ma is the empty literal.
            dt1 = objDbfunctions.FunQry(" select  code_g,code_k,code_m,code_t, code_mh,  case when code_mh =0 then ltrim(rtrim( cast(code_h as nvarchar(15)))) else ltrim(rtrim(cast(code_h as nvarchar(15))))+cast(code_mh as nvarchar(15)) end   as code_h_m,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g=code_g and  a.code_k=code_k and a.code_m=code_m  and a.code_t=code_t and a.code_t2=code_t2) name_m,'' as name_ma,sum(mab_bad)-sum(mab_bas),code_h ,code_t2, code_goroh,  code_zirgoroh,code_m1,code_m2,code_m3 from sanad2 as a where salmali=" & Trim(set_data.id_salmali.ToString) & " and  (code_g=6 or (code_g=1 and code_k=12)  )and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' group by  salmali,code_dy,code_g,code_k,code_m,code_t,code_t2,code_h,code_mh, code_goroh,  code_zirgoroh,code_m1,code_m2,code_m3   having (sum(mab_bad)-sum(mab_bas)) <> 0 order by code_g,code_k,code_m,code_t,code_t2,code_m1,code_m2,code_m3,code_mh", ClsFunction.DataType.DataTable)
        Else
            dt1 = objDbfunctions.FunQry(" select  code_g,code_k,code_m,code_t, code_mh,  case when code_mh =0 then ltrim(rtrim( cast(code_h as nvarchar(15)))) else ltrim(rtrim(cast(code_h as nvarchar(15))))+cast(code_mh as nvarchar(15)) end   as code_h_m,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.code_g=code_g and  a.code_k=code_k and a.code_m=code_m  and a.code_t=code_t and a.code_t2=code_t2) name_m,'' as name_ma,sum(mab_bad)-sum(mab_bas),code_h ,code_t2, code_goroh,  code_zirgoroh,code_m1,code_m2,code_m3 from sanad2 as a  where salmali=" & Trim(set_data.id_salmali.ToString) & " and  (code_g=6   )and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' group by  salmali,code_dy,code_g,code_k,code_m,code_t,code_t2,code_h,code_mh, code_goroh,  code_zirgoroh,code_m1,code_m2,code_m3   having (sum(mab_bad)-sum(mab_bas)) <> 0 order by code_g,code_k,code_m,code_t,code_t2,code_m1,code_m2,code_m3,code_mh", ClsFunction.DataType.DataTable)
        End If

        ' With no non-zero balances, the grid and totals are left as they were.
        If dt1.Rows.Count > 0 Then
            Try
                DataGridView1.DataSource = Nothing
            Catch ex As Exception

            End Try
            Try
                DataGridView1.Rows.Clear()
            Catch ex As Exception

            End Try
            Dim bed, bes, mande As Decimal
            bed = 0
            bes = 0
            mande = 0
            For i As Integer = 0 To dt1.Rows.Count - 1
                ' Column 7 is the empty name_ma literal from the query, so the name shown is
                ' column 6.
                If Trim(dt1.Rows(i).Item(7).ToString) = "" Then
                    ' Each balance goes on the opposite side so the voucher zeroes it. A net of
                    ' +500 becomes credit 500 and a net of -200 becomes debit 200. A net of
                    ' exactly 0 cannot occur because of the HAVING clause.
                    If CDec(dt1.Rows(i).Item(8).ToString) > 0 Then
                        DataGridView1.Rows.Add(Trim(dt1.Rows(i).Item(5).ToString), Trim(dt1.Rows(i).Item(6).ToString), 0, Math.Abs(CDec(dt1.Rows(i).Item(8).ToString)), Trim(dt1.Rows(i).Item(0).ToString), Trim(dt1.Rows(i).Item(1).ToString), Trim(dt1.Rows(i).Item(2).ToString), Trim(dt1.Rows(i).Item(3).ToString), Trim(dt1.Rows(i).Item(4).ToString), Trim(dt1.Rows(i).Item(9).ToString), Trim(dt1.Rows(i).Item(10).ToString), Trim(dt1.Rows(i).Item(11).ToString), Trim(dt1.Rows(i).Item(12).ToString), Val(dt1.Rows(i).Item(13).ToString), Val(dt1.Rows(i).Item(14).ToString), Val(dt1.Rows(i).Item(15).ToString))
                    End If
                    If CDec(dt1.Rows(i).Item(8).ToString) < 0 Then
                        DataGridView1.Rows.Add(Trim(dt1.Rows(i).Item(5).ToString), Trim(dt1.Rows(i).Item(6).ToString), Math.Abs(CDec(dt1.Rows(i).Item(8).ToString)), 0, Trim(dt1.Rows(i).Item(0).ToString), Trim(dt1.Rows(i).Item(1).ToString), Trim(dt1.Rows(i).Item(2).ToString), Trim(dt1.Rows(i).Item(3).ToString), Trim(dt1.Rows(i).Item(4).ToString), Trim(dt1.Rows(i).Item(9).ToString), Trim(dt1.Rows(i).Item(10).ToString), Trim(dt1.Rows(i).Item(11).ToString), Trim(dt1.Rows(i).Item(12).ToString), Val(dt1.Rows(i).Item(13).ToString), Val(dt1.Rows(i).Item(14).ToString), Val(dt1.Rows(i).Item(15).ToString))
                    End If
                Else
                    If CDec(dt1.Rows(i).Item(8).ToString) > 0 Then
                        DataGridView1.Rows.Add(Trim(dt1.Rows(i).Item(5).ToString), Trim(dt1.Rows(i).Item(7).ToString), 0, Math.Abs(CDec(dt1.Rows(i).Item(8).ToString)), Trim(dt1.Rows(i).Item(0).ToString), Trim(dt1.Rows(i).Item(1).ToString), Trim(dt1.Rows(i).Item(2).ToString), Trim(dt1.Rows(i).Item(3).ToString), Trim(dt1.Rows(i).Item(4).ToString), Trim(dt1.Rows(i).Item(9).ToString), Trim(dt1.Rows(i).Item(10).ToString), Trim(dt1.Rows(i).Item(11).ToString), Trim(dt1.Rows(i).Item(12).ToString), Val(dt1.Rows(i).Item(13).ToString), Val(dt1.Rows(i).Item(14).ToString), Val(dt1.Rows(i).Item(15).ToString))
                    End If
                    If CDec(dt1.Rows(i).Item(8).ToString) < 0 Then
                        DataGridView1.Rows.Add(Trim(dt1.Rows(i).Item(5).ToString), Trim(dt1.Rows(i).Item(7).ToString), Math.Abs(CDec(dt1.Rows(i).Item(8).ToString)), 0, Trim(dt1.Rows(i).Item(0).ToString), Trim(dt1.Rows(i).Item(1).ToString), Trim(dt1.Rows(i).Item(2).ToString), Trim(dt1.Rows(i).Item(3).ToString), Trim(dt1.Rows(i).Item(4).ToString), Trim(dt1.Rows(i).Item(9).ToString), Trim(dt1.Rows(i).Item(10).ToString), Trim(dt1.Rows(i).Item(11).ToString), Trim(dt1.Rows(i).Item(12).ToString), Val(dt1.Rows(i).Item(13).ToString), Val(dt1.Rows(i).Item(14).ToString), Val(dt1.Rows(i).Item(15).ToString))
                    End If
                End If
            Next
            ' The totals are summed from the grid rather than from dt1. Setting the text boxes
            ' raises their TextChanged handlers, which add thousands separators.
            If DataGridView1.Rows.Count > 0 Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    bed = bed + CDec(DataGridView1.Rows(i).Cells(2).Value.ToString)
                    bes = bes + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
                    mande = bed - bes
                Next
                TextBoxX3.Text = bed
                TextBoxX4.Text = bes

            End If
        End If
    End Sub
    ''' <summary>
    ''' On first display, it loads any saved voucher and shades alternating rows. ButtonX3 is hidden
    ''' when NoeMali is 0.
    ''' </summary>
    Private Sub Form_Sanad_Ekhtetamy_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        db_show()
        Dim rowstyle_1 As New DataGridViewCellStyle
        rowstyle_1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = rowstyle_1
        If set_narmafzar.NoeMali = 0 Then
            ButtonX3.Visible = False
        End If

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        hasab()
    End Sub

    ''' <summary>
    ''' Enter on a valid date moves focus to ToolStripButton3, so a second Enter runs hasab. An
    ''' invalid date keeps focus in the box.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Form_sanad_ha1a.chek_date(TextBoxX1.Text) = True Then
                Me.ActiveControl = BindingNavigator1
                ToolStripButton3.Select()
            Else
                TextBoxX1.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' Text that is not numeric after removing commas is left as typed. Otherwise it is
        ' reformatted, so 1234567 becomes "1,234,567". A value of 0 becomes an empty string under
        ' this pattern, and the caret is moved to the end.
        If Not IsNumeric(Replace(TextBoxX3.Text, ",", "")) Then Exit Sub
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    ''' <summary>
    ''' Applies the same formatting to the credit total, including showing 0 as blank.
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Not IsNumeric(Replace(TextBoxX4.Text, ",", "")) Then Exit Sub
        TextBoxX4.Text = Format(CDec(Replace(TextBoxX4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub
    ''' <summary>
    ''' Deletes the saved closing voucher from sanad1, sanad2 and sanad2markazhazine by its number.
    ''' It then clears TextBoxX2 and reloads the form.
    ''' </summary>
    Private Sub b_sabt()
        ' A type 2 voucher in sanad for this year and organisation blocks deletion; the message
        ' reports the final closing voucher as already recorded.
        dt1 = objDbfunctions.FunQry("select * from sanad where salmali=" & Trim(set_data.id_salmali.ToString) & " and noe=2 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "سند اختتامیه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Val of a blank or non-numeric number gives 0, which is reported as not saved.
        If Val(TextBoxX2.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                objDbfunctions.FunQry(" delete from sanad1 where code_s=" & Val(TextBoxX2.Text) & " and salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from sanad2 where code_s=" & Val(TextBoxX2.Text) & " and salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from sanad2markazhazine where code_s=" & Val(TextBoxX2.Text) & " and salmali=" & set_data.id_salmali.ToString & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                TextBoxX2.Text = ""
                ' This undoes the sabt_g = 1 that sabt set, again for all vouchers of this year
                ' and organisation.
                objDbfunctions.FunQry("update     sanad1 set sabt_g=0  where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                db_show()
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Prints the saved voucher through the bastane_hesabe_movagat report in Form_gozaresh. With no
    ''' voucher number, it shows a message instead.
    ''' </summary>
    Private Sub print()
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim rptdc As New bastane_hesabe_movagat
        rep_set.seting(rptdc)
        rptdc.SetParameterValue("tarikh", Trim(TextBoxX1.Text))
        rptdc.SetParameterValue("moshakhasat", set_data.moshakhasat)
        rptdc.SetParameterValue("name_sh", Trim(set_data.name_shercat))

        ' Rows are selected by year, organisation codes and noe -1, the same filter db_show uses,
        ' not by voucher number.
        rptdc.RecordSelectionFormula = "{sanad.salmali}=" & set_data.id_salmali.ToString & " and {sanad.noe}=-1 and {sanad.code_a}='" & set_data.code_a & "'  and {sanad.code_sh}='" & set_data.code_sh & "' and {sanad.code_b}='" & set_data.code_b & "' and {sanad.code_da}='" & set_data.code_da & "' and {sanad.code_dy}='" & set_data.code_dy & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = rptdc
        Form_gozaresh.ShowDialog()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared shortcut keys for the grid, navigator, ButtonX3 and the date box: F4 saves, F6 prints
    ''' and F8 deletes the voucher.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, ButtonX3.KeyUp, DataGridView1.KeyUp, TextBoxX1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If

        If e.KeyCode = Keys.F6 Then
            print()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
    End Sub
    ''' <summary>
    ''' Removes the slashes, reads the leading number with Val and rewrites it with slashes after
    ''' the fourth and sixth digits from the left, so typing 12345678 shows "1234/56/78". The caret
    ''' is then moved to the end so typing continues there.
    ''' </summary>
    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(Val(Replace(TextBoxX1.Text, "/", "")), "####/##/##")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    ''' <summary>
    ''' Opens a help page under the folder in set_data.buffer. Any error from Process.Start is
    ''' ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page632.htm")
        Catch ex As Exception
        End Try

    End Sub
End Class
