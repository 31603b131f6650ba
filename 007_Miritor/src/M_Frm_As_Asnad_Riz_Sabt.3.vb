' Posts the rows of a grid on M_Frm_As_Asnad_Riz into table sanad2 as articles of document code_s,
' with one parameterised insert per grid row. For rows that qualify, it also adds a
' sanad2markazhazine row that reuses the same row number r. The source form's testsabtk flag picks
' the grid: DataGridView2 when True, DataGridView1 otherwise. A samat lookup made once per call
' decides whether article descriptions come from textbox t6 or from each row's cell 1. When combo
' c1 is at index 2, both paths stamp the document number onto p_M_Mamoriyat rows, and only the
' DataGridView1 path writes code_s into t5 and closes this form.
Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' code_s is written unchanged into every inserted row, so the caller must supply the final
    ''' document number. Grid cells map as follows: cell 0 feeds code_h_m and code_mh, cell 1 the
    ''' description or name, cells 2 and 3 mab_bad and mab_bas, cells 4 to 7 code_g to code_t, cell
    ''' 8 code_t2, cells 9 and 10 group and subgroup, cell 11 code_h, and cells 12 to 14 code_m1 to
    ''' code_m3.
    ''' </summary>
    Private Sub insert_sanad2_Form_As_Asnad_Riz(ByVal code_s As Integer)
        Dim testanbar As Boolean
        Dim dt2 As New DataTable
        Dim obj_1 = objDbfunctions
        ' Only the existence of a CopyNameHesab='1' row for the current company codes matters
        ' here; the returned value itself is never read.
        dt2 = obj_1.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        testanbar = False
        ' When such a row exists, each article keeps its own description from cell 1 instead of
        ' sharing the t6 text.
        If dt2.Rows.Count > 0 Then testanbar = True

        ' True reads DataGridView2 and leaves this form open; False reads DataGridView1, then sets
        ' t5 and closes the form.
        If My.Forms.M_Frm_As_Asnad_Riz.testsabtk = True Then
            If My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows.Count > 0 Then
                ' Rows are inserted in grid order, each on a connection from ClsFunction.setcon.
                ' Nothing in this method wraps them in a transaction, so an exception on a later
                ' row propagates to the caller after earlier rows are already written.
                For j = 0 To My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows.Count - 1
                    Dim ds As New SqlClient.SqlCommand
                    ds.Connection = ClsFunction.setcon()
                    ds.CommandText = "insert into sanad2" & _
                    "(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,shomare,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh,code_mh ,  code_a, code_sh, code_b, code_da, code_dy,  code_m1,  code_m2,  code_m3)" & _
                    "values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh,@code_mh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,  @code_m1,  @code_m2,  @code_m3)"
                    ds.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    ds.Parameters.AddWithValue("@code_s", code_s)
                    ' r is fetched from max_row(code_s) anew for each grid row, after the rows
                    ' before it in this loop have been inserted. It is kept in a local so that the
                    ' cost-centre insert for the same row can reuse it.
                    Dim r As Integer = max_row(code_s)
                    ds.Parameters.AddWithValue("@r", r)

                    ' code_h is stored as trimmed text. Cells 4 to 7 go through Val, so a
                    ' non-numeric cell becomes 0, and text such as '12ab' becomes 12.
                    ds.Parameters.AddWithValue("@code_h", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(11).Value.ToString))
                    ds.Parameters.AddWithValue("@code_g", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(4).Value.ToString))
                    ds.Parameters.AddWithValue("@code_k", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(5).Value.ToString))
                    ds.Parameters.AddWithValue("@code_m", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(6).Value.ToString))
                    ds.Parameters.AddWithValue("@code_t", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(7).Value.ToString))

                    ' With testanbar False, every row of the document gets the same trimmed t6
                    ' text as sharh_articl.
                    If testanbar = False Then
                        ds.Parameters.AddWithValue("@sharh_articl", Trim(CType(My.Forms.M_Frm_As_Asnad_Riz.t6, TextBox).Text))
                    Else
                        ds.Parameters.AddWithValue("@sharh_articl", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(1).Value.ToString))
                    End If

                    ' Both amounts are stored as they are here; only the cost-centre block below
                    ' folds them into one signed value.
                    ds.Parameters.AddWithValue("@mab_bad", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(2).Value.ToString))
                    ds.Parameters.AddWithValue("@mab_bas", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(3).Value.ToString))
                    ' noe_atf is taken from the source form and is the same for every row of the
                    ' call, while shomare is always inserted as 0.
                    ds.Parameters.AddWithValue("@noe_atf", My.Forms.M_Frm_As_Asnad_Riz.noe_atf)
                    ds.Parameters.AddWithValue("@shomare", 0)

                    ' A positive group code in cell 9 switches name_h_m to a zirgroh_vabaste
                    ' lookup. code_h_m is cell 0 in both branches, so only the source of the name
                    ' differs.
                    If Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(9).Value.ToString) > 0 Then
                        ds.Parameters.AddWithValue("@code_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(0).Value.ToString))

                        Dim dt As New DataTable
                        Dim obj = objDbfunctions
                        ' The lookup matches the company codes, the fiscal year id, code_groh
                        ' against cell 9, code_m against cell 10, and code_m1 to code_m3 against
                        ' cells 12 to 14. The company conditions appear twice, which does not
                        ' change the result.
                        dt = obj.FunQry(" select name_m from zirgroh_vabaste where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_groh='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(9).Value.ToString) & "' and  code_m='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(10).Value.ToString) & "' and   code_m1='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(12).Value.ToString) & "'  and   code_m2='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(13).Value.ToString) & "'  and   code_m3='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(14).Value.ToString) & "'", ClsFunction.DataType.DataTable)
                        ' Only the first matching name_m is used; with no match, the row's own
                        ' cell 1 text becomes the name.
                        If dt.Rows.Count > 0 Then
                            ds.Parameters.AddWithValue("@name_h_m", Trim(dt.Rows(0)(0).ToString))
                        Else
                            ds.Parameters.AddWithValue("@name_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(1).Value.ToString))
                        End If
                    Else
                        ds.Parameters.AddWithValue("@code_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(0).Value.ToString))
                        ds.Parameters.AddWithValue("@name_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(1).Value.ToString))
                    End If

                    ' These three columns also pass through Val, so a non-numeric cell is stored
                    ' as 0.
                    ds.Parameters.AddWithValue("@code_t2", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(8).Value.ToString))
                    ds.Parameters.AddWithValue("@code_goroh", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(9).Value.ToString))
                    ds.Parameters.AddWithValue("@code_zirgoroh", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(10).Value.ToString))
                    Try
                        ' code_mh is cell 0 with every occurrence of the trimmed cell 11 text
                        ' removed, then passed through Val. For example, cell 0 '1101005' with
                        ' cell 11 '1101' leaves '005', which is stored as 5. Any exception while
                        ' reading either cell, such as a Value of Nothing, stores 0 instead.
                        ds.Parameters.AddWithValue("@code_mh", Val(Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(0).Value.ToString).Replace(Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(11).Value.ToString), "")))
                    Catch ex As Exception
                        ds.Parameters.AddWithValue("@code_mh", 0)
                    End Try

                    ' The five company codes come from set_data and are identical for every row
                    ' and every statement in this method.
                    ds.Parameters.AddWithValue("@code_a", set_data.code_a)
                    ds.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    ds.Parameters.AddWithValue("@code_b", set_data.code_b)
                    ds.Parameters.AddWithValue("@code_da", set_data.code_da)
                    ds.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Try
                        ' Each of code_m1 to code_m3 is read in its own Try, so a failure reading
                        ' one cell gives 0 for that column alone.
                        ds.Parameters.AddWithValue("@code_m1", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(12).Value.ToString))
                    Catch ex As Exception
                        ds.Parameters.AddWithValue("@code_m1", 0)
                    End Try
                    Try
                        ds.Parameters.AddWithValue("@code_m2", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(13).Value.ToString))
                    Catch ex As Exception
                        ds.Parameters.AddWithValue("@code_m2", 0)
                    End Try
                    Try
                        ds.Parameters.AddWithValue("@code_m3", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(14).Value.ToString))
                    Catch ex As Exception
                        ds.Parameters.AddWithValue("@code_m3", 0)
                    End Try
                    ' The sanad2 row is executed before the cost-centre check, so it stays written
                    ' even if the cost-centre insert below fails.
                    ds.ExecuteNonQuery()



                    ' A cost-centre row is added only when all of these hold: the fiscal year is
                    ' above 1398, NoeMali is 1, code_g (cell 4) is 8, and the row has a group
                    ' (cell 9 > 0). It reuses r from the sanad2 insert above, so both rows carry
                    ' the same row number.
                    If set_data.salsalmali > 1398 And set_narmafzar.NoeMali = 1 And Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(4).Value.ToString) = 8 And Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(9).Value.ToString) > 0 Then
                        Dim mab As Double
                        Try
                            ' mab folds the two amounts into one signed figure: a positive cell 2
                            ' is kept as is, otherwise cell 3 is negated. For example, cell 2 at 0
                            ' and cell 3 at 2500 give -2500, while cell 2 at 1200 gives 1200
                            ' whatever cell 3 holds.
                            If Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(2).Value.ToString) > 0 Then
                                mab = Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(2).Value.ToString)
                            Else
                                mab = -1 * (Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(3).Value.ToString))
                            End If
                            Dim obj_2 = objDbfunctions
                            ' The cost-centre row is built as INSERT ... SELECT of literal values
                            ' and carries the same salmali, code_s and r as the sanad2 row. Any
                            ' exception is caught and ignored, so the loop simply moves on to the
                            ' next grid row.
                            obj_2.FunQry("insert into sanad2markazhazine select " & Trim(set_data.id_salmali) & " as  salmali,  " & code_s & " as  code_s, '" & r & "' as r, '" & set_data.code_a & "' as code_a,'" & set_data.code_sh & "' as  code_sh, '" & set_data.code_b & "' as  code_b, '" & set_data.code_da & "' as code_da, '" & set_data.code_dy & "' as code_dy, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(9).Value.ToString) & "' as code_goroh, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(10).Value.ToString) & "' as code_zirgoroh, '" & mab & "' as  mab, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(12).Value.ToString) & "' as code_m1, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(13).Value.ToString) & "' as code_m2,'" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView2.Rows(j).Cells(14).Value.ToString) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)
                        Catch ex As Exception

                        End Try

                    End If

                Next
                ' This runs once, after every grid row has been inserted, and only when c1 is at
                ' index 2.
                If CType(My.Forms.M_Frm_As_Asnad_Riz.c1, ComboBox).SelectedIndex = 2 Then
                    Dim obj_3 = objDbfunctions
                    ' It writes code_s, the fiscal year id, the year from t3 and the month index
                    ' into p_M_Mamoriyat rows for the code_estakhdam in t1. DateB must be on or
                    ' before the string t3/month/31, where month is ClsFunction.set_mah of c2's
                    ' index plus one. Only rows whose SandM is '0' or null are touched, so rows
                    ' already tied to a document keep their earlier number.
                    obj_3.FunQry("update p_M_Mamoriyat set SandM='" & Val(code_s) & "' ,SalmaliM='" & Val(set_data.id_salmali) & "', sal_jari='" & Val(CType(My.Forms.M_Frm_As_Asnad_Riz.t3, TextBox).Text) & "' ,mah_jari='" & Val(CType(My.Forms.M_Frm_As_Asnad_Riz.c2, ComboBox).SelectedIndex + 1) & "' where   code_estakhdam='" & Val(CType(My.Forms.M_Frm_As_Asnad_Riz.t1, TextBox).Text) & "' and  DateB<='" & CType(My.Forms.M_Frm_As_Asnad_Riz.t3, TextBox).Text.Replace("'", "''") & "/" & ClsFunction.set_mah(CType(My.Forms.M_Frm_As_Asnad_Riz.c2, ComboBox).SelectedIndex + 1) & "/31' and  (SandM='0' or SandM is null) ", ClsFunction.DataType.DataTable)
                End If

            End If
        Else
            ' Mirrors the DataGridView2 path without its row-count guard. With an empty grid the
            ' loop does not run, but setting t5, the p_M_Mamoriyat update and the close below
            ' still happen.
            For j = 0 To My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows.Count - 1
                Dim ds As New SqlClient.SqlCommand
                ds.Connection = ClsFunction.setcon()
                ds.CommandText = "insert into sanad2" & _
                "(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,shomare,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh,code_mh ,  code_a, code_sh, code_b, code_da, code_dy,  code_m1,  code_m2,  code_m3)" & _
                "values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh,@code_mh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,  @code_m1,  @code_m2,  @code_m3)"
                ds.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                ds.Parameters.AddWithValue("@code_s", code_s)
                ' As in the other path, r is fetched per row and shared with that row's
                ' cost-centre insert.
                Dim r As Integer = max_row(code_s)
                ds.Parameters.AddWithValue("@r", r)

                ds.Parameters.AddWithValue("@code_h", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(11).Value.ToString))
                ds.Parameters.AddWithValue("@code_g", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(4).Value.ToString))
                ds.Parameters.AddWithValue("@code_k", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(5).Value.ToString))
                ds.Parameters.AddWithValue("@code_m", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(6).Value.ToString))
                ds.Parameters.AddWithValue("@code_t", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(7).Value.ToString))

                ' The same testanbar rule applies: the shared t6 text, or cell 1 of this row.
                If testanbar = False Then
                    ds.Parameters.AddWithValue("@sharh_articl", Trim(CType(My.Forms.M_Frm_As_Asnad_Riz.t6, TextBox).Text))
                Else
                    ds.Parameters.AddWithValue("@sharh_articl", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(1).Value.ToString))
                End If

                ds.Parameters.AddWithValue("@mab_bad", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(2).Value.ToString))
                ds.Parameters.AddWithValue("@mab_bas", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(3).Value.ToString))
                ds.Parameters.AddWithValue("@noe_atf", My.Forms.M_Frm_As_Asnad_Riz.noe_atf)
                ds.Parameters.AddWithValue("@shomare", 0)

                ' The name lookup and its cell 1 fallback work exactly as in the DataGridView2
                ' path.
                If Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(9).Value.ToString) > 0 Then
                    ds.Parameters.AddWithValue("@code_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(0).Value.ToString))

                    Dim dt As New DataTable
                    Dim obj = objDbfunctions
                    dt = obj.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_groh='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(9).Value.ToString) & "' and  code_m='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(10).Value.ToString) & "'  and   code_m1='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(12).Value.ToString) & "'  and   code_m2='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(13).Value.ToString) & "'  and   code_m3='" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(14).Value.ToString) & "'", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        ds.Parameters.AddWithValue("@name_h_m", Trim(dt.Rows(0)(0).ToString))
                    Else
                        ds.Parameters.AddWithValue("@name_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(1).Value.ToString))
                    End If
                Else
                    ds.Parameters.AddWithValue("@code_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(0).Value.ToString))
                    ds.Parameters.AddWithValue("@name_h_m", Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(1).Value.ToString))
                End If

                ds.Parameters.AddWithValue("@code_t2", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(8).Value.ToString))
                ds.Parameters.AddWithValue("@code_goroh", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(9).Value.ToString))
                ds.Parameters.AddWithValue("@code_zirgoroh", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(10).Value.ToString))
                Try
                    ds.Parameters.AddWithValue("@code_mh", Val(Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(0).Value.ToString).Replace(Trim(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(11).Value.ToString), "")))
                Catch ex As Exception
                    ds.Parameters.AddWithValue("@code_mh", 0)
                End Try

                ds.Parameters.AddWithValue("@code_a", set_data.code_a)
                ds.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                ds.Parameters.AddWithValue("@code_b", set_data.code_b)
                ds.Parameters.AddWithValue("@code_da", set_data.code_da)
                ds.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    ds.Parameters.AddWithValue("@code_m1", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(12).Value.ToString))
                Catch ex As Exception
                    ds.Parameters.AddWithValue("@code_m1", 0)
                End Try
                Try
                    ds.Parameters.AddWithValue("@code_m2", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(13).Value.ToString))
                Catch ex As Exception
                    ds.Parameters.AddWithValue("@code_m2", 0)
                End Try
                Try
                    ds.Parameters.AddWithValue("@code_m3", Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(14).Value.ToString))
                Catch ex As Exception
                    ds.Parameters.AddWithValue("@code_m3", 0)
                End Try
                ' Executed before the cost-centre check, so the sanad2 row survives a failed
                ' cost-centre insert here as well.
                ds.ExecuteNonQuery()



                ' These are the same four conditions as the other path. VB's And does not
                ' short-circuit, so cells 4 and 9 are read even when the year or NoeMali test
                ' already fails.
                If set_data.salsalmali > 1398 And set_narmafzar.NoeMali = 1 And Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(4).Value.ToString) = 8 And Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(9).Value.ToString) > 0 Then
                    Dim mab As Double
                    Try

                        ' A positive cell 2 is used as is; otherwise cell 3 is stored negated, so
                        ' mab_bas 800 becomes -800.
                        If Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(2).Value.ToString) > 0 Then
                            mab = Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(2).Value.ToString)
                        Else
                            mab = -1 * (Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(3).Value.ToString))
                        End If

                        Dim obj_2 = objDbfunctions
                        ' Shares salmali, code_s and r with the sanad2 row just inserted; failures
                        ' are swallowed and the loop continues.
                        obj_2.FunQry("insert into sanad2markazhazine select " & Trim(set_data.id_salmali) & " as  salmali,  " & code_s & " as  code_s, '" & r & "' as r, '" & set_data.code_a & "' as code_a,'" & set_data.code_sh & "' as  code_sh, '" & set_data.code_b & "' as  code_b, '" & set_data.code_da & "' as code_da, '" & set_data.code_dy & "' as code_dy, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(9).Value.ToString) & "' as code_goroh, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(10).Value.ToString) & "' as code_zirgoroh, '" & mab & "' as  mab, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(12).Value.ToString) & "' as code_m1, '" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(13).Value.ToString) & "' as code_m2,'" & Val(My.Forms.M_Frm_As_Asnad_Riz.DataGridView1.Rows(j).Cells(14).Value.ToString) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)
                    Catch ex As Exception

                    End Try

                End If

            Next
            ' Only this path hands the document number back to the source form through t5.
            CType(My.Forms.M_Frm_As_Asnad_Riz.t5, TextBox).Text = code_s

            ' Runs after t5 is set and before the close, reading the same c1, c2, t1 and t3
            ' controls as the other path.
            If CType(My.Forms.M_Frm_As_Asnad_Riz.c1, ComboBox).SelectedIndex = 2 Then
                Dim obj_3 = objDbfunctions
                obj_3.FunQry("update p_M_Mamoriyat set SandM='" & Val(code_s) & "' ,SalmaliM='" & Val(set_data.id_salmali) & "', sal_jari='" & Val(CType(My.Forms.M_Frm_As_Asnad_Riz.t3, TextBox).Text) & "' ,mah_jari='" & Val(CType(My.Forms.M_Frm_As_Asnad_Riz.c2, ComboBox).SelectedIndex + 1) & "' where   code_estakhdam='" & Val(CType(My.Forms.M_Frm_As_Asnad_Riz.t1, TextBox).Text) & "' and  DateB<='" & CType(My.Forms.M_Frm_As_Asnad_Riz.t3, TextBox).Text.Replace("'", "''") & "/" & ClsFunction.set_mah(CType(My.Forms.M_Frm_As_Asnad_Riz.c2, ComboBox).SelectedIndex + 1) & "/31' and  (SandM='0' or SandM is null) ", ClsFunction.DataType.DataTable)
            End If

            ' Me.Close closes this M_Frm_As_Asnad_Riz_Sabt form, not the M_Frm_As_Asnad_Riz form
            ' whose controls were read.
            Me.Close()
        End If
    End Sub

End Class
