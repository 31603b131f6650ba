' Builds the detail panels for the current row of DataGridView1. ListBox1 gets the row's account
' code levels and names from serch_hasab. TextBoxX1 gets group and level names, plus two balances
' for each matching Sanad2Delmarkazhazine row. TextBoxX3 gets a running balance when the current
' cell is in column 1 or 2, and TextBoxX4 gets a computed remaining figure. enter_moshkhat runs
' four Try blocks in a fixed order; a failure in one clears only the controls that block fills,
' and the next block still runs. Queries share id_salmali, the code_a, code_sh, code_b, code_da,
' code_dy values and grid cells 7, 8, 9, 10 and 15 as code_g, code_k, code_m, code_t, code_t2.
Option Compare Text
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes all input from DataGridView1.CurrentRow, DataGridView1.CurrentCell, TextBox1 and
    ''' TextBox2, and writes ListBox1, TextBoxX1, TextBoxX3, TextBoxX4 and the shared NameHesab.
    ''' With no current row, every block's first cell read throws and that block's handler clears
    ''' its controls. Option Compare Text above makes string comparisons in this file
    ''' case-insensitive.
    ''' </summary>
    Sub enter_moshkhat()

        ' If a failure occurs part-way, the handler below empties ListBox1 and TextBoxX1 so
        ' no partial or earlier lines remain.
        Try

            ' TextBoxX3 is cleared first because only the column-1 and column-2 blocks further
            ' down write it. In any other column it must not keep the previous row's value.
            TextBoxX3.Text = ""
            ' NameHesab is reset so that a row with no matching names leaves it empty instead of
            ' keeping the last row's name. Each later lookup that finds a name overwrites it, so
            ' the deepest level found is the one that remains.
            NameHesab = ""

            ' The code cells are trimmed and single quotes are doubled before being spliced in as
            ' string literals, so the codes are compared as text. Only the first returned row is
            ' read below.
            dtab2 = objDbfunctions.FunQry(" select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString()).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString()).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString()).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString()).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString()).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' With no match, ListBox1 is only emptied and NameHesab stays "" unless a level lookup
            ' further down sets it.
            If dtab2.Rows.Count > 0 Then
                ListBox1.Items.Clear()
                ' Each line joins a code column with the name column after it: positions 0/1, 2/3,
                ' 4/5, 6/7 and 8/9, in that order. The empty items added between them only act as
                ' spacers.
                ListBox1.Items.Add("گروه : " & Trim(dtab2.Rows(0)(0).ToString()) & " - " & Trim(dtab2.Rows(0)(1).ToString()))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("کل : " & Trim(dtab2.Rows(0)(2).ToString()) & " - " & Trim(dtab2.Rows(0)(3).ToString()))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("معین : " & Trim(dtab2.Rows(0)(4).ToString()) & " - " & Trim(dtab2.Rows(0)(5).ToString()))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("تفصیل1: " & Trim(dtab2.Rows(0)(6).ToString()) & " - " & Trim(dtab2.Rows(0)(7).ToString()))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("تفصیل2: " & Trim(dtab2.Rows(0)(8).ToString()) & " - " & Trim(dtab2.Rows(0)(9).ToString()))
                ' name_h is read by column name rather than position. It is set before the level
                ' lookups, any of which may replace it.
                NameHesab = Trim(dtab2.Rows(0)("name_h").ToString())
            Else
                ListBox1.Items.Clear()
            End If
            ' Both branches below either assign or append to TextBoxX1, so it is emptied here to
            ' drop the previous row's lines.
            Me.TextBoxX1.Clear()


            ' The empty DataTable created here is replaced at once by the query result.
            Dim dtab1 As New DataTable ' 121020
            ' Fetches the five cost codes stored for this voucher line. The line is keyed by the
            ' voucher number in TextBox1 and the row number in cell 17. Val turns text into a
            ' number and stops at the first non-numeric character, so "12a" gives 12 and "" gives
            ' 0.
            dtab1 = objDbfunctions.FunQry("select   code_goroh, code_zirgoroh, code_m1, code_m2, code_m3  from Sanad2Delmarkazhazine  where  salmali=" & Trim(id_salmali) & " and  code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString()) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            ' With no stored cost codes, the codes are taken from the grid row itself: cell 13 for
            ' the group, 14 for the subgroup, and 19, 20, 21 for the three deeper levels.
            If dtab1.Rows.Count < 1 Then  ' 121020
                ' Looks up the group name in groh_vabaste, where code_m is the group code from
                ' cell 13.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from groh_vabaste where salmali=" & Trim(id_salmali) & " and code_m='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If dtab3.Rows.Count > 0 Then
                    ' The first line is assigned rather than appended, so TextBoxX1 does not start
                    ' with a blank line when the group is found.
                    TextBoxX1.Text = "گروه :" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString())
                End If

                ' Each level query matches every code above it and requires the next code to be 0,
                ' which selects the row that describes that level itself rather than a deeper one.
                ' Here code_m1=0 selects the subgroup's own row.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where code_m>0 and  salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_m1=0 ", ClsFunction.DataType.DataTable)

                If dtab3.Rows.Count > 0 Then '121020
                    ' When the group lookup found nothing, TextBoxX1 is empty and this appended
                    ' line begins with a newline.
                    Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح1 :" & Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString())
                    NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                End If

                ' The second level also requires code_m1 to equal cell 19 and be positive, with
                ' code_m2=0. For example, with cells 13=5, 14=2, 19=3, 20=0, 21=0, levels 1 and 2
                ' match. Levels 3 and 4 then find nothing because they need code_m2 or code_m3 to
                ' be greater than 0.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "'  and code_m1>0  and code_m2=0  ", ClsFunction.DataType.DataTable)

                If dtab3.Rows.Count > 0 Then   '121020
                    Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح2 :" & Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString())
                    NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                End If

                ' The third level adds code_m2 = cell 20, requires it to be positive, and needs
                ' code_m3=0.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "'  and code_m2>0  and code_m3=0  ", ClsFunction.DataType.DataTable)

                If dtab3.Rows.Count > 0 Then  '121020
                    Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح3 :" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString())
                    NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                End If


                ' The fourth level matches all five codes and only requires code_m3 to be
                ' positive.
                dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString()) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString()) & "'  and code_m2='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString()) & "'  and code_m3='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString()) & "'   and code_m3>0 ", ClsFunction.DataType.DataTable)

                If dtab3.Rows.Count > 0 Then '121020
                    Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح4 :" & Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString())
                    ' Because each found level overwrites NameHesab, it ends holding the name of
                    ' the deepest level that matched.
                    NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                End If

            Else

                ' Each stored cost-code row produces its own block in TextBoxX1: group and level
                ' names, then up to two balances, then a dashed separator line.
                For k = 0 To dtab1.Rows.Count - 1

                    ' Declared inside the loop, so sl, Man, mand_sal and mand_bud start at empty
                    ' or 0 for every row. A row with no matching amounts therefore prints no
                    ' balance left over from the previous row.
                    Dim Man As String = "", sl As String = "", mand_sal As Double = 0, mand_bud As Double = 0
                    Dim dtab_mand As New DataTable
                    ' Sums Sanad2Delmarkazhazine.mab over voucher lines dated on or before the
                    ' text in TextBox2. The date is compared as a string. The lines must also
                    ' carry this grid row's account codes and the same five cost codes as row k.
                    ' An aggregate with no GROUP BY returns one row, and if its value is NULL, Val
                    ' reads the empty text as 0.
                    dtab_mand = objDbfunctions.FunQry(" SELECT        SUM(Sanad2Delmarkazhazine.mab) AS Expr1 FROM            Sanad2Del INNER JOIN Sanad2Delmarkazhazine ON Sanad2Del.salmali = Sanad2Delmarkazhazine.salmali AND Sanad2Del.code_s = Sanad2Delmarkazhazine.code_s AND Sanad2Del.r = Sanad2Delmarkazhazine.r AND  " &
                                                    " Sanad2Del.code_da = Sanad2Delmarkazhazine.code_da AND Sanad2Del.code_dy = Sanad2Delmarkazhazine.code_dy INNER JOIN  " &
                                                    " Sanad1Del ON Sanad2Del.salmali = Sanad1Del.salmali AND Sanad2Del.code_s = Sanad1Del.code_s AND Sanad2Del.code_dy = Sanad1Del.code_dy AND Sanad2Del.code_da = Sanad1Del.code_da AND    " &
                                                    " Sanad2Del.code_b = Sanad1Del.code_b   where Sanad1Del.date_s<='" & Trim(TextBox2.Text).Replace("'", "''") & "' and  Sanad1Del.salmali=" & Trim(id_salmali.ToString()) & " and Sanad2Del.code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString()).Replace("'", "''") & "'and Sanad2Del.code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString()).Replace("'", "''") & "'and Sanad2Del.code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString()).Replace("'", "''") & "'and Sanad2Del.code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString()).Replace("'", "''") & "' and Sanad2Del.code_t2='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString()).Replace("'", "''") & "' and Sanad2Del.code_a='" & code_a & "'  and Sanad2Del.code_sh='" & code_sh & "' and Sanad2Del.code_b='" & code_b & "' and Sanad2Del.code_da='" & code_da & "' and Sanad2Del.code_dy='" & code_dy & "'  and Sanad2Delmarkazhazine.code_goroh='" & Val(dtab1.Rows(k)(0).ToString()) & "'and Sanad2Delmarkazhazine.code_zirgoroh='" & Val(dtab1.Rows(k)(1).ToString()) & "'and Sanad2Delmarkazhazine.code_m1='" & Val(dtab1.Rows(k)(2).ToString()) & "'and Sanad2Delmarkazhazine.code_m2='" & Val(dtab1.Rows(k)(3).ToString()) & "' and Sanad2Delmarkazhazine.code_m3='" & Val(dtab1.Rows(k)(4).ToString()) & "'  ", ClsFunction.DataType.DataTable)

                    If dtab_mand.Rows.Count > 0 Then
                        mand_sal = Val(dtab_mand.Rows(0)(0).ToString())

                        If Val(dtab_mand.Rows(0)(0).ToString()) < 0 Then
                            sl = Abs(Val(dtab_mand.Rows(0)(0).ToString())).ToString("N0") & " بس "
                        End If
                        If Val(dtab_mand.Rows(0)(0).ToString()) > 0 Then
                            sl = Abs(Val(dtab_mand.Rows(0)(0).ToString())).ToString("N0") & " بد "
                        End If

                    End If

                    Dim dtab4 As New DataTable
                    ' Checks whether budje_date has a row with sabt_motamem='1' for this scope and
                    ' year. That decides whether the amount below comes from mab_mosavab or from
                    ' mab_motamem.
                    dtab4 = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_motamem='1' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)

                    If dtab4.Rows.Count < 1 Then

                        ' The amount is multiplied by TagsimArgam inside the SQL. The five cost
                        ' codes are matched through code_gv, code_zv, code_m1, code_m2 and
                        ' code_m3.
                        dtab_mand = objDbfunctions.FunQry(" SELECT       mab_mosavab*" & TagsimArgam.ToString & "  FROM            budje_pishnahadi_hazinejariE   where   salmali=" & Trim(id_salmali.ToString()) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString()).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString()).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString()).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString()).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString()).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_gv='" & Val(dtab1.Rows(k)(0).ToString()) & "'and code_zv='" & Val(dtab1.Rows(k)(1).ToString()) & "'and code_m1='" & Val(dtab1.Rows(k)(2).ToString()) & "'and code_m2='" & Val(dtab1.Rows(k)(3).ToString()) & "' and code_m3='" & Val(dtab1.Rows(k)(4).ToString()) & "'  ", ClsFunction.DataType.DataTable)

                    Else

                        dtab_mand = objDbfunctions.FunQry(" SELECT       mab_motamem*" & TagsimArgam.ToString & "  FROM            budje_pishnahadi_hazinejariE   where   salmali=" & Trim(id_salmali.ToString()) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString()).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString()).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString()).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString()).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString()).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_gv='" & Val(dtab1.Rows(k)(0).ToString()) & "'and code_zv='" & Val(dtab1.Rows(k)(1).ToString()) & "'and code_m1='" & Val(dtab1.Rows(k)(2).ToString()) & "'and code_m2='" & Val(dtab1.Rows(k)(3).ToString()) & "' and code_m3='" & Val(dtab1.Rows(k)(4).ToString()) & "'  ", ClsFunction.DataType.DataTable)

                    End If

                    ' When no row matches, mand_bud stays 0.
                    If dtab_mand.Rows.Count > 0 Then
                        mand_bud = Val(dtab_mand.Rows(0)(0).ToString())
                    End If

                    ' From here the names come from the stored cost codes of row k, not from grid
                    ' cells 13 to 21 as in the other branch.
                    dtab3 = objDbfunctions.FunQry(" select code_m,name_m from groh_vabaste where salmali=" & Trim(id_salmali) & " and code_m='" & Val(dtab1.Rows(k)(0).ToString()) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    If dtab3.Rows.Count > 0 Then
                        ' Only the first block's group line is assigned without a leading newline;
                        ' the groups of later rows are appended under the previous block's
                        ' separator.
                        If TextBoxX1.Text.Trim = "" Then
                            TextBoxX1.Text = "گروه :" & Trim(dtab3.Rows(0)("code_m").ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()) '121020
                        Else
                            TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "گروه :" & Trim(dtab3.Rows(0)("code_m").ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()) '121020
                        End If
                    End If

                    ' Uses the same level rule as the other branch: code_m1=0 selects the
                    ' subgroup's own row.
                    dtab3 = objDbfunctions.FunQry(" select code_m,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(dtab1.Rows(k)(0).ToString()) & "' and code_m='" & Val(dtab1.Rows(k)(1).ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_m1=0 ", ClsFunction.DataType.DataTable)

                    If dtab3.Rows.Count > 0 Then
                        Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح1 :" & Trim(dtab3.Rows(0)("code_m").ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()) '121020
                        NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                    End If

                    dtab3 = objDbfunctions.FunQry(" select  code_boje as code_m1,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(dtab1.Rows(k)(0).ToString()) & "' and code_m='" & Val(dtab1.Rows(k)(1).ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(dtab1.Rows(k)(2).ToString()) & "'  and code_m1>0  and code_m2=0  ", ClsFunction.DataType.DataTable)

                    If dtab3.Rows.Count > 0 Then
                        Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح2 :" & Trim(dtab3.Rows(0)("code_m1").ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString())   '121020
                        NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                    End If

                    ' code_boje is aliased as code_m2 here. The row must match the first two
                    ' levels, with code_m2 positive and code_m3=0.
                    dtab3 = objDbfunctions.FunQry(" select  code_boje as code_m2,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(dtab1.Rows(k)(0).ToString()) & "' and code_m='" & Val(dtab1.Rows(k)(1).ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(dtab1.Rows(k)(2).ToString()) & "'  and code_m2='" & Val(dtab1.Rows(k)(3).ToString()) & "'  and code_m2>0  and code_m3=0  ", ClsFunction.DataType.DataTable)

                    If dtab3.Rows.Count > 0 Then
                        Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح3 :" & Trim(dtab3.Rows(0)("code_m2").ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()) '121020
                        NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                    End If


                    ' code_boje is aliased as code_m3 here. The row must match all five codes,
                    ' with code_m3 positive.
                    dtab3 = objDbfunctions.FunQry(" select  code_boje as code_m3,name_m from zirgroh_vabaste where salmali=" & Trim(id_salmali) & "  and code_groh='" & Val(dtab1.Rows(k)(0).ToString()) & "' and code_m='" & Val(dtab1.Rows(k)(1).ToString()) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_m1='" & Val(dtab1.Rows(k)(2).ToString()) & "'  and code_m2='" & Val(dtab1.Rows(k)(3).ToString()) & "'  and code_m3='" & Val(dtab1.Rows(k)(4).ToString()) & "'   and code_m3>0 ", ClsFunction.DataType.DataTable)

                    If dtab3.Rows.Count > 0 Then
                        Me.TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "سطح4 :" & Trim(dtab3.Rows(0)("code_m3").ToString()) & "-" & Trim(dtab3.Rows(0)(1).ToString()) '121020
                        NameHesab = Trim(dtab3.Rows(0)("name_m").ToString())
                    End If

                    If sl <> "" Then
                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "مانده حساب :" & sl
                    End If

                    ' A second balance line appears when either amount is non-zero. The displayed
                    ' value is the difference between the two amounts.
                    If mand_sal <> 0 Or mand_bud <> 0 Then

                        Dim mandeh_b As Double = 0
                        ' Worked example: mand_bud 10000 and mand_sal 4000 give 6000, shown as
                        ' "6,000 بد ". With mand_sal 12000 the result is -2000, shown as "2,000 بس
                        ' ". If the two amounts are equal, Man stays "" and only the label is
                        ' printed.
                        mandeh_b = mand_bud - mand_sal

                        If mandeh_b < 0 Then
                            Man = Abs(mandeh_b).ToString("N0") & " بس "
                        End If
                        If mandeh_b > 0 Then
                            Man = Abs(mandeh_b).ToString("N0") & " بد "
                        End If

                        TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "مانده بودجه :" & Man
                    End If

                    ' The separator is added after every row's block, including the last one.
                    TextBoxX1.Text = TextBoxX1.Text & Environment.NewLine & "-----------------------------------"

                Next
            End If

        Catch ex As Exception
            ' Clears both controls, so a failure in either branch leaves nothing partial.
            ' TextBoxX3 and TextBoxX4 are filled by the blocks below and are not touched here.
            ListBox1.Items.Clear()
            Me.TextBoxX1.Clear()
        End Try

        ' dtab5 is shared by the column-1 block and the column-2 block.
        Dim dtab5 As New DataTable

        Try
            ' This balance is shown only when the current cell is in column 1.
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                ' stro is empty and is appended to the query text, so it adds no condition.
                Dim stro As String = ""

                ' Sums the signed mab_bad - mab_bas over voucher lines dated on or before
                ' TextBox2, for this row's account codes and scope. The result is one signed
                ' number.
                dtab5 = objDbfunctions.FunQry("SELECT      sum(    Sanad2Del.mab_bad -   Sanad2Del.mab_bas) AS Expr1 FROM              Sanad2Del INNER JOIN  Sanad1Del ON   Sanad2Del.salmali =   Sanad1Del.salmali AND   Sanad2Del.code_s =   Sanad1Del.code_s AND   Sanad2Del.code_dy =   Sanad1Del.code_dy AND   Sanad2Del.code_da =   Sanad1Del.code_da  where Sanad1Del.date_s<='" & Trim(TextBox2.Text).Replace("'", "''") & "' and  Sanad1Del.salmali=" & Trim(id_salmali.ToString()) & " and Sanad2Del.code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString()).Replace("'", "''") & "'and Sanad2Del.code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString()).Replace("'", "''") & "'and Sanad2Del.code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString()).Replace("'", "''") & "'and Sanad2Del.code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString()).Replace("'", "''") & "' and Sanad2Del.code_t2='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString()).Replace("'", "''") & "' and Sanad2Del.code_a='" & code_a & "'  and Sanad2Del.code_sh='" & code_sh & "' and Sanad2Del.code_b='" & code_b & "' and Sanad2Del.code_da='" & code_da & "' and Sanad2Del.code_dy='" & code_dy & "'" & stro, ClsFunction.DataType.DataTable)
                If dtab5.Rows.Count > 0 Then
                    Dim sl As Double = 0
                    sl = Val(dtab5.Rows(0)(0).ToString())
                    If sl < 0 Then
                        Me.TextBoxX3.Text = Abs(sl).ToString("N0") & " بس "
                    End If
                    If sl > 0 Then
                        Me.TextBoxX3.Text = Abs(sl).ToString("N0") & " بد "
                    End If
                    ' A zero balance is shown as "0" instead of a blank.
                    If sl = 0 Then
                        Me.TextBoxX3.Text = "0"
                    End If

                    ' Negative balances are shown in red and all others in black.
                    If sl < 0 Then
                        Me.TextBoxX3.ForeColor = Color.Red
                    Else
                        Me.TextBoxX3.ForeColor = Color.Black
                    End If
                Else
                    ' With no row returned, the box is left blank.
                    Me.TextBoxX3.Text = ""
                End If
            End If
        Catch ex As Exception
            ' Any failure in this block, including a current row or cell of Nothing, only blanks
            ' TextBoxX3.
            Me.TextBoxX3.Text = ""
        End Try

        'محاسبه مانده بودجه

        Try
            ' dt21 starts empty. When no branch below runs a query, the Rows.Count check leaves
            ' pish_nah at 0.
            Dim dt22 As New DataTable
            Dim dt23 As New DataTable
            Dim dt21 As New DataTable
            Dim mand_s As Double = 0
            Dim mand_b As Double = 0
            Dim mand_boj As Double = 0
            If NoeMali = 3 Or SystemB = True Then

                If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGDaramad Or Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine) And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) > 0 Then

                    ' Sums mab_bad with the codes compared as numbers and no date filter. This
                    ' differs from the TextBox2 date cut-off used in the blocks above.
                    dt22 = objDbfunctions.FunQry(" select sum (mab_bad) from Sanad2Del where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    Dim dtSabt As New DataTable
                    dtSabt = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_mosavab='1' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
                    Dim pish_nah As Double = 0

                    ' With no such row, the amounts come from mab_boje_m, mab_mosavab or
                    ' ms_etabar_pishnahadi, each multiplied by TagsimArgam.
                    If dtSabt.Rows.Count < 1 Then
                        If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGDaramad Then
                            dt21 = objDbfunctions.FunQry(" select mab_boje_m*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        End If
                        ' Inside this path NoeMali is 3 unless SystemB is True. This test can
                        ' therefore pass only when SystemB is True, NoeMali is 1, NoeVorod is not
                        ' 1 and salmali is 1399 or more.
                        If NoeVorod <> 1 And NoeMali = 1 And salmali >= 1399 Then
                            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine Then
                                dt21 = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                        Else
                            ' Otherwise the source is chosen by code_k: 1 or 2 read
                            ' budje_pishnahadi_hazinejari, and 3 sums
                            ' budje_pishnahadi_hazineomrani_manabetamin. For example, a
                            ' CodeGHazine row with code_k 4 runs no query, so pish_nah stays 0.
                            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 1 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 2) Then
                                dt21 = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 3 Then
                                dt21 = objDbfunctions.FunQry(" select sum(ms_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            End If

                        End If
                        ' Only the first row's first column is used. Val reads a NULL sum as 0.
                        If dt21.Rows.Count > 0 Then
                            pish_nah = Val(dt21.Rows(0)(0).ToString())
                        End If

                    Else
                        ' Compares the sabt_motamem value of the first matching row with True.
                        ' When it is True, the mab_boje_motamem, mab_motamem and
                        ' mt_etabar_pishnahadi columns are read instead.
                        If dtSabt.Rows(0)(1) = True Then

                            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGDaramad Then
                                ' For CodeGDaramad rows this branch reads mab_boje_motamem in
                                ' place of mab_boje_m.
                                dt21 = objDbfunctions.FunQry(" select mab_boje_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            If NoeVorod <> 1 And NoeMali = 1 And salmali >= 1399 Then
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine Then
                                    dt21 = objDbfunctions.FunQry(" select mab_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                            Else
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 1 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 2) Then
                                    dt21 = objDbfunctions.FunQry(" select mab_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 3 Then
                                    ' The sum here uses mt_etabar_pishnahadi, where the other
                                    ' branches use ms_etabar_pishnahadi.
                                    dt21 = objDbfunctions.FunQry(" select sum(mt_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                End If

                            End If
                            If dt21.Rows.Count > 0 Then
                                pish_nah = Val(dt21.Rows(0)(0).ToString())
                            End If
                        Else

                            ' When sabt_motamem is not True, the same columns as in the no-row
                            ' branch are read: mab_boje_m, mab_mosavab and ms_etabar_pishnahadi.
                            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGDaramad Then
                                dt21 = objDbfunctions.FunQry(" select mab_boje_m*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            If NoeVorod <> 1 And NoeMali = 1 And salmali >= 1399 Then
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine Then
                                    dt21 = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            Else
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 1 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 2) Then
                                    dt21 = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGHazine And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) = 3 Then
                                    dt21 = objDbfunctions.FunQry(" select sum(ms_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                End If

                            End If
                            ' Val reads a missing or NULL value as 0, so pish_nah is 0 in that
                            ' case.
                            If dt21.Rows.Count > 0 Then
                                pish_nah = Val(dt21.Rows(0)(0).ToString())
                            End If
                        End If


                    End If

                    ' Sums mab_bas under the same filters as dt22, with no date cut-off.
                    dt23 = objDbfunctions.FunQry(" select sum (mab_bas) from Sanad2Del where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    If dt22.Rows.Count > 0 Then
                        mand_b = Val(dt22.Rows(0)(0).ToString())
                    End If

                    If dt23.Rows.Count > 0 Then
                        mand_s = Val(dt23.Rows(0)(0).ToString())
                    End If

                    ' For CodeGDaramad rows the net movement is added, and for other rows it is
                    ' subtracted. Example: pish_nah 50000, mab_bad sum 8000 and mab_bas sum 3000
                    ' give 55000 for CodeGDaramad and 45000 otherwise.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGDaramad Then
                        mand_boj = pish_nah + (mand_b - mand_s)
                    Else
                        mand_boj = pish_nah - (mand_b - mand_s)
                    End If

                End If
            End If

            ' Second path: cell 7 must be literally 7 or 8, and cells 8, 9, 10 and 15 must all be
            ' positive. Its three queries filter only by year and the five account codes, without
            ' the code_a, code_sh, code_b, code_da and code_dy scope.
            If NoeMali <> 0 And NoeMali <> 3 And SystemB = False And (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 7 Or Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 8) And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) > 0 And Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) > 0 Then ' pishnahadi
                Dim sum_kol_mand As Double = 0
                ' Sums mab_bad over every scope for this year and these account codes.
                dt22 = objDbfunctions.FunQry(" select sum (mab_bad) from Sanad2Del where salmali=" & id_salmali.ToString() & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & " ", ClsFunction.DataType.DataTable)

                ' sum_mande is read from the first boje_kol row that matches.
                dt21 = objDbfunctions.FunQry(" select sum_mande from boje_kol where salmali=" & id_salmali.ToString() & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "", ClsFunction.DataType.DataTable)

                dt23 = objDbfunctions.FunQry(" select sum (mab_bas) from Sanad2Del where salmali=" & id_salmali.ToString() & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString()) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString()) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString()) & "", ClsFunction.DataType.DataTable)

                If dt22.Rows.Count > 0 Then
                    mand_b = Val(dt22.Rows(0)(0).ToString())
                End If

                If dt23.Rows.Count > 0 Then
                    mand_s = Val(dt23.Rows(0)(0).ToString())
                End If
                If dt21.Rows.Count > 0 Then
                    sum_kol_mand = Val(dt21.Rows(0)(0).ToString())
                End If

                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = CodeGDaramad Then
                    mand_boj = sum_kol_mand + (mand_b - mand_s)
                Else
                    mand_boj = sum_kol_mand - (mand_b - mand_s)
                End If

            End If

            ' A zero result clears TextBoxX4. This includes rows that neither path handled.
            ' TextBoxX3, by contrast, shows "0" for a zero balance.
            If mand_boj <> 0 Then
                If mand_boj < 0 Then
                    Me.TextBoxX4.Text = Abs(mand_boj).ToString("N0") & " بس "
                End If
                If mand_boj > 0 Then
                    Me.TextBoxX4.Text = Abs(mand_boj).ToString("N0") & " بد "
                End If

                ' Negative results are shown in red and all others in black.
                If mand_boj < 0 Then
                    Me.TextBoxX4.ForeColor = Color.Red
                Else
                    Me.TextBoxX4.ForeColor = Color.Black
                End If
            Else
                Me.TextBoxX4.Clear()
            End If


        Catch ex As Exception
            ' Any failure, such as a missing current row, empties TextBoxX4 and leaves the other
            ' boxes as they are.
            Me.TextBoxX4.Clear()
        End Try

        Try
            ' AndAlso short-circuits, so Value.ToString() runs only in column 2. A column-2 cell
            ' whose Value is Nothing throws here, and the handler writes 0 to TextBoxX3.
            If DataGridView1.CurrentCell.ColumnIndex = 2 AndAlso Val(DataGridView1.CurrentCell.Value.ToString()) > 0 Then
                ' Reads the individual rows of the sanad table for this row's account codes and
                ' dated on or before TextBox2. It also filters by code_goroh and code_zirgoroh
                ' taken from cells 13 and 14. The amounts are summed in the loop below, not in
                ' SQL.
                dtab5 = objDbfunctions.FunQry(" select mab_bad,mab_bas from sanad where date_s<='" & Trim(TextBox2.Text).Replace("'", "''") & "' and salmali=" & Trim(id_salmali.ToString()) & " and code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString()).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString()).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString()).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString()).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString()).Replace("'", "''") & "' and code_goroh='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString()).Replace("'", "''") & "' and code_zirgoroh='" & Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString()).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If dtab5.Rows.Count > 0 Then
                    Dim mand As Double = 0
                    ' Adds mab_bad and subtracts mab_bas for each row. For example, rows (1000, 0)
                    ' and (0, 2500) give -1500, shown as "1,500 بس " in red.
                    For i As Integer = 0 To dtab5.Rows.Count - 1
                        mand = mand + Val(dtab5.Rows(i)(0).ToString()) - Val(dtab5.Rows(i)(1).ToString())
                    Next

                    If mand < 0 Then
                        Me.TextBoxX3.Text = Abs(mand).ToString("N0") & " بس "
                    End If
                    If mand > 0 Then
                        Me.TextBoxX3.Text = Abs(mand).ToString("N0") & " بد "
                    End If

                    If mand < 0 Then
                        Me.TextBoxX3.ForeColor = Color.Red
                    Else
                        Me.TextBoxX3.ForeColor = Color.Black
                    End If
                Else
                    ' The integer 0 becomes the text "0" when assigned to the Text property.
                    Me.TextBoxX3.Text = 0
                End If
                ' Leaving here skips the final block, which would otherwise blank TextBoxX3 again.
                Exit Sub
            End If
        Catch ex As Exception
            ' A failure in this block shows "0" and then falls through to the final block.
            Me.TextBoxX3.Text = 0
        End Try

        Try
            ' And binds tighter than Or, so TextBoxX3 is blanked when the cell is in neither
            ' column 1 nor 2, or when the cell's value reads as 0. In column 1 a zero-valued cell
            ' therefore also wipes the balance written by the column-1 block. A cell whose Value
            ' is Nothing throws, and the empty handler leaves the text unchanged.
            If DataGridView1.CurrentCell.ColumnIndex <> 1 And DataGridView1.CurrentCell.ColumnIndex <> 2 Or Val(DataGridView1.CurrentCell.Value.ToString()) = 0 Then Me.TextBoxX3.Text = ""
        Catch ex As Exception

        End Try

    End Sub

End Class
