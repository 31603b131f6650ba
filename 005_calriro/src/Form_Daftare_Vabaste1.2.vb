' Fills this form's two code groups from whichever caller form is visible when it is shown.
' TextBoxX1 and TextBoxX2 get a hasab_kol code and name, with its parts in g1, k1, m1, t1 and t12.
' TextBox5 and TextBox6 get a zirgroh_vabaste code and name, with its parts in g, z, cm1, cm2 and
' cm3. The Shown handler clears state with reset(), then tests each caller form in a fixed order,
' copying from that form's current grid row, public fields or text boxes, and calls nomayash()
' after each branch that matches. The branches are separate If blocks, so when several caller
' forms are visible each one runs and later branches overwrite earlier values.
Imports Miritor.Fensaro_DB
Imports System.Data.OleDb
Imports System.io
Imports Fensaro

Partial Public Class Form_Daftare_Vabaste1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form is shown. The whole body sits in one Try with an empty Catch, so any
    ''' exception ends the handler silently. Examples are a Nothing CurrentRow, a missing cell or an
    ''' empty DataTable. Fields already written keep their values, and no later branch or nomayash()
    ''' call runs.
    ''' </summary>
    Private Sub Form_Daftare_Kol_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' noe is reset before reset() and before any branch, so it starts at 0 on every show.
        noe = 0
        ' Runs before any branch reads from a caller form, so each branch writes over whatever
        ' state reset() leaves.
        reset()
        Try
            ' Form_Show_Taraz2 supplies only the second group: code and name from cells 0 and 1,
            ' and the five parts from cells 9, 10, 12, 13 and 14, skipping cell 11. g1 to t12 and
            ' TextBoxX1/X2 are left as reset() set them.
            If Form_Show_Taraz2.Visible = True Then
                TextBox5.Text = Trim(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                TextBox6.Text = Trim(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(1).Value.ToString)

                ' Val reads only a leading number and returns 0 for text without one. For example,
                ' "12abc" gives 12 and "" gives 0, so a blank cell becomes part code 0 rather than
                ' an error.
                g = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                z = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                cm1 = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(12).Value.ToString)
                cm2 = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(13).Value.ToString)
                cm3 = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(14).Value.ToString)
                nomayash()
            End If
            ' Same layout as Form_Show_Taraz2 shifted by two columns: the parts come from cells
            ' 11, 12, 14, 15 and 16.
            If Form_Show_Taraz4.Visible = True Then
                TextBox5.Text = Trim(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                TextBox6.Text = Trim(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(1).Value.ToString)

                g = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(11).Value.ToString)
                z = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(12).Value.ToString)
                cm1 = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(14).Value.ToString)
                cm2 = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(15).Value.ToString)
                cm3 = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(16).Value.ToString)
                nomayash()
            End If
            ' Noe selects which source fills the fields. With any value other than 1, 2 or 3
            ' nothing is copied, but nomayash() at the end of this block still runs.
            If Form_Kh_Pardakht1.Visible = True Then
                ' With Noe = 1 the account part comes from Form_Kh_Daryaft2, not from
                ' Form_Kh_Pardakht1. Only the sub-account part comes from Form_Kh_Pardakht1. t12
                ' also comes from Form_Kh_Daryaft2 in this branch.
                If Form_Kh_Pardakht1.Noe = 1 Then
                    ' The account text boxes take t10 and t9 of Form_Kh_Daryaft2, the same sources
                    ' the Form_Kh_Daryaft2 noe = 4 branch below uses.
                    TextBoxX2.Text = Trim(Form_Kh_Daryaft2.t10.Text)
                    TextBoxX1.Text = Trim(Form_Kh_Daryaft2.t9.Text)

                    g1 = Form_Kh_Daryaft2.code_g_daramad
                    k1 = Form_Kh_Daryaft2.code_k_daramad
                    m1 = Form_Kh_Daryaft2.code_m_daramad
                    t1 = Form_Kh_Daryaft2.code_t_daramad
                    t12 = Form_Kh_Daryaft2.code_t2_daramad
                    TextBox5.Text = Trim(Form_Kh_Pardakht1.t11.Text)
                    TextBox6.Text = Trim(Form_Kh_Pardakht1.t12.Text)
                    g = Form_Kh_Pardakht1.code_gv_daramad
                    z = Form_Kh_Pardakht1.code_zv_daramad
                    cm1 = Form_Kh_Pardakht1.code_m1_daramad
                    cm2 = Form_Kh_Pardakht1.code_m2_daramad
                    cm3 = Form_Kh_Pardakht1.code_m3_daramad
                End If
                ' Noe 2 reads the account parts from grid cells 32–36 and the second group from
                ' cells 37–41 of Form_Kh_Pardakht1's current row. Both names are then looked up in
                ' the database.
                If Form_Kh_Pardakht1.Noe = 2 Then
                    Dim DtTaf1 As New DataTable
                    ' ShartCodeHesab is pasted straight in front of the salmali condition, so
                    ' whatever it holds must read as the start of a valid where clause. Cell text
                    ' is trimmed and each single quote is doubled before it goes inside the quoted
                    ' literals.
                    DtTaf1 = objDbfunctions.FunQry(" select name_h,code_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali.ToString) & " and code_g='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(32).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(33).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(34).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(35).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(36).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If DtTaf1.Rows.Count > 0 Then
                        ' The select lists name_h first, so Item(1) is the code (to TextBoxX1) and
                        ' Item(0) the name (to TextBoxX2). If no row matches, both boxes keep
                        ' their earlier text, while g1 to t12 are still set from the grid below.
                        TextBoxX1.Text = Trim(DtTaf1.Rows(0).Item(1).ToString)
                        TextBoxX2.Text = Trim(DtTaf1.Rows(0).Item(0).ToString)
                    End If
                    g1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(32).Value.ToString)
                    k1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(33).Value.ToString)
                    m1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(34).Value.ToString)
                    t1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(35).Value.ToString)
                    t12 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(36).Value.ToString)

                    Dim Dtl As New DataTable
                    ' The returned code_h is code_boje when code_m1 is above 0. Otherwise it is
                    ' code_groh followed by code_m as text; for example code_groh 12 and code_m 5
                    ' with code_m1 0 give "125". Filter values pass through Val, so non-numeric
                    ' cells match as 0.
                    Dtl = objDbfunctions.FunQry(" select case when code_m1>0 then  code_boje else cast(code_groh as nvarchar(10))+ cast(code_m as nvarchar(10)) end as code_h  ,name_m from zirgroh_vabaste where salmali=" & Val(id_salmali) & "  and code_groh='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(37).Value.ToString) & "' and code_m='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(38).Value.ToString) & "'   and code_m1='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(39).Value.ToString) & "'  and code_m2='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(40).Value.ToString) & "'  and code_m3='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(41).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If Dtl.Rows.Count > 0 Then
                        TextBox5.Text = Trim(Dtl.Rows(0).Item(0).ToString.Trim)
                        TextBox6.Text = Trim(Dtl.Rows(0).Item(1).ToString.Trim)
                    End If
                    ' These are the same cells used in the query filter, so the part codes always
                    ' agree with the lookup even when no row was found.
                    g = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(37).Value.ToString)
                    z = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(38).Value.ToString)
                    cm1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(39).Value.ToString)
                    cm2 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(40).Value.ToString)
                    cm3 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(41).Value.ToString)

                End If
                ' Noe 3 mirrors Noe 2 with the account parts in cells 21–25 and the second group
                ' in cells 26, 27, 29, 30 and 31, skipping cell 28 in both the query and the
                ' assignments.
                If Form_Kh_Pardakht1.Noe = 3 Then
                    Dim DtTaf1 As New DataTable
                    DtTaf1 = objDbfunctions.FunQry(" select name_h,code_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali.ToString) & " and code_g='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(21).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(22).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(23).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(24).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(25).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If DtTaf1.Rows.Count > 0 Then
                        TextBoxX1.Text = Trim(DtTaf1.Rows(0).Item(1).ToString)
                        TextBoxX2.Text = Trim(DtTaf1.Rows(0).Item(0).ToString)
                    End If
                    g1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(21).Value.ToString)
                    k1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(22).Value.ToString)
                    m1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(23).Value.ToString)
                    t1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(24).Value.ToString)
                    t12 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(25).Value.ToString)

                    Dim Dtl As New DataTable
                    Dtl = objDbfunctions.FunQry(" select case when code_m1>0 then    code_boje else cast(code_groh as nvarchar(10))+ cast(code_m as nvarchar(10)) end as code_h  ,name_m from zirgroh_vabaste where salmali=" & Val(id_salmali) & "  and code_groh='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(26).Value.ToString) & "' and code_m='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(27).Value.ToString) & "'   and code_m1='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(29).Value.ToString) & "'  and code_m2='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(30).Value.ToString) & "'  and code_m3='" & Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(31).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If Dtl.Rows.Count > 0 Then
                        TextBox5.Text = Trim(Dtl.Rows(0).Item(0).ToString.Trim)
                        TextBox6.Text = Trim(Dtl.Rows(0).Item(1).ToString.Trim)
                    End If
                    g = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(26).Value.ToString)
                    z = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(27).Value.ToString)
                    cm1 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(29).Value.ToString)
                    cm2 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(30).Value.ToString)
                    cm3 = Val(Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(31).Value.ToString)

                End If

                ' Called once for the Form_Kh_Pardakht1 block, after whichever Noe case ran, with
                ' the fields it left.
                nomayash()
            End If

            ' The inner Try keeps a failed cell read from reaching the outer Catch. Fields set
            ' before the failure stay, and nomayash() still runs. Parts come from cells 8, 9, 15,
            ' 16 and 17.
            If Form_Show_Taraz6.Visible = True Then
                Try
                    TextBox5.Text = Trim(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    TextBox6.Text = Trim(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    g = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                    z = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                    cm1 = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(15).Value.ToString)
                    cm2 = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(16).Value.ToString)
                    cm3 = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(17).Value.ToString)

                Catch ex As Exception

                End Try

                nomayash()
            End If
            ' Same pattern as the Form_Show_Taraz6 branch, with parts from cells 10, 11, 17, 18
            ' and 19 and the same inner Try guarding the reads.
            If Form_Show_Taraz8.Visible = True Then

                Try
                    TextBox5.Text = Trim(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    TextBox6.Text = Trim(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(1).Value.ToString)

                    g = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                    z = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(11).Value.ToString)
                    cm1 = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(17).Value.ToString)
                    cm2 = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(18).Value.ToString)
                    cm3 = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(19).Value.ToString)

                Catch ex As Exception

                End Try


                nomayash()
            End If

            ' Only code, name, g and z are set, with the code from cell 5 and the name from cell
            ' 2. cm1, cm2 and cm3 keep the values reset() or an earlier branch left, and the
            ' account group is not touched.
            If Form_entakhab_hasab_vabasteMarkazHazine1.Visible = True Then
                TextBox5.Text = Trim(Form_entakhab_hasab_vabasteMarkazHazine1.DataGridView1.CurrentRow.Cells(5).Value.ToString)
                TextBox6.Text = Trim(Form_entakhab_hasab_vabasteMarkazHazine1.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                g = Val(Form_entakhab_hasab_vabasteMarkazHazine1.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                z = Val(Form_entakhab_hasab_vabasteMarkazHazine1.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                nomayash()
            End If

            ' The account group comes from Form_sanad_ha1a's current row, not from
            ' Form_entakhab_hasab_vabasteMarkazHazine3. That form supplies only the second group.
            If Form_entakhab_hasab_vabasteMarkazHazine3.Visible = True Then
                TextBoxX1.Text = Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                g1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                k1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                m1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                t1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(11).Value.ToString)
                t12 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(16).Value.ToString)
                ' The account name column in dtab2's first row is chosen by the deepest non-zero
                ' level. If t12 > 0 Item(9) is used, else if t1 > 0 Item(7), else Item(5). For
                ' example t12 = 0 and t1 = 3 selects Item(7). dtab2 must hold at least one row or
                ' the outer Catch ends the handler.
                If t12 > 0 Then
                    TextBoxX2.Text = Trim(Form_sanad_ha1a.dtab2.Rows(0).Item(9).ToString)
                Else
                    If t1 > 0 Then
                        TextBoxX2.Text = Trim(Form_sanad_ha1a.dtab2.Rows(0).Item(7).ToString)
                    Else
                        TextBoxX2.Text = Trim(Form_sanad_ha1a.dtab2.Rows(0).Item(5).ToString)
                    End If
                End If
                ' The second group's code and name come from cells 1 and 2, and its parts from
                ' cells 7 to 11, of Form_entakhab_hasab_vabasteMarkazHazine3.
                TextBox5.Text = Trim(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                TextBox6.Text = Trim(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                g = Val(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(7).Value.ToString)
                z = Val(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                cm1 = Val(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                cm2 = Val(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                cm3 = Val(Form_entakhab_hasab_vabasteMarkazHazine3.DataGridView1.CurrentRow.Cells(11).Value.ToString)

                nomayash()
            End If

            ' Runs only when neither Form_entakhab_hasab_vabasteMarkazHazine form is visible, so
            ' Form_sanad_ha1a's row is not read a second time after the branches above have used
            ' it. Both sides of each And are evaluated.
            If Form_sanad_ha1a.Visible = True And Form_entakhab_hasab_vabasteMarkazHazine1.Visible = False And Form_entakhab_hasab_vabasteMarkazHazine3.Visible = False Then

                TextBoxX1.Text = Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                g1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                k1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(9).Value.ToString)
                m1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                t1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(11).Value.ToString)
                t12 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(16).Value.ToString)
                ' Same level-based choice of the dtab2 name column as in the
                ' Form_entakhab_hasab_vabasteMarkazHazine3 branch.
                If t12 > 0 Then
                    TextBoxX2.Text = Trim(Form_sanad_ha1a.dtab2.Rows(0).Item(9).ToString)
                Else
                    If t1 > 0 Then
                        TextBoxX2.Text = Trim(Form_sanad_ha1a.dtab2.Rows(0).Item(7).ToString)
                    Else
                        TextBoxX2.Text = Trim(Form_sanad_ha1a.dtab2.Rows(0).Item(5).ToString)
                    End If
                End If
                ' Only the code is taken from the grid here, from cell 2. The name is fetched from
                ' zirgroh_vabaste below, using the part codes read next.
                TextBox5.Text = Trim(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(2).Value.ToString)
                g = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(14).Value.ToString)
                z = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(15).Value.ToString)
                cm1 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(20).Value.ToString)
                cm2 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(21).Value.ToString)
                cm3 = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(22).Value.ToString)

                ' g, z and cm1 to cm3 must be assigned before this query because the where clause
                ' is built from them.
                Dim DtMo As New DataTable
                ' The name is looked up with the codes just read. Like the other zirgroh_vabaste
                ' queries, this one filters on code_a, code_sh and code_b. If nothing
                ' matches, TextBox6 keeps its earlier text.
                DtMo = objDbfunctions.FunQry("select name_m from zirgroh_vabaste where  salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_groh='" & g & "'  and code_m='" & z & "'   and code_m1='" & cm1 & "'   and code_m2='" & cm2 & "'    and code_m3='" & cm3 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'  ", ClsFunction.DataType.DataTable)
                If DtMo.Rows.Count > 0 Then
                    TextBox6.Text = Trim(DtMo.Rows(0).Item(0).ToString)
                End If
                nomayash()
            End If

            ' noe 3 copies the daryaftkonande account and sub-account from Form_Kh_Daryaft2's text
            ' boxes and public code fields. Only g and z are set for the second group, so cm1, cm2
            ' and cm3 keep their previous values.
            If Form_Kh_Daryaft2.Visible And Form_Kh_Daryaft2.noe = 3 Then
                TextBoxX2.Text = Trim(Form_Kh_Daryaft2.t6.Text)
                TextBoxX1.Text = Trim(Form_Kh_Daryaft2.t5.Text)
                g1 = Form_Kh_Daryaft2.code_g_daryaftkonande
                k1 = Form_Kh_Daryaft2.code_k_daryaftkonande
                m1 = Form_Kh_Daryaft2.code_m_daryaftkonande
                t1 = Form_Kh_Daryaft2.code_t_daryaftkonande
                t12 = Form_Kh_Daryaft2.code_t2_daryaftkonande

                TextBox5.Text = Trim(Form_Kh_Daryaft2.t7.Text)
                TextBox6.Text = Trim(Form_Kh_Daryaft2.t8.Text)
                g = Form_Kh_Daryaft2.code_gv_daryaftkonande
                z = Form_Kh_Daryaft2.code_zv_daryaftkonande

                nomayash()
            End If
            ' noe 4 takes the daramad fields and t9 to t12. As in the noe 3 branch, only g and z
            ' are filled for the second group.
            If Form_Kh_Daryaft2.Visible And Form_Kh_Daryaft2.noe = 4 Then
                TextBoxX2.Text = Trim(Form_Kh_Daryaft2.t10.Text)
                TextBoxX1.Text = Trim(Form_Kh_Daryaft2.t9.Text)
                g1 = Form_Kh_Daryaft2.code_g_daramad
                k1 = Form_Kh_Daryaft2.code_k_daramad
                m1 = Form_Kh_Daryaft2.code_m_daramad
                t1 = Form_Kh_Daryaft2.code_t_daramad
                t12 = Form_Kh_Daryaft2.code_t2_daramad

                TextBox5.Text = Trim(Form_Kh_Daryaft2.t11.Text)
                TextBox6.Text = Trim(Form_Kh_Daryaft2.t12.Text)
                g = Form_Kh_Daryaft2.code_gv_daramad
                z = Form_Kh_Daryaft2.code_zv_daramad

                nomayash()
            End If
            ' noe 7 mixes grid cells with the first row of dtab1 and dtab3, which must each have a
            ' row or the outer Catch ends the handler.
            If Form_Kh_Daryaft2.Visible And Form_Kh_Daryaft2.noe = 7 Then

                TextBoxX1.Text = Trim(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(8).Value.ToString)
                TextBoxX2.Text = Trim(Form_Kh_Daryaft2.dtab1.Rows(0).Item(0).ToString)

                g1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(18).Value.ToString)
                k1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(19).Value.ToString)
                m1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(20).Value.ToString)
                t1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(21).Value.ToString)
                t12 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(22).Value.ToString)
                ' The code is the text of cells 23 and 24 joined, e.g. "12" and "5" give "125".
                ' That matches the code_h built from code_groh and code_m in the zirgroh_vabaste
                ' query when code_m1 is 0.
                TextBox5.Text = Trim(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(23).Value.ToString + Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(24).Value.ToString)
                TextBox6.Text = Trim(Form_Kh_Daryaft2.dtab3.Rows(0).Item(0).ToString)

                g = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(23).Value.ToString)
                z = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(24).Value.ToString)

                nomayash()
            End If
            ' noe 8 follows the noe 7 pattern with account parts in cells 25–29, second-group
            ' parts in cells 30 and 31, and names from the first rows of dtab4 and dtab5.
            If Form_Kh_Daryaft2.Visible And Form_Kh_Daryaft2.noe = 8 Then

                TextBoxX1.Text = Trim(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(10).Value.ToString)
                TextBoxX2.Text = Trim(Form_Kh_Daryaft2.dtab4.Rows(0).Item(0).ToString)

                g1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(25).Value.ToString)
                k1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(26).Value.ToString)
                m1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(27).Value.ToString)
                t1 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(28).Value.ToString)
                t12 = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(29).Value.ToString)
                TextBox5.Text = Trim(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(30).Value.ToString + Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(31).Value.ToString)
                TextBox6.Text = Trim(Form_Kh_Daryaft2.dtab5.Rows(0).Item(0).ToString)

                g = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(30).Value.ToString)
                z = Val(Form_Kh_Daryaft2.DataGridView1.CurrentRow.Cells(31).Value.ToString)

                nomayash()
            End If
            ' The account group here is read from ch, nh, set_data.g, k, m, tf1 and tf2 rather
            ' than from the caller form. Those values must already be set when this form is shown.
            If Form_MororHesabM.Visible Then
                TextBoxX1.Text = ch
                TextBoxX2.Text = nh
                g1 = Val(set_data.g)
                k1 = Val(k)
                m1 = Val(m)
                t1 = Val(tf1)
                t12 = Val(tf2)

                TextBox5.Text = Trim(Form_MororHesabM.GridEX1.CurrentRow.Cells(1).Value.ToString)
                TextBox6.Text = Trim(Form_MororHesabM.GridEX1.CurrentRow.Cells(2).Value.ToString)

                g = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(16).Value.ToString)
                z = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(17).Value.ToString)
                cm1 = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(19).Value.ToString)
                cm2 = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(20).Value.ToString)
                cm3 = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(21).Value.ToString)
                ' c3 decides which pair of range boxes gets Form_MororHesabM's t1 and t2. Index 0
                ' fills TextBox3/TextBox4 under RadioButton2; any other index fills
                ' TextBox1/TextBox2 under RadioButton1.
                If Form_MororHesabM.c3.SelectedIndex = 0 Then
                    RadioButton2.Checked = True
                    TextBox3.Text = Form_MororHesabM.t1.Text
                    TextBox4.Text = Form_MororHesabM.t2.Text
                Else
                    RadioButton1.Checked = True
                    TextBox1.Text = Form_MororHesabM.t1.Text
                    TextBox2.Text = Form_MororHesabM.t2.Text
                End If
                ' c7 indexes map to ComboBox1 indexes 0→3, 1→1, 2→0 and 3→2. Any other c7 index
                ' leaves ComboBox1 unchanged, since each check stands alone.
                If Form_MororHesabM.c7.SelectedIndex = 0 Then
                    ComboBox1.SelectedIndex = 3
                End If
                If Form_MororHesabM.c7.SelectedIndex = 1 Then
                    ComboBox1.SelectedIndex = 1
                End If
                If Form_MororHesabM.c7.SelectedIndex = 2 Then
                    ComboBox1.SelectedIndex = 0
                End If
                If Form_MororHesabM.c7.SelectedIndex = 3 Then
                    ComboBox1.SelectedIndex = 2
                End If
                ' The three check boxes copy Form_MororHesabM's states before nomayash() runs, so
                ' it sees the same options as the caller.
                ch1.Checked = Form_MororHesabM.ch1.Checked
                ch2.Checked = Form_MororHesabM.ch2.Checked
                ch3.Checked = Form_MororHesabM.ch3.Checked
                nomayash()
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
