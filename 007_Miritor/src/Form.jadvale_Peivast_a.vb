' Maintains a numbered list of bracket rows in p_jadval_peyvastmaliat. The rows are scoped by the
' number in A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3 and by code_a, code_sh, code_b, code_da and
' code_dy, and each row is identified by code_peyvast. reset reloads the grid and puts the next
' free row number into TextboxX_fensaroAll1. The TextChanged handler of that box then loads the
' row or prefills a new one from the previous row, and set_sabt enables or disables controls from
' the row's sabt flag. Saving checks the row against its neighbours at code_peyvast − 1 and + 1.
' Deleting is limited to the last row, and editing clears sabt so a saved row can be changed
' again.
Imports System.Data.SqlClient
Imports Miritor.ClsFunction
Public Class A_Frm_jadvale_Peivast

    ''' <summary>
    ''' Many methods assign their query results to this field, so its contents only mean something
    ''' right after the call that filled it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Grid row index recorded by SelectionChanged. While a row is unlocked for editing, the
    ''' selection is pinned back to this index.
    ''' </summary>
    Dim radif As Integer ' This one will save the current index
    ''' <summary>
    ''' Returns the next row number for the current scope: MAX(code_peyvast) + 1. With no rows, MAX
    ''' yields a single NULL row; ToString gives an empty string, Val turns that into 0, and the
    ''' result is 1.
    ''' </summary>
    Private Function max_code_peyvast() As Integer
        ' The same six conditions on code_makhfi and code_a through code_dy appear in every query
        ' of the form; together they select one table of rows.
        dt = objDbfunctions.FunQry("SELECT max(code_peyvast) as [max] FROM p_jadval_peyvastmaliat where  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  " & _
                                   "and code_sh='" & code_sh & "' and code_b='" & code_b & "' " & _
                                   "and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Example: if the highest stored code_peyvast is 4, the next row number is 5.
            max_code_peyvast = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_peyvast = 1
        End If
        ' Results above 999999999 become 0. When 0 is written into TextboxX_fensaroAll1, its
        ' TextChanged handler clears the box because values below 1 are rejected there.
        If max_code_peyvast > 999999999 Then
            max_code_peyvast = 0
        End If
    End Function
    ''' <summary>
    ''' Rebinds the grid to p_jadvale_peyvast_show, ordered by code_peyvast. Designer columns 0–4
    ''' and 6 are bound by index. Column 5 is not bound; it is filled with a running total of
    ''' maliat_joz. Column 6 holds code_peyvast, which dg_select reads.
    ''' </summary>
    Public Sub dg_show()
        ' If clearing the old binding throws, the method returns without reloading the grid.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT mablag_az,mablag_ta,mablag_mashmul,nerkh,maliat_joz,code_peyvast from p_jadvale_peyvast_show where  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "' " & _
                                   "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' " & _
                                   "and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                   "   order by code_peyvast ", DataType.DataTable)
        ' Keeps the designer's columns, so the grid is bound only through the DataPropertyName
        ' settings below. Changing the column order in the designer would shift these mappings.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "mablag_az"
        DataGridView1.Columns(1).DataPropertyName = "mablag_ta"
        DataGridView1.Columns(2).DataPropertyName = "mablag_mashmul"
        DataGridView1.Columns(3).DataPropertyName = "nerkh"
        DataGridView1.Columns(4).DataPropertyName = "maliat_joz"
        DataGridView1.Columns(6).DataPropertyName = "code_peyvast"
        Try
            ' Reads maliat_joz again in the same order, so row i of this result lines up with grid
            ' row i. Example: values 100, 250 and 0 show running totals of 100, 350 and 350 in
            ' column 5.
            dt = objDbfunctions.FunQry(" select maliat_joz from p_jadvale_peyvast_show  where  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "' " & _
                                       "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' " & _
                                         "and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                         "   order by code_peyvast ", DataType.DataTable)

            If DataGridView1.Rows.Count > 0 Then
                ' Assigning Nothing to a Decimal gives 0, so the running sum starts at zero.
                Dim total As Decimal = Nothing

                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    total = Val(dt.Rows(i)(0).ToString) + total
                    DataGridView1.Rows(i).Cells(5).Value = total
                Next
            End If

        Catch ex As Exception
        End Try

        ' After binding, the grid marks its first row as selected. Clearing that selection means
        ' delete and edit, which require CurrentRow.Selected, only act once the user picks a row
        ' through dg_select.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the row number first makes the later assignment a real text change. TextChanged
    ''' therefore fires and reloads the fields and button states, even when the next row number
    ''' equals the old one.
    ''' </summary>
    Private Sub reset()
        TextboxX_fensaroAll1.Clear()
        dg_show()
        ' The number goes through TextChanged, which finds no row, prefills the lower amount and
        ' rate from the previous row, and calls set_sabt for the new-row state.
        TextboxX_fensaroAll1.Text = max_code_peyvast()
        TextBox3.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Validates the row, asks for confirmation, inserts or updates it, moves the next row's lower
    ''' amount up to match, and resets the form. Each failed check shows a message and returns
    ''' before anything is written.
    ''' </summary>
    Private Sub sabt()
        ' set_sabt disables Save for locked rows. The F4 path calls sabt directly, so this check
        ' is what stops saving in that state.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        '------------
        Dim dt3 As New DataTable
        ' Blocks saving when p_Ev_Etelaate_Mahane has a row for this scope with sabt = '1' at or
        ' after the year and month taken from TextBoxX27 and TextboxX_fensaroAll27. Characters 1–4
        ' are read as sal_jari and characters 6–7 as mah_jari. Example: if both give 10 and 3, a
        ' row with sal_jari 10 and mah_jari 4, or any row with sal_jari 11, blocks the save.
        dt3 = objDbfunctions.FunQry("select sal_jari,mah_jari from p_Ev_Etelaate_Mahane where sabt='1' and ((sal_jari='" & Val(Mid(A_Frm_Etelaate_Maliat.TextBoxX27.Text, 1, 4)) & "' and mah_jari>='" & Val(Mid(A_Frm_Etelaate_Maliat.TextBoxX27.Text, 6, 2)) & "')or sal_jari>'" & Val(Mid(A_Frm_Etelaate_Maliat.TextBoxX27.Text, 1, 4)) & "')  and ((sal_jari='" & Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 1, 4)) & "' and mah_jari>='" & Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 6, 2)) & "')or sal_jari>'" & Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 1, 4)) & "')  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        If dt3.Rows.Count > 0 Then
            ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        '---------
        If Trim(TextBox3.Text) = "" Then
            ShowMessage(1, "لطفا مبلغ تا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        If Trim(TextBox4.Text) = "" Then
            ShowMessage(1, "لطفا نرخ را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            Exit Sub
        End If
        ' Amounts are compared and saved from the Tag of TextBox2 and TextBox3, while the
        ' emptiness checks above use Text. The upper amount (TextBox3) must be above the lower
        ' amount (TextBox2).
        If Val(TextBox3.Tag) < Val(TextBox2.Tag) Then
            ShowMessage(1, "مبلغ تا) از (مبلغ از) کوچکتر می باشد)", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        ' Equal amounts are rejected too, so every row spans a non-empty range. Example: 1000 to
        ' 1000 fails.
        If Val(TextBox3.Tag) = Val(TextBox2.Tag) Then
            ShowMessage(1, "مبلغ تا) و (مبلغ از) نمی توانند باهم برابر باشند)", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        ' A row whose lower amount is above 1 must have a non-zero rate. A row starting at 1 or
        ' lower must have rate 0. The first row gets a lower amount of 1 prefilled by TextChanged,
        ' so it always carries rate 0.
        If Val(TextBox2.Tag) > 1 Then
            If Val(TextBox4.Text) = 0 Then
                ShowMessage(1, "لطفا  نرخ مالیات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus()
                Exit Sub
            End If
        Else
            If Val(TextBox4.Text) <> 0 Then
                ShowMessage(1, "لطفا  نرخ مالیات را عدد صفر وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus()
                Exit Sub
            End If
        End If
        Dim dt1 As New DataTable
        ' The next row's upper amount must stay above this row's upper amount. A next row with an
        ' upper amount of 0 or less is ignored. Example: next upper 8000 and this upper 9000 is
        ' rejected.
        dt1 = objDbfunctions.FunQry(" select mablag_ta from p_jadval_peyvastmaliat where (code_peyvast)='" & Val(TextboxX_fensaroAll1.Text) + 1 & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            If Val(dt1.Rows(0)(0).ToString) <= Val(TextBox3.Tag) And Val(dt1.Rows(0)(0).ToString) > 0 Then
                ShowMessage(1, "مبلغ تا) نمی تواند از (مبلغ تا) سطر بعدی بزرگتر باشد)", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        Try
            ' Rates must not fall from row to row. Example: a previous rate of 10 with this rate
            ' of 7 is rejected. A failed lookup is swallowed and the save continues.
            dt1 = objDbfunctions.FunQry(" select nerkh from p_jadval_peyvastmaliat where code_peyvast = '" & Val(TextboxX_fensaroAll1.Text) - 1 & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                If Val(dt1.Rows(0)(0).ToString) > Val(TextBox4.Text) Then
                    ShowMessage(1, "نرخ فوق کمتر از آخرین نرخ ثبت شده می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox4.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            ' The same rule checked forward: this rate may not exceed the next row's rate.
            dt1 = objDbfunctions.FunQry(" select nerkh from p_jadval_peyvastmaliat where code_peyvast = '" & Val(TextboxX_fensaroAll1.Text) + 1 & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                If Val(dt1.Rows(0)(0).ToString) < Val(TextBox4.Text) Then
                    ShowMessage(1, "نرخ فوق بیشتر از نرخ سطر بعدی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox4.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim dt2 As New DataTable
        ' Whether this code_peyvast already exists in the scope decides between the insert and the
        ' update below.
        dt2 = objDbfunctions.FunQry("SELECT code_peyvast FROM p_jadval_peyvastmaliat where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        Dim cmd As New SqlCommand
        cmd.Connection = setcon()
        If dt2.Rows.Count < 1 Then

            cmd.CommandText = "insert into p_jadval_peyvastmaliat (code_peyvast,code_makhfi,mablag_az,mablag_ta,nerkh,sabt " & _
                             ",  code_a, code_sh, code_b, code_da, code_dy)values" & _
                             "(@code_peyvast,@code_makhfi,@mablag_az,@mablag_ta,@nerkh,@sabt " & _
                             ",  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            cmd.Parameters.AddWithValue("@code_makhfi", Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text))
            cmd.Parameters.AddWithValue("@code_peyvast", Val(TextboxX_fensaroAll1.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)

        Else
            ' The update changes only the amounts, the rate and sabt. The six key values are used
            ' to find the row.
            cmd.CommandText = " update p_jadval_peyvastmaliat set sabt=@sabt,mablag_az=@mablag_az,mablag_ta=@mablag_ta,nerkh=@nerkh where code_peyvast =@code_peyvast and code_makhfi = @code_makhfi   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            cmd.Parameters.AddWithValue("@code_peyvast", Val(TextboxX_fensaroAll1.Text))
            cmd.Parameters.AddWithValue("@code_makhfi", Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
        End If
        ' Shared by both branches. SqlClient matches parameters by name, so the order of these
        ' AddWithValue calls does not matter.
        cmd.Parameters.AddWithValue("@mablag_az", Val(TextBox2.Tag))
        cmd.Parameters.AddWithValue("@mablag_ta", Val(TextBox3.Tag))


        ' A lower amount of exactly 1 always stores rate 0. Otherwise the rate is rounded to two
        ' decimals, for example 12.3456 becomes 12.35.
        If Val(TextBox2.Tag) = 1 Then
            cmd.Parameters.AddWithValue("@nerkh", 0)
        Else

            cmd.Parameters.AddWithValue("@nerkh", Math.Round(Val(TextBox4.Text), 2))
        End If
        ' sabt = 1 marks the row as saved. set_sabt then locks its inputs until edit clears the
        ' flag.
        cmd.Parameters.AddWithValue("@sabt", 1)

        Try
            cmd.ExecuteNonQuery()
            ' Keeps bands contiguous: the next band's lower amount becomes this band's upper
            ' amount. Example: band 2's upper is saved as 5,000, so band 3's lower becomes 5,000.
            ' This runs only if the save succeeded. A failed save is shown to the user and the
            ' screen is not reset.
            objDbfunctions.FunQry("update p_jadval_peyvastmaliat set mablag_az='" & Val(TextBox3.Tag) & "'   where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) + 1 & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' reset reloads the grid and advances to the next row number. The last grid row is then
        ' made current, so the newest row is scrolled into view, but it is left unselected.
        reset()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes only the row with the highest code_peyvast in the scope. This keeps the numbering
    ''' gap-free, so max + 1 and the ±1 neighbour lookups stay valid. The row acted on is the number
    ''' in TextboxX_fensaroAll1, which dg_select fills from the clicked grid row.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        Try
            ' Both checks require a row picked through dg_select, which sets the current row's
            ' Selected flag.
            If DataGridView1.CurrentCell Is Nothing Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Try
            If DataGridView1.CurrentRow.Selected = False Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Try

            ' Returns a row only if the number in the box equals the scope's MAX(code_peyvast).
            ' Example: with rows 1–5, deleting 3 is refused and 5 is allowed.
            dt = objDbfunctions.FunQry("SELECT code_peyvast FROM p_jadval_peyvastmaliat where code_peyvast in (select max(code_peyvast) from p_jadval_peyvastmaliat where  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) and code_peyvast='" & Val(TextboxX_fensaroAll1.Text) & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ShowMessage(1, "ردیف فوق قابل حذف نمی باشد ابتدا باید سطر آخر حذف شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        ' Refuses numbers with no stored row, such as the prefilled next number of an unsaved new
        ' row.
        dt = objDbfunctions.FunQry("SELECT code_peyvast FROM p_jadval_peyvastmaliat where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Any exception from the delete is reported with the same fixed message, and the form
            ' is not reset.
            objDbfunctions.FunQry("delete from p_jadval_peyvastmaliat where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            reset()
        Catch ex As Exception
            ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Handles both Delete and F5 through a three-way dialog that defaults to Retry. Abort deletes
    ''' every row in the scope after a second Yes/No question. Retry runs the single-row delete.
    ''' Ignore does nothing.
    ''' </summary>
    Private Sub delete_koli()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        Select Case ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Case Windows.Forms.DialogResult.Abort
                If ShowMessage(1, "آیا می خواهید تمامی اطلاعات جدول پیوست حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                Try
                    objDbfunctions.FunQry("delete from p_jadval_peyvastmaliat where   code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    reset()
                Catch ex As Exception
                    ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            Case Windows.Forms.DialogResult.Retry
                delete()
                Exit Sub
            Case Windows.Forms.DialogResult.Ignore
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Unlocks a saved row for change. It writes sabt = '0' to the database and calls set_sabt,
    ''' which re-enables Save, Delete and the amount and rate boxes and disables the row number box.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        Try
            If DataGridView1.CurrentCell Is Nothing Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Try
            If DataGridView1.CurrentRow.Selected = False Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Dim dt0 As New DataTable
        ' Confirms the row still exists before unlocking it. If the row is gone, the form resets
        ' to the next new row.
        dt0 = objDbfunctions.FunQry("SELECT code_peyvast FROM p_jadval_peyvastmaliat where  code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        If dt0.Rows.Count < 1 Then
            ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If
        ' A True result from MyRecord.in_Etelate_mahane stops the edit. The check is repeated
        ' after the confirmation dialog, so a change made while the dialog was open still stops
        ' it.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 1, 4)), Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 6, 2)), True, "") = True Then Exit Sub
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If MyRecord.in_Etelate_mahane(0, Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 1, 4)), Val(Mid(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll27.Text, 6, 2)), True, "") = True Then Exit Sub

        ' Because the cleared flag is stored, set_sabt reads back the unlocked state. Other
        ' handlers treat a disabled row number box as meaning a row is being edited.
        objDbfunctions.FunQry("update p_jadval_peyvastmaliat set sabt='0' where   code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        set_sabt()
        TextBox3.Focus()

    End Sub
    ''' <summary>
    ''' Maps the stored state of the current row number to control states. Saved: browse only, with
    ''' edit and new allowed. Unlocked: inputs, save and delete on; number box, edit and new off. No
    ''' row: new entry, with save and inputs on. FormClosing, dg_select and SelectionChanged rely on
    ''' the number box being disabled only in the unlocked state.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_jadval_peyvastmaliat where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and  code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The sabt value is compared late-bound with True. A value of 1 counts as saved, and
            ' anything else goes to the unlocked branch.
            If dt.Rows(0)(0) = True Then
                TextboxX_fensaroAll1.Enabled = True
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
            Else
                TextboxX_fensaroAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBox3.Enabled = True
                TextBox4.Enabled = True
            End If
        Else
            TextboxX_fensaroAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox3.Enabled = True
            TextBox4.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' When the row number changes, loads that row's lower amount, upper amount and rate. When no
    ''' row has that number, the new row is prefilled: the lower amount from the previous row's
    ''' upper amount, the rate from the previous rate, and the upper amount cleared for input. This
    ''' writes Text only; the Tags that sabt reads are not set here.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        dt = objDbfunctions.FunQry("SELECT mablag_az,mablag_ta,nerkh from p_jadval_peyvastmaliat where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Val(dt.Rows(0)(0).ToString)
            TextBox3.Text = Val(dt.Rows(0)(1).ToString)
            TextBox4.Text = Val(dt.Rows(0)(2).ToString)

        Else
            Try
                ' Example: if row 4 has an upper amount of 5000, typing 5 for a new row prefills
                ' 5000 as the lower amount.
                TextBox2.Text = Val(objDbfunctions.FunQry(" select mablag_ta from p_jadval_peyvastmaliat  where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) - 1 & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.Int16).ToString)
            Catch ex As Exception
                ' When the previous-row lookup throws, an empty grid means this is the first row,
                ' so the lower amount starts at 1. Otherwise the lower amount is left blank.
                If DataGridView1.Rows.Count > 0 Then
                    TextBox2.Text = ""
                Else
                    TextBox2.Text = 1
                End If
            End Try

            Try
                TextBox4.Text = Val(objDbfunctions.FunQry(" select nerkh from p_jadval_peyvastmaliat  where code_peyvast ='" & Val(TextboxX_fensaroAll1.Text) - 1 & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.Int16).ToString)
            Catch ex As Exception
                TextBox4.Text = ""
            End Try
            TextBox3.Clear()
        End If
        ' Runs after the fields are filled, so the buttons match the row that was just loaded.
        set_sabt()
        ' Non-numeric text, or the 0 from max_code_peyvast's cap, is cleared. Clearing raises this
        ' handler again with an empty box.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then
            TextboxX_fensaroAll1.Clear()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Keeps the caret at the end of the text, turns a lone "." into "0.", and clears any value
    ''' above 99.99. Example: typing 100 empties the box.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "." Then
            TextBox4.Text = "0."
            TextBox4.SelectionStart = Len(TextBox4.Text)
        End If
        If Val(TextBox4.Text) > 99.99 Then
            TextBox4.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Only digits, ".", "," and Backspace are accepted; any other key character is replaced before
    ''' it reaches the box.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Const BACKSPACE As Char = ChrW(Keys.Back)
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = BACKSPACE And Not e.KeyChar = "," Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Both buttons only close the form; the checks in FormClosing can still cancel the close.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Does nothing while a row is unlocked. Otherwise it reads code_peyvast from grid column 6 and
    ''' checks that the row still exists. It then writes the number into TextboxX_fensaroAll1, which
    ''' loads the row through TextChanged, and marks the grid row Selected, as edit and delete
    ''' require.
    ''' </summary>
    Private Sub dg_select()
        If TextboxX_fensaroAll1.Enabled = False Then Exit Sub
        Try
            dt = objDbfunctions.FunQry("select code_peyvast from p_jadval_peyvastmaliat where code_peyvast = '" & Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset()
                Exit Sub
            End If
            TextboxX_fensaroAll1.Text = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Both mouse clicks and keyboard navigation in the grid load the row they land on.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        dg_select()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_koli()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    ''' <summary>
    ''' F10 is marked handled. F2 starts a new row only when New is enabled. F4, F5 and F8 call
    ''' save, the delete dialog and edit, and each of those checks its own button's Enabled state.
    ''' </summary>
    Private Sub Form_jadvale_Peivast_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()

        End If
        If e.KeyCode = Keys.F4 Then
            sabt()

        End If
        If e.KeyCode = Keys.F5 Then
            delete_koli()

        End If
        If e.KeyCode = Keys.F8 Then
            edit()

        End If
    End Sub
    ''' <summary>
    ''' Runs on Load, so the grid and the first new row are ready before the form appears. Focus and
    ''' selection are set later in the Shown handler.
    ''' </summary>
    Private Sub Form_jadvale_Peivast_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
        Dim Style As New DataGridViewCellStyle
        Style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = Style

    End Sub
    ''' <summary>
    ''' Enter or Down moves to the rate box only when an upper amount has been typed.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox3.Text) <> "" Then
                TextBox4.Focus()
            Else
                ShowMessage(1, "لطفا مبلغ را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up returns to the upper amount box. Enter or Down with a rate entered moves focus to Save on
    ''' BindingNavigator1, so a further key press can save.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox4.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()

            Else
                ShowMessage(1, "لطفا نرخ را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus()
            End If
        End If
    End Sub
    Private Sub Frm_jadvale_Peivast_a_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TextBox3.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Refuses to close while a row is unlocked. If the scope then has no rows at all, the user is
    ''' asked to confirm. Yes deletes the matching p_jadvale_maliati rows and calls
    ''' A_Frm_Etelaate_Maliat.reset_jadvale_maliati; No, or a failed delete, cancels the close.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextboxX_fensaroAll1.Enabled = False Then
            ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        ' count(*) always returns one row, so the check below hinges on its value being 0.
        dt = objDbfunctions.FunQry("select count(*) from p_jadval_peyvastmaliat where   code_makhfi = '" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If Val(dt.Rows(0)(0).ToString) < 1 Then
                If ShowMessage(1, "اطلاعات جدول پیوست تکمیل نشده است.درصورت خروج جدول مربوطه نیز حذف خواهد شد", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
                Try
                    objDbfunctions.FunQry("delete from p_jadvale_maliati where code_makhfi='" & Val(A_Frm_Etelaate_Maliat.TextboxX_fensaroAll3.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    A_Frm_Etelaate_Maliat.reset_jadvale_maliati()
                Catch ex As Exception
                    ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End Try

            End If
        End If
        TextBox3.Focus()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub
    ''' <summary>
    ''' While a row is unlocked (number box and Edit both disabled), any move in the grid is forced
    ''' back to the remembered row. Example: editing the row at index 2 and clicking index 4 snaps
    ''' back to 2. In every other state the new row index is recorded.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        If TextboxX_fensaroAll1.Enabled = False And editToolStripButton.Enabled = False Then
            DataGridView1.CurrentCell = DataGridView1.Rows(radif).Cells(0)
            DataGridView1.Rows(radif).Selected = True
            Exit Sub
        End If
        radif = DataGridView1.CurrentCell.RowIndex  ' save index of current cell
    End Sub
End Class
