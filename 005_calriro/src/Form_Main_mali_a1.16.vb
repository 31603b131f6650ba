' Rebuilds the chart of accounts for the current set_data scope. It moves old account branches to
' new key positions and rewrites the stored account codes in sanad2, boje, the cheque tables and
' the p_ tables. Cash rows under group 1 ledger 11 and bank rows under ledger 12 are pushed one
' level down under ledger 11. Income group 10 becomes group 7, and expense groups 11 and 12 become
' group 8. Then code_h values are recomputed, and fixed off-balance, pish_farz and groh_vabaste
' rows are added for each year. Each block reads old rows into dt_t, inserts re-keyed copies,
' updates dependent tables while they still hold the old codes, and deletes the old rows last.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole rebuild as one straight sequence of blocks, each with its own gate. Ad hoc
    ''' statements go through objDbfunctions.FunQry, and parameterised inserts use a fresh
    ''' SqlCommand each time. No transaction is opened in this method, so every statement commits on
    ''' its own; if the run stops part way, the blocks already done stay applied. Old rows are
    ''' deleted only after their copies are inserted and the dependent tables are re-keyed, so any
    ''' change must keep that read, copy, update, delete order inside each block.
    ''' </summary>
    Private Sub بازسازیکدحسابهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بازسازیکدحسابهاToolStripMenuItem.Click

        ' Only a No result returns here; any other result from Pmsgbox.ShowMessage goes on into
        ' the rebuild. Nothing has been read or written before this point, so declining leaves the
        ' database as it was.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید بازسازی کد حسابها انجام شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub


        ' A VB declaration of several names with As New gives each name its own DataTable. da_bank
        ' only receives the result of each block's gate query. da_bank_2 starts as the list of
        ' years and is later reassigned to other row sets. dt_t holds the source rows of whichever
        ' block is running.
        Dim da_bank, da_bank_2, dt_t As New DataTable


        Dim i, j As Integer
        ' Each command variable gets a new SqlCommand before every use, and several are reused by
        ' blocks that write to different tables. The variable name therefore says little about the
        ' target; read the CommandText set in each assignment.
        Dim cmdsalmali_bank As SqlCommand
        Dim cmdsalmali_bank2 As SqlCommand
        Dim cmdsalmali_kol_mo As SqlCommand
        Dim cmdsalmali_bank_t As SqlCommand
        Dim cmdsalmali_bank2_t As SqlCommand
        Dim cmdsalmali_bank_kol As SqlCommand
        Dim cmdsalmali_bank_kol2 As SqlCommand
        Dim cmdsalmali_bank2_kol As SqlCommand
        Dim cmdsalmali_bank2_mo As SqlCommand
        Dim cmdsalmali_bank2_mo2 As SqlCommand
        Dim cmdsalmali_bank2_mo3 As SqlCommand
        Dim cmdsalmali_bank2_mo4 As SqlCommand
        Dim cmdsalmali_bank2_mo5 As SqlCommand
        Dim cmdsalmali_bank22_mo As SqlCommand
        Dim cmdsalmali_bank2_kol2 As SqlCommand
        Dim cmdsalmali_bank2_kol3 As SqlCommand
        Dim cmdsalmali_bank2_kol4 As SqlCommand
        Dim cmdsalmali_bank2_kol5 As SqlCommand
        Dim cmdsalmali_bank2_kol6 As SqlCommand
        Dim cmdsalmali_bank2_kol7 As SqlCommand
        Dim cmdsalmali_girandegan_kol As SqlCommand
        Dim cmdsalmali_kol_mo_taf As SqlCommand

        ' Collects the sal_mali codes for the current set_data scope. This list drives the
        ' per-year inserts of fixed parent rows in the cash, bank, income and expense blocks, with
        ' one row per year found. If the list is empty, those fixed rows are never written and the
        ' income and expense blocks are skipped entirely, because both are gated on this list. It
        ' is reassigned only after the expense block.
        da_bank_2 = DirectCast(objDbfunctions.FunQry("SELECT code  FROM sal_mali   where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable), DataTable)

        ' *****انتقال حساب تنخواه گردانها به تفصیلی

        da_bank = DirectCast(objDbfunctions.FunQry(" select code_k from kol_hasab where code_g='1' and code_k='11' and " & ClsFunction.toPersianSQL(" name_k=N'تنخواه گردانها'"), ClsFunction.DataType.DataTable), DataTable)


        ' The cash block runs only while the old kol_hasab row (1, 11) still carries the name
        ' tested above. The block deletes that row at its end, and the bank block re-creates (1,
        ' 11) under a different name. On a second run this gate therefore finds nothing, and the
        ' cash block is skipped.
        If da_bank.Rows.Count > 0 Then
            ' Reads every old detail row under (1, 11), with no year or scope filter. Each one
            ' becomes a fifth-level tafsili_hasab2 row under the new parent (1, 11, 1). The old
            ' rows themselves are deleted after the loop.
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from tafsili_hasab as a where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then
                For i = 0 To dt_t.Rows.Count - 1

                    ' A fresh command per row keeps each row's parameter list separate, so values
                    ' from the previous row never carry over into this insert.
                    cmdsalmali_bank = New SqlCommand

                    ' The connection comes from ClsFunction.setcon. ExecuteNonQuery needs an open
                    ' connection, so setcon has to return one that is already opened.
                    cmdsalmali_bank.Connection = ClsFunction.setcon()

                    cmdsalmali_bank.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    ' salmali is taken from the source row, so each copy stays in the year of its
                    ' original. The five scope columns are written from set_data, not copied. Val
                    ' turns an empty or non-numeric value into 0.
                    cmdsalmali_bank.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_bank.Parameters.AddWithValue("@code_k", 11)
                    cmdsalmali_bank.Parameters.AddWithValue("@code_m", 1)
                    ' The key is pushed down one level: old code_m becomes code_t and old code_t
                    ' becomes code_t2, under the fixed new parent (1, 11, 1). Example: the old
                    ' detail row (1, 11, 3, 5) becomes the tafsili_hasab2 row (1, 11, 1, 3, 5).
                    cmdsalmali_bank.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))

                    cmdsalmali_bank.Parameters.AddWithValue("@code_t2", Val(dt_t.Rows(i).Item("code_t").ToString))
                    cmdsalmali_bank.Parameters.AddWithValue("@name_t2", Trim(dt_t.Rows(i).Item("name_t").ToString))
                    cmdsalmali_bank.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank.Parameters.AddWithValue("@m_h", 0)

                    cmdsalmali_bank.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' code_h is the trimmed string that Form_tarif_hasab.code_hasab returns for
                    ' the new five-part key. The same call is repeated for the sanad2 update
                    ' below, so postings and the new detail row end up with the same code.
                    cmdsalmali_bank.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))
                    cmdsalmali_bank.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    ' Rows in the cash and bank blocks get an empty code_boje. Only the income and
                    ' expense blocks copy a code into code_boje.
                    cmdsalmali_bank.Parameters.AddWithValue("@code_boje", "")
                    ' This is the one insert in the method whose failure shows the error and
                    ' leaves the handler. Rows already inserted and postings already updated by
                    ' earlier iterations stay, and the old tafsili rows are not deleted on that
                    ' path.
                    Try
                        cmdsalmali_bank.ExecuteNonQuery()

                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                    cmdsalmali_bank2 = New SqlCommand
                    cmdsalmali_bank2.Connection = ClsFunction.setcon()
                    ' Finds the postings that still carry the old four codes and the current
                    ' scope, and sets code_h and code_h_m to the new code. Their code columns are
                    ' left untouched here; the bulk shift at the end of the block rewrites them.
                    ' This update must therefore run first, because its WHERE clause depends on
                    ' the old values. The concatenated "'" & 1 & "'" yields the literal '1'.
                    cmdsalmali_bank2.CommandText = " update sanad2 set code_h=@code_h,code_h_m=@code_h_m where code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and code_g='" & 1 & "'and code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    cmdsalmali_bank2.CommandType = CommandType.Text


                    cmdsalmali_bank2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))
                    cmdsalmali_bank2.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))

                    ' A failed posting update is ignored. That posting keeps its old code_h, but
                    ' the bulk shift later still moves its key columns.
                    Try
                        cmdsalmali_bank2.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try


                Next

            End If

            ' Deletes the old detail rows under (1, 11) in every year before the next loop inserts
            ' new tafsili rows under (1, 11, 1). Running this delete after that loop would also
            ' remove the new rows, since they match code_g 1 and code_k 11 as well.
            objDbfunctions.FunQry("delete  from tafsili_hasab  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)

            ' Reads the old moein rows under (1, 11). Each one becomes a detail row one level
            ' lower under the new parent (1, 11, 1).
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from moein_hasab as a where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then
                For i = 0 To dt_t.Rows.Count - 1

                    cmdsalmali_bank_kol = New SqlCommand

                    cmdsalmali_bank_kol.Connection = ClsFunction.setcon()

                    cmdsalmali_bank_kol.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank_kol.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_k", 11)
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_m", 1)

                    ' The old moein key moves into code_t, and its name_m becomes name_t. Example:
                    ' the old moein row (1, 11, 4) becomes the tafsili row (1, 11, 1, 4).
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@name_t", Trim(dt_t.Rows(i).Item("name_m").ToString))
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@m_h", 0)


                    cmdsalmali_bank_kol.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' The fifth argument is 0 because the new row has no code_t2 level. The same
                    ' zero-fill for missing lower levels is used in every code_hasab call in this
                    ' method.
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, Val(dt_t.Rows(i).Item("code_m").ToString), 0)))
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank_kol.Parameters.AddWithValue("@code_boje", "")

                    ' A failed insert is skipped silently, and the loop continues. The old moein
                    ' row is still deleted after the loop whether or not its copy was written.
                    Try
                        cmdsalmali_bank_kol.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try

                    cmdsalmali_bank2 = New SqlCommand
                    cmdsalmali_bank2.Connection = ClsFunction.setcon()
                    ' Covers postings booked directly at moein level, which carry code_t '0'. They
                    ' get the code of the new detail row (1, 11, 1, m). Example: a posting on old
                    ' (1, 11, 4, 0) receives code_hasab(1, 11, 1, 4, 0).
                    cmdsalmali_bank2.CommandText = " update sanad2 set code_h=@code_h,code_h_m=@code_h_m where code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and code_g='" & 1 & "'and code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and code_t='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    cmdsalmali_bank2.CommandType = CommandType.Text


                    cmdsalmali_bank2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, Val(dt_t.Rows(i).Item("code_m").ToString), 0)))
                    cmdsalmali_bank2.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, Val(dt_t.Rows(i).Item("code_m").ToString), 0)))
                    Try
                        cmdsalmali_bank2.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try
                Next

            End If
            ' The old moein rows under (1, 11) must go before the new moein row (1, 11, 1) is
            ' inserted below. Otherwise this delete would remove the new parent together with the
            ' old rows.
            objDbfunctions.FunQry("delete  from moein_hasab where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            '*****انتقال حساب کل تنخواه گردانها به معین
            If da_bank_2.Rows.Count > 0 Then


                ' Inserts one new moein row (1, 11, 1) with a fixed name for each year in the
                ' scoped year list.
                For i = 0 To da_bank_2.Rows.Count - 1
                    cmdsalmali_kol_mo = New SqlCommand
                    cmdsalmali_kol_mo.Connection = ClsFunction.setcon()

                    cmdsalmali_kol_mo.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    ' Column 0 of the year list is sal_mali.code, used as the salmali of the new
                    ' row.
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_k", 11)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_m", 1)

                    cmdsalmali_kol_mo.Parameters.AddWithValue("@name_m", "تنخواه گردانها")
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@g_fahal", 0)
                    ' The new moein row's code uses zeros for the two missing lower levels.
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 1, 0, 0)))
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@sharh", "")
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmdsalmali_kol_mo.Parameters.AddWithValue("@code_boje", "")
                    Try
                        cmdsalmali_kol_mo.ExecuteNonQuery()

                    Catch ex As Exception
                        ' When the insert fails, for example because the row already exists, the
                        ' catch writes the fixed name onto every (1, 11, 1) moein row, without a
                        ' year filter.
                        objDbfunctions.FunQry("update  moein_hasab set    name_k='تنخواه گردانها' where code_g='1' and code_k='11' and code_m='1'", ClsFunction.DataType.DataTable)
                    End Try
                Next
            End If
            ' Shifts every posting under (1, 11) down one level, in all years and scopes. SQL
            ' Server evaluates each SET expression from the row's values before the update, so
            ' code_t2 gets the old code_t and code_t gets the old code_m, whatever the order in
            ' the list. Example: (1, 11, 3, 5) becomes (1, 11, 1, 3, 5), and the previous code_t2
            ' is overwritten.
            objDbfunctions.FunQry("update sanad2  set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            ' The p_ tables store the same four-part key and get the identical shift, so their
            ' references keep pointing at the moved accounts.
            objDbfunctions.FunQry("update p_av_moarefi_kosorat set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_mazaya set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_taahodat set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_bank set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_shobe set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)

            ' p_ep_hasab holds two separate code sets, the hp columns and the alalhasabh columns.
            ' Each set is matched on its own group and ledger columns and shifted by its own
            ' statement.
            objDbfunctions.FunQry("update p_ep_hasab set code_t2hp=code_thp,code_thp=code_mhp,code_mhp='1',code_khp='11'  where code_ghp='1' and code_khp='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_ep_hasab set code_t2alalhasabh=code_talalhasabh,code_talalhasabh=code_malalhasabh,code_malalhasabh='1',code_kalalhasabh='11'  where code_galalhasabh='1' and code_kalalhasabh='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_mazaya_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m='1',code_k='11'  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)


            ' Removes the old ledger row (1, 11) last, after every table keyed on it has been
            ' re-keyed. The bank block re-creates (1, 11) under another name for each year.
            objDbfunctions.FunQry("delete  from kol_hasab  where code_g='1' and code_k='11' ", ClsFunction.DataType.DataTable)


        End If

        ' The bank block runs only while the old kol_hasab row (1, 12) with the tested name
        ' exists. That row is deleted at the end of the block, so a rerun skips this block.
        da_bank = DirectCast(objDbfunctions.FunQry(" select code_k from kol_hasab where code_g='1' and code_k='12' and name_k=N'بانکها'", ClsFunction.DataType.DataTable), DataTable)
        If da_bank.Rows.Count > 0 Then
            ' For each scoped year, inserts the new ledger row (1, 11) and the new moein row (1,
            ' 11, 2), which become the parent of the moved bank accounts.
            If da_bank_2.Rows.Count > 0 Then

                For i = 0 To da_bank_2.Rows.Count - 1

                    cmdsalmali_bank_kol2 = New SqlCommand

                    cmdsalmali_bank_kol2.Connection = ClsFunction.setcon()

                    ' kol_hasab uses the column mahiat_h, while moein_hasab and tafsili_hasab use
                    ' maheat_h. Each insert must keep the spelling of its own table's column.
                    cmdsalmali_bank_kol2.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 11)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@name_k", "موجودی های نقد بانک")

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                    ' The ledger-level code is asked for with zeros in all three lower levels.
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 0, 0, 0)))

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@sharh", "")
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Try
                        cmdsalmali_bank_kol2.ExecuteNonQuery()

                    Catch ex As Exception
                        ' On a failed insert, every (1, 11) ledger row in every year gets the
                        ' fixed name written by this catch.
                        objDbfunctions.FunQry("update  kol_hasab  set  name_k='موجودی های نقد بانک' where code_g='1' and code_k='11'  ", ClsFunction.DataType.DataTable)

                    End Try

                    cmdsalmali_bank2_mo = New SqlCommand

                    cmdsalmali_bank2_mo.Connection = ClsFunction.setcon()

                    cmdsalmali_bank2_mo.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_k", 11)
                    ' Bank accounts go under moein 2 of ledger 11, next to the cash accounts that
                    ' went under moein 1.
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_m", 2)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@name_m", "موجودی نزد بانکها")

                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@g_fahal", 0)

                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, 0, 0)))
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@sharh", "")
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_boje", "")
                    Try
                        cmdsalmali_bank2_mo.ExecuteNonQuery()


                    Catch ex As Exception
                        ' The catch renames existing (1, 11, 2) moein rows in every year when the
                        ' insert fails.
                        objDbfunctions.FunQry("update  moein_hasab set    name_k='موجودی نزد بانکها' where code_g='1' and code_k='11' and code_m='2'", ClsFunction.DataType.DataTable)
                    End Try

                Next
            End If
            ' Reads every old bank detail row under (1, 12). Each becomes a fifth-level
            ' tafsili_hasab2 row under (1, 11, 2).
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from tafsili_hasab as a where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then

                For i = 0 To dt_t.Rows.Count - 1
                    cmdsalmali_bank2_t = New SqlCommand

                    cmdsalmali_bank2_t.Connection = ClsFunction.setcon()

                    cmdsalmali_bank2_t.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank2_t.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_k", 11)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_m", 2)
                    ' Same one-level push as the cash block. Example: old (1, 12, 2, 7) becomes
                    ' (1, 11, 2, 2, 7), with old code_m 2 in code_t and old code_t 7 in code_t2.
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))

                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_t2", Val(dt_t.Rows(i).Item("code_t").ToString))
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@name_t2", Trim(dt_t.Rows(i).Item("name_t").ToString))
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@m_h", 0)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")

                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' code_h is built from the new key, and the three updates below send the same
                    ' code to postings, cheque movements and cheque books.
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))

                    cmdsalmali_bank2_t.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank2_t.Parameters.AddWithValue("@code_boje", "")
                    Try
                        cmdsalmali_bank2_t.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try
                    cmdsalmali_bank2 = New SqlCommand
                    cmdsalmali_bank2.Connection = ClsFunction.setcon()
                    ' Matches postings on the old ledger 12 taken from the row, so it has to run
                    ' before the bulk shift rewrites code_k to 11.
                    cmdsalmali_bank2.CommandText = " update sanad2 set code_h=@code_h,code_h_m=@code_h_m where code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and code_g='" & 1 & "'and code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    cmdsalmali_bank2.CommandType = CommandType.Text

                    cmdsalmali_bank2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))
                    cmdsalmali_bank2.Parameters.AddWithValue("@code_h_m", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))

                    Try
                        cmdsalmali_bank2.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    ' moror_dasta_chek names its account columns with a b suffix (code_gb,
                    ' code_kb, code_mb, code_tb) and stores the code in code_hb. It is matched on
                    ' the same old four-part key and scope.
                    Dim cmdmoror_chek As New SqlCommand()
                    cmdmoror_chek.Connection = ClsFunction.setcon()
                    cmdmoror_chek.CommandText = " update moror_dasta_chek set code_hb=@code_hb where code_kb='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and code_gb='" & 1 & "'and code_mb='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and code_tb='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    cmdmoror_chek.CommandType = CommandType.Text

                    cmdmoror_chek.Parameters.AddWithValue("@code_hb", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))

                    Try
                        cmdmoror_chek.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try

                    ' dasta_chek uses the plain column names and gets the same new code_h, again
                    ' matched on the old key.
                    Dim cmdsalmali_bank2_chek As New SqlCommand()
                    cmdsalmali_bank2_chek.Connection = ClsFunction.setcon()
                    cmdsalmali_bank2_chek.CommandText = " update dasta_chek set code_h=@code_h where code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and code_g='" & 1 & "'and code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

                    cmdsalmali_bank2_chek.CommandType = CommandType.Text

                    cmdsalmali_bank2_chek.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, Val(dt_t.Rows(i).Item("code_m").ToString), Val(dt_t.Rows(i).Item("code_t").ToString))))
                    Try
                        cmdsalmali_bank2_chek.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try

                Next

            End If
            ' Old bank moein rows (1, 12, m) become detail rows (1, 11, 2, m) one level lower.
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from moein_hasab as a where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then
                For i = 0 To dt_t.Rows.Count - 1

                    cmdsalmali_bank2_mo2 = New SqlCommand

                    cmdsalmali_bank2_mo2.Connection = ClsFunction.setcon()

                    cmdsalmali_bank2_mo2.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_g", 1)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_k", 11)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_m", 2)

                    ' Example: the old moein row (1, 12, 3) becomes the tafsili row (1, 11, 2, 3),
                    ' and its name_m becomes name_t.
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@name_t", Trim(dt_t.Rows(i).Item("name_m").ToString))
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@m_h", 0)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")

                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(1, 11, 2, Val(dt_t.Rows(i).Item("code_m").ToString), 0)))

                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_boje", "")
                    Try
                        cmdsalmali_bank2_mo2.ExecuteNonQuery()


                    Catch ex As Exception
                    End Try

                Next
            End If

            ' Marks bank postings that match a cheque movement. Each posting's key string is
            ' shomare/g/k/m/t/salmali, and it is compared with sh_chek/gb/kb/mb/tb/salmali of
            ' movements whose mablag is above zero. Example: shomare 250 on (1, 12, 3, 7) in year
            ' 2 gives "250/1/12/3/7/2". Postings with mab_bas above zero that match get chek '1'.
            ' This must run before the code shift below, because both sides of the match still use
            ' ledger 12.
            objDbfunctions.FunQry("update sanad2  set chek='1'  where code_g='1' and code_k='12' and mab_bas>'0'  and (cast(shomare as nvarchar(20)) + '/'  +  cast(code_g as nvarchar(10)) +'/'  + cast(code_k as nvarchar(10)) +'/' + cast(code_m as nvarchar(10)) +'/' + cast(code_t as nvarchar(10)) +'/' + cast(salmali as nvarchar(10)))  in ( select (cast(sh_chek as nvarchar(20)) + '/'  +cast(code_gb as nvarchar(10)) +'/'  + cast(code_kb as nvarchar(10)) +'/' + cast(code_mb as nvarchar(10)) +'/' + cast(code_tb as nvarchar(10)) +'/' + cast(salmali as nvarchar(10))) from moror_dasta_chek where mablag>'0' )", ClsFunction.DataType.DataTable)

            ' Bank postings under (1, 12) whose key string has no match among the movements keep
            ' their number in sh_fish, and shomare is set to 0. This update is not limited by
            ' mab_bas. Under standard NOT IN rules, a NULL key anywhere in the subquery makes this
            ' match no rows.
            objDbfunctions.FunQry("update sanad2  set sh_fish=shomare,shomare=0  where code_g='1' and code_k='12'   and (cast(shomare as nvarchar(20)) + '/'  +  cast(code_g as nvarchar(10)) +'/'  + cast(code_k as nvarchar(10)) +'/' + cast(code_m as nvarchar(10)) +'/' + cast(code_t as nvarchar(10)) +'/' + cast(salmali as nvarchar(10)))  not in ( select (cast(sh_chek as nvarchar(20)) + '/'  +cast(code_gb as nvarchar(10)) +'/'  + cast(code_kb as nvarchar(10)) +'/' + cast(code_mb as nvarchar(10)) +'/' + cast(code_tb as nvarchar(10)) +'/' + cast(salmali as nvarchar(10))) from moror_dasta_chek where mablag>'0' )", ClsFunction.DataType.DataTable)
            ' Bulk one-level shift of bank postings into (1, 11, 2). Example: (1, 12, 3, 7)
            ' becomes (1, 11, 2, 3, 7).
            objDbfunctions.FunQry("update sanad2  set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            ' The cheque book table and, with its b-suffixed columns, the cheque movement table
            ' get the same shift. Their keys then stay aligned with the shifted postings.
            objDbfunctions.FunQry("update dasta_chek set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update moror_dasta_chek set code_t2b=code_tb,code_tb=code_mb,code_mb='2',code_kb='11'  where code_gb='1' and code_kb='12' ", ClsFunction.DataType.DataTable)

            ' The p_ tables take the bank shift too, with code_m '2' instead of the '1' used for
            ' cash.
            objDbfunctions.FunQry("update p_av_moarefi_kosorat set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_mazaya set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_taahodat set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_bank set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("update p_shobe set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_ep_hasab set code_t2hp=code_thp,code_thp=code_mhp,code_mhp='2',code_khp='11'  where code_ghp='1' and code_khp='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_ep_hasab set code_t2alalhasabh=code_talalhasabh,code_talalhasabh=code_malalhasabh,code_malalhasabh='2',code_kalalhasabh='11'  where code_galalhasabh='1' and code_kalalhasabh='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_mazaya_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m='2',code_k='11'  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)


            ' The old (1, 12) ledger, moein and detail rows in every year are removed only after
            ' all reads and old-key updates above have run.
            objDbfunctions.FunQry("delete  from kol_hasab  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from moein_hasab where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from tafsili_hasab  where code_g='1' and code_k='12' ", ClsFunction.DataType.DataTable)
        End If

        '*****    انتقال گروه درآمد
        da_bank = DirectCast(objDbfunctions.FunQry(" select code_g from goroh_hasab where code_g='10' and name_g=N'درآمد'", ClsFunction.DataType.DataTable), DataTable)
        ' The income block is gated on the scoped year list. Each year gets a group row 7 and a
        ' ledger row (7, 1) as the new home of old group 10.
        If da_bank_2.Rows.Count > 0 Then

            For i = 0 To da_bank_2.Rows.Count - 1

                cmdsalmali_bank_kol = New SqlCommand

                cmdsalmali_bank_kol.Connection = ClsFunction.setcon()

                ' The group row takes code_h as the literal 7, not a code_hasab result, and noe_h
                ' gets a fixed text.
                cmdsalmali_bank_kol.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                cmdsalmali_bank_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_g", 7)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@name_g", "درآمد")
                cmdsalmali_bank_kol.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol.Parameters.AddWithValue("@noe_h", "بودجه ای")
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_h", 7)

                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmdsalmali_bank_kol.ExecuteNonQuery()


                Catch ex As Exception
                    ' If the insert fails, the fixed name is written onto every group 7 row.
                    objDbfunctions.FunQry("update goroh_hasab set name_g='درآمد' where code_g='7' ", ClsFunction.DataType.DataTable)
                End Try


                cmdsalmali_bank_kol = New SqlCommand

                cmdsalmali_bank_kol.Connection = ClsFunction.setcon()

                ' Ledger (7, 1) gets its code from code_hasab(7, 1, 0, 0, 0), one row per year.
                cmdsalmali_bank_kol.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                cmdsalmali_bank_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_g", 7)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_k", 1)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@name_k", "درآمد عمومی شهرداری")
                cmdsalmali_bank_kol.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(7, 1, 0, 0, 0)))
                cmdsalmali_bank_kol.Parameters.AddWithValue("@sharh", "")

                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmdsalmali_bank_kol.ExecuteNonQuery()


                Catch ex As Exception
                    objDbfunctions.FunQry("update kol_hasab set name_k='درآمد عمومی شهرداری' where code_g='7' and code_k='1'", ClsFunction.DataType.DataTable)
                End Try
            Next
            ' Old income detail rows (10, k, m, t) in every year become tafsili_hasab2 rows under
            ' (7, 1). Every old level moves one step down.
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from tafsili_hasab as a where code_g='10' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then
                For i = 0 To dt_t.Rows.Count - 1
                    cmdsalmali_bank_kol2 = New SqlCommand

                    cmdsalmali_bank_kol2.Connection = ClsFunction.setcon()

                    cmdsalmali_bank_kol2.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_g", 7)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                    ' Example: the old detail row (10, 3, 4, 5) becomes (7, 1, 3, 4, 5), with old
                    ' code_k in code_m, old code_m in code_t and old code_t in code_t2.
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", Val(dt_t.Rows(i).Item("code_k").ToString))

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_t2", Val(dt_t.Rows(i).Item("code_t").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@name_t2", Trim(dt_t.Rows(i).Item("name_t").ToString))

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@m_h", 0)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    ' code_h and code_boje both copy the old row's code_h unchanged, so income
                    ' accounts keep their previous code string after the move.
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_boje", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    ' This insert has no Try. A database error here propagates out of the handler,
                    ' and none of the later blocks or the closing message run.
                    cmdsalmali_bank_kol2.ExecuteNonQuery()

                Next

            End If
            ' Old income moein rows (10, k, m) become detail rows (7, 1, k, m). Example: (10, 3,
            ' 4) becomes (7, 1, 3, 4).
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from moein_hasab as a where code_g='10' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then

                For i = 0 To dt_t.Rows.Count - 1

                    cmdsalmali_bank2_mo3 = New SqlCommand

                    cmdsalmali_bank2_mo3.Connection = ClsFunction.setcon()

                    cmdsalmali_bank2_mo3.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_g", 7)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_k", 1)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_m", Val(dt_t.Rows(i).Item("code_k").ToString))


                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@name_t", Trim(dt_t.Rows(i).Item("name_m").ToString))
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@m_h", 0)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")

                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_h", Trim(dt_t.Rows(i).Item("code_h").ToString))

                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_boje", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    Try
                        cmdsalmali_bank2_mo3.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                Next


            End If

            ' Old income ledger rows (10, k) become moein rows (7, 1, k). They keep their name,
            ' code_h and, through code_boje, the same code string.
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from kol_hasab as a where code_g='10' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then

                For i = 0 To dt_t.Rows.Count - 1

                    cmdsalmali_bank2_mo4 = New SqlCommand

                    cmdsalmali_bank2_mo4.Connection = ClsFunction.setcon()

                    cmdsalmali_bank2_mo4.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_g", 7)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_k", 1)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_m", Val(dt_t.Rows(i).Item("code_k").ToString))
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@name_m", Trim(dt_t.Rows(i).Item("name_k").ToString))
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_h", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_boje", Trim(dt_t.Rows(i).Item("code_h").ToString))

                    Try
                        cmdsalmali_bank2_mo4.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                Next
            End If

            ' Bulk shift of income postings: every level moves down one, code_k becomes 1 and
            ' code_g becomes 7. Example: (10, 3, 4, 5) becomes (7, 1, 3, 4, 5). All SET
            ' expressions read the values from before the update.
            objDbfunctions.FunQry("update sanad2 set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            ' The boje table is re-keyed only in the income and expense blocks; the cash and bank
            ' blocks leave it alone.
            objDbfunctions.FunQry("update boje set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_kosorat set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_mazaya set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_av_moarefi_taahodat set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_bank set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("update p_shobe set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10'  ", ClsFunction.DataType.DataTable)
            ' Both code sets of p_ep_hasab are moved from group 10 to group 7, each matched on its
            ' own group column.
            objDbfunctions.FunQry("update p_ep_hasab set code_t2hp=code_thp,code_thp=code_mhp,code_mhp=code_khp,code_khp='1',code_ghp='7'  where code_ghp='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_ep_hasab set code_t2alalhasabh=code_talalhasabh,code_talalhasabh=code_malalhasabh,code_malalhasabh=code_kalalhasabh,code_kalalhasabh='1',code_galalhasabh='7'  where code_galalhasabh='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_mazaya_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set code_t2=code_t,code_t=code_m,code_m=code_k,code_k='1',code_g='7'  where code_g='10' ", ClsFunction.DataType.DataTable)


            ' The group 10 rows are deleted from all four account tables, in every year, once
            ' every copy and re-key above is done.
            objDbfunctions.FunQry("delete  from goroh_hasab  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from kol_hasab  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from moein_hasab  where code_g='10' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from tafsili_hasab  where code_g='10' ", ClsFunction.DataType.DataTable)

        End If
        'انتقال گروه هزینه

        da_bank = DirectCast(objDbfunctions.FunQry(" select code_g from goroh_hasab where code_g='11' or code_g='12' ", ClsFunction.DataType.DataTable), DataTable)


        ' The expense block is gated on the scoped year list as well. For each year it inserts the
        ' group row 8, the ledger rows (8, 1), (8, 2) and (8, 3), and the moein rows 1 to 4 under
        ' ledgers 1 and 2.
        If da_bank_2.Rows.Count > 0 Then


            For i = 0 To da_bank_2.Rows.Count - 1



                Dim cmdsalmali_bank_gr As New SqlCommand()
                cmdsalmali_bank_gr.Connection = ClsFunction.setcon()
                ' As with group 7, the group row's code_h is the literal 8 and noe_h is a fixed
                ' text.
                cmdsalmali_bank_gr.CommandText = "insert into goroh_hasab(salmali,code_g,name_g,sharh,noe_h,code_h,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@name_g,@sharh,@noe_h,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank_gr.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_gr.Parameters.AddWithValue("@name_g", "هزینه")
                cmdsalmali_bank_gr.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_gr.Parameters.AddWithValue("@noe_h", "بودجه ای")
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_h", 8)
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_gr.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmdsalmali_bank_gr.ExecuteNonQuery()

                Catch ex As Exception

                    objDbfunctions.FunQry("update goroh_hasab set name_g='هزینه' where code_g='8' ", ClsFunction.DataType.DataTable)

                End Try

                ' Ledger (8, 1) receives the old group 11 ledger 10 accounts. The catch renames
                ' existing (8, 1) rows when the insert fails.
                cmdsalmali_bank_kol2 = New SqlCommand()
                cmdsalmali_bank_kol2.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol2.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@name_k", "وظیفه خدمات اداری")
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(8, 1, 0, 0, 0)))
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmdsalmali_bank_kol2.ExecuteNonQuery()

                Catch ex As Exception

                    objDbfunctions.FunQry("update kol_hasab set name_k='وظیفه خدمات اداری' where code_g='8' and code_k='1'", ClsFunction.DataType.DataTable)


                End Try
                ' Ledger (8, 2) receives the old group 11 ledger 20 accounts.
                Dim cmdsalmali_bank_kol3 As New SqlCommand()
                cmdsalmali_bank_kol3.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol3.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_k", 2)
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@name_k", "وظیفه خدمات شهری")
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(8, 2, 0, 0, 0)))
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmdsalmali_bank_kol3.ExecuteNonQuery()

                Catch ex As Exception

                    objDbfunctions.FunQry("update kol_hasab set name_k='وظیفه خدمات شهری' where code_g='8' and code_k='2'", ClsFunction.DataType.DataTable)


                End Try
                ' Ledger (8, 3) receives the old group 12 accounts. Its moein children are created
                ' from old group 12 ledger rows near the end of this block.
                Dim cmdsalmali_bank_kol4 As New SqlCommand()
                cmdsalmali_bank_kol4.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol4.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_k", 3)
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@name_k", "وظیفه عمران شهری")
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(8, 3, 0, 0, 0)))
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol4.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cmdsalmali_bank_kol4.ExecuteNonQuery()

                Catch ex As Exception

                    objDbfunctions.FunQry("update kol_hasab set name_k='وظیفه عمران شهری' where code_g='8' and code_k='3'", ClsFunction.DataType.DataTable)


                End Try

                ' Moein (8, 1, 1) takes code_h and code_boje as the literal 1 rather than a
                ' code_hasab result. The next three inserts repeat this for moein 2, 3 and 4 with
                ' their own literal numbers.
                Dim cmdsalmali_bank_kol5 As New SqlCommand()
                cmdsalmali_bank_kol5.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol5.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_k", 1)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@name_m", "فصل اول - هزینه های پرسنلی")
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_h", 1)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol5.Parameters.AddWithValue("@code_boje", 1)
                Try
                    ' Failures of the fixed moein inserts are swallowed with no fallback, so an
                    ' existing row keeps its name and codes.
                    cmdsalmali_bank_kol5.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Dim cmdsalmali_bank_kol6 As New SqlCommand()
                cmdsalmali_bank_kol6.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol6.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_k", 1)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@name_m", "فصل دوم - هزینه های اداری")
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_h", 2)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol6.Parameters.AddWithValue("@code_boje", 2)
                Try
                    cmdsalmali_bank_kol6.ExecuteNonQuery()

                Catch ex As Exception
                End Try
                Dim cmdsalmali_bank_kol7 As New SqlCommand()
                cmdsalmali_bank_kol7.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol7.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_k", 1)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@name_m", "فصل سوم - هزینه های سرمایه ای")
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_h", 3)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol7.Parameters.AddWithValue("@code_boje", 3)
                Try
                    cmdsalmali_bank_kol7.ExecuteNonQuery()

                Catch ex As Exception
                End Try
                Dim cmdsalmali_bank_kol8 As New SqlCommand()
                cmdsalmali_bank_kol8.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol8.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_k", 1)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_m", 4)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@name_m", "فصل چهارم - هزینه های انتقالی")
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_h", 4)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol8.Parameters.AddWithValue("@code_boje", 4)
                Try
                    cmdsalmali_bank_kol8.ExecuteNonQuery()

                Catch ex As Exception
                End Try
                ' Moein rows (8, 2, 1) to (8, 2, 4) mirror the four under ledger 1, with the same
                ' names and literal codes.
                Dim cmdsalmali_bank_kol11 As New SqlCommand()
                cmdsalmali_bank_kol11.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol11.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_k", 2)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@name_m", "فصل اول - هزینه های پرسنلی")
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_h", 1)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol11.Parameters.AddWithValue("@code_boje", 1)
                Try
                    cmdsalmali_bank_kol11.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Dim cmdsalmali_bank_kol12 As New SqlCommand()
                cmdsalmali_bank_kol12.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol12.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_k", 2)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@name_m", "فصل دوم - هزینه های اداری")
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_h", 2)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol12.Parameters.AddWithValue("@code_boje", 2)
                Try
                    cmdsalmali_bank_kol12.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                Dim cmdsalmali_bank_kol13 As New SqlCommand()
                cmdsalmali_bank_kol13.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol13.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_k", 2)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@name_m", "فصل سوم - هزینه های سرمایه ای")
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_h", 3)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol13.Parameters.AddWithValue("@code_boje", 3)
                Try
                    cmdsalmali_bank_kol13.ExecuteNonQuery()

                Catch ex As Exception
                End Try
                Dim cmdsalmali_bank_kol14 As New SqlCommand()
                cmdsalmali_bank_kol14.Connection = ClsFunction.setcon()
                cmdsalmali_bank_kol14.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_g", 8)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_k", 2)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_m", 4)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@name_m", "فصل چهارم - هزینه های انتقالی")
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@g_fahal", Val(0))
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_h", 4)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmdsalmali_bank_kol14.Parameters.AddWithValue("@code_boje", 4)
                Try
                    cmdsalmali_bank_kol14.ExecuteNonQuery()

                Catch ex As Exception
                End Try

            Next
            ' Old moein rows of groups 11 and 12, in every year, become detail rows under group 8.
            ' The branches below pick the new ledger and moein from the old ledger and code_m.
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from moein_hasab as a where code_g='11' or code_g=12  ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then

                For i = 0 To dt_t.Rows.Count - 1
                    ' In this loop k holds the new moein number, 1 to 4, and later prefixes
                    ' code_h. It stays 0 for group 12 rows, which reuse their own code_h.
                    Dim k As Integer = 0
                    Dim n, jj As Integer

                    cmdsalmali_bank_kol2 = New SqlCommand()
                    cmdsalmali_bank_kol2.Connection = ClsFunction.setcon()
                    cmdsalmali_bank_kol2.CommandText = "insert into tafsili_hasab(salmali,code_g,code_k,code_m,code_t,name_t,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@name_t,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_g", 8)

                    ' The ranges for group 11 ledger 10 are: code_m below 3 goes to moein 1, 3 to
                    ' 7 to moein 2, 8 to 13 to moein 3, and above 15 to moein 4. The new ledger is
                    ' 1. Example: old (11, 10, 5) goes to (8, 1, 2) with k = 2.
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) < 3 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 1)
                        k = 1
                    End If

                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) > 2 And Val(dt_t.Rows(i).Item("code_m").ToString) < 8 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 2)
                        k = 2
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) > 7 And Val(dt_t.Rows(i).Item("code_m").ToString) < 14 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 3)
                        k = 3
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) > 15 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 4)
                        k = 4
                    End If

                    ' Group 11 ledger 20 uses the same ranges but goes to ledger 2. Example: old
                    ' (11, 20, 12) goes to (8, 2, 3) with k = 3.
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) < 3 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 1)
                        k = 1
                    End If

                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) > 2 And Val(dt_t.Rows(i).Item("code_m").ToString) < 8 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 2)
                        k = 2
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) > 7 And Val(dt_t.Rows(i).Item("code_m").ToString) < 14 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 3)
                        k = 3
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) > 15 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 4)
                        k = 4
                    End If
                    ' Every group 12 moein row goes to ledger 3, and its old code_k becomes the
                    ' new code_m. Example: old (12, 4, 6) becomes the detail row (8, 3, 4, 6).
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 12 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 3)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", Val(dt_t.Rows(i).Item("code_k").ToString))
                    End If

                    ' In every branch, the old code_m becomes code_t of the new detail row.
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@name_t", Trim(dt_t.Rows(i).Item("name_m").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@m_h", 0)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Dim str As String
                    str = ""
                    ' Group 12 rows copy their old code_h. Group 11 rows build it as k followed by
                    ' old code_m padded to two digits.
                    If Not Val(dt_t.Rows(i).Item("code_g").ToString) = 11 Then

                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    Else
                        If Val(dt_t.Rows(i).Item("code_m").ToString) < 10 Then

                            ' Example: old (11, 20, 5) gives k = 2 and code_m 5, so "2" & "0" &
                            ' "5" = "205". Old code_m 12 with k = 3 takes the branch below and
                            ' gives "312".
                            str = k.ToString & "0" & Trim(dt_t.Rows(i).Item("code_m").ToString)
                        Else

                            str = k.ToString & Trim(dt_t.Rows(i).Item("code_m").ToString)
                        End If
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", str)
                    End If

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    ' code_boje is set to the same string as code_h. The detail loop that follows
                    ' reads this code_boje to build the codes of the child rows.
                    If Not Val(dt_t.Rows(i).Item("code_g").ToString) = 11 Then

                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_boje", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    Else

                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_boje", str)
                    End If

                    Try
                        cmdsalmali_bank_kol2.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try
                Next

            End If

            ' Old detail rows of groups 11 and 12, in every year, become fifth-level
            ' tafsili_hasab2 rows under group 8. Here k is the new ledger and jj the new moein.
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from tafsili_hasab as a where code_g='11' or code_g='12'  ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then
                For i = 0 To dt_t.Rows.Count - 1
                    Dim n, jj As Integer
                    Dim k As Integer
                    Dim dt_a_2 As New DataTable
                    cmdsalmali_bank_kol2 = New SqlCommand()
                    cmdsalmali_bank_kol2.Connection = ClsFunction.setcon()
                    cmdsalmali_bank_kol2.CommandText = "insert into tafsili_hasab2(salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,g_fahal,code_h,sharh,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@g_fahal,@code_h,@sharh,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"

                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_g", 8)
                    ' Same ranges as the moein loop, but k is now fixed at 1 for ledger 10 and at
                    ' 2 for ledger 20, while jj carries the range result 1 to 4. Example: old (11,
                    ' 10, 9, t) gives k = 1, jj = 3.
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) < 3 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 1)
                        k = 1
                        jj = 1
                    End If

                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) > 2 And Val(dt_t.Rows(i).Item("code_m").ToString) < 8 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 2)
                        k = 1
                        jj = 2
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) > 7 And Val(dt_t.Rows(i).Item("code_m").ToString) < 14 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 3)
                        k = 1
                        jj = 3
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 10 And Val(dt_t.Rows(i).Item("code_m").ToString) > 15 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 1)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 4)
                        k = 1
                        jj = 4
                    End If

                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) < 3 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 1)
                        k = 2
                        jj = 1
                    End If

                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) > 2 And Val(dt_t.Rows(i).Item("code_m").ToString) < 8 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 2)
                        k = 2
                        jj = 2
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) > 7 And Val(dt_t.Rows(i).Item("code_m").ToString) < 14 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 3)
                        k = 2
                        jj = 3
                    End If
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 11 And Val(dt_t.Rows(i).Item("code_k").ToString) = 20 And Val(dt_t.Rows(i).Item("code_m").ToString) > 15 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 2)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", 4)
                        k = 2
                        jj = 4
                    End If
                    ' Group 12 rows go to ledger 3, and the old code_k becomes jj. Example: old
                    ' (12, 4, 6, 2) gives k = 3, jj = 4, code_t 6.
                    If Val(dt_t.Rows(i).Item("code_g").ToString) = 12 Then
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 3)
                        cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", Val(dt_t.Rows(i).Item("code_k").ToString))
                        k = 3
                        jj = CInt(Val(dt_t.Rows(i).Item("code_k").ToString))
                    End If


                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_t", Val(dt_t.Rows(i).Item("code_m").ToString))
                    ' Asks for the largest code_t2 already under the new parent in this year. Each
                    ' insert completes before the next row's query, so rows under the same parent
                    ' are numbered one after another. When no rows exist, MAX returns a single
                    ' NULL row; its ToString is empty, Val gives 0, and neww becomes 1.
                    dt_a_2 = DirectCast(objDbfunctions.FunQry(" select max(code_t2) from tafsili_hasab2  where salmali='" & Val(dt_t.Rows(i).Item("salmali").ToString) & "' and   code_g='8' and code_k='" & k & "' and code_m='" & jj & "' and code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "'", ClsFunction.DataType.DataTable), DataTable)
                    Dim neww As Integer = 0
                    If dt_a_2.Rows.Count > 0 Then
                        neww = CInt(Val(dt_a_2.Rows(0).Item(0).ToString))

                    End If
                    ' Example: an existing maximum of 3 gives the new row code_t2 4. An empty
                    ' parent gives 1.
                    neww = neww + 1
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_t2", neww)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@name_t2", Trim(dt_t.Rows(i).Item("name_t").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@m_h", 0)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Dim strr As String
                    strr = ""
                    ' Group 12 detail rows keep their old code_h as strr. Group 11 rows build strr
                    ' from the new parent's code_boje.
                    If Not Val(dt_t.Rows(i).Item("code_g").ToString) = 11 Then
                        strr = Trim(dt_t.Rows(i).Item("code_h").ToString)
                    Else
                        Dim dt_moaein As New DataTable
                        ' This looks up the detail row inserted by the moein loop above, at (8, k,
                        ' jj, old code_m) in this year. That loop therefore has to run first. If
                        ' no row is found, strr is just the trimmed old code_t.
                        dt_moaein = DirectCast(objDbfunctions.FunQry(" select code_boje from tafsili_hasab  where salmali='" & Val(dt_t.Rows(i).Item("salmali").ToString) & "' and   code_g='8' and code_k='" & k & "' and code_m='" & jj & "' and code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "'", ClsFunction.DataType.DataTable), DataTable)
                        strr = Trim(dt_t.Rows(i).Item("code_t").ToString)
                        If dt_moaein.Rows.Count > 0 Then

                            ' The parent code_boje is followed by code_t padded to three digits.
                            ' Example: parent "205" with code_t 7 gives "205007", with 45 gives
                            ' "205045", and with 120 gives "205120".
                            strr = Trim(dt_moaein.Rows(0).Item(0).ToString) & Trim(dt_t.Rows(i).Item("code_t").ToString)
                            If Val(dt_t.Rows(i).Item("code_t").ToString) < 10 Then
                                strr = Trim(dt_moaein.Rows(0).Item(0).ToString) & Trim("00" & dt_t.Rows(i).Item("code_t").ToString)
                            ElseIf Val(dt_t.Rows(i).Item("code_t").ToString) < 100 Then
                                strr = Trim(dt_moaein.Rows(0).Item(0).ToString) & Trim("0" & dt_t.Rows(i).Item("code_t").ToString)
                            End If
                        End If
                    End If
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", strr)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_boje", strr)
                    ' A failed insert is ignored, but the re-key updates below still run with this
                    ' row's neww, jj, k and strr.
                    Try
                        cmdsalmali_bank_kol2.ExecuteNonQuery()

                    Catch ex As Exception
                    End Try

                    ' Postings and budget lines of the row's year are matched on the old four
                    ' codes and given neww, jj, k and group 8, plus the built code in code_h.
                    ' Because the new code_g is 8 and this loop only reads groups 11 and 12, a
                    ' row is moved at most once here. The payroll tables below receive the new coordinates but no code_h.
                    objDbfunctions.FunQry("update sanad2 set code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8',code_h='" & strr & "',code_h_m='" & strr & "'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' and salmali='" & Val(dt_t.Rows(i).Item("salmali").ToString) & "'", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update boje set   code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8' ,code_h='" & strr & "' where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "'and salmali='" & Val(dt_t.Rows(i).Item("salmali").ToString) & "'", ClsFunction.DataType.DataTable)


                    ' Unlike the sanad2 and boje updates, the p_ tables are matched on the old
                    ' four codes with no salmali filter. The first detail row processed with a
                    ' given old key therefore moves matching rows of every year.
                    objDbfunctions.FunQry("update p_av_moarefi_kosorat set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_av_moarefi_mazaya set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "'", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_av_moarefi_taahodat set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "'", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_bank set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_shobe set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)

                    ' Both code sets of p_ep_hasab get the new coordinates, each matched on its
                    ' own old group, ledger, moein and detail columns.
                    objDbfunctions.FunQry("update p_ep_hasab set code_t2hp='" & neww & "',code_thp='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_mhp='" & jj & "',code_khp='" & k & "',code_ghp='8'  where code_ghp='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_khp='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_mhp='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_thp='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_ep_hasab set code_t2alalhasabh='" & neww & "',code_talalhasabh='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_malalhasabh='" & jj & "',code_kalalhasabh='" & k & "',code_galalhasabh='8'  where code_galalhasabh='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_kalalhasabh='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_malalhasabh='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_talalhasabh='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "'", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_kosorat_estekhdam_hesab set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_mazaya_estekhdam_hesab set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update p_taahodat_estekhdam_hesab set  code_t2='" & neww & "',code_t='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "',code_m='" & jj & "',code_k='" & k & "',code_g='8'  where code_g='" & Val(dt_t.Rows(i).Item("code_g").ToString) & "' and code_k='" & Val(dt_t.Rows(i).Item("code_k").ToString) & "' and  code_m='" & Val(dt_t.Rows(i).Item("code_m").ToString) & "' and  code_t='" & Val(dt_t.Rows(i).Item("code_t").ToString) & "' ", ClsFunction.DataType.DataTable)

                Next

            End If

            ' Old group 12 ledger rows become moein rows (8, 3, old code_k). They keep their name
            ' and their code_h, which is also copied into code_boje. Example: old ledger (12, 4)
            ' becomes moein (8, 3, 4).
            dt_t = DirectCast(objDbfunctions.FunQry(" select * from kol_hasab as a where code_g='12' ", ClsFunction.DataType.DataTable), DataTable)
            If dt_t.Rows.Count > 0 Then

                For i = 0 To dt_t.Rows.Count - 1

                    cmdsalmali_bank_kol2 = New SqlCommand

                    cmdsalmali_bank_kol2.Connection = ClsFunction.setcon()

                    cmdsalmali_bank_kol2.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@salmali", Val(dt_t.Rows(i).Item("salmali").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_g", 8)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_k", 3)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_m", Val(dt_t.Rows(i).Item("code_k").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@name_m", Trim(dt_t.Rows(i).Item("name_k").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@g_fahal", Val(0))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_h", Trim(dt_t.Rows(i).Item("code_h").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@sharh", Trim(dt_t.Rows(i).Item("sharh").ToString))
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmdsalmali_bank_kol2.Parameters.AddWithValue("@code_boje", Trim(dt_t.Rows(i).Item("code_h").ToString))

                    Try
                        cmdsalmali_bank_kol2.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                Next
            End If


            ' Removes the old groups 11 and 12 from all four account tables, in every year. This
            ' comes only after every loop above has read them.
            objDbfunctions.FunQry("delete  from goroh_hasab  where code_g='11' or code_g='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from kol_hasab  where code_g='11' or code_g='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from moein_hasab  where code_g='11' or code_g='12' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete  from tafsili_hasab  where code_g='11' or code_g='12' ", ClsFunction.DataType.DataTable)

        End If

        ' The year list is no longer needed, so da_bank_2 now holds every moein row outside the
        ' new groups 7 and 8, in all years and scopes.
        da_bank_2 = New DataTable
        da_bank_2 = DirectCast(objDbfunctions.FunQry(" select code_g,code_k,code_m from moein_hasab where code_g<>7 and  code_g<>8  ", ClsFunction.DataType.DataTable), DataTable)


        If da_bank_2.Rows.Count > 0 Then

            For i = 0 To da_bank_2.Rows.Count - 1
                ' Recomputes moein code_h from the row's own three codes with zeros below. The
                ' update has no year filter, so every year's row with the same codes gets the same
                ' value, and a key that repeats across years is rewritten once per occurrence.
                objDbfunctions.FunQry("update moein_hasab set code_h='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), 0, 0)) & "' where code_g='" & Val(da_bank_2.Rows(i).Item(0).ToString) & "' and code_k='" & Val(da_bank_2.Rows(i).Item(1).ToString) & "' and code_m='" & Val(da_bank_2.Rows(i).Item(2).ToString) & "'", ClsFunction.DataType.DataTable)
                ' Postings booked directly at this moein level, with code_t '0', get the
                ' recomputed code in both code_h and code_h_m.
                objDbfunctions.FunQry("update sanad2 set code_h='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), 0, 0)) & "' ,code_h_m='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), 0, 0)) & "' where code_g='" & Val(da_bank_2.Rows(i).Item(0).ToString) & "' and code_k='" & Val(da_bank_2.Rows(i).Item(1).ToString) & "' and code_m='" & Val(da_bank_2.Rows(i).Item(2).ToString) & "' and code_t='0' ", ClsFunction.DataType.DataTable)
                ' pish_farz rows at moein level get the same code, matched on the same three codes
                ' with code_t '0'.
                objDbfunctions.FunQry("update pish_farz set code_h='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), 0, 0)) & "'  where code_g='" & Val(da_bank_2.Rows(i).Item(0).ToString) & "' and code_k='" & Val(da_bank_2.Rows(i).Item(1).ToString) & "' and code_m='" & Val(da_bank_2.Rows(i).Item(2).ToString) & "' and code_t='0' ", ClsFunction.DataType.DataTable)

            Next
        End If


        ' Now every detail row outside groups 7 and 8 gets its code_h recomputed from its four
        ' codes. Postings and pish_farz rows without a fifth level, code_t2 '0', follow with the
        ' same value.
        da_bank_2 = DirectCast(objDbfunctions.FunQry(" select code_g,code_k,code_m,code_t from tafsili_hasab where code_g<>7 and  code_g<>8  ", ClsFunction.DataType.DataTable), DataTable)

        If da_bank_2.Rows.Count > 0 Then

            For i = 0 To da_bank_2.Rows.Count - 1
                objDbfunctions.FunQry("update tafsili_hasab set code_h='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), Val(da_bank_2.Rows(i).Item(3).ToString), 0)) & "' where code_g='" & Val(da_bank_2.Rows(i).Item(0).ToString) & "' and code_k='" & Val(da_bank_2.Rows(i).Item(1).ToString) & "' and code_m='" & Val(da_bank_2.Rows(i).Item(2).ToString) & "' and code_t='" & Val(da_bank_2.Rows(i).Item(3).ToString) & "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update sanad2 set code_h='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), Val(da_bank_2.Rows(i).Item(3).ToString), 0)) & "' ,code_h_m='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), Val(da_bank_2.Rows(i).Item(3).ToString), 0)) & "' where code_g='" & Val(da_bank_2.Rows(i).Item(0).ToString) & "' and code_k='" & Val(da_bank_2.Rows(i).Item(1).ToString) & "' and code_m='" & Val(da_bank_2.Rows(i).Item(2).ToString) & "' and code_t='" & Val(da_bank_2.Rows(i).Item(3).ToString) & "' and code_t2='0' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update pish_farz set code_h='" & Trim(Form_tarif_hasab.code_hasab(Val(da_bank_2.Rows(i).Item(0).ToString), Val(da_bank_2.Rows(i).Item(1).ToString), Val(da_bank_2.Rows(i).Item(2).ToString), Val(da_bank_2.Rows(i).Item(3).ToString), 0)) & "'  where code_g='" & Val(da_bank_2.Rows(i).Item(0).ToString) & "' and code_k='" & Val(da_bank_2.Rows(i).Item(1).ToString) & "' and code_m='" & Val(da_bank_2.Rows(i).Item(2).ToString) & "'  and code_t='" & Val(da_bank_2.Rows(i).Item(3).ToString) & "' and code_t2='0' ", ClsFunction.DataType.DataTable)

            Next
        End If
        'انتقال عناوین اسناد انتظامی بدهکار و بستانکار
        da_bank_2 = DirectCast(objDbfunctions.FunQry("select code from sal_mali", ClsFunction.DataType.DataTable), DataTable)
        If da_bank_2.Rows.Count > 0 Then

            For i = 0 To da_bank_2.Rows.Count - 1

                cmdsalmali_bank2_kol = New SqlCommand

                cmdsalmali_bank2_kol.Connection = ClsFunction.setcon()

                cmdsalmali_bank2_kol.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                cmdsalmali_bank2_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@name_k", "حساب انتظامی اسناد دریافتنی")

                cmdsalmali_bank2_kol.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 15, 0, 0, 0)))
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@sharh", "")
                ' These ledger and moein rows are written with 0 in all five scope columns instead
                ' of set_data values, unlike the rows in the earlier blocks.
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_dy", 0)

                Try
                    cmdsalmali_bank2_kol.ExecuteNonQuery()

                Catch ex As Exception

                End Try

                cmdsalmali_bank2_kol = New SqlCommand

                cmdsalmali_bank2_kol.Connection = ClsFunction.setcon()

                cmdsalmali_bank2_kol.CommandText = "insert into kol_hasab(salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

                cmdsalmali_bank2_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@name_k", "طرف حساب انتظامی اسناد دریافتنی")

                cmdsalmali_bank2_kol.Parameters.AddWithValue("@mahiat_h", "بدون ماهیت")
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 16, 0, 0, 0)))
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol.Parameters.AddWithValue("@code_dy", 0)

                Try
                    cmdsalmali_bank2_kol.ExecuteNonQuery()

                Catch ex As Exception

                End Try


                cmdsalmali_bank2_mo = New SqlCommand

                cmdsalmali_bank2_mo.Connection = ClsFunction.setcon()

                ' The moein inserts in this section also set noe_vabaste to 0. There are three
                ' moein rows under ledger 15 and three under ledger 16, numbered 1 to 3.
                cmdsalmali_bank2_mo.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                cmdsalmali_bank2_mo.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@name_m", "اسناد دریافتنی نزد صندوق")

                cmdsalmali_bank2_mo.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@g_fahal", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 15, 1, 0, 0)))
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_dy", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@noe_vabaste", 0)
                cmdsalmali_bank2_mo.Parameters.AddWithValue("@code_boje", "")
                Try
                    cmdsalmali_bank2_mo.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_mo4 = New SqlCommand

                cmdsalmali_bank2_mo4.Connection = ClsFunction.setcon()

                cmdsalmali_bank2_mo4.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@name_m", "اسناد دریافتنی نزد بانکها")

                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@g_fahal", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 15, 2, 0, 0)))
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_dy", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@noe_vabaste", 0)
                cmdsalmali_bank2_mo4.Parameters.AddWithValue("@code_boje", "")
                Try
                    cmdsalmali_bank2_mo4.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_mo2 = New SqlCommand

                cmdsalmali_bank2_mo2.Connection = ClsFunction.setcon()

                cmdsalmali_bank2_mo2.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@name_m", "اسناد دریافتنی برگشتی")

                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@g_fahal", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 15, 3, 0, 0)))
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_dy", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@noe_vabaste", 0)
                cmdsalmali_bank2_mo2.Parameters.AddWithValue("@code_boje", "")
                Try
                    cmdsalmali_bank2_mo2.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank22_mo = New SqlCommand

                cmdsalmali_bank22_mo.Connection = ClsFunction.setcon()

                cmdsalmali_bank22_mo.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                cmdsalmali_bank22_mo.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@name_m", "طرف اسناد دریافتنی نزد صندوق")

                cmdsalmali_bank22_mo.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@g_fahal", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 16, 1, 0, 0)))
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_dy", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@noe_vabaste", 0)
                cmdsalmali_bank22_mo.Parameters.AddWithValue("@code_boje", "")
                Try
                    cmdsalmali_bank22_mo.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_mo3 = New SqlCommand
                cmdsalmali_bank2_mo3.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_mo3.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@name_m", "طرف اسناد دریافتنی نزد بانکها")
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@g_fahal", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 16, 2, 0, 0)))
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_dy", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@noe_vabaste", 0)
                cmdsalmali_bank2_mo3.Parameters.AddWithValue("@code_boje", "")
                Try
                    cmdsalmali_bank2_mo3.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_mo5 = New SqlCommand

                cmdsalmali_bank2_mo5.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_mo5.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje)"

                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@name_m", "طرف اسناد دریافتنی برگشتی")

                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@g_fahal", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(9, 16, 3, 0, 0)))
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_dy", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@noe_vabaste", 0)
                cmdsalmali_bank2_mo5.Parameters.AddWithValue("@code_boje", "")
                Try
                    cmdsalmali_bank2_mo5.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_kol2 = New SqlCommand
                cmdsalmali_bank2_kol2.Connection = ClsFunction.setcon()
                ' pish_farz gets six rows per year with r from 3 to 8. The odd r values point at
                ' ledger 15 and the even ones at ledger 16, with moein 1, 1, 2, 2, 3, 3. Their
                ' code_h is a literal string here, not a code_hasab result.
                cmdsalmali_bank2_kol2.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@r", 3)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_h", "915001")
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد صندوق")
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_t", 0)

                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol2.Parameters.AddWithValue("@code_dy", 0)

                Try
                    cmdsalmali_bank2_kol2.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_kol3 = New SqlCommand
                cmdsalmali_bank2_kol3.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_kol3.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@r", 4)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_h", "916001")
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد صندوق")
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_t", 0)

                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol3.Parameters.AddWithValue("@code_dy", 0)

                Try
                    cmdsalmali_bank2_kol3.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_kol4 = New SqlCommand
                cmdsalmali_bank2_kol4.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_kol4.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@r", 5)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_h", "915002")
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@name_h", "اسناد دریافتنی نزد بانکها")
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_t", 0)

                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol4.Parameters.AddWithValue("@code_dy", 0)


                Try
                    cmdsalmali_bank2_kol4.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_kol5 = New SqlCommand
                cmdsalmali_bank2_kol5.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_kol5.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@r", 6)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_h", "916002")
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی نزد بانکها")
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_t", 0)

                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol5.Parameters.AddWithValue("@code_dy", 0)


                Try
                    cmdsalmali_bank2_kol5.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_kol6 = New SqlCommand
                cmdsalmali_bank2_kol6.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_kol6.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@r", 7)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_h", "915003")
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@name_h", "اسناد دریافتنی برگشتی")
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_k", 15)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_t", 0)

                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol6.Parameters.AddWithValue("@code_dy", 0)


                Try
                    cmdsalmali_bank2_kol6.ExecuteNonQuery()


                Catch ex As Exception

                End Try
                cmdsalmali_bank2_kol7 = New SqlCommand
                cmdsalmali_bank2_kol7.Connection = ClsFunction.setcon()
                cmdsalmali_bank2_kol7.CommandText = "insert into pish_farz (salmali,r,code_h,name_h,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@r,@code_h,@name_h,@code_g,@code_k,@code_m,@code_t,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@r", 8)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_h", "916003")
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@name_h", "طرف اسناد دریافتنی برگشتی")
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_g", 9)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_k", 16)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_t", 0)

                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_a", 0)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_sh", 0)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_b", 0)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_da", 0)
                cmdsalmali_bank2_kol7.Parameters.AddWithValue("@code_dy", 0)


                Try
                    cmdsalmali_bank2_kol7.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ' Four groh_vabaste rows, code_m 1 to 4, are added for each year. Each has a fixed
                ' name, gofl False and the set_data scope, and each failed insert is ignored.
                cmdsalmali_girandegan_kol = New SqlCommand()
                cmdsalmali_girandegan_kol.Connection = ClsFunction.setcon()
                cmdsalmali_girandegan_kol.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_m", 1)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@name_m", Trim("اشخاص حقیقی"))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@gofl", False)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    cmdsalmali_girandegan_kol.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                cmdsalmali_girandegan_kol = New SqlCommand()
                cmdsalmali_girandegan_kol.Connection = ClsFunction.setcon()
                cmdsalmali_girandegan_kol.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_m", 2)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@name_m", Trim("اشخاص حقوقی"))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@gofl", False)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    cmdsalmali_girandegan_kol.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                cmdsalmali_girandegan_kol = New SqlCommand()
                cmdsalmali_girandegan_kol.Connection = ClsFunction.setcon()
                cmdsalmali_girandegan_kol.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_m", 3)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@name_m", Trim("ادارات و سازمانها"))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@gofl", False)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    cmdsalmali_girandegan_kol.ExecuteNonQuery()

                Catch ex As Exception

                End Try
                cmdsalmali_girandegan_kol = New SqlCommand()
                cmdsalmali_girandegan_kol.Connection = ClsFunction.setcon()
                cmdsalmali_girandegan_kol.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@salmali", Val(da_bank_2.Rows(i).Item(0).ToString))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_m", 4)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@name_m", Trim("کارکنان"))
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@sharh", "")
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@gofl", False)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmdsalmali_girandegan_kol.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    cmdsalmali_girandegan_kol.ExecuteNonQuery()

                Catch ex As Exception

                End Try
            Next
        End If

        ' Reads every tafsili_hasab2 row, in all years and scopes, including the rows inserted by
        ' the blocks above, and sets its final code_h.
        da_bank_2 = DirectCast(objDbfunctions.FunQry("SELECT        salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy  FROM            tafsili_hasab2   ", ClsFunction.DataType.DataTable), DataTable)
        If da_bank_2.Rows.Count > 0 Then

            For i = 0 To da_bank_2.Rows.Count - 1
                ' CDbl, unlike Val, throws on an empty or non-numeric code_g or code_k. That error
                ' would end the handler before the closing message.
                If CDbl(da_bank_2.Rows(i).Item(1).ToString.Trim) <> 7 And CDbl(da_bank_2.Rows(i).Item(1).ToString.Trim) <> 8 Then

                    ' Outside groups 7 and 8, code_h is recomputed from all five codes, passed as
                    ' trimmed strings. The WHERE clause repeats all eleven key columns, so only
                    ' rows identical to this one are touched.
                    objDbfunctions.FunQry("update tafsili_hasab2 set code_h='" & Form_tarif_hasab.code_hasab(da_bank_2.Rows(i).Item(1).ToString.Trim, da_bank_2.Rows(i).Item(2).ToString.Trim, da_bank_2.Rows(i).Item(3).ToString.Trim, da_bank_2.Rows(i).Item(4).ToString.Trim, da_bank_2.Rows(i).Item(5).ToString.Trim) & "'  where code_g<>7 and code_g<>8  and salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_t2 ='" & da_bank_2.Rows(i).Item(5).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                End If
                ' Group 8 ledger 3 fifth-level rows take the parent detail row's code_boje, then
                ' "00000" and a one-digit code_t2, or "0000" and a longer one. The result goes
                ' into both code_h and code_boje. Example: parent code_boje "3015" with code_t2 4
                ' gives "3015000004", with 12 "3015000012". The parent is matched
                ' on year, the first four codes and the set_data columns. If no parent is found,
                ' the subquery yields NULL, and with SQL Server's default NULL concatenation the
                ' whole value becomes NULL.
                If CDbl(da_bank_2.Rows(i).Item(1).ToString.Trim) = 8 And CDbl(da_bank_2.Rows(i).Item(2).ToString.Trim) = 3 And Val(da_bank_2.Rows(i).Item(5).ToString.Trim) < 10 Then
                    objDbfunctions.FunQry("update tafsili_hasab2 set code_h=(SELECT Ltrim(rtrim(code_boje))  from tafsili_hasab  where  salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "')+'00000'+'" & da_bank_2.Rows(i).Item(5).ToString.Trim & "',code_boje=(SELECT Ltrim(rtrim(code_boje))  from tafsili_hasab  where  salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "')+'00000'+'" & da_bank_2.Rows(i).Item(5).ToString.Trim & "'  where code_g=8 and code_k=3  and salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_t2 ='" & da_bank_2.Rows(i).Item(5).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "'", ClsFunction.DataType.DataTable)
                End If
                ' Group 7 rows and group 8 rows under ledgers 1 and 2 match none of these branches
                ' and keep the code_h set when they were inserted.
                If CDbl(da_bank_2.Rows(i).Item(1).ToString.Trim) = 8 And CDbl(da_bank_2.Rows(i).Item(2).ToString.Trim) = 3 And Val(da_bank_2.Rows(i).Item(5).ToString.Trim) > 9 Then
                    objDbfunctions.FunQry("update tafsili_hasab2 set code_h=(SELECT Ltrim(rtrim(code_boje))  from tafsili_hasab  where  salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "')+'0000'+'" & da_bank_2.Rows(i).Item(5).ToString.Trim & "',code_boje=(SELECT Ltrim(rtrim(code_boje))  from tafsili_hasab  where  salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "')+'0000'+'" & da_bank_2.Rows(i).Item(5).ToString.Trim & "'  where code_g=8 and code_k=3  and salmali='" & da_bank_2.Rows(i).Item(0).ToString.Trim & "' and  code_g ='" & da_bank_2.Rows(i).Item(1).ToString.Trim & "' and code_k ='" & da_bank_2.Rows(i).Item(2).ToString.Trim & "' and code_m ='" & da_bank_2.Rows(i).Item(3).ToString.Trim & "' and code_t ='" & da_bank_2.Rows(i).Item(4).ToString.Trim & "'  and code_t2 ='" & da_bank_2.Rows(i).Item(5).ToString.Trim & "'  and code_a='" & da_bank_2.Rows(i).Item(6).ToString.Trim & "'  and code_sh='" & da_bank_2.Rows(i).Item(7).ToString.Trim & "' and code_b='" & da_bank_2.Rows(i).Item(8).ToString.Trim & "' and code_da='" & da_bank_2.Rows(i).Item(9).ToString.Trim & "' and code_dy='" & da_bank_2.Rows(i).Item(10).ToString.Trim & "'", ClsFunction.DataType.DataTable)
                End If
            Next
        End If

        ' The closing message appears whenever the end is reached, even when individual inserts or
        ' updates failed silently along the way.
        Pmsgbox.ShowMessage(1, "بازسازی کد حسابها انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

End Class
