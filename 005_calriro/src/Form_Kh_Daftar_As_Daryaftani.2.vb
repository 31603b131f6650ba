' Carries the received cheque selected in DataGridView1 forward from the current fiscal year
' (id_salmali) into the next existing sal_mali year. The handler checks the selection and the
' status text, finds the target year, rejects cheques already carried over, and asks for
' confirmation. It then inserts a new daryaft2 row in the target year and reads its id back with a
' max(id) query. That id is used to copy the cheque's daryaft_daramad rows, its latest
' nagde_vagozari_bank rows for at-bank and returned cheques, and its daryaft2tarikhtagir history.
' Every query and insert is scoped by the form's code_a, code_sh, code_b, code_da and code_dy
' values.
Option Compare Text
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports mivirel

Partial Public Class Form_Kh_Daftar_As_Daryaftani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the menu item is clicked. The whole transfer happens inside this one handler, so
    ''' it needs no earlier call beyond a loaded grid and form-level values for id_salmali and the
    ''' five scope codes. The order of work is fixed: validate, find the target year, reload the
    ''' source row, confirm, insert the main row, read back its id, then copy the dependent rows.
    ''' Option Compare Text, set at the top of the file, makes every = and &lt;&gt; string
    ''' comparison in this handler text-based and case-insensitive.
    ''' </summary>
    Private Sub انتقالبهسالمالیبعدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انتقالبهسالمالیبعدToolStripMenuItem.Click

        ' When the grid is empty the click does nothing and shows no message. CurrentCell and
        ' CurrentRow are only read after this check.
        If Me.DataGridView1.Rows.Count > 0 Then
            ' Any exception inside this Try ends in the single Catch at the bottom. That includes
            ' a missing current cell, a Nothing cell value, a missing pish_farz default row and a
            ' failed insert. The Catch always shows the select-a-row message, whatever the real
            ' cause was.
            Try

                Dim tedad As Integer
                Dim i As Integer

                ' The current cell must be selected, not just focused. If no cell is current at
                ' all, CurrentCell is Nothing, so this access throws and the Catch shows the same
                ' select-a-row message.
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Dim dt As New DataTable


                ' Cells(2) holds the status text shown to the user, and only four values pass:
                ' returned to cash box, at bank, at cash box and returned. Each branch below tests
                ' this same cell again. The status therefore decides which vaziat code is
                ' searched, which default accounts are used, and which noe and vaziat values are
                ' written. Trim removes padding before the comparison. If the cell value is
                ' Nothing, ToString throws into the Catch.
                If DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim <> "برگشتی به صندوق" And DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim <> "نزد بانک" And DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim <> "نزد صندوق" And DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim <> "برگشت شده" Then
                    ' Nothing has been read from or written to the database yet, so leaving here
                    ' has no side effects.
                    Pmsgbox.ShowMessage(1, "وضعیت چک انتخابی باید نزد صندوق،نزدبانک و یا برگشتی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                Dim tdad As New DataTable
                Dim d_ad_as As New DataTable

                'بررسی سال مالی بعد
                tdad = objDbfunctions.FunQry("select min(code) from sal_mali where  code>'" & id_salmali & "'", Fensaro.ClsFunction.DataType.DataTable)
                tedad = 0

                If tdad.Rows.Count < 0 Then
                    Pmsgbox.ShowMessage(1, "سال مالی بعد موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                Else
                    ' An aggregate over no matching rows still returns one row, holding NULL.
                    ' DBNull.ToString gives an empty string and Val of that is 0. The zero test
                    ' below is therefore what stops a transfer when no later year exists.
                    tedad = Val(tdad.Rows(0)(0).ToString)
                End If
                ' From here on, tedad is the target year and is written into every salmali column
                ' of the new rows. id_salmali stays the source year and is used in every lookup of
                ' existing data.
                If tedad = 0 Then
                    Pmsgbox.ShowMessage(1, "سال مالی بعد موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' This branch handles both cash-box statuses together. As the insert below shows,
                ' both are written to the target year with vaziat 'nazdesandog'. The branch writes
                ' one daryaft2 row, its income rows and its history, but no nagde_vagozari_bank
                ' rows.
                If DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim = "نزد صندوق" Or DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim = "برگشتی به صندوق" Then
                    ' Reloads the full source row from daryaft2 by grid id, source year and scope
                    ' codes, limited to the two cash-box vaziat codes. The NOT IN subquery drops
                    ' the row when the target year already has a code_d 0 row under the same
                    ' code_a with matching sh_chek, date_chek, sh_jari and mablag_chek. For
                    ' example, once cheque 123 for 500 has been copied, a second click finds that
                    ' copy and returns no rows. Single quotes in the grid id are doubled before
                    ' the id is embedded.
                    d_ad_as = objDbfunctions.FunQry("SELECT    *  FROM         daryaft2 as a where   (vaziat='nazdesandog' or vaziat='nazdesandogbargashti') and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and  id='" & DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim.Replace("'", "''") & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a not in(select code_a from daryaft2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and mablag_chek=a.mablag_chek and   salmali='" & tedad & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", Fensaro.ClsFunction.DataType.DataTable)
                    ' An empty result means either the cheque was already carried over, or the
                    ' database status no longer matches the grid text. Both cases show the
                    ' already-transferred message and stop before anything is written.
                    If d_ad_as.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "چک مورد نظر منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If


                    ' Confirmation is asked only after every check has passed, so answering No
                    ' leaves the database untouched.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید انتقال انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    ' Each SqlCommand gets its own connection from setcon() and runs at once, and
                    ' no SqlTransaction is assigned. The order of the statements below is
                    ' therefore what makes the copy consistent: the daryaft2 row must exist before
                    ' its id can be read back and used by the child rows.
                    Dim cmd As New SqlCommand()
                    cmd.Connection = Fensaro.ClsFunction.setcon()
                    ' The insert does not supply id; the new row's id is read back afterwards by
                    ' the max(id) query. Parameters are matched by name, so column and parameter
                    ' lists must change together.
                    cmd.CommandText = "insert into daryaft2(noe_chekA,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, mablag_chek, sh_chek, date_chek, sh_jari, noe_chek, noe,salmali_aval,sabt,vaziat,vaziat_farsi,date_daryaft,saheb_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@noe_chekA,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a,@code_zv_t_a,@code_g_bank,@code_k_bank,@code_m_bank,@code_t_bank,@code_t2_bank,@mablag_chek,@sh_chek,@date_chek,@sh_jari,@noe_chek,@noe,@salmali_aval,@sabt,@vaziat,@vaziat_farsi,@date_daryaft,@saheb_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    ' Most fields are copied from the source row unchanged. Text fields are
                    ' trimmed. Numeric fields pass through Val, so NULL or empty values become 0
                    ' instead of failing the insert.
                    cmd.Parameters.AddWithValue("@noe_chekA", Trim(d_ad_as.Rows(0)("noe_chekA").ToString))
                    cmd.Parameters.AddWithValue("@salmali", tedad)
                    ' code_d 0 is the exact value the NOT IN duplicate test looks for in the
                    ' target year. Changing it would let the same cheque be carried over again on
                    ' the next click.
                    cmd.Parameters.AddWithValue("@code_d", 0)
                    cmd.Parameters.AddWithValue("@r", 1)
                    cmd.Parameters.AddWithValue("@shomare_parvand", Trim(d_ad_as.Rows(0)("shomare_parvand").ToString))
                    cmd.Parameters.AddWithValue("@code_bank_shobe", Val(d_ad_as.Rows(0)("code_bank_shobe").ToString))
                    ' In this branch the _h_a and _t_a account codes are copied as they stand from
                    ' the source row. The at-bank and returned branches replace them with
                    ' pish_farz defaults.
                    cmd.Parameters.AddWithValue("@code_g_h_a", Val(d_ad_as.Rows(0)("code_g_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_k_h_a", Val(d_ad_as.Rows(0)("code_k_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_m_h_a", Val(d_ad_as.Rows(0)("code_m_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_t_h_a", Val(d_ad_as.Rows(0)("code_t_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_t2_h_a", Val(d_ad_as.Rows(0)("code_t2_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_gv_h_a", Val(d_ad_as.Rows(0)("code_gv_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_zv_h_a", Val(d_ad_as.Rows(0)("code_zv_h_a").ToString))

                    cmd.Parameters.AddWithValue("@code_g_t_a", Val(d_ad_as.Rows(0)("code_g_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_k_t_a", Val(d_ad_as.Rows(0)("code_k_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_m_t_a", Val(d_ad_as.Rows(0)("code_m_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_t_t_a", Val(d_ad_as.Rows(0)("code_t_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_t2_t_a", Val(d_ad_as.Rows(0)("code_t2_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_gv_t_a", Val(d_ad_as.Rows(0)("code_gv_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_zv_t_a", Val(d_ad_as.Rows(0)("code_zv_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_g_bank", Val(d_ad_as.Rows(0)("code_g_bank").ToString))
                    cmd.Parameters.AddWithValue("@code_k_bank", Val(d_ad_as.Rows(0)("code_k_bank").ToString))
                    cmd.Parameters.AddWithValue("@code_m_bank", Val(d_ad_as.Rows(0)("code_m_bank").ToString))
                    cmd.Parameters.AddWithValue("@code_t_bank", Val(d_ad_as.Rows(0)("code_t_bank").ToString))
                    cmd.Parameters.AddWithValue("@code_t2_bank", Val(d_ad_as.Rows(0)("code_t2_bank").ToString))

                    ' Val reads leading numeric text and uses a period as the decimal point. For
                    ' example, '1500.50' gives 1500.5, while a comma ends the number.
                    cmd.Parameters.AddWithValue("@mablag_chek", Val(d_ad_as.Rows(0)("mablag_chek").ToString))
                    ' sh_chek, date_chek, sh_jari and mablag_chek are the fields the duplicate
                    ' test compares. They are copied so that a later click can recognise this row
                    ' as the carried-over copy.
                    cmd.Parameters.AddWithValue("@sh_chek", Trim(d_ad_as.Rows(0)("sh_chek").ToString))
                    cmd.Parameters.AddWithValue("@date_chek", Trim(d_ad_as.Rows(0)("date_chek").ToString))
                    cmd.Parameters.AddWithValue("@sh_jari", Trim(d_ad_as.Rows(0)("sh_jari").ToString))
                    cmd.Parameters.AddWithValue("@noe_chek", Trim(d_ad_as.Rows(0)("noe_chek").ToString))
                    ' noe is 2 in this cash-box branch, 3 in the at-bank branch and 4 in the
                    ' returned branch. The three transfer paths therefore leave different values.
                    cmd.Parameters.AddWithValue("@noe", 2)
                    ' salmali_aval keeps the source year, while salmali above holds the target
                    ' year.
                    cmd.Parameters.AddWithValue("@salmali_aval", id_salmali)
                    cmd.Parameters.AddWithValue("@sabt", 1)

                    ' vaziat and vaziat_farsi are written as a matching pair. A change to one
                    ' needs the same change to the other.
                    cmd.Parameters.AddWithValue("@vaziat", "nazdesandog")
                    cmd.Parameters.AddWithValue("@vaziat_farsi", "نزد صندوق")
                    cmd.Parameters.AddWithValue("@date_daryaft", Trim(d_ad_as.Rows(0)("date_daryaft").ToString))
                    cmd.Parameters.AddWithValue("@saheb_chek", Trim(d_ad_as.Rows(0)("saheb_chek").ToString))
                    ' The scope codes come from the form, not from the source row. They still
                    ' equal the source row's values, because the lookup filtered on them.
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    ' The main row is written before any child rows because those rows need its
                    ' id.
                    cmd.ExecuteNonQuery()


                    Dim d_as_jadid As New DataTable
                    Dim d_max As New DataTable
                    Dim idd_as_jadid As Integer = 1

                    ' Reads back the new row's id as the largest id in the target year with this
                    ' cheque number and these scope codes. If the target year already held another
                    ' row with the same sh_chek and a larger id, that id would be used for the
                    ' child rows instead. The cheque number has its single quotes doubled before
                    ' it is embedded.
                    d_max = objDbfunctions.FunQry("select max(id) from daryaft2 where sh_chek='" & Trim(d_ad_as.Rows(0)("sh_chek").ToString).Replace("'", "''") & "' and  salmali='" & tedad & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    If d_max.Rows.Count > 0 Then
                        idd_as_jadid = Val(d_max.Rows(0)(0).ToString)
                    End If

                    ' Income rows are every daryaft_daramad row of the source id in the source
                    ' year. Each is copied with the new id and the target year, keeping its
                    ' account codes and amount.
                    d_as_jadid = objDbfunctions.FunQry(" select * from daryaft_daramad where salmali='" & Trim(id_salmali) & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    Dim k As Integer
                    If d_as_jadid.Rows.Count > 0 Then
                        ' One insert per source income row; an empty result copies nothing and the
                        ' transfer goes on.
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmddaramad As New SqlCommand()
                            cmddaramad.Connection = Fensaro.ClsFunction.setcon()
                            cmddaramad.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmddaramad.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmddaramad.Parameters.AddWithValue("@code_g_daramad", Val(d_as_jadid.Rows(k)("code_g_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_daramad", Val(d_as_jadid.Rows(k)("code_k_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_daramad", Val(d_as_jadid.Rows(k)("code_m_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_daramad", Val(d_as_jadid.Rows(k)("code_t_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_daramad", Val(d_as_jadid.Rows(k)("code_t2_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@salmali", tedad)
                            cmddaramad.Parameters.AddWithValue("@mablag_chek", Val(d_as_jadid.Rows(k)("mablag_chek").ToString))

                            cmddaramad.Parameters.AddWithValue("@code_gv_daramad", Val(d_as_jadid.Rows(k)("code_gv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_zv_daramad", Val(d_as_jadid.Rows(k)("code_zv_daramad").ToString))


                            cmddaramad.Parameters.AddWithValue("@code_a", code_a)
                            cmddaramad.Parameters.AddWithValue("@code_sh", code_sh)
                            cmddaramad.Parameters.AddWithValue("@code_b", code_b)
                            cmddaramad.Parameters.AddWithValue("@code_da", code_da)
                            cmddaramad.Parameters.AddWithValue("@code_dy", code_dy)
                            ' Each income insert has its own empty Catch. A failing row is skipped
                            ' without any message, and the loop and the rest of the transfer
                            ' continue.
                            Try
                                cmddaramad.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try
                        Next
                    End If

                    'tarikhche 
                    d_as_jadid = objDbfunctions.FunQry(" select * from daryaft2tarikhtagir where salmali='" & Trim(id_salmali) & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)

                    ' The history rows fetched just above, from daryaft2tarikhtagir for the source
                    ' id and year, are copied to the new id and the target year. code_d is reset
                    ' to 0, while r_d, r, both dates and the notes are kept.
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmdtareikche As New SqlCommand()
                            cmdtareikche.Connection = Fensaro.ClsFunction.setcon()
                            cmdtareikche.CommandText = "insert into daryaft2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmdtareikche.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmdtareikche.Parameters.AddWithValue("@salmali", tedad)
                            cmdtareikche.Parameters.AddWithValue("@code_d", 0)
                            cmdtareikche.Parameters.AddWithValue("@r_d", Val(d_as_jadid.Rows(k)("r_d").ToString))
                            cmdtareikche.Parameters.AddWithValue("@r", Val(d_as_jadid.Rows(k)("r").ToString))
                            cmdtareikche.Parameters.AddWithValue("@datetagir", Trim(d_as_jadid.Rows(k)("datetagir").ToString))
                            cmdtareikche.Parameters.AddWithValue("@datetavafogi", Trim(d_as_jadid.Rows(k)("datetavafogi").ToString))
                            cmdtareikche.Parameters.AddWithValue("@tozihat", Trim(d_as_jadid.Rows(k)("tozihat").ToString))
                            cmdtareikche.Parameters.AddWithValue("@code_a", code_a)
                            cmdtareikche.Parameters.AddWithValue("@code_sh", code_sh)
                            cmdtareikche.Parameters.AddWithValue("@code_b", code_b)
                            cmdtareikche.Parameters.AddWithValue("@code_da", code_da)
                            cmdtareikche.Parameters.AddWithValue("@code_dy", code_dy)
                            ' Unlike the income inserts, these are not guarded. A failure jumps to
                            ' the outer Catch after the new daryaft2 row and its income rows have
                            ' already been written.
                            cmdtareikche.ExecuteNonQuery()
                        Next
                    End If

                End If

                'agar nazdebank bashad in qesmat anjam meshavad
                If DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim = "نزد بانک" Then

                    ' At-bank branch: the same reload as the cash-box branch, but only for vaziat
                    ' 'nazdebank'. The same NOT IN test applies, so a cheque already copied into
                    ' the target year with code_d 0 returns no rows.
                    d_ad_as = objDbfunctions.FunQry("SELECT    *  FROM         daryaft2 as a where  vaziat='nazdebank'  and  salmali='" & id_salmali & "'   and  id='" & DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim.Replace("'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a not in(select code_a from daryaft2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and mablag_chek=a.mablag_chek  and   salmali='" & tedad & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", Fensaro.ClsFunction.DataType.DataTable)
                    ' As in the cash-box branch, an empty result stops the handler before any
                    ' write.
                    If d_ad_as.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "چک مورد نظر منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If


                    ' Declining here also leaves the database unchanged, because the pish_farz
                    ' lookups below only read.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید انتقال انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If

                    Dim d_az_chek As New DataTable()
                    Dim d_pish_farz_chek_b As New DataTable()

                    ' Loads this status's default account codes from pish_farz. The first query
                    ' gets the row for receivable notes at banks; the next query gets its
                    ' counterpart row. Columns are read by position, so the SELECT order code_g,
                    ' code_k, code_m, code_t, code_t2 must match indexes 0 to 4 below. The name_h
                    ' condition goes through toPersianSQL before it is appended.
                    d_pish_farz_chek_b = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & Fensaro.ClsFunction.toPersianSQL(" name_h=N'اسناد دريافتني نزد بانکها' "), Fensaro.ClsFunction.DataType.DataTable)
                    d_az_chek = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & Fensaro.ClsFunction.toPersianSQL("name_h=N'طرف اسناد دريافتني نزد بانکها' "), Fensaro.ClsFunction.DataType.DataTable)
                    Dim cmd As New SqlCommand()
                    cmd.Connection = Fensaro.ClsFunction.setcon()
                    cmd.CommandText = "insert into daryaft2(noe_chekA,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, mablag_chek, sh_chek, date_chek, sh_jari, noe_chek, noe,salmali_aval,sabt,vaziat,vaziat_farsi,date_daryaft,saheb_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@noe_chekA,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a,@code_zv_t_a,@code_g_bank,@code_k_bank,@code_m_bank,@code_t_bank,@code_t2_bank,@mablag_chek,@sh_chek,@date_chek,@sh_jari,@noe_chek,@noe,@salmali_aval,@sabt,@vaziat,@vaziat_farsi,@date_daryaft,@saheb_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    cmd.Parameters.AddWithValue("@noe_chekA", Trim(d_ad_as.Rows(0)("noe_chekA").ToString))
                    cmd.Parameters.AddWithValue("@salmali", tedad)
                    cmd.Parameters.AddWithValue("@code_d", 0)
                    cmd.Parameters.AddWithValue("@r", 1)
                    cmd.Parameters.AddWithValue("@shomare_parvand", Trim(d_ad_as.Rows(0)("shomare_parvand").ToString))
                    cmd.Parameters.AddWithValue("@code_bank_shobe", Val(d_ad_as.Rows(0)("code_bank_shobe").ToString))
                    ' The five _h_a codes come from the pish_farz default instead of the source
                    ' row, while code_gv_h_a and code_zv_h_a are still copied from the source.
                    ' Rows(0) needs a matching default row. Without one, this throws into the
                    ' outer Catch before any insert has run.
                    cmd.Parameters.AddWithValue("@code_g_h_a", Val(d_pish_farz_chek_b.Rows(0)(0).ToString))
                    cmd.Parameters.AddWithValue("@code_k_h_a", Val(d_pish_farz_chek_b.Rows(0)(1).ToString))
                    cmd.Parameters.AddWithValue("@code_m_h_a", Val(d_pish_farz_chek_b.Rows(0)(2).ToString))
                    cmd.Parameters.AddWithValue("@code_t_h_a", Val(d_pish_farz_chek_b.Rows(0)(3).ToString))
                    cmd.Parameters.AddWithValue("@code_t2_h_a", Val(d_pish_farz_chek_b.Rows(0)(4).ToString))
                    cmd.Parameters.AddWithValue("@code_gv_h_a", Val(d_ad_as.Rows(0)("code_gv_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_zv_h_a", Val(d_ad_as.Rows(0)("code_zv_h_a").ToString))

                    ' The five _t_a codes likewise come from the counterpart default row in
                    ' d_az_chek. The gv and zv codes again come from the source row.
                    cmd.Parameters.AddWithValue("@code_g_t_a", Val(d_az_chek.Rows(0)(0).ToString))
                    cmd.Parameters.AddWithValue("@code_k_t_a", Val(d_az_chek.Rows(0)(1).ToString))
                    cmd.Parameters.AddWithValue("@code_m_t_a", Val(d_az_chek.Rows(0)(2).ToString))
                    cmd.Parameters.AddWithValue("@code_t_t_a", Val(d_az_chek.Rows(0)(3).ToString))
                    cmd.Parameters.AddWithValue("@code_t2_t_a", Val(d_az_chek.Rows(0)(4).ToString))
                    cmd.Parameters.AddWithValue("@code_gv_t_a", Val(d_ad_as.Rows(0)("code_gv_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_zv_t_a", Val(d_ad_as.Rows(0)("code_zv_t_a").ToString))

                    ' Bank codes follow a fallback. When the source code_g_bank is positive, all
                    ' five are copied. Otherwise they come from nagde_vagozari_daryafty_show for
                    ' the source id and year, and they are 0 when that lookup is empty as well.
                    ' For example, code_g_bank 0 with no matching row writes zeros into all five.
                    If Val(d_ad_as.Rows(0)("code_g_bank").ToString) > 0 Then
                        cmd.Parameters.AddWithValue("@code_g_bank", Val(d_ad_as.Rows(0)("code_g_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_k_bank", Val(d_ad_as.Rows(0)("code_k_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_m_bank", Val(d_ad_as.Rows(0)("code_m_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_t_bank", Val(d_ad_as.Rows(0)("code_t_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_t2_bank", Val(d_ad_as.Rows(0)("code_t2_bank").ToString))
                    Else
                        Dim dt_b_ta As New DataTable()
                        dt_b_ta = objDbfunctions.FunQry("select code_gb,code_kb,code_mb,code_tb,code_t2b from nagde_vagozari_daryafty_show where id ='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and  salmali='" & id_salmali & "'", Fensaro.ClsFunction.DataType.DataTable)
                        If dt_b_ta.Rows.Count > 0 Then
                            ' SqlClient binds these parameters by name. Adding them inside the If,
                            ' after the account codes, does not affect matching, but every path
                            ' must still add all five.
                            cmd.Parameters.AddWithValue("@code_g_bank", Val(dt_b_ta.Rows(0)("code_gb").ToString))
                            cmd.Parameters.AddWithValue("@code_k_bank", Val(dt_b_ta.Rows(0)("code_kb").ToString))
                            cmd.Parameters.AddWithValue("@code_m_bank", Val(dt_b_ta.Rows(0)("code_mb").ToString))
                            cmd.Parameters.AddWithValue("@code_t_bank", Val(dt_b_ta.Rows(0)("code_tb").ToString))
                            cmd.Parameters.AddWithValue("@code_t2_bank", Val(dt_b_ta.Rows(0)("code_t2b").ToString))
                        Else
                            cmd.Parameters.AddWithValue("@code_g_bank", 0)
                            cmd.Parameters.AddWithValue("@code_k_bank", 0)
                            cmd.Parameters.AddWithValue("@code_m_bank", 0)
                            cmd.Parameters.AddWithValue("@code_t_bank", 0)
                            cmd.Parameters.AddWithValue("@code_t2_bank", 0)
                        End If

                    End If
                    ' The remaining fields are copied the same way as in the cash-box branch.
                    cmd.Parameters.AddWithValue("@mablag_chek", Val(d_ad_as.Rows(0)("mablag_chek").ToString))
                    cmd.Parameters.AddWithValue("@sh_chek", Trim(d_ad_as.Rows(0)("sh_chek").ToString))
                    cmd.Parameters.AddWithValue("@date_chek", Trim(d_ad_as.Rows(0)("date_chek").ToString))
                    cmd.Parameters.AddWithValue("@sh_jari", Trim(d_ad_as.Rows(0)("sh_jari").ToString))
                    cmd.Parameters.AddWithValue("@noe_chek", Trim(d_ad_as.Rows(0)("noe_chek").ToString))
                    ' noe 3 marks this branch's rows. The status stays 'nazdebank' in the target
                    ' year.
                    cmd.Parameters.AddWithValue("@noe", 3)
                    cmd.Parameters.AddWithValue("@salmali_aval", id_salmali)
                    cmd.Parameters.AddWithValue("@sabt", 1)

                    cmd.Parameters.AddWithValue("@vaziat", "nazdebank")
                    cmd.Parameters.AddWithValue("@vaziat_farsi", "نزد بانک")
                    cmd.Parameters.AddWithValue("@date_daryaft", Trim(d_ad_as.Rows(0)("date_daryaft").ToString))
                    cmd.Parameters.AddWithValue("@saheb_chek", Trim(d_ad_as.Rows(0)("saheb_chek").ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    ' The new row must exist before the max(id) read-back below.
                    cmd.ExecuteNonQuery()


                    Dim d_as_jadid As New DataTable
                    Dim d_max As New DataTable
                    Dim idd_as_jadid As Integer = 1

                    ' The new id is read back the same way as in the cash-box branch, by the
                    ' largest id with this cheque number in the target year.
                    d_max = objDbfunctions.FunQry("select max(id) from daryaft2 where sh_chek='" & Trim(d_ad_as.Rows(0)("sh_chek").ToString).Replace("'", "''") & "' and  salmali='" & tedad & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    If d_max.Rows.Count > 0 Then
                        idd_as_jadid = Val(d_max.Rows(0)(0).ToString)
                    End If

                    ' Income rows are copied to the new id and target year exactly as in the
                    ' cash-box branch. Each failure is swallowed on its own.
                    d_as_jadid = objDbfunctions.FunQry(" select * from daryaft_daramad where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    Dim k As Integer
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmddaramad As New SqlCommand()
                            cmddaramad.Connection = Fensaro.ClsFunction.setcon()
                            cmddaramad.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmddaramad.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmddaramad.Parameters.AddWithValue("@code_g_daramad", Val(d_as_jadid.Rows(k)("code_g_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_daramad", Val(d_as_jadid.Rows(k)("code_k_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_daramad", Val(d_as_jadid.Rows(k)("code_m_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_daramad", Val(d_as_jadid.Rows(k)("code_t_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_daramad", Val(d_as_jadid.Rows(k)("code_t2_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@salmali", tedad)
                            cmddaramad.Parameters.AddWithValue("@mablag_chek", Val(d_as_jadid.Rows(k)("mablag_chek").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_gv_daramad", Val(d_as_jadid.Rows(k)("code_gv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_zv_daramad", Val(d_as_jadid.Rows(k)("code_zv_daramad").ToString))

                            cmddaramad.Parameters.AddWithValue("@code_a", code_a)
                            cmddaramad.Parameters.AddWithValue("@code_sh", code_sh)
                            cmddaramad.Parameters.AddWithValue("@code_b", code_b)
                            cmddaramad.Parameters.AddWithValue("@code_da", code_da)
                            cmddaramad.Parameters.AddWithValue("@code_dy", code_dy)
                            ' A failing income row is skipped silently, so the bank and history
                            ' copies below still run.
                            Try
                                cmddaramad.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                    ' Only the newest nagde_vagozari_bank record is carried over. The subquery
                    ' picks the largest id_r for the source id, year and scope, and the outer
                    ' query returns the rows with that id_r. For example, with id_r values 10 and
                    ' 14 for this cheque, only the 14 row is copied. If several rows share that
                    ' id_r, each one is copied.
                    d_as_jadid = objDbfunctions.FunQry(" select * from nagde_vagozari_bank where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id_r in( select max(id_r) from nagde_vagozari_bank where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", Fensaro.ClsFunction.DataType.DataTable)
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmddaramad As New SqlCommand()
                            cmddaramad.Connection = Fensaro.ClsFunction.setcon()
                            cmddaramad.CommandText = "insert into nagde_vagozari_bank ( salmali, code, id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_g_bankr, code_k_bankr, code_m_bankr,  code_t_bankr, code_t2_bankr, noe_form ,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy) values( @salmali, @code, @id, @code_g_daramad, @code_k_daramad, @code_m_daramad, @code_t_daramad, @code_t2_daramad, @code_g_bankr, @code_k_bankr, @code_m_bankr,  @code_t_bankr, @code_t2_bankr, @noe_form,@code_gv_daramad,@code_zv_daramad  ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            ' Each copy gets the target year, code 0 and the new cheque id, and
                            ' keeps the source record's income and bank account codes. noe_form is
                            ' -1 here and -2 in the returned branch.
                            cmddaramad.Parameters.AddWithValue("@salmali", tedad)
                            cmddaramad.Parameters.AddWithValue("@code", 0)
                            cmddaramad.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmddaramad.Parameters.AddWithValue("@code_g_daramad", Val(d_as_jadid.Rows(k)("code_g_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_daramad", Val(d_as_jadid.Rows(k)("code_k_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_daramad", Val(d_as_jadid.Rows(k)("code_m_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_daramad", Val(d_as_jadid.Rows(k)("code_t_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_daramad", Val(d_as_jadid.Rows(k)("code_t2_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_g_bankr", Val(d_as_jadid.Rows(k)("code_g_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_bankr", Val(d_as_jadid.Rows(k)("code_k_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_bankr", Val(d_as_jadid.Rows(k)("code_m_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_bankr", Val(d_as_jadid.Rows(k)("code_t_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_bankr", Val(d_as_jadid.Rows(k)("code_t2_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@noe_form", -1)
                            cmddaramad.Parameters.AddWithValue("@code_gv_daramad", Val(d_as_jadid.Rows(k)("code_gv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_zv_daramad", Val(d_as_jadid.Rows(k)("code_zv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_a", code_a)
                            cmddaramad.Parameters.AddWithValue("@code_sh", code_sh)
                            cmddaramad.Parameters.AddWithValue("@code_b", code_b)
                            cmddaramad.Parameters.AddWithValue("@code_da", code_da)
                            cmddaramad.Parameters.AddWithValue("@code_dy", code_dy)
                            ' This insert has no local Try. A failure ends the handler in the
                            ' outer Catch after the daryaft2 row and the income rows have already
                            ' run.
                            cmddaramad.ExecuteNonQuery()
                        Next
                    End If
                    'tarikhche 
                    d_as_jadid = objDbfunctions.FunQry(" select * from daryaft2tarikhtagir where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)

                    ' The history copy works as in the cash-box branch: new id, target year,
                    ' code_d 0, other fields kept, and no local Try.
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmdtareikche As New SqlCommand()
                            cmdtareikche.Connection = Fensaro.ClsFunction.setcon()
                            cmdtareikche.CommandText = "insert into daryaft2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmdtareikche.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmdtareikche.Parameters.AddWithValue("@salmali", tedad)
                            cmdtareikche.Parameters.AddWithValue("@code_d", 0)
                            cmdtareikche.Parameters.AddWithValue("@r_d", Val(d_as_jadid.Rows(k)("r_d").ToString))
                            cmdtareikche.Parameters.AddWithValue("@r", Val(d_as_jadid.Rows(k)("r").ToString))
                            cmdtareikche.Parameters.AddWithValue("@datetagir", Trim(d_as_jadid.Rows(k)("datetagir").ToString))
                            cmdtareikche.Parameters.AddWithValue("@datetavafogi", Trim(d_as_jadid.Rows(k)("datetavafogi").ToString))
                            cmdtareikche.Parameters.AddWithValue("@tozihat", Trim(d_as_jadid.Rows(k)("tozihat").ToString))
                            cmdtareikche.Parameters.AddWithValue("@code_a", code_a)
                            cmdtareikche.Parameters.AddWithValue("@code_sh", code_sh)
                            cmdtareikche.Parameters.AddWithValue("@code_b", code_b)
                            cmdtareikche.Parameters.AddWithValue("@code_da", code_da)
                            cmdtareikche.Parameters.AddWithValue("@code_dy", code_dy)
                            cmdtareikche.ExecuteNonQuery()
                        Next
                    End If
                End If
                ' Returned branch: the same steps as the at-bank branch, but with vaziat
                ' 'bargashti' and the defaults for returned receivable notes.
                If DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim = "برگشت شده" Then

                    ' The reload uses the same duplicate test, so a returned cheque already
                    ' present in the target year with code_d 0 returns no rows.
                    d_ad_as = objDbfunctions.FunQry("SELECT   *  FROM         daryaft2 as a  where vaziat='bargashti'   and  id='" & DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim.Replace("'", "''") & "'    and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a not in(select code_a from daryaft2  where  code_d='0' and sh_chek=a.sh_chek and date_chek=a.date_chek  and sh_jari=a.sh_jari and mablag_chek=a.mablag_chek  and   salmali='" & tedad & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )   ", Fensaro.ClsFunction.DataType.DataTable)
                    If d_ad_as.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "چک مورد نظر منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' The confirmation again comes after all checks and before any read of
                    ' defaults or any write.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید انتقال انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If


                    Dim d_az_chek As New DataTable()
                    Dim d_pish_farz_chek_b As New DataTable()

                    ' The defaults come from the pish_farz rows for returned receivable notes and
                    ' their counterpart. Both rows must exist, or Rows(0) below throws into the
                    ' outer Catch before the insert.
                    d_pish_farz_chek_b = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & Fensaro.ClsFunction.toPersianSQL("name_h=N'اسناد دريافتني برگشتي' "), Fensaro.ClsFunction.DataType.DataTable)
                    d_az_chek = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & Fensaro.ClsFunction.toPersianSQL("name_h=N'طرف اسناد دريافتني برگشتي' "), Fensaro.ClsFunction.DataType.DataTable)
                    Dim cmd As New SqlCommand()
                    cmd.Connection = Fensaro.ClsFunction.setcon()
                    cmd.CommandText = "insert into daryaft2(noe_chekA,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, mablag_chek, sh_chek, date_chek, sh_jari, noe_chek, noe,salmali_aval,sabt,vaziat,vaziat_farsi,date_daryaft,saheb_chek ,  code_a, code_sh, code_b, code_da, code_dy)values(@noe_chekA,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a,@code_zv_t_a,@code_g_bank,@code_k_bank,@code_m_bank,@code_t_bank,@code_t2_bank,@mablag_chek,@sh_chek,@date_chek,@sh_jari,@noe_chek,@noe,@salmali_aval,@sabt,@vaziat,@vaziat_farsi,@date_daryaft,@saheb_chek ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    cmd.Parameters.AddWithValue("@noe_chekA", Trim(d_ad_as.Rows(0)("noe_chekA").ToString))
                    cmd.Parameters.AddWithValue("@salmali", tedad)
                    cmd.Parameters.AddWithValue("@code_d", 0)
                    cmd.Parameters.AddWithValue("@r", 1)
                    cmd.Parameters.AddWithValue("@shomare_parvand", Trim(d_ad_as.Rows(0)("shomare_parvand").ToString))
                    cmd.Parameters.AddWithValue("@code_bank_shobe", Val(d_ad_as.Rows(0)("code_bank_shobe").ToString))
                    ' As in the at-bank branch, the five _h_a and _t_a codes are taken by position
                    ' from the default rows, and the gv and zv codes come from the source row.
                    cmd.Parameters.AddWithValue("@code_g_h_a", Val(d_pish_farz_chek_b.Rows(0)(0).ToString))
                    cmd.Parameters.AddWithValue("@code_k_h_a", Val(d_pish_farz_chek_b.Rows(0)(1).ToString))
                    cmd.Parameters.AddWithValue("@code_m_h_a", Val(d_pish_farz_chek_b.Rows(0)(2).ToString))
                    cmd.Parameters.AddWithValue("@code_t_h_a", Val(d_pish_farz_chek_b.Rows(0)(3).ToString))
                    cmd.Parameters.AddWithValue("@code_t2_h_a", Val(d_pish_farz_chek_b.Rows(0)(4).ToString))
                    cmd.Parameters.AddWithValue("@code_gv_h_a", Val(d_ad_as.Rows(0)("code_gv_h_a").ToString))
                    cmd.Parameters.AddWithValue("@code_zv_h_a", Val(d_ad_as.Rows(0)("code_zv_h_a").ToString))

                    cmd.Parameters.AddWithValue("@code_g_t_a", Val(d_az_chek.Rows(0)(0).ToString))
                    cmd.Parameters.AddWithValue("@code_k_t_a", Val(d_az_chek.Rows(0)(1).ToString))
                    cmd.Parameters.AddWithValue("@code_m_t_a", Val(d_az_chek.Rows(0)(2).ToString))
                    cmd.Parameters.AddWithValue("@code_t_t_a", Val(d_az_chek.Rows(0)(3).ToString))
                    cmd.Parameters.AddWithValue("@code_t2_t_a", Val(d_az_chek.Rows(0)(4).ToString))
                    cmd.Parameters.AddWithValue("@code_gv_t_a", Val(d_ad_as.Rows(0)("code_gv_t_a").ToString))
                    cmd.Parameters.AddWithValue("@code_zv_t_a", Val(d_ad_as.Rows(0)("code_zv_t_a").ToString))

                    ' Same bank-code fallback as the at-bank branch, except that this
                    ' nagde_vagozari_daryafty_show lookup also filters on the five scope codes.
                    If Val(d_ad_as.Rows(0)("code_g_bank").ToString) > 0 Then
                        cmd.Parameters.AddWithValue("@code_g_bank", Val(d_ad_as.Rows(0)("code_g_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_k_bank", Val(d_ad_as.Rows(0)("code_k_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_m_bank", Val(d_ad_as.Rows(0)("code_m_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_t_bank", Val(d_ad_as.Rows(0)("code_t_bank").ToString))
                        cmd.Parameters.AddWithValue("@code_t2_bank", Val(d_ad_as.Rows(0)("code_t2_bank").ToString))
                    Else
                        Dim dt_b_ta As New DataTable()
                        dt_b_ta = objDbfunctions.FunQry("select code_gb,code_kb,code_mb,code_tb,code_t2b from nagde_vagozari_daryafty_show where id ='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                        If dt_b_ta.Rows.Count > 0 Then
                            cmd.Parameters.AddWithValue("@code_g_bank", Val(dt_b_ta.Rows(0)("code_gb").ToString))
                            cmd.Parameters.AddWithValue("@code_k_bank", Val(dt_b_ta.Rows(0)("code_kb").ToString))
                            cmd.Parameters.AddWithValue("@code_m_bank", Val(dt_b_ta.Rows(0)("code_mb").ToString))
                            cmd.Parameters.AddWithValue("@code_t_bank", Val(dt_b_ta.Rows(0)("code_tb").ToString))
                            cmd.Parameters.AddWithValue("@code_t2_bank", Val(dt_b_ta.Rows(0)("code_t2b").ToString))
                        Else
                            cmd.Parameters.AddWithValue("@code_g_bank", 0)
                            cmd.Parameters.AddWithValue("@code_k_bank", 0)
                            cmd.Parameters.AddWithValue("@code_m_bank", 0)
                            cmd.Parameters.AddWithValue("@code_t_bank", 0)
                            cmd.Parameters.AddWithValue("@code_t2_bank", 0)
                        End If

                    End If
                    cmd.Parameters.AddWithValue("@mablag_chek", Val(d_ad_as.Rows(0)("mablag_chek").ToString))
                    cmd.Parameters.AddWithValue("@sh_chek", Trim(d_ad_as.Rows(0)("sh_chek").ToString))
                    cmd.Parameters.AddWithValue("@date_chek", Trim(d_ad_as.Rows(0)("date_chek").ToString))
                    cmd.Parameters.AddWithValue("@sh_jari", Trim(d_ad_as.Rows(0)("sh_jari").ToString))
                    cmd.Parameters.AddWithValue("@noe_chek", Trim(d_ad_as.Rows(0)("noe_chek").ToString))
                    ' noe 4 together with vaziat 'bargashti' keeps the returned status in the
                    ' target year.
                    cmd.Parameters.AddWithValue("@noe", 4)
                    cmd.Parameters.AddWithValue("@salmali_aval", id_salmali)
                    cmd.Parameters.AddWithValue("@sabt", 1)

                    cmd.Parameters.AddWithValue("@vaziat", "bargashti")
                    cmd.Parameters.AddWithValue("@vaziat_farsi", "برگشت شده")
                    cmd.Parameters.AddWithValue("@date_daryaft", Trim(d_ad_as.Rows(0)("date_daryaft").ToString))
                    cmd.Parameters.AddWithValue("@saheb_chek", Trim(d_ad_as.Rows(0)("saheb_chek").ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    ' The main insert runs first, as in the other branches, so the child rows
                    ' below can refer to its id.
                    cmd.ExecuteNonQuery()


                    Dim d_as_jadid As New DataTable
                    Dim d_max As New DataTable
                    Dim idd_as_jadid As Integer = 1

                    ' Reads back the new id as in the other branches. The same-cheque-number
                    ' caveat applies.
                    d_max = objDbfunctions.FunQry("select max(id) from daryaft2 where sh_chek='" & Trim(d_ad_as.Rows(0)("sh_chek").ToString).Replace("'", "''") & "' and  salmali='" & tedad & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    If d_max.Rows.Count > 0 Then
                        idd_as_jadid = Val(d_max.Rows(0)(0).ToString)
                    End If

                    ' Income rows are copied to the new id and target year, with each insert
                    ' guarded by its own empty Catch.
                    d_as_jadid = objDbfunctions.FunQry(" select * from daryaft_daramad where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)
                    Dim k As Integer
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmddaramad As New SqlCommand()
                            cmddaramad.Connection = Fensaro.ClsFunction.setcon()
                            cmddaramad.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmddaramad.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmddaramad.Parameters.AddWithValue("@code_g_daramad", Val(d_as_jadid.Rows(k)("code_g_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_daramad", Val(d_as_jadid.Rows(k)("code_k_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_daramad", Val(d_as_jadid.Rows(k)("code_m_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_daramad", Val(d_as_jadid.Rows(k)("code_t_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_daramad", Val(d_as_jadid.Rows(k)("code_t2_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@salmali", tedad)
                            cmddaramad.Parameters.AddWithValue("@mablag_chek", Val(d_as_jadid.Rows(k)("mablag_chek").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_gv_daramad", Val(d_as_jadid.Rows(k)("code_gv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_zv_daramad", Val(d_as_jadid.Rows(k)("code_zv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_a", code_a)
                            cmddaramad.Parameters.AddWithValue("@code_sh", code_sh)
                            cmddaramad.Parameters.AddWithValue("@code_b", code_b)
                            cmddaramad.Parameters.AddWithValue("@code_da", code_da)
                            cmddaramad.Parameters.AddWithValue("@code_dy", code_dy)
                            Try
                                cmddaramad.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try

                        Next
                    End If
                    ' Only the record with the largest id_r for this cheque is copied, as in the
                    ' at-bank branch.
                    d_as_jadid = objDbfunctions.FunQry(" select * from nagde_vagozari_bank where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and id_r in( select max(id_r) from nagde_vagozari_bank where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", Fensaro.ClsFunction.DataType.DataTable)
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmddaramad As New SqlCommand()
                            cmddaramad.Connection = Fensaro.ClsFunction.setcon()
                            cmddaramad.CommandText = "insert into nagde_vagozari_bank ( salmali, code, id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_g_bankr, code_k_bankr, code_m_bankr,  code_t_bankr, code_t2_bankr, noe_form,code_gv_daramad,code_zv_daramad  ,  code_a, code_sh, code_b, code_da, code_dy) values( @salmali, @code, @id, @code_g_daramad, @code_k_daramad, @code_m_daramad, @code_t_daramad, @code_t2_daramad, @code_g_bankr, @code_k_bankr, @code_m_bankr,  @code_t_bankr, @code_t2_bankr, @noe_form, @code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmddaramad.Parameters.AddWithValue("@salmali", tedad)
                            cmddaramad.Parameters.AddWithValue("@code", 0)
                            cmddaramad.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmddaramad.Parameters.AddWithValue("@code_g_daramad", Val(d_as_jadid.Rows(k)("code_g_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_daramad", Val(d_as_jadid.Rows(k)("code_k_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_daramad", Val(d_as_jadid.Rows(k)("code_m_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_daramad", Val(d_as_jadid.Rows(k)("code_t_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_daramad", Val(d_as_jadid.Rows(k)("code_t2_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_g_bankr", Val(d_as_jadid.Rows(k)("code_g_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_k_bankr", Val(d_as_jadid.Rows(k)("code_k_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_m_bankr", Val(d_as_jadid.Rows(k)("code_m_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t_bankr", Val(d_as_jadid.Rows(k)("code_t_bankr").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_t2_bankr", Val(d_as_jadid.Rows(k)("code_t2_bankr").ToString))
                            ' -2 separates copies made by this branch from the -1 written by the
                            ' at-bank branch.
                            cmddaramad.Parameters.AddWithValue("@noe_form", -2)
                            cmddaramad.Parameters.AddWithValue("@code_gv_daramad", Val(d_as_jadid.Rows(k)("code_gv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_zv_daramad", Val(d_as_jadid.Rows(k)("code_zv_daramad").ToString))
                            cmddaramad.Parameters.AddWithValue("@code_a", code_a)
                            cmddaramad.Parameters.AddWithValue("@code_sh", code_sh)
                            cmddaramad.Parameters.AddWithValue("@code_b", code_b)
                            cmddaramad.Parameters.AddWithValue("@code_da", code_da)
                            cmddaramad.Parameters.AddWithValue("@code_dy", code_dy)
                            ' Not guarded locally; a failure goes to the outer Catch after the
                            ' earlier inserts of this branch.
                            cmddaramad.ExecuteNonQuery()
                        Next
                    End If
                    'tarikhche 
                    d_as_jadid = objDbfunctions.FunQry(" select * from daryaft2tarikhtagir where salmali='" & id_salmali & "' and id='" & Val(d_ad_as.Rows(0)("id").ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", Fensaro.ClsFunction.DataType.DataTable)

                    ' The history is copied to the new id and target year with code_d 0, as in the
                    ' other branches.
                    If d_as_jadid.Rows.Count > 0 Then
                        For k = 0 To d_as_jadid.Rows.Count - 1
                            Dim cmdtareikche As New SqlCommand()
                            cmdtareikche.Connection = Fensaro.ClsFunction.setcon()
                            cmdtareikche.CommandText = "insert into daryaft2tarikhtagir(id, salmali, code_d, r_d, r, datetagir, datetavafogi, tozihat ,  code_a, code_sh, code_b, code_da, code_dy)values(@id, @salmali, @code_d, @r_d, @r, @datetagir, @datetavafogi, @tozihat ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmdtareikche.Parameters.AddWithValue("@id", idd_as_jadid)
                            cmdtareikche.Parameters.AddWithValue("@salmali", tedad)
                            cmdtareikche.Parameters.AddWithValue("@code_d", 0)
                            cmdtareikche.Parameters.AddWithValue("@r_d", Val(d_as_jadid.Rows(k)("r_d").ToString))
                            cmdtareikche.Parameters.AddWithValue("@r", Val(d_as_jadid.Rows(k)("r").ToString))
                            cmdtareikche.Parameters.AddWithValue("@datetagir", Trim(d_as_jadid.Rows(k)("datetagir").ToString))
                            cmdtareikche.Parameters.AddWithValue("@datetavafogi", Trim(d_as_jadid.Rows(k)("datetavafogi").ToString))
                            cmdtareikche.Parameters.AddWithValue("@tozihat", Trim(d_as_jadid.Rows(k)("tozihat").ToString))
                            cmdtareikche.Parameters.AddWithValue("@code_a", code_a)
                            cmdtareikche.Parameters.AddWithValue("@code_sh", code_sh)
                            cmdtareikche.Parameters.AddWithValue("@code_b", code_b)
                            cmdtareikche.Parameters.AddWithValue("@code_da", code_da)
                            cmdtareikche.Parameters.AddWithValue("@code_dy", code_dy)
                            cmdtareikche.ExecuteNonQuery()
                        Next
                    End If
                End If

                ' Reached only after one branch has finished its inserts. The four accepted
                ' statuses map to three mutually exclusive branches, and every early exit leaves
                ' before this line, so the message appears once per completed transfer.
                Pmsgbox.ShowMessage(1, "انتقال چک مورد نظر انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)

            Catch ex As Exception
                ' The same select-a-row text is shown for every failure, including database
                ' errors. When the failure happened after the main insert, the rows written before
                ' it remain and the message does not say so.
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
    End Sub


End Class
