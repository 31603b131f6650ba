' Loads a four-level hierarchy of rows from ertabat_zirgroh_vabaste_show into DataGridView2 to
' DataGridView5, one level per tab, and sets the form up when it is shown. Before it lists levels
' two to four, dg2_show copies into ertabat_zirgroh_vabaste any zirgroh_vabaste rows of the chosen
' group that have no counterpart there yet. Each level is narrowed by the group in TextBoxX8, by
' the parent codes in the TextboxX_fensaro boxes, by the key fields code_g to code_dy and by
' id_salmali. The Shown handler binds the first grid through dg1_show. It then unlocks editing
' only when the key fields have no rows in boje_kol, sanad2 or dasta_chek.
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar
Imports System.Data.OleDb

Partial Public Class Form_tarif_hasab_Ertebat_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes only the grid of the currently selected tab, and does nothing on tab 0 or any
    ''' index above 4. Every branch filters by the same key fields plus the extra clause s1 and
    ''' sorts by code_groh. The branches differ only in which code_m level they show and which
    ''' parent codes they require.
    ''' </summary>
    Private Sub dg2_show()
        Dim dt As New DataTable

        ' Tab 1 shows the top level, rows with code_m1=0, keyed by group only. Val turns the
        ' TextBoxX8 text into a number, so "12abc" becomes 12 and an empty box becomes 0, which
        ' then matches group 0. No copy runs for this level.
        If TabControl1.SelectedTabIndex = 1 Then
            dt = objDbfunctions.FunQry(" select code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where code_m1=0 and  gofl<>'1' and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & (s1) & " order by code_groh", ClsFunction.DataType.DataTable)
            ' Clearing the source and turning off column generation keeps the designer columns.
            ' The three DataPropertyName assignments then map those columns by position, so the
            ' grid must have at least three columns.
            DataGridView2.DataSource = Nothing
            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dt
            DataGridView2.Columns(0).DataPropertyName = "code_zirgroh"
            DataGridView2.Columns(1).DataPropertyName = "name_m"
            DataGridView2.Columns(2).DataPropertyName = "ertabat"
            Try

                ' Leaves no cell selected after binding. Any exception from changing the current
                ' cell is swallowed so the load still finishes.
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
        If TabControl1.SelectedTabIndex = 2 Then
            ' Adds to ertabat_zirgroh_vabaste each zirgroh_vabaste row of the TextBoxX8 group that
            ' matches code_a to code_dy. A row is added only if none exists yet with the same
            ' group, code_m, code_m1 to code_m3, code_da, code_dy, salmali and the code_g to
            ' code_t2 of Form_tarif_hasab. New rows get ertabat '0', DarsadMoharekat 100,
            ' ShomareGroh 0, AdamJarime 0, an empty code_v and the code_h from
            ' Form_tarif_hasab.code_hasab, so repeating the call adds nothing for rows already
            ' copied.
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & _
                     Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & _
                    Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,''  as  code_v, code_m1, code_m2, code_m3, sath, 100 as DarsadMoharekat, 0 as ShomareGroh,0 as AdamJarime from  zirgroh_vabaste as  a where not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' Second level: code_m1 is shown in the code_zirgroh column, for rows with code_m1>0
            ' and code_m2=0 under the subgroup in TextboxX_fensaro1. For example, group 5 and
            ' subgroup 3 list every code_m1 under 5/3 that has no code_m2. This listing filters on
            ' this form's own code_g to code_t2, while the copy above writes those of
            ' Form_tarif_hasab.
            dt = objDbfunctions.FunQry(" select code_m1 as  code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where  code_m1>0 and code_m2=0 and  gofl<>'1' and code_zirgroh='" & Val(TextboxX_fensaro1.Text) & "'  and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & (s1) & " order by code_groh", ClsFunction.DataType.DataTable)
            DataGridView3.DataSource = Nothing
            DataGridView3.AutoGenerateColumns = False
            DataGridView3.DataSource = dt
            DataGridView3.Columns(0).DataPropertyName = "code_zirgroh"
            DataGridView3.Columns(1).DataPropertyName = "name_m"
            DataGridView3.Columns(2).DataPropertyName = "ertabat"
            Try

                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If

        If TabControl1.SelectedTabIndex = 3 Then
            Dim codg1 As String = ""

            ' The copy is narrowed only when sal99 is True and code_g is 8. It is then limited to
            ' group '8' and to rows whose fourth code_boje character compares greater than 2.
            ' Otherwise codg1 stays empty and the copy matches tab 2's.
            If sal99 And code_g = 8 Then codg1 = "  and code_groh='8'  and  substring(code_boje,4,1)> 2  "
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & _
                     Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & _
                    Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,''  as  code_v, code_m1, code_m2, code_m3, sath, 100 as DarsadMoharekat, 0 as ShomareGroh,0 as AdamJarime from  zirgroh_vabaste as  a where not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & codg1, ClsFunction.DataType.DataTable)

            ' Third level: code_m2 under the code_m1 in TextboxX_fensaro3 and the subgroup in
            ' TextboxX_fensaro1. Rows that already carry a code_m3 are excluded.
            dt = objDbfunctions.FunQry(" select code_m2 as  code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where  code_m2>0 and code_m3=0 and  gofl<>'1'  and code_m1='" & Val(TextboxX_fensaro3.Text) & "'  and code_zirgroh='" & Val(TextboxX_fensaro1.Text) & "'  and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & (s1) & " order by code_groh", ClsFunction.DataType.DataTable)
            DataGridView4.DataSource = Nothing
            DataGridView4.AutoGenerateColumns = False
            DataGridView4.DataSource = dt
            DataGridView4.Columns(0).DataPropertyName = "code_zirgroh"
            DataGridView4.Columns(1).DataPropertyName = "name_m"
            DataGridView4.Columns(2).DataPropertyName = "ertabat"
            Try

                DataGridView4.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
        If TabControl1.SelectedTabIndex = 4 Then
            ' Same unconditional copy as tab 2, run before the fourth level is read.
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & _
                     Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & _
                    Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,''  as  code_v, code_m1, code_m2, code_m3, sath, 100 as DarsadMoharekat, 0 as ShomareGroh,0 as AdamJarime from  zirgroh_vabaste as  a where not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' Fourth level: every code_m3 above 0 under the code_m2 in TextboxX_fensaro5 and the
            ' two parent codes above it. There is no lower level to exclude here.
            dt = objDbfunctions.FunQry(" select code_m3 as  code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where  code_m3>0 and  gofl<>'1'  and code_m2='" & Val(TextboxX_fensaro5.Text) & "'  and code_m1='" & Val(TextboxX_fensaro3.Text) & "'  and code_zirgroh='" & Val(TextboxX_fensaro1.Text) & "'  and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & (s1) & " order by code_groh", ClsFunction.DataType.DataTable)
            DataGridView5.DataSource = Nothing
            DataGridView5.AutoGenerateColumns = False
            DataGridView5.DataSource = dt
            DataGridView5.Columns(0).DataPropertyName = "code_zirgroh"
            DataGridView5.Columns(1).DataPropertyName = "name_m"
            DataGridView5.Columns(2).DataPropertyName = "ertabat"
            Try

                DataGridView5.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs once the form is displayed. It resets biginedit, m and noe, selects the first tab,
    ''' clears TextBoxX3 and TextBoxX4 and binds the first level through dg1_show. It then decides
    ''' whether DataGridView1 and DataGridView2 may be edited. form_shown stays True from here until
    ''' the end of the handler.
    ''' </summary>
    Private Sub Form_tarif_hasab_Ertebat_Vabaste_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        biginedit = False
        m = True
        form_shown = True
        ' One style object is shared by all five grids, so changing it later changes the
        ' alternating rows of every grid.
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = style
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = style
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = style
        Me.DataGridView5.AlternatingRowsDefaultCellStyle = style
        TabControl1.SelectedTab = Me.TabItem1
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        dg1_show()
        noe = False
        Dim tb As New DataTable
        ' The four lookups check whether the key fields code_k to code_dy are already in use. They
        ' look for boje_kol rows with a nonzero sum_mande, sanad2 rows matching on code_k to
        ' code_t2, sanad2 rows matching on code_kd to code_t2d, and any dasta_chek row.
        tb = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & code_t2 & "'and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        Dim tb1 As New DataTable
        tb1 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & code_t2 & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        Dim tb3 As New DataTable
        tb3 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & code_t2 & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        Dim tb2 As New DataTable
        tb2 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & code_t2 & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' The two grids are made editable only when all four lookups return no rows. If any lookup
        ' returns a row, their ReadOnly setting is left unchanged.
        If tb3.Rows.Count > 0 Or tb2.Rows.Count > 0 Or tb.Rows.Count > 0 Or tb1.Rows.Count > 0 Then
        Else
            DataGridView1.ReadOnly = False
            DataGridView2.ReadOnly = False

        End If
        form_shown = False
    End Sub
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' Sets noe to 2 on the default instance of Form_Entekhabe_groh_vabaste, shows it modally
        ' and disposes it once it closes. The next use of the default instance then creates a
        ' fresh form, so noe has to be set again before each showing.
        Form_Entekhabe_groh_vabaste.noe = 2
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()
    End Sub


End Class
