' Loads one set of running-expense budget lines for the current fiscal year and organisation codes
' into a grid, and fills summary text boxes with totals and differences drawn from several budget
' tables. The codes `code_a`, `code_sh`, `code_b`, `code_da`, `code_dy` and `id_salmali` come from
' outside this class and filter every query. The Shown handler sets up the toolbar and makes sure
' a `budje_date` row exists. It then takes a per-form edit lock in `FrmFlag`, or falls back to
' read-only mode, and finally computes the totals. FormClosing releases that lock only when `flag`
' shows this user took it.
Option Compare Text

Imports calriro.ClsFunction
Imports calriro.set_narmafzar
Imports calriro.modPublic
Imports System.Data.SqlClient

Partial Public Class Form_Budget_Motamem_Hazine_Jari_p99
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a UNION query of detail lines, each tagged noe '1', plus one aggregate line tagged
    ''' noe '2', binds it to the grid and styles it.
    ''' </summary>
    Private Sub dg_show()

        Dim s As String = ""
        ' `s3` stays empty, while `s1` and `s2` are filter fragments kept outside this method. All
        ' three are appended to both halves of the UNION so the detail and total rows share the
        ' same filter.
        Dim s3 As String = ""

        Dim dt1 As New DataTable

        s = "select code_h,name_t2,tadad_mosavab,mab_mosavab,tadad_motamem_p,mab_motamem_p,code_g,code_k,code_m,code_t,"
        s += " code_t2,'1' as noe,"
        ' Per-line amount from `sanad`: the net of `mab_bad` minus `mab_bas` for the same five
        ' account codes, divided by `TagsimArgam` and rounded. For example, a net of 1,500,000
        ' with `TagsimArgam` of 1000 gives 1500. Rows with noe 1 or 2 in `sanad` are excluded.
        s += "(select  round( sum(mab_bad-mab_bas)/" & TagsimArgam & ",0) from sanad  where  noe<>1 and noe<>2 and   "
        s += " code_g=a.code_g  and   code_k=a.code_k  and   code_m=a.code_m  and   code_t=a.code_t  and  "
        s += " code_t2=a.code_t2  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'"
        s += " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & ") as maba "

        ' Account names come from the ledger tables through correlated subqueries. top(1) keeps
        ' each subquery to a single value when several rows match, and a missing match yields
        ' NULL.
        s += ", (SELECT top(1)  name_k FROM  kol_hasab as a1"
        s += " where a.salmali=salmali and  a.code_dy=code_dy   and  a.code_da=code_da   and  a.code_g=code_g     and  a.code_k=code_k )  as name1  "
        s += " ,(SELECT  top(1)  name_m FROM moein_hasab as a2"
        s += " where a.salmali=salmali and  a.code_dy=code_dy   and  a.code_da=code_da   and  a.code_g=code_g   and  a.code_k=code_k    and  a.code_m=code_m     )  as name2  "
        s += " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3"
        s += " where a.salmali=salmali and  a.code_dy=code_dy   and  a.code_da=code_da   and  a.code_g=code_g     and  a.code_k=code_k  and  a.code_m=code_m    and  a.code_t=code_t   )  as name3  "

        s += " from budje_pishnahadi_hazinejari_show as a where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s3 & "  "

        ' The aggregate half has no GROUP BY, so it returns exactly one row even when no detail
        ' lines match. UNION, rather than UNION ALL, also collapses detail rows that are identical
        ' in every selected column.
        s += " union select '','جمع' as a,'0',sum(mab_mosavab),'0',sum(mab_motamem_p),'0','0','0','0',"
        s += " '0','2' as noe,"
        s += "(select  round( sum(mab_bad-mab_bas)/" & TagsimArgam & ",0) from sanad  where  noe<>1 and noe<>2 and "
        ' The total's posted amount is taken across every `sanad` row whose `code_g` equals
        ' `CodeGHazine`, not from the sum of the per-line subqueries.
        s += " code_g='" & CodeGHazine & "'  and    code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'"
        s += " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & ") as maba,'','',''"
        s += " from budje_pishnahadi_hazinejari_show where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'"
        s += " and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s3 & "  order by noe, code_h"

        dt1 = objDbfunctions.FunQry(s, DataType.DataTable)

        DataGridView1.DataSource = Nothing
        ' With auto-generation off, the designer's columns stay in place and are bound by index
        ' below. Column 11, which would carry noe, gets no binding.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt1


        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "tadad_mosavab"
        DataGridView1.Columns(3).DataPropertyName = "mab_mosavab"
        DataGridView1.Columns(4).DataPropertyName = "tadad_motamem_p"
        DataGridView1.Columns(5).DataPropertyName = "mab_motamem_p"
        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"

        DataGridView1.Columns(12).DataPropertyName = "maba"

        DataGridView1.Columns(13).DataPropertyName = "name3"
        DataGridView1.Columns(14).DataPropertyName = "name2"
        DataGridView1.Columns(15).DataPropertyName = "name1"

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Because the query is ordered by noe, the noe '2' total row sorts last, so the last grid
        ' row is the one highlighted.
        If (dt1.Rows.Count > 0) Then
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
        End If
        ' Any failure here, such as an empty grid when Rows(0) is read, is swallowed so the grid
        ' stays displayed.
        Try
            If jostajo = True Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue

                ActiveControl = DataGridView1
                ' Places the cursor on column 4, which is bound to `tadad_motamem_p`.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(4)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub set_jammablag()

        ' Rows with `code_g` 0 are purged from three budget tables before any totals are read, so
        ' they never contribute to the sums.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", DataType.DataTable)

        Dim dt1 As New DataTable
        Dim s As String = ""

        dt1 = New DataTable
        ' A SUM without GROUP BY always returns one row. When nothing matches, the value is NULL,
        ' its ToString is empty, and Val turns it into 0.
        dt1 = objDbfunctions.FunQry("select sum(mab_boje_motamem_p) from budje_pishnahadi_daramad where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)

        If dt1.Rows.Count > 0 Then
            TextBoxX3.Text = Val(dt1.Rows(0).Item(0).ToString)
        Else
            TextBoxX3.Text = ""
        End If

        dt1 = New DataTable
        dt1 = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k=1 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)

        Dim dt2 As New DataTable
        dt2 = objDbfunctions.FunQry(" select sum(MabMtP),sum(MabMt) from  budje_masaref   where ((Id>3 and Id<7) or Id=-2) and   salmali='" & id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        Dim maba, maba2 As Double
        maba = 0
        maba2 = 0
        ' Splits each `budje_masaref` amount by its percentage column, restricted to Id 4 to 6 or
        ' -2. For example, `MabMtP` 1000 with `darsadmtp` 30 gives `MabMtPh` 300 and `MabMtPd`
        ' 700. Only these two results are used below.
        dt2 = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            maba = Val(dt2.Rows(0).Item("MabMtPh").ToString)
            maba2 = Val(dt2.Rows(0).Item("MabMtPd").ToString)
        End If

        If dt1.Rows.Count > 0 Then
            ' `TextBoxX7` holds the `code_k` = 1 lines plus the percentage share, and `TextBoxX10`
            ' below holds the other lines plus the remaining share.
            TextBoxX7.Text = Val(dt1.Rows(0).Item(0).ToString) + maba
        Else
            TextBoxX7.Text = maba
        End If

        dt1 = New DataTable
        ' Weighted total: each row's `mab_boje_motamem_P` times its `sahm_jarie_motamem_p`
        ' percentage, summed, divided by 100 and rounded.
        dt1 = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_P*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)

        If dt1.Rows.Count > 0 Then
            TextBoxX6.Text = Val(dt1.Rows(0).Item(0).ToString)
        Else
            TextBoxX6.Text = ""
        End If

        dt1 = New DataTable
        dt1 = objDbfunctions.FunQry("select sum(mab_motamem_p) from budje_pishnahadi_hazinejari where code_k<>1 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            TextBoxX10.Text = Val(dt1.Rows(0).Item(0).ToString) + maba2
        Else
            TextBoxX10.Text = maba2
        End If

        ' Commas are stripped because Val stops at the first comma, so "1,200" would read as 1.
        ' For example, X3 10000, X6 6000, X7 5000 and X10 3000 give X9 4000, X5 1000 and X8 1000.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))


        ' Continuing the example, X1 is 5000 + 3000 = 8000 and X2 is 10000 - 8000 = 2000.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))


        Try
            ' Edit rights apply only to the current row. With no current row, CurrentRow is
            ' Nothing and the Catch absorbs the resulting exception.
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell().ReadOnly = True
            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell().ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True
                ' Column 8 is bound to `code_m`. Column 4 stays editable only on lines whose
                ' `code_m` is 1.
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' `flag` is True only when Shown found the form locked and did not insert a row. The
        ' delete is also limited to this user's `CodeKarbar`, so another user's lock is never
        ' removed here.
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & code & "  and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        End If
    End Sub


    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If salmali >= 1402 And NoeMali = 3 Then
        End If

        LabelX28.Text = ArgaBe

        Dim dt1 As New DataTable

        ComboBoxEx1.SelectedIndex = 0

        ' Starts in read-only mode with Save and button 3 enabled. Later checks switch the toolbar
        ' to its locked layout when the data is already registered or held elsewhere.
        sabt_form = True

        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False

        ' `sal` takes the first four characters of `shoro` and becomes the header of the three
        ' amount columns. If no `sal_mali` row matches, `sal` keeps its previous value.
        dt1 = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            sal = Val(Mid(dt1.Rows(0).Item(0).ToString, 1, 4))
        End If

        DataGridView1.Columns(3).HeaderText = sal.ToString
        DataGridView1.Columns(5).HeaderText = sal.ToString
        DataGridView1.Columns(12).HeaderText = sal.ToString

        dt1 = objDbfunctions.FunQry("select  date_motamem_p,sabt_hazinejari_motamem_p from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", DataType.DataTable)
        If dt1.Rows.Count > 0 Then

            TextBoxX20.Text = Trim(dt1.Rows(0).Item(0).ToString)

            ' A True registration flag in `budje_date` puts the toolbar in its locked layout: Save
            ' disabled, print enabled.
            If (dt1.Rows(0).Item(1) = True) Then

                sabt_form = True

                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False

            End If
        Else
            ' On first use for this year and codes, a `budje_date` row is created with today's
            ' date and the registration flag set to 0.
            TextBoxX20.Text = date_roze
            Dim cmd As New SqlCommand
            cmd.Connection = setcon()
            cmd.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_motamem_p, sabt_hazinejari_motamem_p)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_motamem_p, @sabt_hazinejari_motamem_p)"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            cmd.Parameters.AddWithValue("@date_motamem_p", Trim(TextBoxX20.Text))
            cmd.Parameters.AddWithValue("@sabt_hazinejari_motamem_p", 0)
            cmd.ExecuteNonQuery()

        End If

        Dim cellStyle = New DataGridViewCellStyle()
        cellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = cellStyle

        ' Covers a stored date that was blank after trimming.
        If Trim(TextBoxX20.Text) = "" Then
            TextBoxX20.Text = date_roze
        End If

        ' `flag` is reset on every show and decides whether FormClosing removes this user's lock
        ' row.
        flag = False
        Dim dtCheck As New DataTable
        dtCheck = objDbfunctions.FunQry("select flag_hazinejari_p_motamem from budje_date  where (flag_sabt_p_motamem='1') and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)
        dt1 = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        ' Either another user's entry in `FrmFlagShow` for this form, or a `budje_date` row with
        ' `flag_sabt_p_motamem` set to '1', forces read-only mode.
        If dt1.Rows.Count > 0 Or dtCheck.Rows.Count > 0 Then
            sabt_form = True

            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
        Else
            ' Records this user as holding the form for the current year and codes. FormClosing
            ' deletes this row.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code & "','" & Me.Name.Trim & "','0','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)

        End If

        ' Totals are computed last, after the locks and `sabt_form` are settled, because
        ' `set_jammablag` uses `sabt_form` to set the current row's read-only state.
        set_jammablag()


    End Sub

End Class
