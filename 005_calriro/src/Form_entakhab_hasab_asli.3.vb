' Takes the account picked in this window's grid and hands it to whichever caller form is open.
' The current row of DataGridView1 holds the account code in cell 0, the name in cell 1, other
' codes in cells 2 and 4 that are used when those columns are clicked, and the five code segments
' in cells 6 to 10. The caller is found by testing each form's Visible flag in a fixed order,
' together with the shared mode value noe, NoeA or a mode field on that form. Most branches copy
' the values, call the caller's own methods, then Close this window and leave; some only copy and
' let later checks run, three run UPDATE commands directly, and update_pish_farz stores a pick
' made for Form_Tanzimat1. Option Compare Text makes string tests such as NoeA = "a" ignore case.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports Fensaro
Imports Janus.Windows.GridEX.EditControls
Imports System.Math
Imports Miritor
Imports Bravara
Imports mivirel


Partial Public Class Form_entakhab_hasab_asli
    Inherits System.Windows.Forms.Form


    Private Sub entakab()

        ' An empty grid has no row to read, so the pick is ignored and this window stays open.
        If DataGridView1.RowCount < 1 Then Exit Sub
        ' Reading Row is guarded on its own. If that read throws, the exception is dropped and the
        ' method goes on as though a row were current. A negative Row value ends the pick without
        ' closing the window.
        Try
            If DataGridView1.Row < 0 Then Exit Sub
        Catch ex As Exception

        End Try
        ' Everything below runs inside this outer Try, whose Catch is empty. Any exception that no
        ' inner Try handles ends the method quietly, which can leave this window open and a caller
        ' form partly filled. Every branch reads the same row layout: cell 0 code, cell 1 name,
        ' cells 6 to 10 the segments.
        Try
            ' Mode 1005 with Form_Kh_Darkhast1 open writes into that form's current grid row. The
            ' code goes to column 1 and the segments to columns 8 to 12, while columns 2 and 13 to
            ' 17 are set to 0 so nothing that row held there before remains. VB's And evaluates
            ' both operands, so the Visible test runs even when noe differs.
            If Form_Kh_Darkhast1.Visible = True And noe = 1005 Then
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                ' Column 2 is zeroed on its own, apart from the run of zeroed columns 13 to 17
                ' just below.
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(2).Value = 0

                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(13).Value = 0
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(14).Value = 0
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(15).Value = 0
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(16).Value = 0
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(17).Value = 0

                ' The row is fully written before sabt2 and nomayeshnamehesab are called, so both
                ' see the new segments. No Exit Sub follows. The method continues through the
                ' later checks, and any later check that tests only visibility can also act on
                ' this same pick.
                Form_Kh_Darkhast1.sabt2()
                Form_Kh_Darkhast1.nomayeshnamehesab()
            End If


            ' Mode 2005 does the same for Form_Kh_Takhsis1: same source cells, same target
            ' columns, same zeroing and the same two calls afterwards. Because 1005 and 2005
            ' differ, at most one of these two blocks runs in a call.
            If Form_Kh_Takhsis1.Visible = True And noe = 2005 Then
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(2).Value = 0

                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(13).Value = 0
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(14).Value = 0
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(15).Value = 0
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(16).Value = 0
                Form_Kh_Takhsis1.DataGridView1.CurrentRow.Cells(17).Value = 0

                Form_Kh_Takhsis1.sabt2()
                Form_Kh_Takhsis1.nomayeshnamehesab()
            End If


            ' Mode 1006 fills a second account slot on Form_Kh_Darkhast1's row. Column 4 gets code
            ' and name joined by " _ ", so code 2105 with name Cash gives "2105 _ Cash". The
            ' segments go to columns 18 to 22. Nothing is zeroed, and only sabt2 is called.
            If Form_Kh_Darkhast1.Visible = True And noe = 1006 Then
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) + " _ " + Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(19).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(20).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(21).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                Form_Kh_Darkhast1.DataGridView1.CurrentRow.Cells(22).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                Form_Kh_Darkhast1.sabt2()

            End If


            ' Mode 101 writes into no form. It stores the pick in the shared variables code_g
            ' through code_t2, code_h and name_h, all as trimmed cell text.
            If noe = 101 Then

                code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                code_t1 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                code_h = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                name_h = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If

            ' When code_g holds -1, the account level comes from the clicked column. Column 0
            ' takes all five segments. Column 2 keeps three and forces t1 and t2 to 0. Column 4
            ' keeps two and forces m, t1 and t2 to 0. code_h takes the code shown in the clicked
            ' column. For example, segments 1,2,3,4,5 and a click in column 2 leave g=1, k=2, m=3,
            ' t1=0, t2=0.
            If code_g = -1 Then

                ' Any other column gets an error message box. Exit Sub then leaves this window
                ' open so the user can click one of the three code columns instead.
                If DataGridView1.CurrentColumn.Index <> 0 And DataGridView1.CurrentColumn.Index <> 2 And DataGridView1.CurrentColumn.Index <> 4 Then
                    Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If DataGridView1.CurrentColumn.Index = 0 Then
                    code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    code_t1 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    ' A column 0 click sets every shared segment from the row, and the code from
                    ' cell 0. name_h is left as it was in this path.
                    code_h = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)


                End If
                If DataGridView1.CurrentColumn.Index = 2 Then
                    code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    code_t1 = 0
                    code_t2 = 0
                    ' code_h takes the code printed in column 2, not the one in column 0.
                    code_h = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)


                End If
                ' Column 4 is the shortest level. Only g and k come from the row, and code_h takes
                ' the code shown in column 4.
                If DataGridView1.CurrentColumn.Index = 4 Then
                    code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    code_m = 0
                    code_t1 = 0
                    code_t2 = 0
                    code_h = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)


                End If

            End If


            ' From here on, each group of checks has its own Try with an empty Catch. A failure
            ' inside a group skips the rest of that group, and execution resumes at the next group
            ' rather than at the outer handler.
            Try

                ' Form_Kh_Fish is chosen when NoeA is "a"; under Option Compare Text, "A" matches
                ' too. The code goes to TIdBank, the segments to its code_*b fields and the name
                ' to TNameBank, and then this window closes.
                If Form_Kh_Fish.Visible = True And NoeA = "a" Then
                    Form_Kh_Fish.TIdBank.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Fish.code_gb = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Fish.code_kb = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Fish.code_mb = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Fish.code_tb = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Fish.code_t2b = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    ' The name is set after the segment fields, so the whole account is in place
                    ' when TNameBank changes.
                    Form_Kh_Fish.TNameBank.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Close()
                    Exit Sub
                End If

                ' Form_Kh_Daramad1 is matched on visibility alone, with no mode test. Its current
                ' grid row gets the code in column 8 and the segments in columns 18 to 22, then
                ' sabt2 runs. There is no exit, so later checks still see this pick, and the Close
                ' near the end shuts the window.
                If Form_Kh_Daramad1.Visible = True Then

                    Form_Kh_Daramad1.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daramad1.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daramad1.DataGridView1.CurrentRow.Cells(19).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daramad1.DataGridView1.CurrentRow.Cells(20).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daramad1.DataGridView1.CurrentRow.Cells(21).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daramad1.DataGridView1.CurrentRow.Cells(22).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Kh_Daramad1.sabt2()
                End If


                ' When Form_entakhab_hasab_bank is open, the pick goes into its current grid row:
                ' code in column 0, name in column 1, segments in columns 11 to 15. That form's
                ' sabt is called before this window closes.
                If Form_entakhab_hasab_bank.Visible = True Then

                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(0).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(13).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(14).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(15).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    Form_entakhab_hasab_bank.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_entakhab_hasab_bank.sabt()
                    Close()
                    Exit Sub
                End If



                ' Mode 12341 writes the segments straight into nagde_vagozari_bank. The target row
                ' is keyed by salmali (id_salmali), id (id_chek) and code_a through code_dy. CDec
                ' turns each cell's text into a Decimal. Empty or non-numeric text throws at that
                ' point, so control jumps to this group's Catch before anything is written.
                If noe = 12341 Then

                    Dim cmd As SqlCommand = New SqlCommand()

                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = " update nagde_vagozari_bank set  code_g_bankr=@code_g_bankr, code_k_bankr=@code_k_bankr, code_m_bankr=@code_m_bankr,  code_t_bankr=@code_t_bankr, code_t2_bankr=@code_t2_bankr  where     " _
                          & "salmali=@salmali and id=@id   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

                    ' The segments are converted with CDec here, not passed as text, so the
                    ' parameters reach the server as decimals.
                    cmd.Parameters.AddWithValue("@code_g_bankr", CDec((DataGridView1.CurrentRow.Cells(6).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_k_bankr", CDec((DataGridView1.CurrentRow.Cells(7).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_m_bankr", CDec((DataGridView1.CurrentRow.Cells(8).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_t_bankr", CDec((DataGridView1.CurrentRow.Cells(9).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_t2_bankr", CDec((DataGridView1.CurrentRow.Cells(10).Value.ToString)))
                    ' If(x, "") passes an empty string whenever x is Nothing and passes x
                    ' unchanged otherwise, so every key parameter carries a value.
                    cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                    cmd.Parameters.AddWithValue("@id", If(CStr(id_chek), ""))
                    cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))

                    ' The number of affected rows is not checked. If no record matches the keys,
                    ' nothing changes, and the branch still calls Form_Kh_Nagd.db_show and closes.
                    cmd.ExecuteNonQuery()
                    Form_Kh_Nagd.db_show()
                    Close()
                    Exit Sub
                End If

                ' The same update runs while Form_Kh_Aval_Bank_Bargashti_Sandog1 is open, provided
                ' noe is none of 3 to 6. Those four values belong to the group further down that
                ' writes into that form's grid row instead. Unlike mode 12341, this branch calls
                ' no refresh before closing.
                If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible And noe <> 3 And noe <> 4 And noe <> 5 And noe <> 6 Then

                    Dim cmd As SqlCommand = New SqlCommand()

                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = " update nagde_vagozari_bank set  code_g_bankr=@code_g_bankr, code_k_bankr=@code_k_bankr, code_m_bankr=@code_m_bankr,  code_t_bankr=@code_t_bankr, code_t2_bankr=@code_t2_bankr  where     " _
                          & "salmali=@salmali and id=@id   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

                    cmd.Parameters.AddWithValue("@code_g_bankr", CDec((DataGridView1.CurrentRow.Cells(6).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_k_bankr", CDec((DataGridView1.CurrentRow.Cells(7).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_m_bankr", CDec((DataGridView1.CurrentRow.Cells(8).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_t_bankr", CDec((DataGridView1.CurrentRow.Cells(9).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_t2_bankr", CDec((DataGridView1.CurrentRow.Cells(10).Value.ToString)))
                    cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                    cmd.Parameters.AddWithValue("@id", If(CStr(id_chek), ""))
                    cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))

                    cmd.ExecuteNonQuery()
                    Close()
                    Exit Sub
                End If


                ' For Form_MogayratBank, code and name go to TextBox5 and TextBox6 and the
                ' segments to its g, k, m, t1 and t2 fields. No save method is called here.
                If Form_MogayratBank.Visible Then

                    Form_MogayratBank.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_MogayratBank.g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_MogayratBank.k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_MogayratBank.m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_MogayratBank.t1 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_MogayratBank.t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_MogayratBank.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Close()
                    Exit Sub
                End If


                ' Form_Kh_Rep_Shora receives the code in t1, the name in t2 and the segments in
                ' its code_ fields, then this window closes.
                If Form_Kh_Rep_Shora.Visible Then

                    Form_Kh_Rep_Shora.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Rep_Shora.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Rep_Shora.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Rep_Shora.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Rep_Shora.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Rep_Shora.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Rep_Shora.t2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)


                    Close()
                    Exit Sub
                End If



                ' Form_filter_RizDaramad holds two account slots, and its own Noe field picks
                ' which one is filled. "a" sets t11, t12 and code_*1; "b" sets t13, t14 and
                ' code_*2. Segments go through Val, so they arrive as numbers: Val("12") is 12,
                ' Val("") is 0 and Val("7x") is 7.
                If Form_filter_RizDaramad.Visible = True And Form_filter_RizDaramad.Noe = "a" Then

                    Form_filter_RizDaramad.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_filter_RizDaramad.code_g1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_filter_RizDaramad.code_k1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_filter_RizDaramad.code_m1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_filter_RizDaramad.code_t1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_filter_RizDaramad.code_t12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    Form_filter_RizDaramad.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If

                ' The "b" slot uses the fields ending in 2, and the display boxes t13 and t14.
                If Form_filter_RizDaramad.Visible = True And Form_filter_RizDaramad.Noe = "b" Then
                    Form_filter_RizDaramad.t13.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_filter_RizDaramad.code_g2 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_filter_RizDaramad.code_k2 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_filter_RizDaramad.code_m2 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_filter_RizDaramad.code_t2 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_filter_RizDaramad.code_t22 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    Form_filter_RizDaramad.t14.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)


                    Close()
                    Exit Sub
                End If


                ' For Form_Kh_Vosol_Filter, mode 1 fills both of its account slots with the same
                ' pick. The first slot (t9, t10, gb1 to tb12) gets Val numbers; the second (t11,
                ' t12, gb2 to tb22) gets trimmed text. Both slots then hold one account until a
                ' mode 2 pick replaces only the second.
                If Form_Kh_Vosol_Filter.Visible = True And noe = 1 Then

                    Form_Kh_Vosol_Filter.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Vosol_Filter.gb1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Vosol_Filter.kb1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Vosol_Filter.mb1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Vosol_Filter.tb1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Vosol_Filter.tb12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Vosol_Filter.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_Vosol_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Vosol_Filter.gb2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Vosol_Filter.kb2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Vosol_Filter.mb2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Vosol_Filter.tb2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Vosol_Filter.tb22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Vosol_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 2 changes only the second slot and leaves the first as it was.
                If Form_Kh_Vosol_Filter.Visible = True And noe = 2 Then


                    Form_Kh_Vosol_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Kh_Vosol_Filter.gb2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Vosol_Filter.kb2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Vosol_Filter.mb2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Vosol_Filter.tb2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Vosol_Filter.tb22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Vosol_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If


                ' Form_Kh_Nagd_Filter repeats the two-slot pattern twice. Modes 1 and 2 serve t9
                ' to t12 with the g/k/m/tr fields; modes 3 and 4 serve t17 to t20 with the
                ' gd/kd/md/td fields. Odd modes fill both slots of their pair, and even modes fill
                ' only the second.
                If Form_Kh_Nagd_Filter.Visible = True And noe = 1 Then
                    Form_Kh_Nagd_Filter.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Nagd_Filter.g1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd_Filter.k1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd_Filter.m1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd_Filter.tr1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Nagd_Filter.tr12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Nagd_Filter.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Nagd_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Nagd_Filter.g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd_Filter.k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd_Filter.m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd_Filter.tr2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Nagd_Filter.tr22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Nagd_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Close()
                    Exit Sub
                End If
                ' As in the other filters, the second slot stores the segments as trimmed strings,
                ' not through Val.
                If Form_Kh_Nagd_Filter.Visible = True And noe = 2 Then
                    Form_Kh_Nagd_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Nagd_Filter.g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd_Filter.k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd_Filter.m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd_Filter.tr2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Nagd_Filter.tr22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Nagd_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 3 opens the second pair. t17 and t18 get code and name with numeric gd1 to
                ' td12, and t19 and t20 get the same account with text in gd2 to td22.
                If Form_Kh_Nagd_Filter.Visible = True And noe = 3 Then

                    Form_Kh_Nagd_Filter.t17.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Nagd_Filter.gd1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd_Filter.kd1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd_Filter.md1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd_Filter.td1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Nagd_Filter.td12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Nagd_Filter.t18.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Nagd_Filter.t19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Nagd_Filter.gd2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd_Filter.kd2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd_Filter.md2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd_Filter.td2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Nagd_Filter.td22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Nagd_Filter.t20.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 4 sets only t19, t20 and gd2 to td22, leaving t17 and t18 untouched.
                If Form_Kh_Nagd_Filter.Visible = True And noe = 4 Then
                    Form_Kh_Nagd_Filter.t19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Nagd_Filter.gd2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd_Filter.kd2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd_Filter.md2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd_Filter.td2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Nagd_Filter.td22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Nagd_Filter.t20.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
            Catch ex As Exception

            End Try
            Try


                ' Mode 1000 with Form_Kh_AsnadDarjaryanVosol1 open sets its bank fields
                ' (TextBoxX3, t5 and code_*b) but neither saves nor closes. The next group can
                ' therefore also act on mode 1000 for Form_Kh_Nagd in the same call.
                If Form_Kh_AsnadDarjaryanVosol1.Visible = True And noe = 1000 Then

                    Form_Kh_AsnadDarjaryanVosol1.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Kh_AsnadDarjaryanVosol1.code_gb = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_AsnadDarjaryanVosol1.code_kb = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_AsnadDarjaryanVosol1.code_mb = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_AsnadDarjaryanVosol1.code_tb = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_AsnadDarjaryanVosol1.code_t2b = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_AsnadDarjaryanVosol1.t5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If


            Catch ex As Exception

            End Try

            Try


                ' Mode 1000 for Form_Kh_Nagd applies only while Form_Kh_Odat_Filter is hidden. The
                ' bank first goes into t4, t5 and the code_*b fields. The loop below then copies
                ' those form values, rather than this grid's cells, into the grid rows, so the
                ' rows and the form fields end up identical.
                If Form_Kh_Nagd.Visible = True And Form_Kh_Odat_Filter.Visible = False And noe = 1000 Then

                    Form_Kh_Nagd.t4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Kh_Nagd.code_gb = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Nagd.code_kb = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Nagd.code_mb = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Nagd.code_tb = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)

                    Form_Kh_Nagd.code_t2b = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Kh_Nagd.t5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    ' Only rows whose column 42 trims to "0" are changed; they get code and name
                    ' in columns 6 and 7 and segments in columns 37 to 41. With three rows holding
                    ' 0, 1 and 0 in column 42, rows 0 and 2 take the new bank and row 1 keeps its
                    ' own. The RowCount test skips the loop for an empty grid.
                    If Form_Kh_Nagd.DataGridView1.RowCount > 0 Then
                        For k As Integer = 0 To Form_Kh_Nagd.DataGridView1.RowCount - 1
                            If Trim(Form_Kh_Nagd.DataGridView1.Rows(k).Cells(42).Value.ToString) = "0" Then
                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(6).Value = Trim(Form_Kh_Nagd.t4.Text)
                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(7).Value = Trim(Form_Kh_Nagd.t5.Text)

                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(37).Value = Form_Kh_Nagd.code_gb
                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(38).Value = Form_Kh_Nagd.code_kb
                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(39).Value = Form_Kh_Nagd.code_mb
                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(40).Value = Form_Kh_Nagd.code_tb
                                Form_Kh_Nagd.DataGridView1.Rows(k).Cells(41).Value = Form_Kh_Nagd.code_t2b

                            End If
                        Next
                    End If

                    ' sabt1 runs after the loop, so it sees the updated rows as well as the new
                    ' form fields.
                    Form_Kh_Nagd.sabt1()


                    Close()

                    Exit Sub
                End If


            Catch ex As Exception

            End Try


            ' Form_Kh_Daftar_As_Daryaftani_Filter has three two-slot pairs. Modes 1 and 2 use t9
            ' to t12 with g/k/m/tr, modes 3 and 4 use t17 to t20 with gd/kd/md/td, and modes 5 and
            ' 6 use t21 to t24 with gb/kb/mb/tb. In each pair, the odd mode fills both slots, the
            ' first as Val numbers and the second as text, and the even mode fills only the
            ' second.
            Try


                If Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And noe = 1 Then
                    Form_Kh_Daftar_As_Daryaftani_Filter.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.g1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.k1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.m1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tr1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tr12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tr2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tr22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 2 rewrites only the second slot of the first pair.
                If Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And noe = 2 Then
                    Form_Kh_Daftar_As_Daryaftani_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tr2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tr22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 3 fills both slots of the second pair with the same account.
                If Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And noe = 3 Then

                    Form_Kh_Daftar_As_Daryaftani_Filter.t17.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.gd1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.kd1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.md1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.td1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.td12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t18.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.gd2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.kd2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.md2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.td2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.td22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t20.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 4 rewrites only the second slot of the second pair, t19 and t20.
                If Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And noe = 4 Then
                    Form_Kh_Daftar_As_Daryaftani_Filter.t19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.gd2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.kd2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.md2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.td2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.td22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t20.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 5 opens the third pair. As with modes 1 and 3, both of its slots get the
                ' picked account.
                If Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And noe = 5 Then

                    Form_Kh_Daftar_As_Daryaftani_Filter.t21.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.gb1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.kb1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.mb1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tb1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tb12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t22.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t23.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.gb2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.kb2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.mb2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tb2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tb22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t24.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 6 rewrites only t23, t24 and gb2 to tb22.
                If Form_Kh_Daftar_As_Daryaftani_Filter.Visible = True And noe = 6 Then
                    Form_Kh_Daftar_As_Daryaftani_Filter.t23.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.gb2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.kb2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.mb2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tb2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Daftar_As_Daryaftani_Filter.tb22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Daftar_As_Daryaftani_Filter.t24.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If

            Catch ex As Exception

            End Try

            ' Form_Kh_Odat_Filter follows the same six-mode layout and field names as the filter
            ' above, so a pick there behaves the same way, mode for mode.
            Try


                If Form_Kh_Odat_Filter.Visible = True And noe = 1 Then

                    Form_Kh_Odat_Filter.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.g1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.k1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.m1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.tr1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.tr12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Kh_Odat_Filter.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_Odat_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Kh_Odat_Filter.g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.tr2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.tr22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Kh_Odat_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 2 replaces only the second slot of the first pair.
                If Form_Kh_Odat_Filter.Visible = True And noe = 2 Then
                    Form_Kh_Odat_Filter.t11.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Kh_Odat_Filter.g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.tr2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.tr22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t12.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 3 fills both slots of the second pair.
                If Form_Kh_Odat_Filter.Visible = True And noe = 3 Then

                    Form_Kh_Odat_Filter.t17.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.gd1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.kd1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.md1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.td1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.td12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t18.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Odat_Filter.t19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.gd2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.kd2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.md2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.td2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.td22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t20.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 4 replaces only the second slot of the second pair.
                If Form_Kh_Odat_Filter.Visible = True And noe = 4 Then
                    Form_Kh_Odat_Filter.t19.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.gd2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.kd2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.md2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.td2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.td22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t20.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
                ' Mode 5 fills both slots of the third pair, as numbers in the first and as text
                ' in the second.
                If Form_Kh_Odat_Filter.Visible = True And noe = 5 Then

                    Form_Kh_Odat_Filter.t21.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.gb1 = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.kb1 = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.mb1 = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.tb1 = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.tb12 = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t22.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Kh_Odat_Filter.t23.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.gb2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.kb2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.mb2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.tb2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.tb22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t24.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()

                    Exit Sub
                End If
                ' Mode 6 replaces only the second slot of the third pair.
                If Form_Kh_Odat_Filter.Visible = True And noe = 6 Then
                    Form_Kh_Odat_Filter.t23.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Odat_Filter.gb2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Odat_Filter.kb2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Odat_Filter.mb2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Odat_Filter.tb2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Odat_Filter.tb22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Odat_Filter.t24.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Close()
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

            ' Form_Tanzimat1's current grid row receives the account, and the change is saved
            ' through update_pish_farz. Rows with 31 or 32 in column 0 take the full five-segment
            ' code whatever column was clicked. For other rows, the clicked column must be 0, 2 or
            ' 4.
            Try
                If Form_Tanzimat1.Visible Then


                    ' Val makes "31", " 31" and 31 all compare equal to 31.
                    If Val(Form_Tanzimat1.DataGridView1.CurrentRow.Cells(0).Value.ToString) = 31 Or Val(Form_Tanzimat1.DataGridView1.CurrentRow.Cells(0).Value.ToString) = 32 Then

                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        ' For rows 31 and 32, the code goes to column 2 and the segments to
                        ' columns 3 to 7, and the same values are stored in pish_farz. CDec throws
                        ' on text that is not numeric, which sends control out of this group
                        ' through its Catch.
                        update_pish_farz(CDec(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)))

                    Else


                        ' The column check sits only in the Else, so rows 31 and 32 accept a click
                        ' in any column.
                        If DataGridView1.CurrentColumn.Index <> 0 And DataGridView1.CurrentColumn.Index <> 2 And DataGridView1.CurrentColumn.Index <> 4 Then
                            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If

                    End If
                    ' These three column tests come after the If/Else, so they also run for rows
                    ' 31 and 32. For such a row, a click in column 2 or 4 replaces the full code
                    ' just written with the shorter one, and update_pish_farz runs a second time.
                    If DataGridView1.CurrentColumn.Index = 0 Then
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)

                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(6).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        update_pish_farz(CDec(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)))

                    End If
                    ' Column 2 keeps g, k and m from the row, sets t and t2 to 0, and takes the
                    ' code from column 2.
                    If DataGridView1.CurrentColumn.Index = 2 Then
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)

                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(6).Value = 0
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(7).Value = 0
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                        ' These zeros are passed as the string "0" while the other values are
                        ' Decimal. AddWithValue takes each parameter's SQL type from its .NET
                        ' type, so these two reach the server as text.
                        update_pish_farz(CDec(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)), "0", "0")

                    End If
                    ' Column 4 keeps only g and k, sets the other three segments to 0, and takes
                    ' the code from column 4.
                    If DataGridView1.CurrentColumn.Index = 4 Then
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)

                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(5).Value = 0
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(6).Value = 0
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(7).Value = 0
                        Form_Tanzimat1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                        ' A row with segments 1,2,3,4,5 and 401 in column 4 stores code 401 with
                        ' segments 1,2,0,0,0.
                        update_pish_farz(CDec(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)), CDec(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)), "0", "0", "0")

                    End If

                End If


                ' For Form_Daftare_Vabaste1 in mode 1, the segments go to g1 through t12 and the
                ' code and name to TextBoxX1 and TextBoxX2.
                If Form_Daftare_Vabaste1.Visible = True And noe = 1 Then
                    Form_Daftare_Vabaste1.g1 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Daftare_Vabaste1.k1 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Daftare_Vabaste1.m1 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Daftare_Vabaste1.t1 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Daftare_Vabaste1.t12 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Daftare_Vabaste1.TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Daftare_Vabaste1.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    ' Column 11 of this window's own current row is set to True before the window
                    ' closes.
                    DataGridView1.CurrentRow.Cells(11).Value = True

                    Close()
                    Exit Sub
                End If


                ' Form_Kh_Pardakht1 uses mode 1 for its daryaftkonande account and mode 3 for its
                ' daramad account. Mode 2 is handled just after this block and writes into its
                ' grid instead. Any other mode passes through this block without action.
                If Form_Kh_Pardakht1.Visible = True Then
                    If noe = 1 Then

                        Form_Kh_Pardakht1.code_g_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Pardakht1.code_k_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Pardakht1.code_m_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Pardakht1.code_t_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Pardakht1.code_t2_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                        ' t5 is blanked before being set, so the assignment counts as a change
                        ' even when the same account is picked again, and a handler that reacts to
                        ' text changes sees it. t7, t8 and the gv/zv codes are cleared with the
                        ' new pick.
                        Form_Kh_Pardakht1.t5.Text = ""
                        Form_Kh_Pardakht1.t5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Pardakht1.t6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Kh_Pardakht1.t7.Text = ""
                        Form_Kh_Pardakht1.t8.Text = ""

                        Form_Kh_Pardakht1.code_gv_daryaftkonande = 0
                        Form_Kh_Pardakht1.code_zv_daryaftkonande = 0
                        Form_Kh_Pardakht1.sabt1()

                        Close()

                        Exit Sub
                    End If
                    ' Mode 3 fills the daramad fields t9 and t10 the same way, clears t11 and t12,
                    ' zeroes the gv/zv codes, calls sabt1, and only then enables t11.
                    If noe = 3 Then
                        Form_Kh_Pardakht1.code_g_daramad = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Pardakht1.code_k_daramad = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Pardakht1.code_m_daramad = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Pardakht1.code_t_daramad = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Pardakht1.code_t2_daramad = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Pardakht1.t9.Text = ""
                        Form_Kh_Pardakht1.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Pardakht1.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Kh_Pardakht1.t11.Text = ""
                        Form_Kh_Pardakht1.t12.Text = ""
                        Form_Kh_Pardakht1.code_gv_daramad = 0
                        Form_Kh_Pardakht1.code_zv_daramad = 0
                        Form_Kh_Pardakht1.sabt1()
                        Form_Kh_Pardakht1.t11.Enabled = True
                        Close()
                        Exit Sub
                    End If


                End If


                ' Mode 2 works on Form_Kh_Pardakht1's current grid row. sabt_chek2 is called
                ' first, with that row's column 4 value and its index, while the row still holds
                ' its previous account. The new segments go to columns 11 to 15 and the code to
                ' column 2 only after that call.
                If Form_Kh_Pardakht1.Visible = True And noe = 2 Then

                    Form_Kh_Pardakht1.sabt_chek2(Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(4).Value.ToString), Form_Kh_Pardakht1.DataGridView1.CurrentRow.Index)

                    Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(12).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(13).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(14).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(15).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Dim cmd As SqlCommand = New SqlCommand()

                    cmd.Connection = ClsFunction.setcon()
                    ' The pardakht2 record is identified by code_d from t1, salmali, code_a
                    ' through code_dy, and r, the number in the grid row's column 0. Its sh_chek
                    ' is set to what max_sh_chek returns for the picked segments. Val turns each
                    ' segment cell into a number first, so an empty segment counts as 0.
                    cmd.CommandText = " update pardakht2 set  sh_chek =@sh_chek " _
                                   & "where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and r=@r "

                    cmd.Parameters.AddWithValue("@sh_chek", If(CStr(Form_Kh_Pardakht1.max_sh_chek(Val(DataGridView1.CurrentRow.Cells(6).Value.ToString), Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), Val(DataGridView1.CurrentRow.Cells(8).Value.ToString), Val(DataGridView1.CurrentRow.Cells(9).Value.ToString), Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))), ""))
                    cmd.Parameters.AddWithValue("@code_d", If(Form_Kh_Pardakht1.t1.Text, ""))
                    cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                    cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                    ' Val followed by CStr normalises the row number, so column 0 holding 3 gives
                    ' r = "3".
                    cmd.Parameters.AddWithValue("@r", CStr(Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(0).Value)))

                    cmd.ExecuteNonQuery()

                    ' sabt2 runs after the database update, and then this window closes.
                    Form_Kh_Pardakht1.sabt2()
                    Close()
                    Exit Sub

                End If


                ' Form_Kh_DaryaftListA gets the daramad account. The segments go to
                ' code_*_daramad, code and name go to t9 and t10, t11 and t12 are blanked, and
                ' gv/zv are zeroed. DbShow1 is called before the window closes.
                If Form_Kh_DaryaftListA.Visible = True Then


                    Form_Kh_DaryaftListA.code_g_daramad = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_DaryaftListA.code_k_daramad = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_DaryaftListA.code_m_daramad = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_DaryaftListA.code_t_daramad = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_DaryaftListA.code_t2_daramad = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_DaryaftListA.t9.Text = ""
                    Form_Kh_DaryaftListA.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_DaryaftListA.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_DaryaftListA.t11.Text = ""

                    Form_Kh_DaryaftListA.t12.Text = ""

                    Form_Kh_DaryaftListA.code_gv_daramad = 0
                    Form_Kh_DaryaftListA.code_zv_daramad = 0
                    Form_Kh_DaryaftListA.DbShow1()

                    Close()

                    Exit Sub
                End If


                ' Form_Kh_DaryaftList gets the same fields. Instead of a load call, its GridEX1 is
                ' unbound by setting DataSource to Nothing, so the grid no longer shows rows bound
                ' for an earlier account.
                If Form_Kh_DaryaftList.Visible = True Then


                    Form_Kh_DaryaftList.code_g_daramad = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_DaryaftList.code_k_daramad = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_DaryaftList.code_m_daramad = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_DaryaftList.code_t_daramad = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_DaryaftList.code_t2_daramad = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_DaryaftList.t9.Text = ""
                    Form_Kh_DaryaftList.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_DaryaftList.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_DaryaftList.t11.Text = ""

                    Form_Kh_DaryaftList.t12.Text = ""

                    Form_Kh_DaryaftList.code_gv_daramad = 0
                    Form_Kh_DaryaftList.code_zv_daramad = 0
                    Form_Kh_DaryaftList.GridEX1.DataSource = Nothing
                    Close()

                    Exit Sub
                End If


                ' Form_Kh_Tarif_Agsatjarayem1 and Form_Kh_Tarif_Agsatjarayem are handled alike:
                ' daramad fields filled, gv/zv zeroed and GridEX1 unbound. The form ending in 1 is
                ' tested first, so if both are visible, only it is updated.
                If Form_Kh_Tarif_Agsatjarayem1.Visible = True Then


                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Tarif_Agsatjarayem1.t9.Text = ""
                    Form_Kh_Tarif_Agsatjarayem1.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem1.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem1.code_gv_daramad = 0
                    Form_Kh_Tarif_Agsatjarayem1.code_zv_daramad = 0
                    Form_Kh_Tarif_Agsatjarayem1.GridEX1.DataSource = Nothing
                    Close()

                    Exit Sub
                End If


                If Form_Kh_Tarif_Agsatjarayem.Visible = True Then


                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Tarif_Agsatjarayem.t9.Text = ""
                    Form_Kh_Tarif_Agsatjarayem.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_Tarif_Agsatjarayem.code_gv_daramad = 0
                    Form_Kh_Tarif_Agsatjarayem.code_zv_daramad = 0
                    Form_Kh_Tarif_Agsatjarayem.GridEX1.DataSource = Nothing
                    Close()

                    Exit Sub
                End If


                ' Form_Kh_Tarif_Agsat1 receives code and name in t1 and t2 and the segments in
                ' code_g through code_t2. DbShow1, DbShow2 and DbShow3 then run in that order,
                ' with the new values already in place.
                If Form_Kh_Tarif_Agsat1.Visible = True Then


                    Form_Kh_Tarif_Agsat1.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Kh_Tarif_Agsat1.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Kh_Tarif_Agsat1.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Kh_Tarif_Agsat1.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Kh_Tarif_Agsat1.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Kh_Tarif_Agsat1.t1.Text = ""
                    Form_Kh_Tarif_Agsat1.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Kh_Tarif_Agsat1.t2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_Kh_Tarif_Agsat1.DbShow1()
                    Form_Kh_Tarif_Agsat1.DbShow2()
                    Form_Kh_Tarif_Agsat1.DbShow3()

                    Close()

                    Exit Sub
                End If

                ' Form_Kh_Daryaft2 uses five modes: 1 for its daryaftkonande fields, 2 for its
                ' daramad fields, and 3 to 5 for three account slots on its grid's current row.
                ' Each slot has one code column and five segment columns: mode 3 uses 7 and 13 to
                ' 17, mode 4 uses 8 and 18 to 22, and mode 5 uses 10 and 25 to 29.
                If Form_Kh_Daryaft2.Visible = True Then
                    If noe = 1 Then
                        Form_Kh_Daryaft2.code_g_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Daryaft2.code_k_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Daryaft2.code_m_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Daryaft2.code_t_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Daryaft2.code_t2_daryaftkonande = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Daryaft2.t5.Text = ""
                        Form_Kh_Daryaft2.t5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Daryaft2.t6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Kh_Daryaft2.t7.Text = ""
                        Form_Kh_Daryaft2.t8.Text = ""

                        Form_Kh_Daryaft2.code_gv_daryaftkonande = 0
                        Form_Kh_Daryaft2.code_zv_daryaftkonande = 0
                        Form_Kh_Daryaft2.sabt1()

                        Close()

                        Exit Sub
                    End If

                    ' Mode 2 mirrors mode 1 but targets the daramad fields and the t9 to t12
                    ' boxes.
                    If noe = 2 Then

                        Form_Kh_Daryaft2.code_g_daramad = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Daryaft2.code_k_daramad = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Daryaft2.code_m_daramad = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Daryaft2.code_t_daramad = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Daryaft2.code_t2_daramad = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                        Form_Kh_Daryaft2.t9.Text = ""
                        Form_Kh_Daryaft2.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Daryaft2.t10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                        Form_Kh_Daryaft2.t11.Text = ""
                        Form_Kh_Daryaft2.t12.Text = ""
                        Form_Kh_Daryaft2.code_gv_daramad = 0
                        Form_Kh_Daryaft2.code_zv_daramad = 0
                        Form_Kh_Daryaft2.sabt1()
                        Close()

                        Exit Sub
                    End If

                    If noe = 3 Then

                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(13).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(14).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(15).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(16).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(17).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        ' The code column is written after the segments, and sabt2 follows once
                        ' the whole slot is filled.
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Daryaft2.sabt2()
                        Close()
                        Exit Sub


                    End If
                    If noe = 4 Then

                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(19).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(20).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(21).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(22).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        ' Mode 4 also zeroes columns 9, 23 and 24, and mode 5 zeroes columns 11,
                        ' 30 and 31. Mode 3 zeroes nothing.
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(9).Value = 0
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(23).Value = 0
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(24).Value = 0

                        Form_Kh_Daryaft2.sabt2()
                        Close()
                        Exit Sub


                    End If
                    If noe = 5 Then

                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(25).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(26).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(27).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(28).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(29).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(11).Value = 0
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(30).Value = 0
                        Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(31).Value = 0

                        Form_Kh_Daryaft2.sabt2()
                        Close()
                        Exit Sub


                    End If

                    ' Any other nonzero mode just closes the window. noe = 0 instead falls through
                    ' to the groups below.
                    If noe <> 0 Then
                        Close()
                        Exit Sub

                    End If

                End If
            Catch ex As Exception

            End Try


            Try


                ' Modes 3 to 6 for Form_Kh_Aval_Bank_Bargashti_Sandog1 write into its grid's
                ' current row. Mode 3 uses columns 8 and 14 to 18, mode 4 uses 9 and 19 to 23,
                ' mode 5 uses 11 and 26 to 30, and mode 6 uses 7 and 34 to 38. Each is followed by
                ' sabt2 and Close. These are exactly the modes the UPDATE branch above leaves out.
                If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible Then

                    If noe = 3 Then

                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(14).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(15).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(16).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(17).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(18).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                        Form_Kh_Aval_Bank_Bargashti_Sandog1.sabt2()
                        Close()
                        Exit Sub


                    End If
                    ' Mode 4 places the code in column 9, next to mode 3's column 8.
                    If noe = 4 Then
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(19).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(20).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(21).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(22).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(23).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.sabt2()
                        Close()
                        Exit Sub


                    End If
                    ' Mode 5 skips columns 24 and 25: its segments start at column 26.
                    If noe = 5 Then


                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(26).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(27).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(28).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(29).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(30).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.sabt2()
                        Close()
                        Exit Sub


                    End If
                    ' Mode 6 puts its code in column 7, before the other modes' code columns, with
                    ' segments in 34 to 38.
                    If noe = 6 Then

                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(34).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(35).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(36).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(37).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(38).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(7).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                        Form_Kh_Aval_Bank_Bargashti_Sandog1.sabt2()
                        Close()
                        Exit Sub


                    End If


                End If

            Catch ex As Exception

            End Try

            Try


                ' Form_sanad_ha1a is taken only when name_form is empty, this grid has rows, and
                ' none of the other forms named in the test is visible. Repeating a form in that
                ' list does not change the result.
                If (name_form = "") And DataGridView1.RowCount > 0 And Form_sanad_ha1a.Visible = True And Form_Morore_Daste_Cheka.Visible = False And Form_Morore_Daste_Chek.Visible = False And Form_moshakhasat_chek1a.Visible = False And Form_ChapChek1a.Visible = False And Form_Tarife_Daste_Chek.Visible = False And Form_ChapChek1a.Visible = False And Form_moshakhasat_chek1a.Visible = False Then


                    ' sabt_chek2 gets the row's column 7 text and column 18 minus 1, both read
                    ' before column 7 is set to 0 below; column 18 holding 4 passes 3. Its own Try
                    ' means a failure there does not stop the row update.
                    Try
                        Form_sanad_ha1a.sabt_chek2(Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(7).Value.ToString), Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(18).Value.ToString) - 1)
                    Catch ex As Exception

                    End Try


                    ' The account lands in column 1 (code) and in columns 8 to 11 and 16
                    ' (segments). Columns 2, 5, 6, 7, 14 and 15 are then set to 0.
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(1).Value = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)


                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(8).Value = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(9).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(11).Value = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(16).Value = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(2).Value = 0
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(5).Value = 0
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(6).Value = 0
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(2).Value = 0

                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(14).Value = 0
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(15).Value = 0
                    Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(7).Value = 0
                    Dim dt As New DataTable
                    Dim cmd As SqlCommand = New SqlCommand()

                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = " select * from ertabat_markaz_h where salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t  and ertabat > 0 "

                    cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                    cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                    cmd.Parameters.AddWithValue("@code_g", Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k", Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m", Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(10).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t", Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(11).Value.ToString))

                    Dim da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                    If dt.Rows.Count < 1 Then
                    Else


                    End If
                    ' sabt2 and enter_moshkhat run after the row is rewritten, and the window
                    ' closes without Exit Sub, so the last group below still runs.
                    Form_sanad_ha1a.sabt2()
                    Form_sanad_ha1a.enter_moshkhat()
                    Close()
                End If
            Catch ex As Exception

            End Try

            ' The last group fills several forms without exiting. Every matching form receives the
            ' pick, and the Close at the end of the group shuts this window.
            Try
                ' Form_Daftare_Etebarat is taken when its own noe is above 0. The code goes to
                ' TextBox5, the name to TextBox6 and the segments to code_g through code_t2.
                If Form_Daftare_Etebarat.Visible = True And Form_Daftare_Etebarat.noe > 0 Then
                    Form_Daftare_Etebarat.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Daftare_Etebarat.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Daftare_Etebarat.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Daftare_Etebarat.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Daftare_Etebarat.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Daftare_Etebarat.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Daftare_Etebarat.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' Form_Tafrige_Budge holds two account slots selected by its code field. Value 1
                ' fills both slots with the pick (t2/t3 and t4/t5); value 2 fills only the second.
                ' Both slots store the segments as trimmed text.
                If Form_Tafrige_Budge.Visible = True And Form_Tafrige_Budge.code = 1 Then

                    Form_Tafrige_Budge.t2.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Tafrige_Budge.code_g1 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Tafrige_Budge.code_k1 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Tafrige_Budge.code_m1 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Tafrige_Budge.code_t1 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Tafrige_Budge.code_t12 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Tafrige_Budge.t3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Tafrige_Budge.t4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Tafrige_Budge.code_g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Tafrige_Budge.code_k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Tafrige_Budge.code_m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Tafrige_Budge.code_t2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Tafrige_Budge.code_t22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Tafrige_Budge.t5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' With code 2, t2, t3 and code_*1 keep their earlier values.
                If Form_Tafrige_Budge.Visible = True And Form_Tafrige_Budge.code = 2 Then


                    Form_Tafrige_Budge.t4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Tafrige_Budge.code_g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Tafrige_Budge.code_k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Tafrige_Budge.code_m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Tafrige_Budge.code_t2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Tafrige_Budge.code_t22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Tafrige_Budge.t5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' Form_Amare_Mahane follows the same two-slot rule through its own noe field.
                ' Value 1 fills TextBoxX7/TextBoxX5 and TextBoxX3/TextBoxX2; value 2 fills only
                ' TextBoxX3/TextBoxX2.
                If Form_Amare_Mahane.Visible = True And Form_Amare_Mahane.noe = 1 Then

                    Form_Amare_Mahane.TextBoxX7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Amare_Mahane.code_g1 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Amare_Mahane.code_k1 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Amare_Mahane.code_m1 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Amare_Mahane.code_t1 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Amare_Mahane.code_t12 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Amare_Mahane.TextBoxX5.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    Form_Amare_Mahane.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Amare_Mahane.code_g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Amare_Mahane.code_k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Amare_Mahane.code_m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Amare_Mahane.code_t2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Amare_Mahane.code_t22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Amare_Mahane.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                If Form_Amare_Mahane.Visible = True And Form_Amare_Mahane.noe = 2 Then

                    Form_Amare_Mahane.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    Form_Amare_Mahane.code_g2 = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Amare_Mahane.code_k2 = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Amare_Mahane.code_m2 = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Amare_Mahane.code_t2 = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Amare_Mahane.code_t22 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Amare_Mahane.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If

                ' Form_Tarife_Daste_Chek takes the segments in code_g through code_t2, the code in
                ' TextBox1 (blanked first, as with t5 above) and the name in TextBox2.
                If Form_Tarife_Daste_Chek.Visible = True Then

                    Form_Tarife_Daste_Chek.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Tarife_Daste_Chek.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Tarife_Daste_Chek.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Tarife_Daste_Chek.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Tarife_Daste_Chek.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Tarife_Daste_Chek.TextBox1.Text = ""
                    Form_Tarife_Daste_Chek.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Tarife_Daste_Chek.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' Form_Morore_Daste_Cheka is filled here only while Form_sanad_ha1a is hidden. The
                ' test a few lines below writes the same values to it whenever it is visible.
                If Form_Morore_Daste_Cheka.Visible = True And Form_sanad_ha1a.Visible = False Then

                    Form_Morore_Daste_Cheka.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Morore_Daste_Cheka.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Morore_Daste_Cheka.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Morore_Daste_Cheka.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Morore_Daste_Cheka.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_Morore_Daste_Cheka.TextBox1.Text = ""
                    Form_Morore_Daste_Cheka.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Morore_Daste_Cheka.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' Form_Morore_Daste_Chek gets the same five fields and two boxes, with TextBox1
                ' blanked before the code is set.
                If Form_Morore_Daste_Chek.Visible = True Then

                    Form_Morore_Daste_Chek.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Morore_Daste_Chek.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Morore_Daste_Chek.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Morore_Daste_Chek.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Morore_Daste_Chek.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Morore_Daste_Chek.TextBox1.Text = ""
                    Form_Morore_Daste_Chek.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Morore_Daste_Chek.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                If Form_Morore_Daste_Cheka.Visible = True Then

                    Form_Morore_Daste_Cheka.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_Morore_Daste_Cheka.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_Morore_Daste_Cheka.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_Morore_Daste_Cheka.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_Morore_Daste_Cheka.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_Morore_Daste_Cheka.TextBox1.Text = ""
                    Form_Morore_Daste_Cheka.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_Morore_Daste_Cheka.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' On Form_moshakhasat_chek1a, TextBoxX2, TextBoxX5 and TextBoxX6 are cleared and
                ' code_zirgroh and code_groh are zeroed before the new code goes to TextBoxX2. The
                ' name goes to both TextBoxX3 and TextBoxX4.
                If Form_moshakhasat_chek1a.Visible = True Then

                    Form_moshakhasat_chek1a.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_moshakhasat_chek1a.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_moshakhasat_chek1a.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_moshakhasat_chek1a.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_moshakhasat_chek1a.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                    Form_moshakhasat_chek1a.TextBoxX2.Text = ""
                    Form_moshakhasat_chek1a.TextBoxX5.Text = ""
                    Form_moshakhasat_chek1a.TextBoxX6.Text = ""

                    Form_moshakhasat_chek1a.code_zirgroh = 0

                    Form_moshakhasat_chek1a.code_groh = 0
                    Form_moshakhasat_chek1a.TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_moshakhasat_chek1a.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    Form_moshakhasat_chek1a.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' Form_ChapChek1a gets the segments in its code_ fields, the code in TextBox1
                ' (blanked first) and the name in TextBox2.
                If Form_ChapChek1a.Visible = True Then

                    Form_ChapChek1a.code_g = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                    Form_ChapChek1a.code_k = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                    Form_ChapChek1a.code_m = Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    Form_ChapChek1a.code_t = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    Form_ChapChek1a.code_t2 = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)


                    Form_ChapChek1a.TextBox1.Text = ""
                    Form_ChapChek1a.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Form_ChapChek1a.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If
                ' This point is reached when no earlier branch has left the method. It closes the
                ' window even if no form matched.
                Close()
            Catch
            End Try
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Stores a picked account in pish_farz for the row that is current in Form_Tanzimat1's grid.
    ''' The parameters are typed Object, so callers can pass Decimal codes or the string "0", and
    ''' each is handed to AddWithValue as given. Because r is read from that grid's current row,
    ''' this must be called while the edited row is still current.
    ''' </summary>
    Private Sub update_pish_farz(ByVal h_value As Object, ByVal g_value As Object, ByVal k_value As Object, ByVal m_value As Object, ByVal t_value As Object, ByVal t2_value As Object)
        Dim cmd As SqlCommand = New SqlCommand()

        ' The connection comes from ClsFunction.setcon, the same source used by the other commands
        ' in this class.
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = "update pish_farz set code_h=@code_h, code_g=@code_g, code_k=@code_k, code_m=@code_m, code_t=@code_t, code_t2=@code_t2 " _
              & "where r=@r and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

        ' Each value keeps the .NET type the caller passed, and AddWithValue derives the SQL
        ' parameter type from it.
        cmd.Parameters.AddWithValue("@code_h", h_value)
        cmd.Parameters.AddWithValue("@code_g", g_value)
        cmd.Parameters.AddWithValue("@code_k", k_value)
        cmd.Parameters.AddWithValue("@code_m", m_value)
        cmd.Parameters.AddWithValue("@code_t", t_value)
        cmd.Parameters.AddWithValue("@code_t2", t2_value)
        ' CDec throws if the settings row's column 0 is not numeric, and that exception reaches
        ' the caller's Try. A current row holding " 31 " gives r = 31.
        cmd.Parameters.AddWithValue("@r", CDec(Trim(Form_Tanzimat1.DataGridView1.CurrentRow.Cells(0).Value.ToString)))
        ' The settings window's year and unit are calriro's (set_data); under Imports Fensaro the
        ' bare names read Fensaro's, which the accounting session does not fill.
        cmd.Parameters.AddWithValue("@salmali", If(CStr(set_data.id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))

        ' The affected-row count is not checked, so a missing pish_farz row leaves the table
        ' unchanged without any notice.
        cmd.ExecuteNonQuery()
    End Sub


End Class
