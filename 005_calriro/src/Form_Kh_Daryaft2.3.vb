' Adds cheque rows (daryaft2) and cash rows (daryaft3) to the document whose code is in t1, then
' reloads the grids. insert1 is the entry point. On the tab at index 1 it hands off to insert3;
' otherwise it builds one INSERT whose account codes come either from default pish_farz entries
' (when the grid is empty) or from the selected grid row. When the samat setting copyradifchek='1'
' is present, it also copies the amount, account, owner and description fields and the revenue
' lines. db_show renumbers r, rebinds DataGridView1 to daryaft_show through fixed column indexes
' that insert1 reads back, and totals the amounts into t16. Every query is scoped by salmali and
' the set_data codes code_a, code_sh, code_b, code_da and code_dy, so rows of another scope are
' never touched. With Option Compare Text, string comparisons such as k1 <> "" ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends one cheque row numbered Rows.Count+1 to the current document, optionally copies its
    ''' revenue lines, then reloads the grid and moves to the new last row. The outer Catch reports
    ''' errors raised before the inner Try, such as failed lookups.
    ''' </summary>
    Private Sub insert1()
        Try

            ' The insert runs only when Val(t4.Text) is zero. For example, "5" makes the method do
            ' nothing, while empty or non-numeric text such as "abc" gives 0 and still inserts.
            If Val(t4.Text) = 0 Then
                ' Tab index 1 routes to insert3, which adds a cash row instead. Exit Sub keeps the
                ' cheque insert below from also running.
                If TabControl1.SelectedTabIndex = 1 Then
                    insert3()
                    Exit Sub
                End If
                Dim cmd As New SqlCommand, dt_moshtari As New DataTable, dt_shobe_bank As New DataTable, dt_setting As New DataTable
                cmd.Connection = ClsFunction.setcon()

                ' A non-empty dt_setting means samat has copyradifchek='1' for this scope. The
                ' copy branch uses it to decide whether extra cheque fields and revenue rows are
                ' duplicated.
                dt_setting = objDbfunctions.FunQry(" select * from samat where  copyradifchek='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                ' k1 and k2 hold the extra column list and the matching parameter list appended to
                ' the INSERT. They stay empty in the empty-grid branch, so the extra parameters
                ' are never added there.
                Dim k1 As String = "", k2 As String = ""
                ' The first row of a document takes its account codes from the two default
                ' pish_farz entries, found by the fixed name_h labels.
                If DataGridView1.Rows.Count = 0 Then
                    dt_moshtari = objDbfunctions.FunQry(" SELECT      code_g, code_k, code_m, code_t, code_t2 from pish_farz where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and " & ClsFunction.toPersianSQL(" name_h=N'اسناد دريافتني نزد صندوق'  "), ClsFunction.DataType.DataTable)
                    dt_shobe_bank = objDbfunctions.FunQry(" SELECT      code_g, code_k, code_m, code_t, code_t2 from pish_farz where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and " & ClsFunction.toPersianSQL("  name_h=N'طرف اسناد دريافتني نزد صندوق' "), ClsFunction.DataType.DataTable)
                    ' If no default entry exists, a one-row table of '0' codes is substituted, so
                    ' Rows(0) below always exists and each code is written as 0.
                    If dt_moshtari.Rows.Count < 1 Then
                        dt_moshtari = objDbfunctions.FunQry(" SELECT     '0' as  code_g,  '0' as code_k, '0' as  code_m, '0' as  code_t, '0' as  code_t2 ", ClsFunction.DataType.DataTable)
                    End If
                    If dt_shobe_bank.Rows.Count < 1 Then
                        dt_shobe_bank = objDbfunctions.FunQry(" SELECT     '0' as  code_g,  '0' as code_k, '0' as  code_m, '0' as  code_t, '0' as  code_t2 ", ClsFunction.DataType.DataTable)
                    End If



                    ' noe is fixed to 1 in both branches, and that value is what the noe='1'
                    ' filter in db_show totals.
                    cmd.CommandText = "insert into daryaft2(noe_chekA,noe,salmali,code_d,r,shomare_parvand,code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a ,  code_a, code_sh, code_b, code_da, code_dy" & k1 & ")values(@noe_chekA,1,@salmali,@code_d,@r,@shomare_parvand,@code_g_h_a,@code_k_h_a,@code_m_h_a,@code_t_h_a,@code_t2_h_a,@code_g_t_a,@code_k_t_a,@code_m_t_a,@code_t_t_a,@code_t2_t_a ,  @code_a, @code_sh, @code_b, @code_da, @code_dy" & k2 & ")"
                    cmd.Parameters.AddWithValue("@noe_chekA", "چک عادی")
                    cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    cmd.Parameters.AddWithValue("@code_d", t1.Text)
                    ' r is one past the current row count, e.g. 0 rows gives r=1 and 3 rows gives
                    ' r=4. db_show later rewrites r as 1..n.
                    cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                    cmd.Parameters.AddWithValue("@shomare_parvand", Trim(t21.Text))
                    cmd.Parameters.AddWithValue("@code_g_h_a", Val(dt_moshtari.Rows(0).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@code_k_h_a", Val(dt_moshtari.Rows(0).Item(1).ToString))
                    cmd.Parameters.AddWithValue("@code_m_h_a", Val(dt_moshtari.Rows(0).Item(2).ToString))
                    cmd.Parameters.AddWithValue("@code_t_h_a", Val(dt_moshtari.Rows(0).Item(3).ToString))
                    cmd.Parameters.AddWithValue("@code_t2_h_a", Val(dt_moshtari.Rows(0).Item(4).ToString))
                    cmd.Parameters.AddWithValue("@code_g_t_a", Val(dt_shobe_bank.Rows(0).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@code_k_t_a", Val(dt_shobe_bank.Rows(0).Item(1).ToString))
                    cmd.Parameters.AddWithValue("@code_m_t_a", Val(dt_shobe_bank.Rows(0).Item(2).ToString))
                    cmd.Parameters.AddWithValue("@code_t_t_a", Val(dt_shobe_bank.Rows(0).Item(3).ToString))
                    cmd.Parameters.AddWithValue("@code_t2_t_a", Val(dt_shobe_bank.Rows(0).Item(4).ToString))
                ElseIf DataGridView1.CurrentCell.Selected = True Then
                    ' The extra columns are named here only when the copy setting exists. The
                    ' parameters for them are added after the common ones below.
                    If dt_setting.Rows.Count > 0 Then
                        k1 = ",mablag_chek,sh_jari,saheb_chek,SharhChek"
                        k2 = ",@mablag_chek,@sh_jari,@saheb_chek,@SharhChek"
                    End If
                    cmd.CommandText = "insert into daryaft2(noe_chekA,noe,salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a ,  code_a, code_sh, code_b, code_da, code_dy" & k1 & ")values(@noe_chekA,1,@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe, @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a, @code_zv_t_a ,  @code_a, @code_sh, @code_b, @code_da, @code_dy" & k2 & ")"
                    cmd.Parameters.AddWithValue("@noe_chekA", "چک عادی")
                    cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    cmd.Parameters.AddWithValue("@code_d", t1.Text)
                    cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                    cmd.Parameters.AddWithValue("@shomare_parvand", Trim(t21.Text))

                    ' These cell indexes follow the column-to-field mapping in db_show: 32 is
                    ' code_bank_shobe, 18 to 24 are the _h_a codes and 25 to 31 the _t_a codes.
                    ' Reordering that mapping changes what is copied here.
                    cmd.Parameters.AddWithValue("@code_bank_shobe", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_g_h_a", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_h_a", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m_h_a", Val(DataGridView1.CurrentRow.Cells(20).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t_h_a", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t2_h_a", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_gv_h_a", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zv_h_a", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_g_t_a", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_t_a", Val(DataGridView1.CurrentRow.Cells(26).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m_t_a", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t_t_a", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t2_t_a", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_gv_t_a", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zv_t_a", Val(DataGridView1.CurrentRow.Cells(31).Value.ToString))
                End If
                ' This inner Try reports errors from the insert, the revenue copy and the reload
                ' with the same message box, so they do not reach the outer handler.
                Try


                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' Checking k1 and k2 keeps the parameter list in step with the column list.
                    ' They are filled only in the copy branch with the setting present.
                    If dt_setting.Rows.Count > 0 And k1 <> "" And k2 <> "" Then

                        ' Per db_show, cell 2 is mablag_chek, 5 is sh_jari, 34 is saheb_chek and
                        ' 39 is SharhChek. CDec raises on an empty or non-numeric amount, and the
                        ' inner Catch shows it.
                        cmd.Parameters.AddWithValue("@mablag_chek", CDec(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)))
                        cmd.Parameters.AddWithValue("@sh_jari", Trim(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)))
                        cmd.Parameters.AddWithValue("@saheb_chek", Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString))
                        cmd.Parameters.AddWithValue("@SharhChek", Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString))
                    End If
                    cmd.ExecuteNonQuery()


                    Dim dt_daramad As New DataTable


                    ' The INSERT does not return the new Id, so it is found again by document, r
                    ' and scope. Rows.Count+1 still equals the inserted r because the grid has not
                    ' been reloaded yet.
                    dt_daramad = objDbfunctions.FunQry(" select Id from daryaft2 where code_d='" & Replace(t1.Text, "'", "''") & "'  and  r='" & (DataGridView1.Rows.Count + 1) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)



                    ' Revenue lines are copied only when the new row was found and the copy
                    ' setting filled k1 and k2.
                    If dt_daramad.Rows.Count > 0 And dt_setting.Rows.Count > 0 And k1 <> "" And k2 <> "" Then

                        Dim cmd_daramad As New SqlCommand
                        cmd_daramad.Connection = ClsFunction.setcon()
                        ' INSERT ... SELECT duplicates every daryaft_daramad row of the source
                        ' cheque under the new Id, keeping codes and amount. A source with no
                        ' revenue rows copies nothing.
                        cmd_daramad.CommandText = " insert into daryaft_daramad  select @new_id as Id , code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, mablag_chek, salmali, code_gv_daramad, code_zv_daramad, code_a, code_sh, code_b, code_da, code_dy    from daryaft_daramad where id=@id_radif and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
                        cmd_daramad.Parameters.AddWithValue("@new_id", Val(dt_daramad.Rows(0).Item(0).ToString).ToString())
                        ' Cell 33 is bound to the source row's id in db_show.
                        cmd_daramad.Parameters.AddWithValue("@id_radif", Trim(DataGridView1.CurrentRow.Cells(33).Value.ToString))
                        cmd_daramad.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd_daramad.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd_daramad.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd_daramad.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd_daramad.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd_daramad.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd_daramad.ExecuteNonQuery()

                    End If

                    ' The reload renumbers r and sorts by it, so the inserted row is last. Column
                    ' 1 of that row becomes current, which also gives the copy branch a current
                    ' cell for the next insert.
                    db_show()
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try

            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a blank cash row to daryaft3 for the current document: zero amount, empty receipt
    ''' number, date and description, numbered DataGridView3.Rows.Count+1. It then reloads through
    ''' db_show3 and moves to the last row.
    ''' </summary>
    Private Sub insert3()
        Try


            ' Uses the same Val(t4.Text)=0 guard as insert1, so a direct call is also blocked when
            ' t4 holds a nonzero number.
            If Val(t4.Text) = 0 Then
                Dim cmd As New SqlCommand, dt_moshtari As New DataTable, dt_shobe_bank As New DataTable, dt_setting As New DataTable
                cmd.Connection = ClsFunction.setcon()

                dt_setting = objDbfunctions.FunQry(" select * from samat where  copyradifchek='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim k1 As String = "", k2 As String = ""


                cmd.CommandText = "insert into daryaft3(r, salmali, code_d, code_a, code_sh, code_b, code_da, code_dy, mablag_nagd, sh_phish, date_fish, babat)values(@r, @salmali, @code_d, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mablag_nagd, @sh_phish, @date_fish, @babat)"
                cmd.Parameters.AddWithValue("@r", DataGridView3.Rows.Count + 1)
                cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                cmd.Parameters.AddWithValue("@code_d", t1.Text)

                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                ' The amount starts at 0 and the text fields start empty, to be filled by editing
                ' the row afterwards.
                cmd.Parameters.AddWithValue("@mablag_nagd", 0)
                cmd.Parameters.AddWithValue("@sh_phish", "")

                cmd.Parameters.AddWithValue("@date_fish", "")
                cmd.Parameters.AddWithValue("@babat", "")

                cmd.ExecuteNonQuery()


                db_show3()
                Me.ActiveControl = DataGridView3
                ' Column 1 of the last row becomes current, assuming db_show3 lists the new row
                ' last.
                DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(1)

            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Commits any pending grid edit and renumbers the document's daryaft2 rows to consecutive r
    ''' values in the database. It then rebinds DataGridView1 to daryaft_show with fixed column
    ''' indexes and writes the noe='1' amount total into t16.
    ''' </summary>
    Private Sub db_show()
        Try
            ' If the pending edit cannot be committed, the reload is skipped and the grid keeps
            ' what the user typed.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        Dim da As New SqlDataAdapter, ds As New DataSet
        ' Unbinding first lets the grid take the new view without keeping the old column bindings.
        DataGridView1.DataSource = Nothing


        da.SelectCommand = New SqlClient.SqlCommand()
        da.SelectCommand.Connection = ClsFunction.setcon()
        da.SelectCommand.CommandText = "SELECT * FROM  daryaft2 where code_d=@code_d and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        da.SelectCommand.Parameters.AddWithValue("@code_d", t1.Text)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh22")

        DataGridView1.AutoGenerateColumns = False
        Dim dt As DataView = New DataView(ds.Tables("factor_kh22"))


        ' Sorting by r makes grid position match stored order, so row i receives number i+1. For
        ' example, stored r values 1, 3, 4 become 1, 2, 3.
        dt.Sort = "r"
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "r"

        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim cmd111 As New SqlCommand
                cmd111.Connection = ClsFunction.setcon()
                ' Each UPDATE finds its row by the old r read from cell 0, which is bound to r
                ' above. Duplicate r values are not separated: two rows with r=1 are both set to
                ' 1, then both to 2.
                cmd111.CommandText = " update daryaft2 set r=@r  where code_d=@code_d and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and r=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString())
                cmd111.CommandType = CommandType.Text
                cmd111.Parameters.AddWithValue("@r", i + 1)
                cmd111.Parameters.AddWithValue("@code_d", t1.Text)

                cmd111.ExecuteNonQuery()
            Next
        End If


        ' The second load reuses the same adapter and connection and reads daryaft_show, which
        ' supplies the name and combined-code columns that the mapping below expects.
        da.SelectCommand.CommandText = "SELECT r, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r,  code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a,  code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,  code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek  FROM  daryaft_show where code_d=@code_d and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by r  "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh2")

        DataGridView1.AutoGenerateColumns = False

        Dim dt1 As DataView = New DataView(ds.Tables("factor_forosh2"))
        DataGridView1.DataSource = dt1
        ' These indexes define the row layout that insert1 reads back by number. Column 38 is
        ' given no field here.
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "noe_chek"
        DataGridView1.Columns(2).DataPropertyName = "mablag_chek"
        DataGridView1.Columns(3).DataPropertyName = "sh_chek"
        DataGridView1.Columns(4).DataPropertyName = "date_chek"
        DataGridView1.Columns(5).DataPropertyName = "sh_jari"
        DataGridView1.Columns(6).DataPropertyName = "name_bank_shobe"


        DataGridView1.Columns(7).DataPropertyName = "code_h_daramad_r"
        DataGridView1.Columns(8).DataPropertyName = "code_h_h_a"
        DataGridView1.Columns(9).DataPropertyName = "code_h_zv_h_a"
        DataGridView1.Columns(10).DataPropertyName = "code_h_t_a"
        DataGridView1.Columns(11).DataPropertyName = "code_h_zv_t_a"
        DataGridView1.Columns(12).DataPropertyName = "shomare_parvand"

        DataGridView1.Columns(13).DataPropertyName = "code_g_daramad_r"
        DataGridView1.Columns(14).DataPropertyName = "code_k_daramad_r"
        DataGridView1.Columns(15).DataPropertyName = "code_m_daramad_r"
        DataGridView1.Columns(16).DataPropertyName = "code_t_daramad_r"
        DataGridView1.Columns(17).DataPropertyName = "code_t2_daramad_r"

        DataGridView1.Columns(18).DataPropertyName = "code_g_h_a"
        DataGridView1.Columns(19).DataPropertyName = "code_k_h_a"
        DataGridView1.Columns(20).DataPropertyName = "code_m_h_a"
        DataGridView1.Columns(21).DataPropertyName = "code_t_h_a"
        DataGridView1.Columns(22).DataPropertyName = "code_t2_h_a"
        DataGridView1.Columns(23).DataPropertyName = "code_gv_h_a"
        DataGridView1.Columns(24).DataPropertyName = "code_zv_h_a"

        DataGridView1.Columns(25).DataPropertyName = "code_g_t_a"
        DataGridView1.Columns(26).DataPropertyName = "code_k_t_a"
        DataGridView1.Columns(27).DataPropertyName = "code_m_t_a"
        DataGridView1.Columns(28).DataPropertyName = "code_t_t_a"
        DataGridView1.Columns(29).DataPropertyName = "code_t2_t_a"
        DataGridView1.Columns(30).DataPropertyName = "code_gv_t_a"
        DataGridView1.Columns(31).DataPropertyName = "code_zv_t_a"
        DataGridView1.Columns(32).DataPropertyName = "code_bank_shobe"
        DataGridView1.Columns(33).DataPropertyName = "id"

        DataGridView1.Columns(34).DataPropertyName = "saheb_chek"
        DataGridView1.Columns(35).DataPropertyName = "code_gv_daramad"
        DataGridView1.Columns(36).DataPropertyName = "code_zv_daramad"
        DataGridView1.Columns(37).DataPropertyName = "name_h_daramad_r"
        DataGridView1.Columns(39).DataPropertyName = "SharhChek"
        ds = Nothing

        ' The first cell is deselected after binding, because insert1's copy branch only runs when
        ' CurrentCell.Selected is true.
        If DataGridView1.RowCount > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        Dim dt_daramad1 As New DataTable

        ' Unlike the other queries, code_d is compared with Val(t1.Text), so a document code
        ' "0012" is matched as '12'.
        dt_daramad1 = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        daryaft2 where code_d='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "' and noe='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' SUM returns a single row even when nothing matches. Its NULL turns into an empty string,
        ' which Val reads as 0, so t16 then shows 0.
        If dt_daramad1.Rows.Count > 0 Then
            t16.Clear()
            t16.Text = Val(dt_daramad1.Rows(0).Item(0).ToString)
        Else
            t16.Clear()
        End If


    End Sub


End Class
