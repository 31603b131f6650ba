' Part of a Windows form that links one account, given by code_g, code_k, code_m, code_t and
' code_t2, to the subgroups of a dependent group and shows those links level by level in tabbed
' grids. dg2_show reads the selected tab and the parent codes typed into text boxes, adds any
' missing link rows for the group, and binds the matching level to one of DataGridView2 to
' DataGridView5. Each deeper tab therefore relies on the parent codes already entered for the
' shallower ones. The Shown handler prepares the grids, loads the first tab, and unlocks editing
' of the first two grids only when the account has no recorded usage. Every query takes its
' organisation scope (code_a, code_sh, code_b, code_da, code_dy) from set_data.
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the grid of the selected tab. Tab 0 and any index above 4 are not handled here.
    ''' Each select reads the view ertabat_zirgroh_vabaste_show and filters it by the group in
    ''' TextBoxX8, this form's account codes, the fiscal year in set_data.id_salmali, the
    ''' organisation codes and the extra condition in s1. Rows whose gofl is '1' are hidden. Levels
    ''' are told apart by which of code_m1, code_m2 and code_m3 are zero.
    ''' </summary>
    Private Sub dg2_show()
        Dim dt As New DataTable
        If TabControl1.SelectedTabIndex = 1 Then
            ' Val turns the box text into a number. An empty or non-numeric box gives 0, and
            ' '12ab' gives 12, so the query asks for group 0 rather than failing. Only first-level
            ' rows, with code_m1=0, are listed.
            dt = objDbfunctions.FunQry(" select code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where code_m1=0 and  gofl<>'1' and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & Me.code_k & "'and code_g='" & Me.code_g & "'and code_m='" & Me.code_m & "' and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s1 & " order by code_groh", ClsFunction.DataType.DataTable)
            ' Clearing DataSource first and turning off AutoGenerateColumns keeps only the
            ' designer's columns. These are bound by position to the query's three fields, so the
            ' grid needs at least three columns or the indexing below throws.
            DataGridView2.DataSource = Nothing
            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dt
            DataGridView2.Columns(0).DataPropertyName = "code_zirgroh"
            DataGridView2.Columns(1).DataPropertyName = "name_m"
            DataGridView2.Columns(2).DataPropertyName = "ertabat"
            ' Leaves no cell selected after rebinding. Any exception raised while clearing the
            ' current cell is ignored.
            Try
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception

            End Try
        End If
        If TabControl1.SelectedTabIndex = 2 Then
            ' Copies into ertabat_zirgroh_vabaste every row of the group in zirgroh_vabaste that
            ' has no link yet for the account, with ertabat '0', an empty code_v and code_h from
            ' Form_tarif_hasab.code_hasab. NOT EXISTS matches group, subgroup, the three level
            ' codes, code_dy, code_da and fiscal year, so repeating the call adds only rows still
            ' missing. All levels of the group are copied at once. The account codes here come
            ' from Form_tarif_hasab, while the select below uses this form's own fields.
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,''  as  code_v, code_m1, code_m2, code_m3, sath from  zirgroh_vabaste as  a where not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' Lists second-level rows (code_m1>0, code_m2=0) under the subgroup code in
            ' TextboxX_fensaro1. code_m1 is returned as code_zirgroh so the same three-column
            ' binding works for every grid.
            dt = objDbfunctions.FunQry(" select code_m1 as  code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where  code_m1>0 and code_m2=0 and  gofl<>'1' and code_zirgroh='" & Val(TextboxX_fensaro1.Text) & "'  and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & Me.code_k & "'and code_g='" & Me.code_g & "'and code_m='" & Me.code_m & "' and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s1 & " order by code_groh", ClsFunction.DataType.DataTable)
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
            Dim add1 As String
            add1 = ""
            ' add1 narrows only the insert below. It applies when set_data.salsalmali is above
            ' 1398, set_narmafzar.NoeMali is 1 and this form's code_g is 8. In that case only rows
            ' of group 8 whose fourth code_boje character is above 2 are copied. SUBSTRING counts
            ' from 1, so for code_boje '1234' the character tested is '4'.
            If set_data.salsalmali > 1398 And set_narmafzar.NoeMali = 1 And code_g = 8 Then add1 = "  and code_groh='8'  and  substring(code_boje,4,1)> 2  "
            ' Same insert as for tab 2, with add1 appended to the end of its outer WHERE clause.
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,''  as  code_v, code_m1, code_m2, code_m3, sath from  zirgroh_vabaste as  a where not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & add1, ClsFunction.DataType.DataTable)

            ' This filters by both parents, code_m1 from TextboxX_fensaro3 and the subgroup from
            ' TextboxX_fensaro1.
            dt = objDbfunctions.FunQry(" select code_m2 as  code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where  code_m2>0 and code_m3=0 and  gofl<>'1'  and code_m1='" & Val(TextboxX_fensaro3.Text) & "'  and code_zirgroh='" & Val(TextboxX_fensaro1.Text) & "'  and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & Me.code_k & "'and code_g='" & Me.code_g & "'and code_m='" & Me.code_m & "' and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s1 & " order by code_groh", ClsFunction.DataType.DataTable)
            ' Third-level rows bind to DataGridView4 in the same way as the other tabs.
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
            ' Same insert as for tab 2, without the add1 restriction.
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,''  as  code_v, code_m1, code_m2, code_m3, sath from  zirgroh_vabaste as  a where not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)

            ' Fourth-level rows (code_m3>0) need all three parents: code_m2 from
            ' TextboxX_fensaro5, code_m1 from TextboxX_fensaro3 and the subgroup from
            ' TextboxX_fensaro1. An empty box among them filters on 0 through Val.
            dt = objDbfunctions.FunQry(" select code_m3 as  code_zirgroh,name_m,ertabat from ertabat_zirgroh_vabaste_show where  code_m3>0 and  gofl<>'1'  and code_m2='" & Val(TextboxX_fensaro5.Text) & "'  and code_m1='" & Val(TextboxX_fensaro3.Text) & "'  and code_zirgroh='" & Val(TextboxX_fensaro1.Text) & "'  and code_groh='" & Val(TextBoxX8.Text) & "' and code_k='" & Me.code_k & "'and code_g='" & Me.code_g & "'and code_m='" & Me.code_m & "' and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'and salmali=" & Trim(set_data.id_salmali.ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & s1 & " order by code_groh", ClsFunction.DataType.DataTable)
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
    ''' form_shown is True only while this handler runs and is reset on its last line. The grid
    ''' setup and the first-tab load happen under that flag.
    ''' </summary>
    Private Sub Form_tarif_hasab_Ertebat_Vabaste_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        biginedit = False
        m = True
        Me.form_shown = True
        ' One style object is shared by all five grids, so changing it later changes every grid's
        ' alternating rows.
        Dim DataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        ' Switches to the first tab and clears the two search boxes before dg1_show fills the
        ' first grid.
        TabControl1.SelectedTab = TabItem1
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        dg1_show()
        Me.noe = False
        Dim dt As New DataTable
        Dim dt_sanad As DataTable
        Dim dt2 As DataTable
        Dim dt_sanad2 As DataTable
        ' Four queries check whether the account is already used in this organisation. They look
        ' for balance rows in boje_kol with a nonzero sum_mande, sanad2 lines on the main account
        ' columns, dasta_chek rows, and sanad2 lines on the code_kd to code_t2d columns.
        dt = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and code_t2='" & code_t2 & "'and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        dt_sanad = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and   code_t2='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        dt2 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t ='" & code_t & "'  and  code_t2='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        dt_sanad2 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & code_m & "' and code_td ='" & code_t & "'  and  code_t2d='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Editing is unlocked only when all four queries return no rows. Otherwise the grids keep
        ' whatever ReadOnly state they already had. DataGridView3 to DataGridView5 are not changed
        ' here.
        If dt_sanad.Rows.Count > 0 Or dt_sanad2.Rows.Count > 0 Or dt.Rows.Count > 0 Or dt2.Rows.Count > 0 Then

        Else
            DataGridView1.ReadOnly = False
            DataGridView2.ReadOnly = False
        End If
        Me.form_shown = False
    End Sub

    ''' <summary>
    ''' Opens the dependent-group picker as a modal dialog.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Form_Entekhabe_groh_vabaste.noe = 2
        ' noe is set to 2 on the default instance before it is shown. Code after ShowDialog runs
        ' only once the dialog closes. Dispose then releases it, so the next use of the default
        ' instance creates a new form.
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()

    End Sub

End Class
