' Maintains, for the deduction named in TextBoxX5, one row per employment type in
' p_kosorat_estekhdam_hesab, and shows those rows in DataGridView3 with their account codes and
' names. dg_show_estekhdam is the central routine. It first adds rows for employment types that
' have none, can reset their codes, then reloads the grid and marks rows that already have a
' characteristic record. The filter text box stores a name filter in the shared field s2, which
' dg_show_estekhdam appends to its grid query. On closing, the form can delete characteristic rows
' that lack an issue year or month, and it refuses to close while the active tab holds unsaved
' input. Every query is limited to the current scope held in set_data.code_a, code_sh, code_b,
' code_da and code_dy.
Imports System.Data.SqlClient
Imports Fensaro

Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

#Region "دیتاگرید کسورات "
    Private Sub dg_show_estekhdam()
        Dim d As New DataTable
        ' Finds every employment code in scope that has no row yet for this deduction name. Quotes
        ' in the name are doubled so the literal stays intact. The query runs even when the name
        ' is empty.
        d = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam not in (select code_estekhdam from p_kosorat_estekhdam_hesab where name_kosorat=N'" & Replace(Trim(TextBoxX5.Text), "'", "''") & "'" _
                            & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " _
                             & "  )   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        ' Rows are seeded only when a deduction name exists. Each missing employment code gets one
        ' insert carrying the form's current code_t … code_m3 values, so repeated calls add
        ' nothing once every type has a row.
        If d.Rows.Count > 0 AndAlso Trim(TextBoxX5.Text) <> "" Then
            For Each r As Object In d.Rows
                Dim comm As New SqlCommand
                comm.Connection = ClsFunction.setcon()
                comm.CommandText = "insert into p_kosorat_estekhdam_hesab (name_kosorat,code_estekhdam,code_t,code_m,code_k,code_g,code_t2    ,  code_a, code_sh, code_b, code_da, code_dy,code_v1,code_v2,code_m1,code_m2,code_m3) values(@name_kosorat,@code_estekhdam,@code_t,@code_m,@code_k,@code_g,@code_t2 ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code_v1,@code_v2,@code_m1,@code_m2,@code_m3)"
                comm.Parameters.AddWithValue("@name_kosorat", Trim(TextBoxX5.Text))
                ' Val turns the code text into a number; text that is not numeric becomes 0.
                comm.Parameters.AddWithValue("@code_estekhdam", Val(r.Item(0).ToString))

                comm.Parameters.AddWithValue("@code_t", code_t)
                comm.Parameters.AddWithValue("@code_m", code_m)
                comm.Parameters.AddWithValue("@code_k", code_k)
                comm.Parameters.AddWithValue("@code_g", code_g)
                comm.Parameters.AddWithValue("@code_t2", code_t2)
                comm.Parameters.AddWithValue("@code_a", set_data.code_a)
                comm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                comm.Parameters.AddWithValue("@code_b", set_data.code_b)
                comm.Parameters.AddWithValue("@code_da", set_data.code_da)
                comm.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                comm.Parameters.AddWithValue("@code_v1", code_v1)
                comm.Parameters.AddWithValue("@code_v2", code_v2)
                comm.Parameters.AddWithValue("@code_m1", code_m1)
                comm.Parameters.AddWithValue("@code_m2", code_m2)
                comm.Parameters.AddWithValue("@code_m3", code_m3)
                ' A failed insert only shows its message, and the loop goes on with the next
                ' employment code.
                Try
                    comm.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            Next
        End If

        ' When TextBoxX9 has text, every row of this deduction in scope gets its account codes and
        ' code_v1/code_v2 set to '0'; code_m1..code_m3 are left unchanged.
        If Not Trim(TextBoxX9.Text) = "" Then
            d = objDbfunctions.FunQry("update  p_kosorat_estekhdam_hesab set  code_v1='0',code_v2='0',code_g='0',code_k='0',code_m='0',code_t='0',code_t2='0'  where  name_kosorat=N'" & Replace(Trim(TextBoxX5.Text), "'", "''") & "'" _
                            & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
#Region "نمایش گرید کسورات خدمات"
        Try
            ' The old binding is dropped before reloading; if that throws, the method ends and the
            ' grid stays as it was.
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' With no deduction name the grid stays unbound.
        If Trim(TextBoxX5.Text) = "" Then Exit Sub
        ' code_h, name_h and name_k are empty placeholders filled per row below. noe_estekhdam
        ' comes from p_estekhdam matched on code, code_dy and code_da. s2 adds the filter typed in
        ' TextBoxX4.
        d = objDbfunctions.FunQry("SELECT code_estekhdam,(select noe_estekhdam from p_estekhdam where a.code_estekhdam=code_estekhdam and a.code_dy=code_dy and a.code_da=code_da) as noe_estekhdam,'' as code_h,'' as name_h,'' as name_k,code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2,  code_m1,   code_m2, code_m3 from  p_kosorat_estekhdam_hesab as a    where (name_kosorat=N'" & Replace(Trim(TextBoxX5.Text), "'", "''") & "')       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & s2 & " order by code_estekhdam  ", ClsFunction.DataType.DataTable)
        If d.Rows.Count > 0 Then
            For r1 As Integer = 0 To d.Rows.Count - 1
                Dim mhasab, mstrhasab, name_k As String
                mhasab = "" : mstrhasab = "" : name_k = ""
                Try
                    ' The account code and its name come from code_hasab for the row's five
                    ' account parts in the current fiscal year (id_salmali); the general-ledger
                    ' name comes from kol_hasab using only code_g and code_k.
                    mhasab = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(d.Rows(r1)("code_g").ToString) & "' and code_k='" & Val(d.Rows(r1)("code_k").ToString) & "' and code_m='" & Val(d.Rows(r1)("code_m").ToString) & "' and code_t='" & Val(d.Rows(r1)("code_t").ToString) & "' and code_t2='" & Val(d.Rows(r1)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    mstrhasab = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(d.Rows(r1)("code_g").ToString) & "' and code_k='" & Val(d.Rows(r1)("code_k").ToString) & "' and code_m='" & Val(d.Rows(r1)("code_m").ToString) & "' and code_t='" & Val(d.Rows(r1)("code_t").ToString) & "' and code_t2='" & Val(d.Rows(r1)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    name_k = objDbfunctions.FunQry("select name_k  from kol_hasab  where  code_g='" & Val(d.Rows(r1)("code_g").ToString) & "' and code_k='" & Val(d.Rows(r1)("code_k").ToString) & "'  and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim
                    ' A positive code_v1 means a linked account. Its code is concatenated straight
                    ' onto the main code, and its name is added after " - ". For example, main
                    ' code "12" with linked code "3" becomes "123".
                    If Val(d.Rows(r1)("code_v1").ToString) > 0 Then
                        mhasab = mhasab + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(d.Rows(r1)("code_v1").ToString) & "' and code_m='" & Val(d.Rows(r1)("code_v2").ToString) & "' and code_m1='" & Val(d.Rows(r1)("code_m1").ToString) & "' and code_m2='" & Val(d.Rows(r1)("code_m2").ToString) & "' and code_m3='" & Val(d.Rows(r1)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String)
                        mstrhasab = mstrhasab & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(d.Rows(r1)("code_v1").ToString) & "' and code_m='" & Val(d.Rows(r1)("code_v2").ToString) & "' and code_m1='" & Val(d.Rows(r1)("code_m1").ToString) & "' and code_m2='" & Val(d.Rows(r1)("code_m2").ToString) & "' and code_m3='" & Val(d.Rows(r1)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String)
                    End If
                Catch ex As Exception
                End Try
                ' Lookup failures are swallowed, so whatever values were gathered before the
                ' failure (possibly empty strings) are still written to the row.
                d.Rows(r1)("code_h") = mhasab
                d.Rows(r1)("name_h") = mstrhasab
                d.Rows(r1)("name_k") = name_k
            Next
        End If
        ' Columns come from the designer and are bound by index. Columns 4 and 5 are not bound
        ' here; they are set per row further down.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = d

        DataGridView3.Columns(0).DataPropertyName = "code_estekhdam"
        DataGridView3.Columns(1).DataPropertyName = "noe_estekhdam"
        DataGridView3.Columns(2).DataPropertyName = "code_h"
        DataGridView3.Columns(3).DataPropertyName = "name_h"
        DataGridView3.Columns(6).DataPropertyName = "name_k"
        Try
            ' This fails when the grid has no current row; in that case TextboxX_chekadAll2 is not
            ' cleared either.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try

        If DataGridView3.Rows.Count > 0 Then
            For m As Integer = 0 To DataGridView3.Rows.Count - 1
                ' Reassigning d here does not change the grid, which keeps the DataTable it was
                ' bound to. Column 0 supplies the employment code for the lookup in
                ' p_av_kosorat_khososiat.
                d = objDbfunctions.FunQry("SELECT sale_sodor from p_av_kosorat_khososiat where name_kosorat=N'" & Replace(Trim(TextBoxX5.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.Rows(m).Cells(0).Value.ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                ' Column 4 is only ever set to True, so unmatched rows keep their previous value.
                ' Column 5 is cleared for every row.
                If d.Rows.Count > 0 Then DataGridView3.Rows(m).Cells(4).Value = True
                DataGridView3.Rows(m).Cells(5).Value = False
            Next
        End If
#End Region
    End Sub
    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' Enter in the filter box moves focus into the grid and selects its first row. The Try
        ' blocks absorb the exception raised when the grid is empty.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub reset_estekhdam()
        ' Clearing the filter raises TextChanged when it held text. That resets s2 and reloads the
        ' grid with the old TextBoxX5 value, before the line below loads it again for the name in
        ' TextBox2.
        TextBoxX4.Clear()
        TextBoxX5.Text = Trim(TextBox2.Text)
        dg_show_estekhdam()

        ' This leaves the grid in browse mode: editing is available, saving and deleting are off,
        ' and the new and delete buttons are hidden.
        SaveToolStripButton.Enabled = False
        editToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = False
        NewToolStripButton.Visible = False
        deleteToolStripButton.Visible = False
        Try
            DataGridView3.Rows(0).Selected = True
            Me.ActiveControl = DataGridView3
            ' The first row's employment type is copied into TextboxX_chekadAll2; an empty grid
            ' makes this throw, and the error is ignored.
            TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        ' s2 lives at form level, so the filter stays in effect for every later grid reload until
        ' the box is emptied.
        If Not Trim(TextBoxX4.Text) = "" Then
            s2 = " and  " + ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s2 = ""
        End If

        ' Each keystroke reloads the grid. This also reruns the seeding step and, when TextBoxX9
        ' has text, the code reset.
        dg_show_estekhdam()

    End Sub

    Private Sub Form_Av_Marefi_kosorat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim dtkhos As New DataTable
        ' Collects characteristic rows in scope whose issue year or issue month is '0'.
        dtkhos = objDbfunctions.FunQry("select name_kosorat ,code_estekhdam from p_av_kosorat_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtkhos.Rows.Count > 0 Then
            Dim s22 As String = ""
            Dim index As Integer = 0
            ' Builds one message listing each such row as name and employment code, joined by " _
            ' ". For example, rows (A,1) and (B,2) give "A ، … 1 _ B ، … 2".
            For index = 0 To dtkhos.Rows.Count - 1
                If s22 = "" Then
                    s22 = dtkhos.Rows(index)(0).ToString.Trim & " ، نوع استخدام " & dtkhos.Rows(index)(1).ToString.Trim

                Else
                    s22 = s22 & " _ " & dtkhos.Rows(index)(0).ToString.Trim & " ، نوع استخدام " & dtkhos.Rows(index)(1).ToString.Trim
                End If
            Next
            If s22 <> "" Then
                ' Answering No cancels the close and keeps the rows; any other answer goes on to
                ' delete them.
                If Pmsgbox.ShowMessage(1, "برای  کسورات _ " & s22 & " خصوصیات ثبت نشده است آیا می خواهید خذف شوند ؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then e.Cancel = True : Exit Sub
            End If
            ' Dependent calculation rows are deleted first, while the incomplete characteristic
            ' rows still exist. Rows are matched on the composite text
            ' name/code_khososiat/code_estekhdam against name/code_makhfi/code_estekhdam.
            objDbfunctions.FunQry("delete from p_avkosorat_mohasebat where (name_kosorat+'/'+ cast(code_khososiat as nvarchar(50))+ '/'+ cast(code_estekhdam as nvarchar(50))) in(select  (name_kosorat+'/'+ cast(code_makhfi as nvarchar(50))+ '/'+ cast(code_estekhdam as nvarchar(50)))  from p_av_kosorat_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  p_avkosorat_mohasebat.name_kosorat=name_kosorat and p_avkosorat_mohasebat.code_estekhdam=code_estekhdam) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete from p_av_kosorat_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        End If
        ' With no deduction loaded (empty Tag), closing is allowed without further checks.
        If Trim(TextBox2.Tag) = "" Then Exit Sub
        Dim s As String = ""
        s = TabControl2.SelectedTab.Name
        ' Each tab has its own unsaved-state test. The first two tabs block closing while Save is
        ' enabled; the third blocks it while TextboxX_chekadAll1 is disabled.
        If s = "TabItem1" Then
            If SaveToolStripButton.Enabled = True And Not Trim(TextBox2.Tag) = "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
            ' On the first tab, closing ends here quietly when the loaded deduction has no row in
            ' p_av_moarefi_kosorat.
            dt = objDbfunctions.FunQry("select name_kosorat from p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'" _
                         & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then Exit Sub

        ElseIf s = "TabItem2" Then
            If SaveToolStripButton.Enabled = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If

        ElseIf s = "TabItem3" Then
            If TextboxX_chekadAll1.Enabled = False Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' On the other tabs, the deduction's flag is reset to '0', but only where its sabt is '1'.
        If Not TabControl2.SelectedTab.Name = "TabItem1" Then
            objDbfunctions.FunQry("update p_av_moarefi_kosorat set flag='0' where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'" _
                     & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sabt = '1'", ClsFunction.DataType.DataTable)
        End If


    End Sub
#End Region
End Class
