' Fills a Janus grid with rows from daryaft_show_kol for the current set_data scope and fiscal
' year (salmali), picking the query from t4 and from a flag row in samat. When t4 is zero, rows
' with IdNe='0' are offered unticked and rows whose IdNe equals TextBoxX1 are shown ticked, with
' the En column editable as a checkbox. Otherwise only those ticked rows are shown, read-only. The
' result is kept in dt_show, bound to the grid column by column, and then sort keys and filters
' are cleared. Rows ticked at load time are counted into t2 and their mablag_chek summed into t1,
' while Option Compare Text makes VB string comparisons in the file case-insensitive.
Option Compare Text

Partial Public Class Form_Kh_AsnadNekol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the table from the last ButtonX1 click and stays the grid's DataSource after the
    ''' handler returns; each click replaces it with a new table.
    ''' </summary>
    Dim dt_show As DataTable
    ''' <summary>
    ''' t2 receives the count of ticked rows and t1 the formatted sum of their mablag_chek, both
    ''' written at the end of ButtonX1_Click.
    ''' </summary>
    Friend WithEvents t2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t1 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Read through Val as the IdNe whose rows come back ticked; empty or non-numeric text gives 0,
    ''' and because the query also requires IdNe&gt;0, no ticked rows are returned then.
    ''' </summary>
    Friend WithEvents TextBoxX1 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Upper bound on datetavafogi, used only when t4 is zero and samat has no flagged row.
    ''' </summary>
    Friend WithEvents TextBoxX2 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Val(t4.Text) of zero selects the editable mode; any other number shows only the rows already
    ''' carrying the TextBoxX1 IdNe.
    ''' </summary>
    Friend WithEvents t4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX
    ''' <summary>
    ''' tt1 and tt2 give the inclusive date range, used only when t4 is zero and samat has a flagged
    ''' row.
    ''' </summary>
    Friend WithEvents tt2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tt1 As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' Builds the SQL for the chosen mode, loads it into dt_show, renumbers rows, totals the ticked
    ''' ones, then binds and resets the grid.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim d_a As New DataTable
        Dim Qry As String = ""
        d_a = New DataTable
        ' Only the row count of this result is used: one or more rows with ChekBNekolShodeh=1 for
        ' the current scope switches the unticked part to the date-range query.
        d_a = objDbfunctions.FunQry(" select ChekBNekolShodeh from samat where ChekBNekolShodeh =1  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        If Val(t4.Text) = 0 Then
            If d_a.Rows.Count > 0 Then
                ' Flagged case: offers rows with vaziat='bargashti', IdDa=0 and date between tt1
                ' and tt2, and drops any Id that daryaft2 already lists with a non-zero IdNe. Bank
                ' is the first matching code plus name from nagde_vagozari_daryafty_show. Doubling
                ' single quotes keeps the typed dates inside their SQL literals.
                Qry = " SELECT cast(0 as bit) as En, r, (select top(1) ltrim(rtrim(code_hb)) + ltrim(rtrim(name_hb))    FROM           nagde_vagozari_daryafty_show where ((daryaft_show.salmali=salmali) or (daryaft_show.code_d=0 and name_hb is not null)) and    daryaft_show.Id=Id  and  code_dy='0'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r,  code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a,  code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,  code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek  FROM  daryaft_show_kol as daryaft_show  where  vaziat='bargashti' and  IdNe='0' and  IdVo='0' and  IdDa=0  and  ((date>='" & tt1.Text.Replace("'", "''") & "'  and  date<='" & tt2.Text.Replace("'", "''") & "') )   and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0'  and Id not in (select Id from    daryaft2 where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'  and code_dy='0'  and   IdNe<>'0' )   "
            Else
                ' Unflagged case: offers rows with IdDa>0 and datetavafogi up to TextBoxX2. Bank
                ' is taken from daryaft1kh joined to code_hasab, with daryaft1kh.code_d matched to
                ' IdDa. The same daryaft2 exclusion applies.
                Qry = " SELECT cast(0 as bit) as En, r, (select top(1) ltrim(rtrim(code_hasab.code_h)) + ltrim(rtrim(code_hasab.name_m))    FROM            daryaft1kh INNER JOIN           code_hasab ON ((daryaft1kh.salmali=code_hasab.salmali) or (daryaft_show.code_d=0 and code_hasab.name_m is not null)) AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND     daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND       daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da  where daryaft_show.salmali=daryaft1kh.salmali and    daryaft_show.IdDa=daryaft1kh.code_d  and daryaft1kh.code_dy='1'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r,  code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a,  code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,  code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek  FROM  daryaft_show_kol as daryaft_show  where  IdNe='0' and  IdVo='0' and  IdDa>0  and datetavafogi <='" & TextBoxX2.Text.Replace("'", "''") & "'  and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0'  and Id not in (select Id from    daryaft2 where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'  and code_dy='0' and   IdNe<>'0' )   "

            End If
            ' Appends the ticked rows for IdNe = TextBoxX1 with the same column list, so UNION
            ' lines up column for column and removes exact duplicate rows. The trailing ORDER BY
            ' sorts the whole union by sh_chek.
            Qry = Qry & " union  SELECT cast(1 as bit) as En, r,(select top(1) ltrim(rtrim(code_hasab.code_h)) + ltrim(rtrim(code_hasab.name_m))    FROM            daryaft1kh INNER JOIN           code_hasab ON ((daryaft1kh.salmali=code_hasab.salmali) or (daryaft_show.code_d=0 and code_hasab.name_m is not null))  AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND     daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND       daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da  where daryaft_show.salmali=daryaft1kh.salmali and    daryaft_show.IdDa=daryaft1kh.code_d  and daryaft1kh.code_dy='1'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r,  code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a,  code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,  code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek  FROM  daryaft_show_kol as daryaft_show  where  IdNe>0   and  IdNe='" & Val(TextBoxX1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' order by  sh_chek "

            ' Only in this mode can the user tick or untick rows.
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.CheckBox
        Else
            ' Same ticked-row query as the union's second half, used alone.
            Qry = "   SELECT cast(1 as bit) as En, r,(select top(1) ltrim(rtrim(code_hasab.code_h)) + ltrim(rtrim(code_hasab.name_m))    FROM            daryaft1kh INNER JOIN           code_hasab ON daryaft1kh.salmali = code_hasab.salmali AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND     daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND       daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da  where daryaft_show.salmali=daryaft1kh.salmali and    daryaft_show.IdDa=daryaft1kh.code_d  and daryaft1kh.code_dy='1'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r,  code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a,  code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a,  code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek  FROM  daryaft_show_kol as daryaft_show  where  IdNe>0   and  IdNe='" & Val(TextBoxX1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' order by  sh_chek "


            ' The selection is locked in this mode.
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
        dt_show = objDbfunctions.FunQry(Qry, ClsFunction.DataType.DataTable)

        ' Double accumulators hold the sum of ticked amounts and the number of ticked rows shown
        ' in t1 and t2.
        Dim Mablag_dafater As Double = 0
        Dim Tedad_sanad_madde As Double = 0
        If dt_show.Rows.Count > 0 Then
            For i As Integer = 0 To dt_show.Rows.Count - 1


                ' Overwrites r with 1..n in the sh_chek order of the result, so the first row gets
                ' 1 regardless of what the query put there.
                dt_show.Rows(i).Item(1) = i + 1
                ' Only rows loaded with En true count, so unticked offered rows add nothing. In
                ' the non-zero t4 mode every row counts. Val of a null mablag_chek turns "" into
                ' 0. Example: ticked amounts 1000 and 2500 give t2 = 2 and t1 = "3,500" under a
                ' culture with comma grouping.
                If dt_show.Rows(i).Item(0) = True Then
                    Mablag_dafater = Mablag_dafater + Val(dt_show.Rows(i).Item("mablag_chek").ToString)
                    Tedad_sanad_madde = Tedad_sanad_madde + 1
                End If
            Next
        End If

        ' Drops any filter left from a previous load before the new table is bound.
        DataGridView1.RootTable.FilterCondition = Nothing
        DataGridView1.DataSource = dt_show


        ' Binding is by column position, so the grid layout must have at least 42 columns, since
        ' index 41 is used, and their order must match these assignments.
        DataGridView1.RootTable.Columns(0).DataMember = "En"
        DataGridView1.RootTable.Columns(1).DataMember = "r"
        DataGridView1.RootTable.Columns(2).DataMember = "Bank"
        DataGridView1.RootTable.Columns(3).DataMember = "noe_chek"
        DataGridView1.RootTable.Columns(4).DataMember = "mablag_chek"
        DataGridView1.RootTable.Columns(5).DataMember = "sh_chek"
        DataGridView1.RootTable.Columns(6).DataMember = "date_chek"
        DataGridView1.RootTable.Columns(7).DataMember = "sh_jari"
        DataGridView1.RootTable.Columns(8).DataMember = "name_bank_shobe"
        DataGridView1.RootTable.Columns(9).DataMember = "code_h_daramad_r"
        DataGridView1.RootTable.Columns(10).DataMember = "code_h_h_a"
        DataGridView1.RootTable.Columns(11).DataMember = "code_h_zv_h_a"
        DataGridView1.RootTable.Columns(12).DataMember = "code_h_t_a"
        DataGridView1.RootTable.Columns(13).DataMember = "code_h_zv_t_a"
        DataGridView1.RootTable.Columns(14).DataMember = "shomare_parvand"
        DataGridView1.RootTable.Columns(15).DataMember = "code_g_daramad_r"
        DataGridView1.RootTable.Columns(16).DataMember = "code_k_daramad_r"
        DataGridView1.RootTable.Columns(17).DataMember = "code_m_daramad_r"
        DataGridView1.RootTable.Columns(18).DataMember = "code_t_daramad_r"
        DataGridView1.RootTable.Columns(19).DataMember = "code_t2_daramad_r"
        DataGridView1.RootTable.Columns(20).DataMember = "code_g_h_a"
        DataGridView1.RootTable.Columns(21).DataMember = "code_k_h_a"
        DataGridView1.RootTable.Columns(22).DataMember = "code_m_h_a"
        DataGridView1.RootTable.Columns(23).DataMember = "code_t_h_a"
        DataGridView1.RootTable.Columns(24).DataMember = "code_t2_h_a"
        DataGridView1.RootTable.Columns(25).DataMember = "code_gv_h_a"
        DataGridView1.RootTable.Columns(26).DataMember = "code_zv_h_a"
        DataGridView1.RootTable.Columns(27).DataMember = "code_g_t_a"
        DataGridView1.RootTable.Columns(28).DataMember = "code_k_t_a"
        DataGridView1.RootTable.Columns(29).DataMember = "code_m_t_a"
        DataGridView1.RootTable.Columns(30).DataMember = "code_t_t_a"
        DataGridView1.RootTable.Columns(31).DataMember = "code_t2_t_a"
        DataGridView1.RootTable.Columns(32).DataMember = "code_gv_t_a"
        DataGridView1.RootTable.Columns(33).DataMember = "code_zv_t_a"
        DataGridView1.RootTable.Columns(34).DataMember = "code_bank_shobe"
        DataGridView1.RootTable.Columns(35).DataMember = "id"
        DataGridView1.RootTable.Columns(36).DataMember = "saheb_chek"
        DataGridView1.RootTable.Columns(37).DataMember = "code_gv_daramad"
        DataGridView1.RootTable.Columns(38).DataMember = "code_zv_daramad"
        DataGridView1.RootTable.Columns(39).DataMember = "name_h_daramad_r"
        DataGridView1.RootTable.Columns(41).DataMember = "SharhChek"

        ' Starts at 1, so only column 0 (En) keeps the edit type set above, and every other column
        ' is read-only and cannot be filtered by typing.
        For i As Integer = 1 To DataGridView1.RootTable.Columns.Count - 1
            DataGridView1.RootTable.Columns(i).EditType = Janus.Windows.GridEX.EditType.NoEdit
            DataGridView1.RootTable.Columns(i).FilterEditType = Janus.Windows.GridEX.FilterEditType.NoEdit
        Next
        ' Clearing sort keys keeps the grid in the SQL's sh_chek order, matching the r numbering.
        ' Any exception is swallowed so loading continues.
        Try
            DataGridView1.Row = -3
            DataGridView1.RootTable.SortKeys.Clear()
        Catch ex As Exception
        End Try


        ' Cleared again after binding, so the new DataSource starts unfiltered.
        DataGridView1.RootTable.FilterCondition = Nothing

        ' Empties the filter-row cells 0 to 14; cell 0 gets Nothing rather than "" because it
        ' holds the En checkbox. Exceptions are ignored so the totals below are still written.
        Try
            DataGridView1.FilterRow.Cells(0).Value = Nothing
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
            DataGridView1.FilterRow.Cells(12).Value = ""
            DataGridView1.FilterRow.Cells(13).Value = ""
            DataGridView1.FilterRow.Cells(14).Value = ""
        Catch ex As Exception
        End Try

        ' The Double count converts to plain digits, for example "2".
        t2.Text = Tedad_sanad_madde
        t1.Text = Mablag_dafater.ToString("N0")

        If DataGridView1.RowCount > 0 Then
        End If

    End Sub

End Class
