' Loads a list of hasab_kol accounts into DataGridView1, choosing the query from which other forms
' are currently visible and from the values of noe, NoeMali, NoeA and ch1. Before building the
' query, it copies identifiers from the current grid row of certain visible forms into the shared
' fields id_chek, mab_chek, noe_form, code and id_r. The query text s starts with a default and is
' overwritten by each later matching block, so when several conditions hold, the last one wins.
' The shared strings ShartCodeHesab, s1, s2, shart_bank, set_data.sa and Form_sanad_ha1a.s3 are
' spliced into the SQL, and ShartCodeHesab is also changed here. Option Compare Text makes every
' string comparison in this file case-insensitive, including the ComboBox text matches.
Option Compare Text

Imports DevComponents.DotNetBar


Partial Public Class Form_entakhab_hasab_asli
    Inherits System.Windows.Forms.Form

  
    ''' <summary>
    ''' Builds the SQL, runs it through objDbfunctions.FunQry, binds the returned DataTable to the
    ''' grid, maps the twelve grid columns to fields, and resets filter and sort state.
    ''' </summary>
    Private Sub db_goroh_show()

        ' If the source grid has no current row, CurrentRow is Nothing and the exception is
        ' swallowed. Fields assigned before the failure keep their new values, the rest keep old
        ' ones, and query building below still runs.
        Try
            If Form_Kh_Nagd.Visible = True Then
                ' Val reads only the leading numeric part of the cell text, so "12x" gives 12 and
                ' non-numeric text gives 0. Cells 27, 1 and 45 are read by fixed position, so they
                ' must match that grid's column order.
                id_chek = Val(Form_Kh_Nagd.DataGridView1.CurrentRow.Cells(27).Value.ToString)
                mab_chek = Val(Form_Kh_Nagd.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                noe_form = 1
                code = Val(Form_Kh_Nagd.t1.Text)
                id_r = Val(Form_Kh_Nagd.DataGridView1.CurrentRow.Cells(45).Value.ToString)
            End If
            ' Checked independently of the block above; if both forms are visible, this block's
            ' values overwrite the ones just read from Form_Kh_Nagd.
            If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True Then
                id_chek = Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(39).Value.ToString)
                mab_chek = Val(Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                noe_form = Form_Kh_Aval_Bank_Bargashti_Sandog1.noe_form_bank
                code = 0
                id_r = 0
            End If
        Catch ex As Exception

        End Try
        Try
            If Form_Daftare_Vabaste1.Visible = True Then
                ' set_data.sa is assigned only on this path. On every other path it keeps the
                ' value from an earlier call, and it is still concatenated into several queries
                ' below.
                If ch1.Checked = False Then
                    If Form_Daftare_Vabaste1.Tag = "0" Then
                        ' Correlated subquery: keeps only accounts that have at least one sanad2
                        ' row with the same code_g, code_k, code_m, code_t, code_t2 and code_h, in
                        ' the same salmali, code_da and code_dy, with code_zirgoroh above '0'.
                        set_data.sa = " and code_h in(select code_h from sanad2 where hasab_kol.code_g=code_g and  hasab_kol.code_k=code_k and  hasab_kol.code_m=code_m and   hasab_kol.code_t=code_t and   hasab_kol.code_t2=code_t2 and   salmali=" & Trim(set_data.id_salmali) & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_zirgoroh>'0' and hasab_kol.code_h=code_h  ) "
                    Else
                        ' Same filter as the Tag "0" case, but the sanad2 row must also have a
                        ' matching sanad2markazhazine row on all eight key columns of the inner
                        ' join.
                        set_data.sa = " and code_h in(SELECT        sanad2.code_h FROM            sanad2 INNER JOIN  sanad2markazhazine ON sanad2.salmali = sanad2markazhazine.salmali AND sanad2.code_s = sanad2markazhazine.code_s AND sanad2.r = sanad2markazhazine.r AND    sanad2.code_a = sanad2markazhazine.code_a AND sanad2.code_sh = sanad2markazhazine.code_sh AND sanad2.code_b = sanad2markazhazine.code_b AND   sanad2.code_da = sanad2markazhazine.code_da AND sanad2.code_dy = sanad2markazhazine.code_dy where  hasab_kol.code_g=sanad2.code_g and  hasab_kol.code_k=sanad2.code_k and  hasab_kol.code_m=sanad2.code_m and   hasab_kol.code_t=sanad2.code_t and   hasab_kol.code_t2=sanad2.code_t2 and   sanad2.salmali=" & Trim(set_data.id_salmali) & " and sanad2.code_da='" & set_data.code_da & "' and sanad2.code_dy='" & set_data.code_dy & "'  and sanad2.code_zirgoroh>'0' and hasab_kol.code_h=sanad2.code_h  ) "
                    End If
                End If
            End If
            Dim s As String = ""

            ' Every query puts "salmali =" directly after ShartCodeHesab, so the field must be
            ' empty or end with "and ". If it starts empty, it becomes "  (name_k<>'' and name_k
            ' is not null ) and ". Because the shared field is rebuilt from itself, each call
            ' prepends the clause again; repeated AND terms do not change which rows match.
            ShartCodeHesab = "  (name_k<>'' and name_k is not null ) and " & ShartCodeHesab
            ' This appends to the shared field rather than to a local copy, so the code_g<>6 term
            ' stays for later calls and for other code that reads ShartCodeHesab.
            If NoeMali = 1 And Form_Kh_Daryaft2.Visible = True Then
                ShartCodeHesab = ShartCodeHesab & " code_g<>6 and "
            End If
            ' Default query, kept only if no later block matches. The cast adds an En column set
            ' to 0 (unchecked) on every row, which feeds grid column 11. Rows are ordered by the
            ' five code columns.
            s = "select *,cast('0'  as bit) as En  from  hasab_kol  as a  where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & set_data.sa & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"
            ' These variants drop set_data.sa and Form_sanad_ha1a.s3 and restrict by
            ' code_g/code_k, based on which of the first five ComboBox items is selected. If the
            ' list has fewer items, Items(n) throws and the outer Catch shows the message without
            ' binding anything.
            If Form_Daftare_Etebarat.Visible = True And Form_sanad_ha1a.Visible = False Then
                If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(0)) Then
                    s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=7 order by code_g,code_k,code_m,code_t,code_t2"
                End If
                If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(1)) Then
                    s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=8 and code_k=1 order by code_g,code_k,code_m,code_t,code_t2"
                End If
                If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(2)) Then
                    s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=8 and code_k=2 order by code_g,code_k,code_m,code_t,code_t2"
                End If
                If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(3)) Then
                    s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=8  and code_k=3 order by code_g,code_k,code_m,code_t,code_t2"
                End If
                ' Item 4 widens to every code_g=8 account, while items 1 to 3 each narrow to
                ' code_k 1, 2 or 3.
                If Trim(Form_Daftare_Etebarat.ComboBox1.Text) = Trim(Form_Daftare_Etebarat.ComboBox1.Items(4)) Then
                    s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (code_g=8 ) order by code_g,code_k,code_m,code_t,code_t2"
                End If
            End If
            ' Item 0 selects code_g=7 and item 1 selects code_g=8. Other selections leave s as set
            ' by earlier blocks.
            If Form_Tafrige_Budge.Visible = True Then
                If Trim(Form_Tafrige_Budge.ComboBox1.Text) = Trim(Form_Tafrige_Budge.ComboBox1.Items(0)) Then
                    s = " select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g=7 order by code_g,code_k,code_m,code_t,code_t2"
                End If
                If Trim(Form_Tafrige_Budge.ComboBox1.Text) = Trim(Form_Tafrige_Budge.ComboBox1.Items(1)) Then
                    s = " select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (code_g=8 ) order by code_g,code_k,code_m,code_t,code_t2"
                End If
            End If
            ' Runs whenever this form is visible, so it overrides the default and the
            ' Form_Daftare_Etebarat choice.
            If Form_Amare_Mahane.Visible = True Then
                s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and (code_g=7 or code_g=8 ) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If
            ' Every alternative in this condition also requires Form_moshakhasat_chek1a to be
            ' hidden.
            If ((Form_Kh_Rep_Shora.Visible = True Or Form_Tarife_Daste_Chek.Visible = True Or (Form_Morore_Daste_Chek.Visible = True And Form_sanad_ha1a.Visible = False) Or (Form_Morore_Daste_Cheka.Visible = True And Form_sanad_ha1a.Visible = False) Or Form_ChapChek1a.Visible = True) Or (Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True And noe = 6) Or (Form_Kh_Odat_Filter.Visible = True And (noe = 5 Or noe = 6)) Or (Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And (noe = 5 Or noe = 6)) Or (Form_Kh_Nagd.Visible = True And Form_Kh_Odat_Filter.Visible = False And noe = 1000) Or (Form_Kh_AsnadDarjaryanVosol1.Visible = True And noe = 1000) Or Form_Kh_Vosol_Filter.Visible = True) And Form_moshakhasat_chek1a.Visible = False Then
                ' Like the earlier append, this changes the shared ShartCodeHesab, so the same
                ' term can be added more than once in a single call.
                If NoeMali = 1 Then
                    ShartCodeHesab = ShartCodeHesab & " code_g<>6 and "

                End If
                ' Unlike most queries, this one selects no En column. noe_vabaste<>'1' alone would
                ' drop rows where noe_vabaste is NULL, so NULL is admitted explicitly.
                s = "select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and (code_g=1  " & shart_bank & "  and (code_t>0 or code_t2>0)) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (noe_vabaste<>'1' or noe_vabaste is null) order by code_g,code_k,code_m,code_t,code_t2"

            End If
            ' This case is also covered by the condition above, so it overrides that query. It
            ' drops ShartCodeHesab and shart_bank entirely and fixes code_k=11.
            If Form_Kh_AsnadDarjaryanVosol1.Visible = True And noe = 1000 Then
                s = "select * from  hasab_kol where  salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and (code_g=1  and code_k=11 and (code_t>0 or code_t2>0)) and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (noe_vabaste<>'1' or noe_vabaste is null) order by code_g,code_k,code_m,code_t,code_t2"
            End If
            ' Lists every account allowed by ShartCodeHesab, s1 and s2, with code_g=6 excluded
            ' when NoeMali is 1.
            If (Form_Kh_Daryaft2.Visible = True And noe = 3) Or (Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True And noe = 3) Or (Form_Kh_Odat_Filter.Visible = True And (noe = 3 Or noe = 4)) Or (Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And (noe = 3 Or noe = 4)) Then

                If NoeMali = 1 Then
                    ShartCodeHesab = ShartCodeHesab & " code_g<>6 and "

                End If
                s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_g,code_k,code_m,code_t,code_t2"

            End If

            If Form_Kh_Daryaft2.Visible = True And noe = 2 Then
                ' Works on a local copy, so the code_g<>6 and CodeGDaramad terms do not persist in
                ' ShartCodeHesab, unlike the blocks above. With ch1 unchecked and CodeGDaramad 4,
                ' the WHERE clause gains " code_g=4 and ".
                Dim shart As String = ShartCodeHesab
                If NoeMali = 1 Then
                    shart = ShartCodeHesab & " code_g<>6 and "


                End If
                If ch1.Checked = False Then
                    shart = shart & " code_g=" & CodeGDaramad & " and "

                End If
                s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & shart & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_g,code_k,code_m,code_t,code_t2"

            End If


            ' This block and the next build identical SQL for noe 1 and 2. When ch1 is checked,
            ' both are skipped and s keeps whatever an earlier block set. ShartCodeHesab is not
            ' used here.
            If Form_Kh_Pardakht1.Visible = True And noe = 1 And ch1.Checked = False Then
                s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='1'  " & shart_bank & "  and code_t>'0'  and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If
            If Form_Kh_Pardakht1.Visible = True And noe = 2 And ch1.Checked = False Then
                s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='1'  " & shart_bank & "  and code_t>'0'  and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If
            ' The Tag "0" case chooses by year. NoeMali 1 from salmali 1399 and NoeMali 3 from
            ' 1402 also admit code_g=CodeGHazine rows whose code_k is not 1. For example, NoeMali
            ' 3 with salmali 1401 gets only noe_vabaste='1' rows.
            If Form_Daftare_Vabaste1.Visible = True And noe = 1 Then
                If Form_Daftare_Vabaste1.Tag = "0" Then


                    If (NoeMali = 1 And set_data.salmali >= 1399) Or (NoeMali = 3 And set_data.salmali >= 1402) Then

                        s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & set_data.sa & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and ((noe_vabaste='1')or (code_g=" & CodeGHazine & " and code_k<>1))  order by code_g,code_k,code_m,code_t,code_t2"
                    Else

                        s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & set_data.sa & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_vabaste='1'  order by code_g,code_k,code_m,code_t,code_t2"

                    End If
                Else
                    ' With any other Tag, only accounts with code_t2 above '0' are listed, from
                    ' code_g '7' when NoeMali is 3 and from '8' otherwise.
                    If NoeMali = 3 Then
                        s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & set_data.sa & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='7' and code_t2>'0' order by code_g,code_k,code_m,code_t,code_t2"
                    Else
                        s = "select *,cast('0'  as bit) as En  from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & set_data.sa & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_g='8' and code_t2>'0' order by code_g,code_k,code_m,code_t,code_t2"

                    End If
                End If
            End If
            ' Because it comes late, this bank query overrides earlier matches for
            ' Form_Kh_Aval_Bank_Bargashti_Sandog1 unless Form_entakhab_hasab_bank is visible, in
            ' which case the second alternative already matches.
            If noe = 12341 Or Form_entakhab_hasab_bank.Visible = True Or Form_MogayratBank.Visible = True Or (Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True And Form_entakhab_hasab_bank.Visible = False) Then
                s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='1'  " & shart_bank & "  and code_t>'0'  and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If
            If Form_Kh_Daramad1.Visible = True Then
                s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='1'  " & shart_bank & "  and code_t>'0'  and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If

            ' Under Option Compare Text, Noe "B" and NoeA "A" also satisfy these tests.
            If (Form_filter_RizDaramad.Visible = True And Form_filter_RizDaramad.Noe = "b") Or (Form_Kh_Fish.Visible = True And NoeA = "a") Then
                s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='1'  " & shart_bank & "  and code_t>'0'  and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If
            If (Form_Kh_Darkhast1.Visible = True And noe = 1005) Or (Form_Kh_Takhsis1.Visible = True And noe = 2005) Then
                ' ch1 is hidden for these request and allocation cases, and nothing in this method
                ' makes it visible again.
                ch1.Visible = False
                If Form_Kh_Darkhast1.Visible = True Then
                    s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='6' and code_k=8 and     salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

                End If
                If Form_Kh_Takhsis1.Visible = True Then
                    s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='6' and code_k=7    and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

                End If
            End If
            If Form_Kh_Darkhast1.Visible = True And noe = 1006 Then
                s = "select *,cast('0'  as bit) as En  from hasab_kol where code_g='1'  " & shart_bank & "  and code_t>'0'  and salmali=" & Trim(set_data.id_salmali.ToString) & "  " & s1 & s2 & Form_sanad_ha1a.s3 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_g,code_k,code_m,code_t,code_t2"

            End If

            ' Runs whichever s survived the blocks above. If no block changed it, this is the
            ' default query.
            dtab = objDbfunctions.FunQry(s, ClsFunction.DataType.DataTable)
            ' Clears the filter condition and the filter row cells 0 to 11 before rebinding, so
            ' filter text from the previous list does not hide rows of the new one. If any cell is
            ' missing, the error is ignored.
            Me.DataGridView1.RootTable.FilterCondition = Nothing
            Try
                DataGridView1.FilterRow.Cells(0).Value = ""
                DataGridView1.FilterRow.Cells(1).Value = ""
                DataGridView1.FilterRow.Cells(2).Value = ""
                DataGridView1.FilterRow.Cells(3).Value = ""
                DataGridView1.FilterRow.Cells(4).Value = ""
                DataGridView1.FilterRow.Cells(5).Value = ""
                DataGridView1.FilterRow.Cells(6).Value = ""
                DataGridView1.FilterRow.Cells(7).Value = ""
                DataGridView1.FilterRow.Cells(8).Value = ""
                DataGridView1.FilterRow.Cells(9).Value = ""
                DataGridView1.FilterRow.Cells(10).Value = ""
                DataGridView1.FilterRow.Cells(11).Value = ""

            Catch ex As Exception

            End Try
            ' If detaching the old source fails, the method returns without binding dtab, so the
            ' grid keeps showing the previous rows.
            Try
                Me.DataGridView1.DataSource = Nothing
            Catch ex As Exception
                Return
            End Try
            Me.DataGridView1.DataSource = dtab

            ' Columns are bound by index, so this order must match the grid's designed column
            ' layout. Column 11 is the En check flag added by the query.
            Me.DataGridView1.RootTable.Columns(0).DataMember = "code_h"
            Me.DataGridView1.RootTable.Columns(1).DataMember = "name_h"
            Me.DataGridView1.RootTable.Columns(2).DataMember = "code_hm"
            Me.DataGridView1.RootTable.Columns(3).DataMember = "name_m"
            Me.DataGridView1.RootTable.Columns(4).DataMember = "code_hk"
            Me.DataGridView1.RootTable.Columns(5).DataMember = "name_k"
            Me.DataGridView1.RootTable.Columns(6).DataMember = "code_g"
            Me.DataGridView1.RootTable.Columns(7).DataMember = "code_k"
            Me.DataGridView1.RootTable.Columns(8).DataMember = "code_m"
            Me.DataGridView1.RootTable.Columns(9).DataMember = "code_t"
            Me.DataGridView1.RootTable.Columns(10).DataMember = "code_t2"
            Me.DataGridView1.RootTable.Columns(11).DataMember = "En"
            Try
                ' Moves focus to the grid and makes column 1 (name_h) current. Any failure here is
                ' ignored so that binding still completes.
                Me.DataGridView1.Focus()
                Me.DataGridView1.Row = -2
                Me.DataGridView1.CurrentColumn = Me.DataGridView1.RootTable.Columns(1)

            Catch ex As Exception

            End Try
            ' Clearing sort keys leaves the rows in the query's ORDER BY order.
            Me.DataGridView1.RootTable.SortKeys.Clear()

            ' This second reset runs after binding and clears only filter cells 0 to 9.
            Me.DataGridView1.RootTable.FilterCondition = Nothing
            Try
                DataGridView1.FilterRow.Cells(0).Value = ""
                DataGridView1.FilterRow.Cells(1).Value = ""
                DataGridView1.FilterRow.Cells(2).Value = ""
                DataGridView1.FilterRow.Cells(3).Value = ""
                DataGridView1.FilterRow.Cells(4).Value = ""
                DataGridView1.FilterRow.Cells(5).Value = ""
                DataGridView1.FilterRow.Cells(6).Value = ""
                DataGridView1.FilterRow.Cells(7).Value = ""
                DataGridView1.FilterRow.Cells(8).Value = ""
                DataGridView1.FilterRow.Cells(9).Value = ""

            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' Any failure in query building or binding, including SQL errors from FunQry, shows
            ' ex.Message in a right-aligned error box.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
