' Shows the details of the selected row of DataGridView1 and works out its balances in one call.
' The row's five account codes (cells 8, 9, 10, 11 and 16) fill ListBox1 and build a
' slash-separated path that is written back into cell 3. The row's group and level codes, or its
' allocation rows in sanad2markazhazine, fill TextBoxX1. TextBoxX3 gets a net balance that depends
' on which column holds the current cell, and TextBoxX4 gets a budget remainder. The work runs in
' four Try blocks in a fixed order, and each block clears only its own outputs when it fails.
' Option Compare Text makes string comparisons, such as the tests against "", case-insensitive.
Option Compare Text
Imports System.Data.OleDb

Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Partial Public Class Form_sanad_ha1a
    Inherits Form

    ''' <summary>
    ''' Needs DataGridView1.CurrentRow and CurrentCell to be set. If either is missing, each block
    ''' throws inside its own Try and falls back to clearing its outputs. The method also reads and
    ''' overwrites shared members: NameHesab, dtab2, dtab3, set_data, set_narmafzar, TagsimArgam,
    ''' CodeGDaramad and CodeGHazine. Cell numbers are fixed: 8, 9, 10, 11 and 16 hold the account
    ''' codes, 14 and 15 the group and subgroup, 18 the row number r, and 20 to 22 the three level
    ''' codes.
    ''' </summary>
    Sub enter_moshkhat()
        ' Any exception in this first block clears ListBox1 and TextBoxX1 and skips the write to
        ' cell 3, so the row keeps its old path. NameHesab keeps whatever value it had reached
        ' when the failure happened.
        Try
            ' TextBoxX3 is reset first. The later blocks only set it for column 1 or column 2, and
            ' leave it untouched in some branches, such as a zero net in column 2. A value from
            ' the previous row would otherwise stay on screen.
            TextBoxX3.Text = ""

            ' NameHesab first takes the account's name_h. It is then overwritten by the name from
            ' the deepest matching subgroup level, so after the call it holds the most specific
            ' name found.
            NameHesab = ""
            ' The path is built up step by step and stored in cell 3 at the end of the first
            ' block. For example, name_k "A", name_m "B", an empty name_t and name_t2 "C" give
            ' "A/B/C". If name_k is empty, the path starts with a slash, such as "/B".
            Dim masir_hesab As String = ""

            ' Looks up the hierarchy names for the row's five codes in serch_hasab, limited to the
            ' current salmali and the five set_data codes. The cell values are trimmed and single
            ' quotes are doubled before being placed into the SQL text. The select list order
            ' matters, because indices 0 to 9 are read by position below and only name_h is read
            ' by name.
            dtab2 = objDbfunctions.FunQry(" select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=" & Trim(set_data.id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' Only the first matching row is used. With no match, the list is emptied and both the
            ' path and NameHesab stay empty.
            If dtab2.Rows.Count > 0 Then
                ListBox1.Items.Clear()
                ' Each hierarchy level is one "label : code - name" line, with an empty item
                ' between levels for spacing. The codes are read from the even indices 0, 2, 4, 6
                ' and 8, and the names from the odd indices that follow them.
                ListBox1.Items.Add("گروه : " & Trim(dtab2.Rows(0).Item(0).ToString) & " - " & Trim(dtab2.Rows(0).Item(1).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("کل : " & Trim(dtab2.Rows(0).Item(2).ToString) & " - " & Trim(dtab2.Rows(0).Item(3).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("معین : " & Trim(dtab2.Rows(0).Item(4).ToString) & " - " & Trim(dtab2.Rows(0).Item(5).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("تفصیل1: " & Trim(dtab2.Rows(0).Item(6).ToString) & " - " & Trim(dtab2.Rows(0).Item(7).ToString))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("تفصیل2: " & Trim(dtab2.Rows(0).Item(8).ToString) & " - " & Trim(dtab2.Rows(0).Item(9).ToString))

                NameHesab = Trim(dtab2.Rows(0).Item("name_h").ToString)

                ' The path starts from name_k (item 3), not from name_g (item 1), so the top group
                ' name never appears in the path. Each empty name is skipped so that no double
                ' slashes appear.
                If Trim(dtab2.Rows(0).Item(3).ToString) <> "" Then
                    masir_hesab = Trim(dtab2.Rows(0).Item(3).ToString)
                End If
                If Trim(dtab2.Rows(0).Item(5).ToString) <> "" Then
                    masir_hesab = masir_hesab & "/" & Trim(dtab2.Rows(0).Item(5).ToString)
                End If
                If Trim(dtab2.Rows(0).Item(7).ToString) <> "" Then
                    masir_hesab = masir_hesab & "/" & Trim(dtab2.Rows(0).Item(7).ToString)
                End If
                If Trim(dtab2.Rows(0).Item(9).ToString) <> "" Then
                    masir_hesab = masir_hesab & "/" & Trim(dtab2.Rows(0).Item(9).ToString)
                End If
            Else
                ' Clears the list when serch_hasab has no row for these codes. The path is still
                ' empty at this point, but the group branches below may still add to it.
                ListBox1.Items.Clear()
            End If
            ' TextBoxX1 is rebuilt from scratch by exactly one of the two branches below.
            TextBoxX1.Clear()
            Dim dt_m3 As New DataTable
            ' Reads the allocation rows for this voucher line. The voucher is Val(TextBox1.Text)
            ' and the line is Val of cell 18. Val turns text that is not a number into 0, so an
            ' empty voucher box matches voucher 0. Each returned row carries the group, subgroup
            ' and three level codes at columns 0 to 4, and the loop below uses them by position.
            dt_m3 = objDbfunctions.FunQry("select   code_goroh, code_zirgoroh, code_m1, code_m2, code_m3  from sanad2markazhazine  where  salmali=" & Trim(set_data.id_salmali) & " and  code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' Chooses the branch. With no allocation rows, the group information comes straight
            ' from grid cells 14, 15 and 20 to 22. With one or more rows, a separate block with
            ' balance lines is built for each row.
            If dt_m3.Rows.Count < 1 Then


                ' The group name comes from groh_vabaste, matched on code_m equal to the number in
                ' cell 14.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from groh_vabaste where salmali=" & Trim(set_data.id_salmali) & " and code_m='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ' Shows the code from the grid cell and the name from the database. A group
                    ' without a name still gets a TextBoxX1 line but adds nothing to the path.
                    TextBoxX1.Text = "گروه :" & Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                    If Trim(dtab3.Rows(0).Item(1).ToString) <> "" Then
                        masir_hesab = masir_hesab & "/" & Trim(dtab3.Rows(0).Item(1).ToString)
                    End If

                End If
                ' Holds the name from the deepest level that matched. Only this one name is added
                ' to the path, after all four queries.
                Dim nmzirgroh As String = ""

                ' The four level queries are tried in order, and each match overwrites NameHesab
                ' and nmzirgroh. The deepest level found wins, and only that name is appended to
                ' the path. Level 1 needs code_m1 = 0 and level 2 needs code_m1 > 0 with code_m2 =
                ' 0; levels 3 and 4 follow the same pattern. Only the level-1 query also requires
                ' code_m > 0. Each level line shows its own code: column 15 for level 1, columns
                ' 20 to 22 for levels 2 to 4.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where code_m>0 and  salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_m1=0 ", ClsFunction.DataType.DataTable)
                ' Level-1 match: this line shows the grid's cell 15 code, then NameHesab and
                ' nmzirgroh take this level's name until a deeper level replaces it.
                If dtab3.Rows.Count > 0 Then
                    TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح1 :" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                    NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                    nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)
                End If

                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'  and code_m1>0  and code_m2=0  ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح2 :" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                    NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                    nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)
                End If

                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'  and code_m2>0  and code_m3=0  ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح3 :" & Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                    NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                    nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)
                End If
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) & "'   and code_m3>0 ", ClsFunction.DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح4 :" & Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                    NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                    nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)
                End If
                ' For example, if levels 1 and 2 match but 3 and 4 do not, only the level-2 name
                ' is added, giving something like "A/B/Group/Level2Name". If no level matches, the
                ' path ends at the group name.
                If nmzirgroh <> "" Then
                    masir_hesab = masir_hesab & "/" & nmzirgroh
                End If

            Else
                ' One block per allocation row. TextBoxX1 and masir_hesab keep growing across the
                ' iterations, so two allocation rows add two group names and two subgroup names to
                ' the path. NameHesab ends with the deepest name found for the last row that had
                ' any match.
                For j As Integer = 0 To dt_m3.Rows.Count - 1
                    ' These four values are reset on each pass, so a row with no postings or no
                    ' budget figure never shows the previous row's amounts.
                    Dim take As String = ""
                    Dim mande_bodje As String = ""
                    Dim me_bod As Double = 0
                    Dim me_bas As Double = 0
                    Dim dtk3 As New DataTable
                    ' Sums mab over the allocation rows joined to sanad2 and sanad1 for the same
                    ' account codes and the same five allocation codes. Only vouchers whose date_s
                    ' is at or before the text in TextBox2 are counted, and the comparison is done
                    ' on the strings as written.
                    dtk3 = objDbfunctions.FunQry(" SELECT        SUM(sanad2markazhazine.mab) AS Expr1 FROM            sanad2 INNER JOIN sanad2markazhazine ON sanad2.salmali = sanad2markazhazine.salmali AND sanad2.code_s = sanad2markazhazine.code_s AND sanad2.r = sanad2markazhazine.r AND   sanad2.code_da = sanad2markazhazine.code_da AND sanad2.code_dy = sanad2markazhazine.code_dy INNER JOIN   sanad1 ON sanad2.salmali = sanad1.salmali AND sanad2.code_s = sanad1.code_s AND sanad2.code_dy = sanad1.code_dy AND sanad2.code_da = sanad1.code_da AND     sanad2.code_b = sanad1.code_b   where sanad1.date_s<='" & Trim(TextBox2.Text).Replace("'", "''") & "' and  sanad1.salmali=" & Trim(set_data.id_salmali.ToString) & " and sanad2.code_g='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'and sanad2.code_k='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'and sanad2.code_m='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString).Replace("'", "''") & "'and sanad2.code_t='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString).Replace("'", "''") & "' and sanad2.code_t2='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "' and sanad2.code_a='" & set_data.code_a & "'  and sanad2.code_sh='" & set_data.code_sh & "' and sanad2.code_b='" & set_data.code_b & "' and sanad2.code_da='" & set_data.code_da & "' and sanad2.code_dy='" & set_data.code_dy & "'  and sanad2markazhazine.code_goroh='" & Val(dt_m3.Rows(j)(0).ToString) & "'and sanad2markazhazine.code_zirgoroh='" & Val(dt_m3.Rows(j)(1).ToString) & "'and sanad2markazhazine.code_m1='" & Val(dt_m3.Rows(j)(2).ToString) & "'and sanad2markazhazine.code_m2='" & Val(dt_m3.Rows(j)(3).ToString) & "' and sanad2markazhazine.code_m3='" & Val(dt_m3.Rows(j)(4).ToString) & "'  ", ClsFunction.DataType.DataTable)
                    If dtk3.Rows.Count > 0 Then
                        ' me_bod keeps the signed sum for the budget remainder below. A NULL sum
                        ' becomes an empty string, so Val gives 0.
                        me_bod = Val(dtk3.Rows(0).Item(0).ToString)
                        ' The sign chooses the suffix: a negative sum shows its absolute value
                        ' with بس, and a positive sum shows it with بد. A zero sum leaves take
                        ' empty, so no balance line is written for this row.
                        If Val(dtk3.Rows(0).Item(0).ToString) < 0 Then
                            take = Math.Abs(Val(dtk3.Rows(0).Item(0).ToString)).ToString("N0") & " بس "
                        End If
                        If Val(dtk3.Rows(0).Item(0).ToString) > 0 Then
                            take = Math.Abs(Val(dtk3.Rows(0).Item(0).ToString)).ToString("N0") & " بد "
                        End If
                    End If

                    '''''''''''''''''''''''''''''''''' yebodjeh
                    Dim dt_v As New DataTable
                    ' Checks whether budje_date has a row with sabt_motamem set to '1' for this
                    ' salmali and the set_data codes. If it has none, the budget figure comes from
                    ' mab_mosavab; otherwise it comes from mab_motamem.
                    dt_v = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_motamem='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                    If dt_v.Rows.Count < 1 Then
                        ' The amount is multiplied by TagsimArgam inside the SQL, so me_bas is
                        ' already scaled. It stays 0 when there is no matching budget line.
                        dtk3 = objDbfunctions.FunQry(" SELECT       mab_mosavab*" & TagsimArgam.ToString & "  FROM            budje_pishnahadi_hazinejariE   where   salmali=" & Trim(set_data.id_salmali.ToString) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_gv='" & Val(dt_m3.Rows(j)(0).ToString) & "'and code_zv='" & Val(dt_m3.Rows(j)(1).ToString) & "'and code_m1='" & Val(dt_m3.Rows(j)(2).ToString) & "'and code_m2='" & Val(dt_m3.Rows(j)(3).ToString) & "' and code_m3='" & Val(dt_m3.Rows(j)(4).ToString) & "'  ", ClsFunction.DataType.DataTable)
                    Else
                        dtk3 = objDbfunctions.FunQry(" SELECT       mab_motamem*" & TagsimArgam.ToString & "  FROM            budje_pishnahadi_hazinejariE   where   salmali=" & Trim(set_data.id_salmali.ToString) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_gv='" & Val(dt_m3.Rows(j)(0).ToString) & "'and code_zv='" & Val(dt_m3.Rows(j)(1).ToString) & "'and code_m1='" & Val(dt_m3.Rows(j)(2).ToString) & "'and code_m2='" & Val(dt_m3.Rows(j)(3).ToString) & "' and code_m3='" & Val(dt_m3.Rows(j)(4).ToString) & "'  ", ClsFunction.DataType.DataTable)
                    End If
                    ' Only the first returned row is used as the budget amount.
                    If dtk3.Rows.Count > 0 Then
                        me_bas = Val(dtk3.Rows(0).Item(0).ToString)
                    End If
                    ' The allocation row's group code (column 0) gives the group name. The name is
                    ' added both to TextBoxX1 and to the shared path.
                    dtab3 = objDbfunctions.FunQry(" select code_m,name_m from groh_vabaste where salmali=" & Trim(set_data.id_salmali) & " and code_m='" & Val(dt_m3.Rows(j)(0).ToString()) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab3.Rows.Count > 0 Then
                        ' On the first line of the box no leading newline is added. This happens
                        ' when the first allocation row is the first thing written after the
                        ' clear.
                        If TextBoxX1.Text.Trim = "" Then
                            TextBoxX1.Text = "گروه :" & Trim(dtab3.Rows(0).Item("code_m").ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                        Else
                            TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "گروه :" & Trim(dtab3.Rows(0).Item("code_m").ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                        End If

                        If Trim(dtab3.Rows(0).Item(1).ToString) <> "" Then
                            masir_hesab = masir_hesab & "/" & Trim(dtab3.Rows(0).Item(1).ToString)
                        End If
                    End If


                    ' Declared inside the loop, so each allocation row begins with no subgroup
                    ' name and adds only its own deepest level to the path.
                    Dim nmzirgroh As String = ""

                    ' Same level pattern as the grid branch, but the codes come from the
                    ' allocation row. Unlike the grid-branch level-1 query, this one does not
                    ' require code_m > 0. The code shown here is read from the database's code_m
                    ' column rather than from a grid cell.
                    dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(dt_m3.Rows(j)(0).ToString) & "' and code_m='" & Val(dt_m3.Rows(j)(1).ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_m1=0 ", ClsFunction.DataType.DataTable)
                    If dtab3.Rows.Count > 0 Then
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح1 :" & Trim(dtab3.Rows(0).Item("code_m").ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                        NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                        nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)

                    End If

                    ' code_boje is aliased as code_m1, and the display line below reads it by that
                    ' alias name. Levels 3 and 4 follow the same pattern with the aliases code_m2
                    ' and code_m3.
                    dtab3 = objDbfunctions.FunQry(" select  code_boje as code_m1,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(dt_m3.Rows(j)(0).ToString) & "' and code_m='" & Val(dt_m3.Rows(j)(1).ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_m1='" & Val(dt_m3.Rows(j)(2).ToString) & "'  and code_m1>0  and code_m2=0  ", ClsFunction.DataType.DataTable)
                    If dtab3.Rows.Count > 0 Then
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح2 :" & Trim(dtab3.Rows(0).Item("code_m1").ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                        NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                        nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)

                    End If

                    dtab3 = objDbfunctions.FunQry(" select  code_boje as code_m2,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(dt_m3.Rows(j)(0).ToString) & "' and code_m='" & Val(dt_m3.Rows(j)(1).ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_m1='" & Val(dt_m3.Rows(j)(2).ToString) & "'  and code_m2='" & Val(dt_m3.Rows(j)(3).ToString) & "'  and code_m2>0  and code_m3=0  ", ClsFunction.DataType.DataTable)
                    If dtab3.Rows.Count > 0 Then
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح3 :" & Trim(dtab3.Rows(0).Item("code_m2").ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                        NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                        nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)

                    End If


                    dtab3 = objDbfunctions.FunQry(" select  code_boje as code_m3,name_m from zirgroh_vabaste where salmali=" & Trim(set_data.id_salmali) & "  and code_groh='" & Val(dt_m3.Rows(j)(0).ToString) & "' and code_m='" & Val(dt_m3.Rows(j)(1).ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_m1='" & Val(dt_m3.Rows(j)(2).ToString) & "'  and code_m2='" & Val(dt_m3.Rows(j)(3).ToString) & "'  and code_m3='" & Val(dt_m3.Rows(j)(4).ToString) & "'   and code_m3>0 ", ClsFunction.DataType.DataTable)
                    If dtab3.Rows.Count > 0 Then
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح4 :" & Trim(dtab3.Rows(0).Item("code_m3").ToString) & "-" & Trim(dtab3.Rows(0).Item(1).ToString)
                        NameHesab = Trim(dtab3.Rows(0).Item("name_m").ToString)
                        nmzirgroh = Trim(dtab3.Rows(0).Item("name_m").ToString)

                    End If
                    ' Adds only the deepest name found for this allocation row. Each row adds at
                    ' most one subgroup segment.
                    If nmzirgroh <> "" Then
                        masir_hesab = masir_hesab & "/" & nmzirgroh
                    End If

                    ' The posted balance line appears only when the sum was nonzero. A row with no
                    ' postings shows only its group and level lines, plus the budget line if a
                    ' budget exists.
                    If take <> "" Then
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "مانده حساب :" & take
                    End If
                    ' A line is written when either figure is nonzero. The remainder is me_bas −
                    ' me_bod, e.g. 1,000,000 − 250,000 = 750,000, shown with the بد suffix. If the
                    ' two are equal, mande_bodje stays empty and the label is shown with no amount.
                    If (me_bod <> 0 Or me_bas <> 0) Then
                        ' tav1 is positive when the budget is larger than what was posted against
                        ' it.
                        Dim tav1 As Double = 0
                        tav1 = me_bas - me_bod
                        If tav1 < 0 Then
                            mande_bodje = Math.Abs(tav1).ToString("N0") & " بس "
                        End If
                        If tav1 > 0 Then
                            mande_bodje = Math.Abs(tav1).ToString("N0") & " بد "
                        End If
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "مانده بودجه :" & mande_bodje
                    End If
                    ' A dashed separator closes every allocation row's block, including the last
                    ' one.
                    TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "-----------------------------------"
                Next

            End If
            ' Writes the path into cell 3 of the current row. This changes the grid's data and can
            ' trigger any cell-change handling that is attached to the grid.
            DataGridView1.CurrentRow.Cells(3).Value = masir_hesab
        Catch ex As Exception
            ' On failure both displays are cleared together, so a half-built listing is never left
            ' on screen.
            ListBox1.Items.Clear()
            TextBoxX1.Clear()
        End Try

        ' dtanbar is shared by the column-1 block and the column-2 block. Each of them replaces it
        ' with its own query result.
        Dim dtanbar As New DataTable
        Try
            ' The ledger balance is shown only when the current cell is in column 1. For other
            ' columns this block does nothing.
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then

                ' Nets mab_bad minus mab_bas over every sanad2 line with the row's five account
                ' codes, for vouchers in sanad1 dated up to TextBox2. The sign of the result gives
                ' the side of the balance.
                dtanbar = objDbfunctions.FunQry("SELECT      sum(    sanad2.mab_bad -   sanad2.mab_bas) AS Expr1 FROM              sanad2 INNER JOIN  sanad1 ON   sanad2.salmali =   sanad1.salmali AND   sanad2.code_s =   sanad1.code_s AND   sanad2.code_dy =   sanad1.code_dy AND   sanad2.code_da =   sanad1.code_da  where sanad1.date_s<='" & Trim(TextBox2.Text).Replace("'", "''") & "' and  sanad1.salmali=" & Trim(set_data.id_salmali.ToString) & " and sanad2.code_g='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'and sanad2.code_k='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'and sanad2.code_m='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString).Replace("'", "''") & "'and sanad2.code_t='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString).Replace("'", "''") & "' and sanad2.code_t2='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "' and sanad2.code_a='" & set_data.code_a & "'  and sanad2.code_sh='" & set_data.code_sh & "' and sanad2.code_b='" & set_data.code_b & "' and sanad2.code_da='" & set_data.code_da & "' and sanad2.code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtanbar.Rows.Count > 0 Then
                    Dim me_net As Double = 0

                    ' A NULL sum (no postings) becomes 0 through Val and shows as "0".
                    me_net = Val(dtanbar.Rows(0).Item(0).ToString)

                    ' For example, a net of -1500 shows as "1,500 بس" in red, a net of 2000 shows
                    ' as "2,000 بد" in black, and 0 shows as "0". The number format follows the
                    ' current culture.
                    If me_net < 0 Then
                        TextBoxX3.Text = Math.Abs(me_net).ToString("N0") & " بس "
                    End If
                    If me_net > 0 Then
                        TextBoxX3.Text = Math.Abs(me_net).ToString("N0") & " بد "
                    End If
                    If me_net = 0 Then
                        TextBoxX3.Text = "0"
                    End If
                    ' Red marks only a negative net. Zero and positive results are black.
                    If me_net < 0 Then
                        TextBoxX3.ForeColor = Color.Red
                    Else
                        TextBoxX3.ForeColor = Color.Black
                    End If

                Else
                    ' An empty result table blanks the box, but a SUM query returns one row even
                    ' when it finds no lines.
                    TextBoxX3.Text = ""

                End If
            End If
        Catch ex As Exception
            ' A failed query or missing cell blanks the balance instead of showing a value from an
            ' earlier row.
            TextBoxX3.Text = ""
        End Try
        Try

            ' With As New, each of these three variables gets its own empty DataTable. That is why
            ' the Rows.Count checks below are valid when no budget query ran for the row.
            Dim dt_bmosav, dt_bmotam, dt_bhazine As New DataTable
            ' bhazine stays 0 unless one of the two budget branches below runs. A 0 result clears
            ' TextBoxX4.
            Dim mosavab, motamem, bhazine As Double
            mosavab = 0
            motamem = 0
            bhazine = 0
            ' The first budget branch. It runs when NoeMali is 3 or SystemB is true. The second
            ' branch below needs NoeMali to differ from 3 and SystemB to be false, so at most one
            ' of the two branches runs.
            If set_narmafzar.NoeMali = 3 Or set_narmafzar.SystemB = True Then
                ' Applies only to rows whose code_g equals CodeGDaramad or CodeGHazine and whose
                ' code_k and code_m are both positive. Otherwise bhazine stays 0.
                If (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGDaramad Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine) And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 Then

                    ' mosavab here is the sum of mab_bad for the account. It has no date limit, so
                    ' it covers the whole salmali for the set_data codes.
                    dt_bmosav = objDbfunctions.FunQry(" select sum (mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    Dim dtvaziat As New DataTable

                    ' A budje_date row with sabt_mosavab = '1' decides which set of budget columns
                    ' is read. If there is no such row, the first set of columns below is used.
                    dtvaziat = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_mosavab='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
                    Dim bbudje As Double = 0
                    ' bbudje stays 0 when no budget query matches this code_g and code_k
                    ' combination.
                    If dtvaziat.Rows.Count < 1 Then
                        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGDaramad Then
                            dt_bhazine = objDbfunctions.FunQry(" select mab_boje_m*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        End If
                        ' In this branch NoeMali can only be 1 when SystemB is true. If this test
                        ' holds, every CodeGHazine row reads budje_pishnahadi_hazinejari. If it
                        ' fails, code_k decides the table: 1 or 2 read hazinejari, 3 sums the
                        ' omrani source table, and any other code_k reads nothing.
                        If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then


                            If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine Then

                                dt_bhazine = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                        Else
                            If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine And (Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 1 Or Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 2) Then
                                dt_bhazine = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 3 Then

                                ' Sums ms_etabar_pishnahadi over every matching row and scales the
                                ' total by TagsimArgam inside the SQL.
                                dt_bhazine = objDbfunctions.FunQry(" select sum(ms_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                        End If

                        ' Only the first cell of the result is used. For a code_g that matched no
                        ' query, the table is still the empty one from the declaration, and bbudje
                        ' stays 0.
                        If dt_bhazine.Rows.Count > 0 Then
                            bbudje = Val(dt_bhazine.Rows(0)(0).ToString)
                        End If

                    Else
                        ' If the flagged row also has sabt_motamem set, the motamem columns are
                        ' used: mab_boje_motamem, mab_motamem and mt_etabar_pishnahadi. If not,
                        ' the branch at the Else repeats the same column choice as the no-row
                        ' case.
                        If dtvaziat.Rows(0).Item(1) = True Then
                            If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGDaramad Then
                                dt_bhazine = objDbfunctions.FunQry(" select mab_boje_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            ' Same test as in the first case, so the choice of table by code_k
                            ' works the same way in all three cases; only the column names change.
                            If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then

                                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine Then
                                    dt_bhazine = objDbfunctions.FunQry(" select mab_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            Else
                                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine And (Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 1 Or Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 2) Then
                                    dt_bhazine = objDbfunctions.FunQry(" select mab_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 3 Then

                                    dt_bhazine = objDbfunctions.FunQry(" select sum(mt_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If

                            End If
                            ' bbudje takes the first cell of whichever query ran last for this
                            ' row.
                            If dt_bhazine.Rows.Count > 0 Then
                                bbudje = Val(dt_bhazine.Rows(0)(0).ToString)
                            End If
                        Else
                            ' A row is flagged as mosavab but not as motamem. The lookups here are
                            ' the same as in the case with no flagged row.
                            If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGDaramad Then
                                dt_bhazine = objDbfunctions.FunQry(" select mab_boje_m*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then

                                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine Then
                                    dt_bhazine = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            Else
                                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine And (Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 1 Or Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 2) Then
                                    dt_bhazine = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGHazine And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 3 Then

                                    dt_bhazine = objDbfunctions.FunQry(" select sum(ms_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If

                            End If
                            If dt_bhazine.Rows.Count > 0 Then
                                bbudje = Val(dt_bhazine.Rows(0)(0).ToString)
                            End If
                        End If
                    End If
                    ' motamem is the sum of mab_bas for the same account and scope as mosavab
                    ' above.
                    dt_bmotam = objDbfunctions.FunQry(" select sum (mab_bas) from sanad2 where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dt_bmosav.Rows.Count > 0 Then
                        mosavab = Val(dt_bmosav.Rows(0)(0).ToString)
                    End If
                    If dt_bmotam.Rows.Count > 0 Then
                        motamem = Val(dt_bmotam.Rows(0)(0).ToString)
                    End If

                    ' For example, with bbudje 1,000,000, debits 300,000 and credits 100,000, the
                    ' net movement is 200,000. An income row (CodeGDaramad) gives 1,200,000, and
                    ' any other row gives 800,000.
                    If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGDaramad Then
                        bhazine = bbudje + (mosavab - motamem)
                    Else
                        bhazine = bbudje - (mosavab - motamem)
                    End If
                End If
            End If

            ' The second budget branch. It needs NoeMali to be neither 0 nor 3, SystemB to be
            ' false, code_g to be 7 or 8, and all four lower codes (cells 9, 10, 11 and 16) to be
            ' positive.
            If set_narmafzar.NoeMali <> 0 And set_narmafzar.NoeMali <> 3 And set_narmafzar.SystemB = False And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 7 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 8) And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) > 0 Then
                Dim bb As Double = 0

                ' These three queries filter only on salmali and the five account codes, so rows
                ' for every set_data code are counted together.
                dt_bmosav = objDbfunctions.FunQry(" select sum (mab_bad) from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & " ", ClsFunction.DataType.DataTable)
                ' bb comes from sum_mande in boje_kol, taken from the first row. If there is no
                ' row, bb stays 0.
                dt_bhazine = objDbfunctions.FunQry(" select sum_mande from boje_kol where salmali=" & set_data.id_salmali.ToString & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "", ClsFunction.DataType.DataTable)
                dt_bmotam = objDbfunctions.FunQry(" select sum (mab_bas) from sanad2 where salmali=" & set_data.id_salmali.ToString & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "", ClsFunction.DataType.DataTable)
                If dt_bmosav.Rows.Count > 0 Then
                    mosavab = Val(dt_bmosav.Rows(0)(0).ToString)
                End If
                If dt_bmotam.Rows.Count > 0 Then
                    motamem = Val(dt_bmotam.Rows(0)(0).ToString)
                End If
                If dt_bhazine.Rows.Count > 0 Then
                    bb = Val(dt_bhazine.Rows(0)(0).ToString)
                End If

                ' Uses the same formula as the first branch, with bb in place of bbudje. The
                ' income case is still chosen by comparing code_g with CodeGDaramad.
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = CodeGDaramad Then
                    bhazine = bb + (mosavab - motamem)
                Else
                    bhazine = bb - (mosavab - motamem)
                End If

            End If
            ' A negative remainder shows as, for example, "5,000 بس" in red, and a positive one
            ' with بد in black. A zero remainder, or no branch running, empties the box.
            If bhazine <> 0 Then
                If bhazine < 0 Then
                    TextBoxX4.Text = Math.Abs(bhazine).ToString("N0") & " بس "
                End If
                If bhazine > 0 Then
                    TextBoxX4.Text = Math.Abs(bhazine).ToString("N0") & " بد "
                End If
                If bhazine < 0 Then
                    TextBoxX4.ForeColor = Color.Red
                Else
                    TextBoxX4.ForeColor = Color.Black
                End If
            Else
                TextBoxX4.Clear()
            End If
        Catch ex As Exception
            ' Any failure while computing the budget leaves TextBoxX4 empty rather than stale.
            TextBoxX4.Clear()
        End Try

        ' The fourth block handles column 2. When its condition holds, the method ends here and
        ' the final clearing block never runs.
        Try

            ' AndAlso makes sure the cell value is read only in column 2. An empty cell there
            ' throws on ToString, and the Catch below then shows "0".
            If DataGridView1.CurrentCell.ColumnIndex = 2 AndAlso Val(DataGridView1.CurrentCell.Value.ToString) > 0 Then

                ' Unlike the column-1 query, this one also filters on the group and subgroup codes
                ' from cells 14 and 15. It returns the separate mab_bad and mab_bas lines, which
                ' are netted in the loop below.
                dtanbar = objDbfunctions.FunQry(" select mab_bad,mab_bas from sanad where date_s<='" & Trim(TextBox2.Text).Replace("'", "''") & "' and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString).Replace("'", "''") & "' and code_goroh='" & Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString).Replace("'", "''") & "' and code_zirgoroh='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtanbar.Rows.Count > 0 Then
                    Dim me_net As Double = 0

                    For i As Integer = 0 To dtanbar.Rows.Count - 1
                        ' For example, rows (500, 0) and (0, 800) give 0 + 500 − 0 + 0 − 800 =
                        ' −300, which shows as "300 بس".
                        me_net = me_net + Val(dtanbar.Rows(i).Item(0).ToString) - Val(dtanbar.Rows(i).Item(1).ToString)
                    Next


                    ' A net of exactly zero sets neither text. The box then keeps the empty value
                    ' from the start of the method, because the column-1 block did not run for
                    ' column 2.
                    If me_net < 0 Then
                        TextBoxX3.Text = Math.Abs(me_net).ToString("N0") & " بس "
                    End If
                    If me_net > 0 Then
                        TextBoxX3.Text = Math.Abs(me_net).ToString("N0") & " بد "
                    End If
                    If me_net < 0 Then
                        TextBoxX3.ForeColor = Color.Red
                    Else
                        TextBoxX3.ForeColor = Color.Black
                    End If
                Else
                    ' With no matching lines the integer 0 is assigned. Under Option Strict Off it
                    ' is converted to the text "0".
                    TextBoxX3.Text = 0

                End If
                ' Leaving here keeps the column-2 balance. Without it, the final block could blank
                ' TextBoxX3 again.
                Exit Sub
            End If
        Catch ex As Exception
            ' A failure in the column-2 lookup shows "0" instead of leaving the box empty.
            TextBoxX3.Text = 0
        End Try
        Try
            ' And binds tighter than Or, so this reads as (column is neither 1 nor 2) Or (value is
            ' 0). For example, column 1 with a value of 0 has its balance from the column-1 block
            ' cleared again. An exception here, such as a null cell value, is swallowed and leaves
            ' TextBoxX3 as it was.
            If DataGridView1.CurrentCell.ColumnIndex <> 1 And DataGridView1.CurrentCell.ColumnIndex <> 2 Or Val(DataGridView1.CurrentCell.Value.ToString) = 0 Then
                ' Column 2 with a positive value never reaches this line, because of the Exit Sub.
                ' So the blanking applies only to other columns and to zero values.
                TextBoxX3.Text = ""

            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
