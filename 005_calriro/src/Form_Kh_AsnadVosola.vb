' Loads a set of rows from daryaft_show_kol into a Janus GridEX, numbers them and totals
' mablag_chek for the rows flagged En. Entering a grid cell looks up account and subgroup names
' for the current row and shows them in read-only text boxes. Reset clears the form and sets a
' default date range. The lookups read grid cells by fixed column index, so they depend on the
' column-to-field mapping that ButtonX1_Click applies after each load. Filter values (id_salmali,
' code_a, code_sh, code_b, code_da, code_dy, ShartCodeHesab) come from shared state outside this
' class.
Option Compare Text
Imports Janus
Imports Janus.Windows
Imports Janus.Windows.Common
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Partial Public Class Form_Kh_AsnadVosola
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the count of rows flagged En after a load.
    ''' </summary>
    Friend WithEvents t2 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Receives the sum of mablag_chek over the rows flagged En, formatted with group separators
    ''' and no decimals.
    ''' </summary>
    Friend WithEvents t1 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' The five ListBox fields are text boxes, not lists; enter_moshkhat rewrites them each time a
    ''' grid cell is entered, and Reset empties them.
    ''' </summary>
    Friend WithEvents ListBox5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Its numeric value, through Val, is the IdVo that both query branches use to select the rows
    ''' shown with En = 1.
    ''' </summary>
    Friend WithEvents TextBoxX1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBoxX2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t3 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Switches ButtonX1_Click between its two queries: a Val of 0 loads the candidate rows plus
    ''' the rows already tied to TextBoxX1's IdVo; any other number loads only the tied rows.
    ''' </summary>
    Friend WithEvents t4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX
    ''' <summary>
    ''' tt1 and tt2 bound the row date as text, so they must keep the zero-padded layout that Reset
    ''' writes for the comparison to order correctly.
    ''' </summary>
    Friend WithEvents tt2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents tt1 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' When checked, the candidate query also requires vaziat='vosokshode' on top of IdDa&gt;0.
    ''' </summary>
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' Holds the result of the last load; the grid is bound directly to it, so edits to the En
    ''' check boxes land in this table.
    ''' </summary>
    Dim dt_show As DataTable
    ''' <summary>
    ''' dtab1 to dtab5 hold the latest lookup results from enter_moshkhat and are replaced on every
    ''' cell enter.
    ''' </summary>
    Public dtab1 As DataTable
    Public dtab2 As DataTable
    Public dtab3 As DataTable
    Public dtab4 As DataTable
    Public dtab5 As DataTable

    ''' <summary>
    ''' Builds the SQL for the selected mode, loads it, renumbers and totals the rows, then binds
    ''' them to the grid and resets its filters.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click

        Dim dtt As New DataTable
        Dim shart3 As String = ""
        Dim shart4 As String = ""
        ' shart4 is spliced into the candidate part of the query only; the tied-rows part never
        ' uses it.
        If ch1.Checked = True Then
            shart4 = " and ( vaziat='vosokshode' and IdDa>0)  "

        Else
            shart4 = " and (  IdDa>0)  "

        End If

        ' With t4 at 0 the grid shows a union, so a row appears either as a candidate (En = 0) or
        ' as already tied (En = 1), and column 0 stays editable so the user can tick candidates.
        If Val(t4.Text) = 0 Then

            ' The Bank subquery takes the first match of trimmed code_h followed by name_m from
            ' code_hasab, joined to daryaft1kh on every code part where daryaft1kh.code_d equals
            ' the row's IdDa and code_dy is '1'. Candidates are limited to IdNe='0', IdVo='0', the
            ' tt1..tt2 date range and the current code filters, and exclude any Id that daryaft2
            ' already holds with a non-zero IdVo.
            shart3 = " SELECT cast(0 as bit) as En, r, " & _
                     "(select top(1) ltrim(rtrim(code_hasab.code_h)) + ltrim(rtrim(code_hasab.name_m))    FROM            daryaft1kh INNER JOIN " & _
                   "          code_hasab ON daryaft1kh.salmali = code_hasab.salmali AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND " & _
                   "     daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND " & _
                   "       daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da  where ((daryaft_show.salmali=daryaft1kh.salmali) or (daryaft_show.code_d=0 " & _
                   "and code_hasab.name_m is not null))  and    daryaft_show.IdDa=daryaft1kh.code_d  and daryaft1kh.code_dy='1'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r, " & _
                      " code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, " & _
                      " code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, " & _
                      " code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek " & _
                      " FROM  daryaft_show_kol as daryaft_show  where  IdNe='0'  " & _
                          shart4 & " and  IdVo='0'     and ((date>='" & tt1.Text.Replace("'", "''") & "'  and  date<='" & tt2.Text.Replace("'", "''") & "') ) " & _
                           "  and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and " & _
                          "code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'  and Id not in (select Id from " & _
                       "   daryaft2 where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and " & _
                          "code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "'  and code_dy='0'  and IdVo<>'0' )   "


            ' UNION removes identical rows from the combined result, and the final ORDER BY
            ' sh_chek sorts the whole union, not just this second part.
            shart3 = shart3 & " union  SELECT cast(1 as bit) as En, r,(select top(1) ltrim(rtrim(code_hasab.code_h)) + ltrim(rtrim(code_hasab.name_m))    FROM            daryaft1kh INNER JOIN " & _
          "          code_hasab ON daryaft1kh.salmali = code_hasab.salmali AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND " & _
          "     daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND " & _
          "       daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da  where ((daryaft_show.salmali=daryaft1kh.salmali) or (daryaft_show.code_d=0 " & _
          "and code_hasab.name_m is not null)) and    daryaft_show.IdDa=daryaft1kh.code_d  and daryaft1kh.code_dy='1'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r, " & _
             " code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, " & _
             " code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, " & _
             " code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek " & _
             " FROM  daryaft_show_kol as daryaft_show  where  IdNe='0' and IdVo>0 and  IdVo='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and " & _
             "code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0' order by  sh_chek "
            DataGridView1.RootTable.Columns(0).EditType = EditType.CheckBox
        Else
            ' Same column list as the second half of the union, but alone; every row comes back
            ' with En = 1.
            shart3 = "   SELECT cast(1 as bit) as En, r,(select top(1) ltrim(rtrim(code_hasab.code_h)) + ltrim(rtrim(code_hasab.name_m))    FROM            daryaft1kh INNER JOIN " & _
          "          code_hasab ON daryaft1kh.salmali = code_hasab.salmali AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND " & _
          "     daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND " & _
          "       daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da  where ((daryaft_show.salmali=daryaft1kh.salmali) or (daryaft_show.code_d=0 " & _
          "and code_hasab.name_m is not null)) and    daryaft_show.IdDa=daryaft1kh.code_d  and daryaft1kh.code_dy='1'  )as Bank, noe_chekA as  noe_chek,mablag_chek, sh_chek, date_chek, sh_jari, code_bank_shobe,name_bank_shobe, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r, " & _
             " code_t2_daramad_r, code_h_daramad_r, name_h_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, " & _
             " code_zv_h_a, code_h_h_a, name_h_h_a, code_h_zv_h_a, name_h_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, " & _
             " code_gv_t_a, code_zv_t_a, code_h_t_a, name_h_t_a, code_h_zv_t_a, name_h_zv_t_a, shomare_parvand,id,saheb_chek,code_gv_daramad,code_zv_daramad,name_h_daramad_r,SharhChek " & _
             " FROM  daryaft_show_kol as daryaft_show  where  IdNe='0' and IdVo>0 and  IdVo='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and " & _
             "code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0' order by  sh_chek "
            ' The check box column is locked here because the list is only for viewing.
            DataGridView1.RootTable.Columns(0).EditType = EditType.NoEdit
        End If
        ' FunQry runs the text and returns the result as a DataTable.
        dt_show = objDbfunctions.FunQry(shart3, ClsFunction.DataType.DataTable)
        Dim jam_mablag As Double
        Dim tedad As Double
        jam_mablag = 0
        tedad = 0


        If dt_show.Rows.Count > 0 Then
            For i As Integer = 0 To dt_show.Rows.Count - 1
                ' Column r is overwritten with a 1-based position, so the numbering follows the
                ' query's sh_chek order.
                dt_show.Rows(i).Item(1) = i + 1
                ' Only En = 1 rows count. For example, rows En = 0 / 1500, En = 1 / 1000 and En =
                ' 1 / 2500 give tedad 2 and jam_mablag 3500, shown as "2" and "3,500".
                If dt_show.Rows(i).Item(0) = True Then
                    ' Val turns an empty or non-numeric amount into 0, so such rows add nothing
                    ' but are still counted.
                    jam_mablag = jam_mablag + Val(dt_show.Rows(i).Item("mablag_chek").ToString)
                    tedad = tedad + 1
                End If
            Next
        End If
        ' Any filter left from the previous load is cleared before rebinding so it does not hide
        ' rows of the new table.
        DataGridView1.RootTable.FilterCondition = Nothing
        DataGridView1.DataSource = dt_show

        ' These indexes are read back by enter_moshkhat: cells 15-19, 20-26 and 27-33 feed its
        ' lookups and cell 38 feeds ListBox5, so renumbering a mapping here breaks those lookups.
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
        ' Starts at 1 so column 0 keeps the edit type chosen by the query branch, while every
        ' other column becomes read-only with a text filter box.
        For i As Integer = 1 To (DataGridView1.RootTable.Columns.Count - 1)
            DataGridView1.RootTable.Columns(i).EditType = EditType.NoEdit
            DataGridView1.RootTable.Columns(i).FilterEditType = FilterEditType.TextBox
        Next

        ' Errors from moving the current row and clearing sort keys are ignored so the load still
        ' completes.
        Try
            DataGridView1.Row = -3
            DataGridView1.RootTable.SortKeys.Clear()
        Catch ex As Exception
        End Try
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            ' Clears the filter row cells: cell 0 gets Nothing because it is the check box column
            ' and cells 1-14 get empty text. A failure part way leaves the remaining cells as they
            ' were.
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

        ' tedad is a Double and is turned into text implicitly, so a count of 2 shows as "2".
        t2.Text = tedad
        t1.Text = jam_mablag.ToString("N0")
    End Sub
    ''' <summary>
    ''' Runs five lookups keyed on the current grid row and writes the first column of each result
    ''' into a text box, or empty text when nothing matches. ShartCodeHesab is placed straight after
    ''' "where", so it must be empty or end with a connector such as "and". Any exception, for
    ''' example when there is no current row, is swallowed, so boxes updated before the failure keep
    ''' their new text and the rest keep their old text.
    ''' </summary>
    Public Sub enter_moshkhat()
        Try

            dtab2 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString).Replace("'", "''") & "'" & _
                                  "and code_k='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "'" & _
                                  "and code_m='" & Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString).Replace("'", "''") & "'" & _
                                  "and code_t='" & Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            ' ListBox5 takes code_zv_daramad from cell 38 as is, with no lookup.
            If Not Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString) = "" Then
                ListBox5.Text = ""
                ListBox5.Text = Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString)
            Else
                ListBox5.Text = ""
            End If

            ' Account name for the code_g..code_t2 parts in cells 20-24; cell text is trimmed and
            ' single quotes doubled before it goes into the SQL literal.
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString).Replace("'", "''") & "'" & _
                                  "and code_k='" & Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString).Replace("'", "''") & "'" & _
                                  "and code_m='" & Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString).Replace("'", "''") & "'" & _
                                  "and code_t='" & Trim(DataGridView1.CurrentRow.Cells(23).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(24).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                ListBox1.Text = ""

                ListBox1.Text = Trim(dtab1.Rows(0).Item(0).ToString)
            Else
                ListBox1.Text = ""
            End If

            ' Subgroup name for the same account parts, narrowed by code_groh and code_zirgroh
            ' from cells 25 and 26; Val makes empty cells compare as 0.
            dtab3 = objDbfunctions.FunQry(" select name_m from ertabat_zirgroh_vabaste_show where salmali=" & Val(id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_k='" & Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_m='" & Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_t='" & Trim(DataGridView1.CurrentRow.Cells(23).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(24).Value.ToString).Replace("'", "''") & "' and code_groh='" & Val(DataGridView1.CurrentRow.Cells(25).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.CurrentRow.Cells(26).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab3.Rows.Count > 0 Then
                ListBox2.Text = ""
                ListBox2.Text = Trim(dtab3.Rows(0).Item(0).ToString)
            Else
                ListBox2.Text = ""
            End If


            ' Same lookup as for ListBox1 but keyed on cells 27-31.
            dtab4 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_k='" & Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_m='" & Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_t='" & Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(31).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab4.Rows.Count > 0 Then
                ListBox3.Text = ""
                ListBox3.Text = Trim(dtab4.Rows(0).Item(0).ToString)
            Else
                ListBox3.Text = ""
            End If


            ' Subgroup name keyed on cells 27-31, with code_groh and code_zirgroh from cells 32
            ' and 33.
            dtab5 = objDbfunctions.FunQry(" select name_m from ertabat_zirgroh_vabaste_show where salmali=" & Val(id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_k='" & Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_m='" & Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString).Replace("'", "''") & "'" & _
                                                   "and code_t='" & Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(31).Value.ToString).Replace("'", "''") & "' and code_groh='" & Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab5.Rows.Count > 0 Then
                ListBox4.Text = ""
                ListBox4.Text = Trim(dtab5.Rows(0).Item(0).ToString)
            Else
                ListBox4.Text = ""

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every cell entry, including moves within the same row, reruns all five queries.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        enter_moshkhat()
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state: grid unbound, totals and inputs cleared, TextBoxX2
    ''' set to date_roze, inputs re-enabled, and CheckBox2 enabled and unchecked.
    ''' </summary>
    Private Sub Reset()
        ' Unbinding drops the grid's rows; dt_show still refers to the last loaded table until the
        ' next load.
        DataGridView1.DataSource = Nothing
        t1.Clear()
        t2.Clear()
        TextBoxX1.Clear()
        TextBoxX2.Text = date_roze
        TextBoxX1.Enabled = True
        TextBoxX2.Enabled = True

        t4.Clear()
        t3.Clear()
        ListBox5.Text = ""
        ListBox1.Text = ""
        ListBox2.Text = ""
        ListBox3.Text = ""
        ListBox4.Text = ""

        ' The default range runs from 01/01 to the last day of month 12 of the fiscal year in salmali. For example,
        ' salmali 1400 gives "1400/01/01" to "1400/12/29". It must keep the text layout that the
        ' queries compare against.
        tt1.Text = salmali & "/01/01"
        ' PersianCalendar.GetDaysInMonth returns 29 or 30 for month 12 depending on whether the
        ' year is a leap year, and "00" keeps two digits. CInt throws if salmali is not numeric.
        tt2.Text = salmali & "/12/" & New System.Globalization.PersianCalendar().GetDaysInMonth(CInt(salmali), 12).ToString("00")
        ' Focus moves to TextBoxX2 once every field has been reset.
        TextBoxX2.Focus()
        CheckBox2.Enabled = True
        CheckBox2.Checked = False
    End Sub

End Class
