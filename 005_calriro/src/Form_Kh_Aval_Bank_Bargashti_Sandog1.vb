' Checks the account codes typed into the current row of DataGridView1 against the code_hasab and
' ertabat_zirgroh_vabaste_show tables, and copies the matched code parts into the same row's
' numbered cells. When the bank account check fails, the row is put back to the values held in the
' code_*br fields, and the failing row and column are left in m and k. When it succeeds with
' edit_conterol set, the nagde_vagozari_bank rows are deleted and rebuilt from daryaft_daramad
' through insert_code_bank, then daryaft2 is updated. The two dependent-code checks fill group and
' subgroup cells from a single match, or open Form_entakhab_hasab_vabaste11 with a filter when
' several rows match. The queries are scoped by the shared code_a, code_sh, code_b, code_da and
' code_dy values, and Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_Kh_Aval_Bank_Bargashti_Sandog1
    Inherits System.Windows.Forms.Form

    Public noe_form As String
    ''' <summary>
    ''' Row (m) and column (k) of the cell a check rejected; every failure path below sets both
    ''' before leaving.
    ''' </summary>
    Public k, m As Integer
    ''' <summary>
    ''' Values for cell 8 (code_hbr) and cells 34–38 (the rest) that the bank account check writes
    ''' back whenever it rejects a code, undoing the user's edit.
    ''' </summary>
    Dim code_hbr, codegbr, codekbr, codembr, codetbr, codet2br As String
    ''' <summary>
    ''' edite_vabste decides whether the dependent-code checks fill group cells or open the chooser;
    ''' edit_conterol decides whether a valid bank code also rewrites the database rows.
    ''' </summary>
    Dim edite_vabste, edit_conterol As Boolean
    ''' <summary>
    ''' Attaches a new connection from ClsFunction.setcon and fills a table; SqlDataAdapter.Fill
    ''' opens a closed connection and closes it again, so callers only supply CommandText and
    ''' parameters.
    ''' </summary>
    Private Function fill_table(ByVal sqlcom As SqlCommand) As DataTable
        Dim dt As New DataTable
        sqlcom.Connection = ClsFunction.setcon()
        Using da As New SqlDataAdapter(sqlcom)
            da.Fill(dt)
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Builds the nagde_vagozari_bank rows for the grid row whose id is in cell 39, but only when
    ''' no code 0 row for that id, noe_form_bank and scope exists yet; each daryaft_daramad row
    ''' yields one insert pairing its income codes with the bank codes currently in cells 34–38.
    ''' </summary>
    Private Sub insert_code_bank()
        Dim dt, dt1 As DataTable
        dt = New DataTable
        dt1 = New DataTable
        ' This existence check stops duplicate link rows; test_code_hasab_bank deletes the old
        ' rows first so that this check passes and the rows are rebuilt.
        dt = objDbfunctions.FunQry("select code_g_bankr from nagde_vagozari_bank where code='0' and id='" & Val(DataGridView1.CurrentRow.Cells(39).Value.ToString) & "' and noe_form='" & noe_form_bank & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count <= 0 Then
            ' If the id has no income rows, the loop below never runs and nothing is inserted.
            dt1 = objDbfunctions.FunQry("SELECT        code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,code_gv_daramad,code_zv_daramad   FROM  daryaft_daramad where  id='" & Val(DataGridView1.CurrentRow.Cells(39).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                ' Each pass uses its own command, and a failing insert only shows a message, so
                ' the remaining income rows are still inserted.
                For i As Integer = 0 To dt1.Rows.Count - 1

                    Dim sqlcom3 As New SqlCommand
                    sqlcom3.Connection = ClsFunction.setcon()
                    sqlcom3.CommandText = "insert into nagde_vagozari_bank ( salmali, code, id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_g_bankr, code_k_bankr, code_m_bankr,  code_t_bankr, code_t2_bankr, noe_form,code_gv_daramad,code_zv_daramad  ,  code_a, code_sh, code_b, code_da, code_dy) values( @salmali, @code, @id, @code_g_daramad, @code_k_daramad, @code_m_daramad, @code_t_daramad, @code_t2_daramad, @code_g_bankr, @code_k_bankr, @code_m_bankr,  @code_t_bankr, @code_t2_bankr, @noe_form,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy )"
                    sqlcom3.Parameters.AddWithValue("@salmali", id_salmali)
                    sqlcom3.Parameters.AddWithValue("@code", 0)
                    ' CDec, unlike Val, throws for text that is not a number, such as an empty
                    ' string, instead of returning 0.
                    sqlcom3.Parameters.AddWithValue("@id", CDec(DataGridView1.CurrentRow.Cells(39).Value.ToString))
                    sqlcom3.Parameters.AddWithValue("@code_g_daramad", Val(dt1.Rows(i).Item("code_g_daramad").ToString))
                    sqlcom3.Parameters.AddWithValue("@code_k_daramad", Val(dt1.Rows(i).Item("code_k_daramad").ToString))
                    sqlcom3.Parameters.AddWithValue("@code_m_daramad", Val(dt1.Rows(i).Item("code_m_daramad").ToString))
                    sqlcom3.Parameters.AddWithValue("@code_t_daramad", Val(dt1.Rows(i).Item("code_t_daramad").ToString))
                    sqlcom3.Parameters.AddWithValue("@code_t2_daramad", Val(dt1.Rows(i).Item("code_t2_daramad").ToString))
                    ' Each bank code part falls back to 0 when its cell cannot be converted; for
                    ' example, an empty cell 34 makes CDec throw and @code_g_bankr becomes 0.
                    Try
                        sqlcom3.Parameters.AddWithValue("@code_g_bankr", CDec(DataGridView1.CurrentRow.Cells(34).Value.ToString))
                    Catch ex As Exception
                        sqlcom3.Parameters.AddWithValue("@code_g_bankr", 0)
                    End Try
                    Try
                        sqlcom3.Parameters.AddWithValue("@code_k_bankr", CDec(DataGridView1.CurrentRow.Cells(35).Value.ToString))
                    Catch ex As Exception
                        sqlcom3.Parameters.AddWithValue("@code_k_bankr", 0)
                    End Try
                    Try
                        sqlcom3.Parameters.AddWithValue("@code_m_bankr", CDec(DataGridView1.CurrentRow.Cells(36).Value.ToString))
                    Catch ex As Exception
                        sqlcom3.Parameters.AddWithValue("@code_m_bankr", 0)
                    End Try
                    Try
                        sqlcom3.Parameters.AddWithValue("@code_t_bankr", CDec(DataGridView1.CurrentRow.Cells(37).Value.ToString))
                    Catch ex As Exception
                        sqlcom3.Parameters.AddWithValue("@code_t_bankr", 0)
                    End Try
                    Try
                        sqlcom3.Parameters.AddWithValue("@code_t2_bankr", CDec(DataGridView1.CurrentRow.Cells(38).Value.ToString))
                    Catch ex As Exception
                        sqlcom3.Parameters.AddWithValue("@code_t2_bankr", 0)
                    End Try
                    ' Written from noe_form_bank, the same value the existence check and the
                    ' delete filter on, so the rebuilt rows are found again later.
                    sqlcom3.Parameters.AddWithValue("@noe_form", noe_form_bank)


                    sqlcom3.Parameters.AddWithValue("@code_gv_daramad", Val(dt1.Rows(i).Item("code_gv_daramad").ToString))
                    sqlcom3.Parameters.AddWithValue("@code_zv_daramad", Val(dt1.Rows(i).Item("code_zv_daramad").ToString))

                    sqlcom3.Parameters.AddWithValue("@code_a", code_a)
                    sqlcom3.Parameters.AddWithValue("@code_sh", code_sh)
                    sqlcom3.Parameters.AddWithValue("@code_b", code_b)
                    sqlcom3.Parameters.AddWithValue("@code_da", code_da)
                    sqlcom3.Parameters.AddWithValue("@code_dy", code_dy)
                    ' A failure shows the database message and the loop moves on to the next
                    ' income row.
                    Try
                        sqlcom3.ExecuteNonQuery()

                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try
                Next

            End If
        End If

    End Sub
    ''' <summary>
    ''' Validates the bank account code in cell 8. On exactly one match it copies the code parts
    ''' into cells 34–38 and, when edit_conterol is set, rewrites the link rows and daryaft2.
    ''' Otherwise it restores the saved codes, reports the error and records the position in m and
    ''' k.
    ''' </summary>
    Private Function test_code_hasab_bank() As Boolean
        Dim test As Boolean = False


        ' Val turns empty or non-numeric text into 0, so a blank cell 7 counts as no income
        ' chosen; for example, "" gives 0 and is rejected, while "5" gives 5 and the check goes
        ' on.
        If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
            DataGridView1.CurrentRow.Cells(8).Value = code_hbr
            DataGridView1.CurrentRow.Cells(34).Value = codegbr
            DataGridView1.CurrentRow.Cells(35).Value = codekbr
            DataGridView1.CurrentRow.Cells(36).Value = codembr
            DataGridView1.CurrentRow.Cells(37).Value = codetbr
            DataGridView1.CurrentRow.Cells(38).Value = codet2br

            Pmsgbox.ShowMessage(1, "درآمد مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Here k is fixed to 7, pointing at the income column instead of the column being
            ' edited.
            m = DataGridView1.CurrentCell.RowIndex
            k = 7
            Exit Function
        End If

        Try
            Dim dt As New DataTable
            Dim sqlcom_h As New SqlCommand
            ' A code qualifies only with code_g 1, a positive code_t or code_t2, the current
            ' id_salmali and scope, plus whatever condition shart_bank adds; only code_h is sent
            ' as a parameter.
            sqlcom_h.CommandText = " select code_h,code_g,code_k,code_m,code_t,code_t2,name_m from code_hasab where code_g=1  " & shart_bank & "  and (code_t>0 or code_t2>0) " & " and salmali=" & Val(id_salmali) & " and code_h=@code_h and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            ' Trim keeps spaces around the typed code from causing a missed match.
            sqlcom_h.Parameters.AddWithValue("@code_h", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
            dt = fill_table(sqlcom_h)
            ' With no match the edited cell's position is recorded, the saved codes are restored
            ' and the error is shown.
            If dt.Rows.Count < 1 Then
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(8).Value = code_hbr
                DataGridView1.CurrentRow.Cells(34).Value = codegbr
                DataGridView1.CurrentRow.Cells(35).Value = codekbr
                DataGridView1.CurrentRow.Cells(36).Value = codembr
                DataGridView1.CurrentRow.Cells(37).Value = codetbr
                DataGridView1.CurrentRow.Cells(38).Value = codet2br

                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Function
            End If

            ' More than one match is rejected the same way as none, with the same message, because
            ' the code must identify one account.
            If dt.Rows.Count > 1 Then
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(8).Value = code_hbr
                DataGridView1.CurrentRow.Cells(34).Value = codegbr
                DataGridView1.CurrentRow.Cells(35).Value = codekbr
                DataGridView1.CurrentRow.Cells(36).Value = codembr
                DataGridView1.CurrentRow.Cells(37).Value = codetbr
                DataGridView1.CurrentRow.Cells(38).Value = codet2br

                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
            ' An exception anywhere from here on is swallowed by the outer Try, so a failed delete
            ' or insert gives no message.
            If dt.Rows.Count = 1 Then
                ' Items 1–5 of the select are code_g, code_k, code_m, code_t and code_t2, in that
                ' order; a match of (…,1,3,5,0,0) puts 1, 3, 5, 0, 0 into cells 34–38.
                DataGridView1.CurrentRow.Cells(34).Value = Val(dt.Rows(0).Item(1).ToString)
                DataGridView1.CurrentRow.Cells(35).Value = Val(dt.Rows(0).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(36).Value = Val(dt.Rows(0).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(37).Value = Val(dt.Rows(0).Item(4).ToString)
                DataGridView1.CurrentRow.Cells(38).Value = Val(dt.Rows(0).Item(5).ToString)

                Try
                    If edit_conterol = True Then
                        ' Deleting first matters: insert_code_bank skips the insert while a code 0
                        ' row exists, so without this delete the old bank codes would stay.
                        objDbfunctions.FunQry("delete from  nagde_vagozari_bank  where  id='" & Val(DataGridView1.CurrentRow.Cells(39).Value.ToString) & "'  and code='0'  and salmali='" & id_salmali & "' and noe_form='" & noe_form_bank & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                        ' Runs after cells 34–38 hold the new parts, so the rebuilt rows carry the
                        ' new bank codes.
                        insert_code_bank()
                        Try
                            ' Copies the new bank code parts into daryaft2 for the same id and
                            ' fiscal year; a conversion or database error here is ignored.
                            objDbfunctions.FunQry("update daryaft2 set code_g_bank='" & CDec(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "', code_k_bank='" & CDec(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "',code_m_bank='" & CDec(DataGridView1.CurrentRow.Cells(36).Value.ToString) & "',code_t_bank='" & CDec(DataGridView1.CurrentRow.Cells(37).Value.ToString) & "', code_t2_bank='" & CDec(DataGridView1.CurrentRow.Cells(38).Value.ToString) & "' where id='" & CDec(DataGridView1.CurrentRow.Cells(39).Value.ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Catch ex As Exception

                        End Try
                    End If

                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception

        End Try

        Return test
    End Function
    ''' <summary>
    ''' Validates the dependent code in cell 10 for the account whose parts are in cells 19–23, and
    ''' puts the matched group and subgroup into cells 24 and 25.
    ''' </summary>
    Private Sub test_h_v_1()
        Dim dt As New DataTable
        Dim sqlcom_v1 As New SqlCommand
        sqlcom_v1.CommandText = " select code_groh,code_zirgroh,code_v from ertabat_zirgroh_vabaste_show where code_v=@code_v and salmali=" & Val(id_salmali) & " and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        ' The dependent code goes through Val, so "07" and "7" both look up 7; the account parts
        ' are sent as trimmed text.
        sqlcom_v1.Parameters.AddWithValue("@code_v", Val(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)))
        sqlcom_v1.Parameters.AddWithValue("@code_g", Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString))
        sqlcom_v1.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString))
        sqlcom_v1.Parameters.AddWithValue("@code_m", Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString))
        sqlcom_v1.Parameters.AddWithValue("@code_t", Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString))
        sqlcom_v1.Parameters.AddWithValue("@code_t2", Trim(DataGridView1.CurrentRow.Cells(23).Value.ToString))
        dt = fill_table(sqlcom_v1)

        ' Without a linked row whose ertabat is positive, the code and its group cells are
        ' cleared, whatever the column or edit flag.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد وابسته تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(10).Value = ""
            DataGridView1.CurrentRow.Cells(24).Value = 0
            DataGridView1.CurrentRow.Cells(25).Value = 0
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Exit Sub
        End If
        ' Cells 24 and 25 are filled only while column 10 is being edited with edite_vabste set;
        ' in any other case a found code is accepted and those cells stay as they are.
        If DataGridView1.CurrentCell.ColumnIndex = 10 And edite_vabste = True Then

            If dt.Rows.Count = 1 Then
                DataGridView1.CurrentRow.Cells(24).Value = Val(dt.Rows(0).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(25).Value = Val(dt.Rows(0).Item(1).ToString)
            Else

                ' Several links match, so the user has to choose; noe is set to 3 before the
                ' dialog opens.
                Form_entakhab_hasab_vabaste11.noe = 3
                ' Read before cell 10 is cleared, because the dialog filter below still needs the
                ' typed code.
                Dim code_v As Integer = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)

                DataGridView1.CurrentRow.Cells(10).Value = ""
                DataGridView1.CurrentRow.Cells(24).Value = 0
                DataGridView1.CurrentRow.Cells(25).Value = 0
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                ' The filter limits the chooser to the same account parts and dependent code, each
                ' turned into a number by Val.
                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) & "' and code_v='" & code_v & "' ) "
                ' ShowDialog blocks until the chooser closes; this method then exits without
                ' reading the cells again.
                Form_entakhab_hasab_vabaste11.ShowDialog()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same check as test_h_v_1 for the second account: dependent code in cell 12, account parts in
    ''' cells 26–30, group and subgroup written to cells 31 and 32.
    ''' </summary>
    Private Sub test_h_v_2()
        Dim dt As New DataTable
        Dim sqlcom_v2 As New SqlCommand
        ' Only the group and subgroup are selected, since cells 31 and 32 are all that is filled.
        sqlcom_v2.CommandText = " select code_groh,code_zirgroh from ertabat_zirgroh_vabaste_show where code_v=@code_v and salmali=" & Val(id_salmali) & " and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2  and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        sqlcom_v2.Parameters.AddWithValue("@code_v", Val(Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)))
        sqlcom_v2.Parameters.AddWithValue("@code_g", Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString))
        sqlcom_v2.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString))
        sqlcom_v2.Parameters.AddWithValue("@code_m", Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString))
        sqlcom_v2.Parameters.AddWithValue("@code_t", Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString))
        sqlcom_v2.Parameters.AddWithValue("@code_t2", Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString))
        dt = fill_table(sqlcom_v2)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد وابسته تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(12).Value = ""
            DataGridView1.CurrentRow.Cells(31).Value = 0
            DataGridView1.CurrentRow.Cells(32).Value = 0
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Exit Sub
        End If
        ' Unlike test_h_v_1, this branch opens the chooser without setting its noe first.
        If DataGridView1.CurrentCell.ColumnIndex = 12 And edite_vabste = True Then

            If dt.Rows.Count = 1 Then
                DataGridView1.CurrentRow.Cells(31).Value = Val(dt.Rows(0).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(32).Value = Val(dt.Rows(0).Item(1).ToString)
            Else
                ' Saved before cell 12 is cleared so that the filter can still use it.
                Dim code_vb As Integer = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)
                DataGridView1.CurrentRow.Cells(12).Value = ""
                DataGridView1.CurrentRow.Cells(31).Value = 0
                DataGridView1.CurrentRow.Cells(32).Value = 0
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(26).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(27).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(28).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(29).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(30).Value.ToString) & "' and code_v='" & code_vb & "' ) "
                Form_entakhab_hasab_vabaste11.ShowDialog()
                Exit Sub
            End If


        End If
    End Sub




    ''' <summary>
    ''' noe_form_bank is the value written to, and filtered on, the noe_form column of
    ''' nagde_vagozari_bank.
    ''' </summary>
    Public noe, noe_form_bank As String
    ''' <summary>
    ''' Each cell click calls enter_moshkhat, then sets the selection colour used by every row.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        enter_moshkhat()
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub
End Class
