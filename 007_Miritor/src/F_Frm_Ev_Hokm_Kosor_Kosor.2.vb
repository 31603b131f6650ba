' Loads a single ruling, identified by sh_hokm and the person code in t1, into two grids:
' deductions in DataGridView1 and commitments in DataGridView2. The Load handler first reads the
' employment code and issue date, then fills both grids. If nothing is stored yet for this ruling,
' it offers once to copy the latest amounts from earlier records, inserts them, and reloads the
' grids. QueryTable and QueryValue run every query with @code_p bound. The other SQL filters are
' built as text from the set_data codes and the s and s1 fields.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level counters that the Load handler resets to -1 at its end; the loops in this file
    ''' declare their own local i and j.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' Holds the date cell (column 2) of the current row when a cell edit starts in either grid.
    ''' Both grids share this field, so it holds whichever grid began editing last.
    ''' </summary>
    Dim date_ejra_aval As String

    ''' <summary>
    ''' Rebuilds the commitments grid from two sources, sorts it by name, and puts the stored total
    ''' into t6. Every row is added with six values in this order: name, amount, date, olaviat,
    ''' code_estekhdam, code_makhfi.
    ''' </summary>
    Private Sub dg_show2()
        Try
            ' Rows.Clear throws when the grid is bound to a data source, so the failure is
            ' swallowed and new rows are added to whatever remains.
            DataGridView2.Rows.Clear()
        Catch ex As Exception
        End Try
        Dim dtsort As DataTable
        dtsort = New DataTable
        ' The year and month are cut from date_sodor by position, taking characters 1–4 and 6–7,
        ' and converted with Val. A shorter or empty date_sodor makes the missing part 0.
        dtsort = objDbfunctions.Exec_SP(4, "taahodat_motabar_Hokm_Kosor", "@sal_rooz", Val(Mid(date_sodor, 1, 4)), "@mah_rooz", Val(Mid(date_sodor, 6, 2)), "@sh_hokm", Val(sh_hokm), "@code_personel", Trim(t1.Text))
        With dtsort.DefaultView
            ' The text in s is appended as is after the last condition, so it must be empty or
            ' begin with a conjunction for the filter to parse.
            .RowFilter = " code_estekhdam='" & Me.code_estakhdam & "' and noe_taahodat='حکمی'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     " & s & ""
        End With
        If dtsort.DefaultView.Count > 0 Then
            For i As Integer = 0 To dtsort.DefaultView.Count - 1
                ' Rows from the stored procedure have no saved amount yet. They get amount 0, the
                ' form's data_ejra as date, and olaviat -1, which sets them apart from the saved
                ' rows added below. Source columns 11, 12 and 0 supply the name and the last two
                ' grid columns.
                DataGridView2.Rows.Add(Trim(dtsort.DefaultView(i).Item(11).ToString), 0, Me.data_ejra, -1, Val(dtsort.DefaultView(i).Item(12).ToString), Val(dtsort.DefaultView(i).Item(0).ToString))
            Next

        End If

        Dim dt As DataTable
        ' Saved commitments for this ruling, ordered by olaviat. As with s above, s1 must be empty
        ' or start with a conjunction.
        dt = QueryTable("select name_taahodat,mablag,date_ejra,olaviat,code_estekhdam,code_makhfi from p_Ev_taahodat_hokm_kosor where shomare='" & sh_hokm & "' and code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       " & s1 & " order by olaviat", Trim(t1.Text))

        If dt.Rows.Count > 0 Then
            For j As Integer = 0 To dt.DefaultView.Count - 1
                DataGridView2.Rows.Add(Trim(dt.Rows(j).Item(0).ToString), Val(dt.Rows(j).Item(1).ToString), Trim(dt.Rows(j).Item(2).ToString), Val(dt.Rows(j).Item(3).ToString), Val(dt.Rows(j).Item(4).ToString), Val(dt.Rows(j).Item(5).ToString))
            Next
        End If
        ' Sorting by name merges the unsaved and saved rows alphabetically, so the olaviat order
        ' from the query is not kept in the grid.
        DataGridView2.Sort(DataGridView2.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Try
            ' The isnull in the SQL yields 0 when no rows match. Any failure leaves t6 with its
            ' previous text.
            t6.Text = Convert.ToInt64(QueryValue("select isnull(sum(mablag),0) from p_Ev_taahodat_hokm_kosor  where  shomare='" & sh_hokm & "'" & s1 & " and code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", Trim(t1.Text))).ToString

        Catch ex As Exception

        End Try

        Try
            ' This throws when the grid has no current row, for example when it is empty. The
            ' exception is caught, so focus is simply not moved.
            Me.DataGridView2.CurrentCell = Me.DataGridView2.CurrentRow.Cells(1)

        Catch ex As Exception

        End Try
    End Sub

    Private Function QueryTable(ByVal sql As String, ByVal code_p As String, Optional ByVal name As String = Nothing) As DataTable
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("@code_p", code_p)
        If name IsNot Nothing Then
            cmd.Parameters.AddWithValue("@name", name)
        End If
        Dim table As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing for an empty result. Callers that call
    ''' ToString on this result throw, and their Try blocks handle that.
    ''' </summary>
    Private Function QueryValue(ByVal sql As String, ByVal code_p As String) As Object
        Dim table As DataTable = QueryTable(sql, code_p)
        If table.Rows.Count > 0 Then
            Return table.Rows(0).Item(0)
        End If
        Return Nothing
    End Function

    Private Sub Frm_Ev_Ahkam_Hogog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The subquery picks the olaviat stored on this ruling's header row, which ties the
            ' employment code to the matching ruling.
            Me.code_estakhdam = Val(QueryValue("select code_estakhdam from p_Ev_Ahkam_Moshakhasat_show where code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and olaviat in (select olaviat_hokm from p_Ev_Hokm_Kosor_moshakhasat where code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and shomare='" & sh_hokm & "' ) ", Trim(t1.Text)).ToString)
        Catch ex As Exception
            ' With no matching row, or any failure, the employment code falls back to 0. The grid
            ' filters then look for code 0.
            Me.code_estakhdam = 0
        End Try

        Try
            ' On failure date_sodor keeps its previous value, and dg_show2 parses whatever that
            ' is.
            Me.date_sodor = Trim(QueryValue("select date_sodor from p_Ev_Hokm_Kosor_moshakhasat where code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and shomare='" & sh_hokm & "' ", Trim(t1.Text)).ToString)
        Catch ex As Exception
        End Try

        ' First display, which fills DataGridView1 and DataGridView2 before the copy check reads
        ' their rows.
        dg_show1()
        set_sabt_kosor()
        dg_show2()
        ' A union of the names in both tables for this ruling. No rows means nothing has been
        ' saved for it yet, and only then does copying happen.
        dt = QueryTable("select name_kosorat  from p_Ev_kosorat_hokm_kosor where shomare='" & sh_hokm & "' and code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   union select name_taahodat from p_Ev_taahodat_hokm_kosor where shomare='" & sh_hokm & "' and code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", Trim(t1.Text))
        Dim dt1 As DataTable
        If dt.Rows.Count < 1 Then
            ' kol = -1 means the copy prompt has not been answered yet. It is set to 0 once the
            ' user agrees, so the prompt appears at most once across both loops.
            Dim kol As Integer = -1
            Dim i As Integer = 0
            If Me.DataGridView1.Rows.Count > 0 Then
                For i = 0 To Me.DataGridView1.Rows.Count - 1
                    dt1 = New DataTable
                    ' The SQL takes the amount from the row with the highest olaviat for this name
                    ' and person, across every ruling, because it has no shomare condition. For
                    ' example, with olaviat 3 and 7, the amount from row 7 is used. Only the first
                    ' returned row is read.
                    dt1 = QueryTable("select  mablag  from p_Ev_kosorat_hokm_kosor where name_kosorat=@name and code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and olaviat in ( select max(olaviat) from  p_Ev_kosorat_hokm_kosor  where  name_kosorat=@name and  code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )   ", Trim(t1.Text), Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                    If dt1.Rows.Count > 0 Then
                        If kol = -1 Then
                            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات از حکم قبلی  کپی شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                                ' Answering No skips both copy loops and goes straight to the
                                ' final refresh.
                                GoTo show_grids
                            End If
                        End If
                        kol = 0
                        Dim olaviat As Integer = max_code_kosor()

                        Dim sql2 As New SqlCommand
                        sql2.Connection = ClsFunction.setcon()
                        ' Copied rows are inserted with sabt and flag set to 0, and with the date
                        ' and codes taken from the grid row itself.
                        sql2.CommandText = "insert into p_Ev_kosorat_hokm_kosor  (code_p,shomare,name_kosorat,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@shomare,@name_kosorat,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        sql2.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                        sql2.Parameters.AddWithValue("@shomare", sh_hokm)
                        sql2.Parameters.AddWithValue("@name_kosorat", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                        sql2.Parameters.AddWithValue("@mablag", Val(dt1.Rows(0).Item(0).ToString))
                        sql2.Parameters.AddWithValue("@date_ejra", Trim(Me.DataGridView1.Rows(i).Cells(2).Value.ToString))
                        sql2.Parameters.AddWithValue("@olaviat", olaviat)
                        sql2.Parameters.AddWithValue("@sabt", 0)
                        sql2.Parameters.AddWithValue("@flag", 0)
                        sql2.Parameters.AddWithValue("@code_estekhdam", Val(Me.DataGridView1.Rows(i).Cells(4).Value.ToString))
                        sql2.Parameters.AddWithValue("@code_makhfi", Val(Me.DataGridView1.Rows(i).Cells(5).Value.ToString))
                        sql2.Parameters.AddWithValue("@code_a", set_data.code_a)
                        sql2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        sql2.Parameters.AddWithValue("@code_b", set_data.code_b)
                        sql2.Parameters.AddWithValue("@code_da", set_data.code_da)
                        sql2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        ' The grid cells are updated only after a successful insert. A failed
                        ' insert is swallowed, and that row keeps its displayed values.
                        Try
                            sql2.ExecuteNonQuery()
                            ' Column 3 gets the new olaviat and column 1 gets the copied amount,
                            ' matching the column order that dg_show2 uses.
                            Me.DataGridView1.Rows(i).Cells(3).Value = olaviat
                            Me.DataGridView1.Rows(i).Cells(1).Value = Val(dt1.Rows(0).Item(0).ToString)
                        Catch ex As Exception
                        End Try

                    End If
                Next
            End If
            If Me.DataGridView2.Rows.Count > 0 Then

                Dim dt2 As DataTable
                For i = 0 To Me.DataGridView2.Rows.Count - 1
                    dt2 = New DataTable
                    ' The same latest-amount lookup as for deductions, applied to the commitments
                    ' table.
                    dt2 = QueryTable("select  mablag  from p_Ev_taahodat_hokm_kosor where name_taahodat=@name  and    code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and olaviat in ( select max(olaviat) from  p_Ev_taahodat_hokm_kosor where  name_taahodat=@name  and  code_p=@code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )   ", Trim(t1.Text), Trim(DataGridView2.Rows(i).Cells(0).Value.ToString))

                    If dt2.Rows.Count > 0 Then
                        If kol = -1 Then
                            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات از حکم قبلی  کپی شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                                ' Answering No here stops the commitments loop. No deduction was
                                ' copied in this case, because kol was still -1.
                                Exit For
                            End If

                        End If
                        kol = 0
                        Dim olaviat As Integer = max_code_taahodat()

                        Dim sql2 As New SqlCommand
                        sql2.Connection = ClsFunction.setcon()
                        sql2.CommandText = "insert into p_Ev_taahodat_hokm_kosor(code_p,shomare,name_taahodat,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@shomare,@name_taahodat,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        sql2.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                        sql2.Parameters.AddWithValue("@shomare", sh_hokm)
                        sql2.Parameters.AddWithValue("@name_taahodat", Trim(DataGridView2.Rows(i).Cells(0).Value.ToString))
                        sql2.Parameters.AddWithValue("@mablag", Val(dt2.Rows(0).Item(0).ToString))
                        sql2.Parameters.AddWithValue("@date_ejra", Trim(Me.DataGridView2.Rows(i).Cells(2).Value.ToString))
                        sql2.Parameters.AddWithValue("@olaviat", olaviat)
                        sql2.Parameters.AddWithValue("@sabt", 0)
                        sql2.Parameters.AddWithValue("@flag", 0)
                        sql2.Parameters.AddWithValue("@code_estekhdam", Val(Me.DataGridView2.Rows(i).Cells(4).Value.ToString))
                        sql2.Parameters.AddWithValue("@code_makhfi", Val(Me.DataGridView2.Rows(i).Cells(5).Value.ToString))
                        sql2.Parameters.AddWithValue("@code_a", set_data.code_a)
                        sql2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        sql2.Parameters.AddWithValue("@code_b", set_data.code_b)
                        sql2.Parameters.AddWithValue("@code_da", set_data.code_da)
                        sql2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        Try
                            sql2.ExecuteNonQuery()
                            Me.DataGridView2.Rows(i).Cells(3).Value = olaviat
                            Me.DataGridView2.Rows(i).Cells(1).Value = Val(dt2.Rows(0).Item(0).ToString)
                        Catch ex As Exception
                        End Try

                    End If
                Next
            End If

        End If
' Both paths end here. Reloading shows inserted rows as they are stored, and set_sabt_taahodat
' runs only in this second pass.
show_grids:
        dg_show1()
        set_sabt_kosor()
        dg_show2()
        set_sabt_taahodat()

        Dim Style1 As New DataGridViewCellStyle
        Style1.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = Style1
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = Style1
        ' The local i declared inside the copy block is out of scope here, so these lines reset
        ' the form fields.
        i = -1
        j = -1
        Try
            Me.ActiveControl = Me.DataGridView1
            ' Rows(0) throws on an empty grid. The exception is caught, so the form still opens
            ' without a selected cell.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
            Me.DataGridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' Captures the row's date before it can be edited, so it is kept in date_ejra_aval.
            Me.date_ejra_aval = Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub DataGridView2_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView2.CellBeginEdit
        Try
            Me.date_ejra_aval = Trim(Me.DataGridView2.CurrentRow.Cells(2).Value.ToString)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Every click in either grid empties the system clipboard and sets the selection colour.
        Clipboard.Clear()
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Clipboard.Clear()
        DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
    End Sub

End Class
