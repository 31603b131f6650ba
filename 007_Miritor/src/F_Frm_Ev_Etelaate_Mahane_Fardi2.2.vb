' Builds the monthly-information grid for one employee and period by reading work, benefit,
' deduction and commitment items from four stored procedures. Each result is filtered to the
' employee code in t1 and the shared code_a, code_sh, code_b, code_da and code_dy values, and each
' kept item adds one or more grid rows. The year comes from t3 and the month from c1's index plus
' one, while c2 picks one category (index 0 to 3) or all four (index 4). One counter, x1, numbers
' the rows across every section, and on-account deductions get an outstanding balance worked out
' from the installment and recorded tables. Only after every row exists do load_data and set_sabt
' run.
Imports System.Data.SqlClient
Imports Fensaro.set_data

Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    Public Sub dg_show()
        Try
            ' Rows are cleared before the blank-field check, so an empty t2 or t7 leaves an empty
            ' grid rather than the previous employee's rows.
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        If Trim(t2.Text) = "" Or Trim(t7.Text) = "" Then
            Exit Sub
        End If

        ' x1 starts at 4 and is never reset, so keys stay distinct across sections: the fixed work
        ' rows are k4 and k5, two more work rows become k6 and k7, and the first benefit row is
        ' then M8.
        Dim x1 As Integer = 4
        Dim dta1 As New DataTable
        Dim da1 As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
        da1.SelectCommand.CommandType = CommandType.StoredProcedure
        da1.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        ' The month parameter is the combo index plus one, so index 0 sends month 1.
        da1.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)

        da1.Fill(dta1)
        ' Keeps only this employee's rows for the current shared codes and drops items whose
        ' olaviat is 10.
        dta1.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and olaviat<>'10'"
        ' Work rows are added only when at least one filtered item exists and c2 is 0 or 4.
        If dta1.DefaultView.Count > 0 And (c2.SelectedIndex = 0 Or c2.SelectedIndex = 4) Then
            set_mah()
            Dim tbl_k As New DataTable
            ' Reads the month's total days and holidays from the calendar table, limited to fiscal
            ' years whose start and end fall between t3/01/01 and t3/12/30; only the first
            ' returned row is used below.
            tbl_k = objDbfunctions.FunQry("SELECT rooz,tatilat from p_tagvim_datagrid where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and mah ='" & Val(c1.SelectedIndex + 1).ToString & "'   and salmali in (select code from p_sal_mali where  shoro>='" & Replace(Trim(t3.Text), "'", "''") & "/01/01' and  payan<='" & Replace(Trim(t3.Text), "'", "''") & "/12/30' )   ", ClsFunction.DataType.DataTable)


            ' The first fixed row carries the month's total days, or 0 when no calendar row was
            ' found.
            DataGridView1.Rows.Add({"k" & x1, "کارکرد", "روز", If(tbl_k.Rows.Count > 0, Val(tbl_k.Rows(0)(0).ToString), 0), 0})
            x1 += 1
            If tbl_k.Rows.Count > 0 Then
                ' The holidays row is given id 10 in its last column.
                DataGridView1.Rows.Add({"k" & x1, "کارکرد", "تعطیلات _ روز", Val(tbl_k.Rows(0)(1).ToString), 0, 10})
                x1 += 1
            Else
                DataGridView1.Rows.Add({"k" & x1, "کارکرد", "تعطیلات _ روز", 0, 0, 10})
                x1 += 1
            End If


            For i1 As Integer = 0 To dta1.DefaultView.Count - 1
                ' Column 13 holds the item's unit, which decides how many rows it adds; a unit not
                ' listed adds no row and leaves x1 unchanged.
                Select Case Trim(dta1.DefaultView.Item(i1)(13).ToString)
                    Case "روز"

                        If Trim(dta1.DefaultView.Item(i1)(9).ToString) = "کارکرد عادی" And tbl_k.Rows.Count > 0 Then
                            ' Normal work is prefilled with working days, days minus holidays, so
                            ' 30 days with 4 holidays gives 26; every other day item starts at 0.
                            DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ روز", Val(tbl_k.Rows(0)(0).ToString) - Val(tbl_k.Rows(0)(1).ToString), 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        Else
                            DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ روز", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        End If
                        x1 += 1
                    Case "روز/ساعت/دقیقه"
                        ' Day/hour/minute items get three rows, one per unit, all sharing the item
                        ' id from column 0.
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ روز", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ ساعت", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ دقیقه", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1
                    Case "ساعت / دقیقه"
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ ساعت", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ دقیقه", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1
                    Case "ساعت"
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ ساعت", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1
                    Case "مورد"
                        DataGridView1.Rows.Add({"k" & x1, "کارکرد", Trim(dta1.DefaultView.Item(i1)(9).ToString) & " _ مورد", 0, 0, Val(dta1.DefaultView.Item(i1)(0).ToString)})
                        x1 += 1

                End Select

            Next

        End If

        Dim dta3 As New DataTable
        Dim da3 As New SqlDataAdapter("mazaya_motabar_Ev_Etelaate_Mahane", con)
        da3.SelectCommand.CommandType = CommandType.StoredProcedure
        da3.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        da3.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
        da3.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(t3.Text))
        da3.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(c1.SelectedIndex + 1).ToString)
        da3.Fill(dta3)
        ' Only benefits of the input type are listed, and only when c2 is 1 or 4.
        dta3.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   noe_mazaya = 'ورودی' "
        If dta3.DefaultView.Count > 0 And (c2.SelectedIndex = 1 Or c2.SelectedIndex = 4) Then


            For i1 As Integer = 0 To dta3.DefaultView.Count - 1
                DataGridView1.Rows.Add({"M" & x1, "مزایا", Trim(dta3.DefaultView.Item(i1)(11).ToString), 0, 0, Val(dta3.DefaultView.Item(i1)(0).ToString)})
                x1 += 1
            Next

        End If
        ' The flag is reset on every rebuild, before the deduction rows are made.
        noe_pay_alalhasab = False
        Dim dta2 As New DataTable
        Dim da2 As New SqlDataAdapter("kosorat_motabar_Ev_Etelaate_Mahane", con)
        da2.SelectCommand.CommandType = CommandType.StoredProcedure
        da2.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        da2.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
        da2.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(t3.Text))
        da2.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(c1.SelectedIndex + 1).ToString)

        da2.Fill(dta2)

        dta2.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and noe_kosorat = 'ورودی' "
        If dta2.DefaultView.Count > 0 And (c2.SelectedIndex = 2 Or c2.SelectedIndex = 4) Then
            Dim d4 As DataTable
            Dim sum_alalhasab_past_jozee_hal As Double
            ' Both shared amounts are reset once per rebuild, so after the loop they hold the last
            ' on-account result.
            magdar_alalhasab = 0
            magdar_pay_alalhasab = 0
            For i1 As Integer = 0 To dta2.DefaultView.Count - 1
                ' Reset for each deduction, so items other than on-account show 0 in the value
                ' column.
                sum_alalhasab_past_jozee_hal = 0
                If Trim(dta2.DefaultView.Item(i1)(11).ToString) = "علی الحساب" Then

                    ' Adds up installment amounts for person t6 through the selected month of this
                    ' year plus all earlier years; a SUM without GROUP BY returns one row even
                    ' when nothing matches, and Val of its empty text gives 0.
                    d4 = objDbfunctions.FunQry("select sum(mabalg_joze) from p_As_Pardakht_alalhasab where code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal='" & Val(t3.Text) & "' and  mah <='" & Val(c1.SelectedIndex + 1).ToString & "')or sal<'" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)
                    If d4.Rows.Count > 0 Then
                        sum_alalhasab_past_jozee_hal = Val(d4.Rows(0)(0).ToString)
                        magdar_alalhasab = Val(d4.Rows(0)(0).ToString)
                        ' Looks up an on-account amount already recorded for this exact year and
                        ' month.
                        d4 = objDbfunctions.FunQry("select magdar from p_Ev_Etelaate_Mahane where name=N'علی الحساب' and code_p=N'" & Replace(Trim(t6.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari='" & Val(t3.Text) & "' and  mah_jari ='" & Val(c1.SelectedIndex + 1).ToString & "'", ClsFunction.DataType.DataTable)
                        If d4.Rows.Count > 0 Then
                            ' A recorded amount of 0 for the current month is deleted, so no empty
                            ' on-account record remains before the total below is taken.
                            If Val(d4.Rows(0)(0).ToString) = 0 Then
                                objDbfunctions.FunQry(" delete from p_Ev_Etelaate_Mahane where name=N'علی الحساب' and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sal_jari='" & Val(t3.Text) & "' and  mah_jari ='" & Val(c1.SelectedIndex + 1).ToString & "'", ClsFunction.DataType.DataTable)
                            End If
                        End If
                        ' Sums the on-account amounts recorded as executed through the selected
                        ' month and earlier years, which are then taken off the installment total.
                        d4 = objDbfunctions.FunQry("select sum(magdar) from p_Ev_Etelaate_Mahane where name=N'علی الحساب' and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and ((sal_ejra='" & Val(t3.Text) & "' and  mah_ejra <='" & Val(c1.SelectedIndex + 1).ToString & "')or sal_ejra<'" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)
                        If d4.Rows.Count > 0 Then
                            sum_alalhasab_past_jozee_hal -= Val(d4.Rows(0)(0).ToString)
                            magdar_alalhasab -= Val(d4.Rows(0)(0).ToString)
                        End If
                        ' The balance never goes below zero: installments of 500 less recorded 300
                        ' leave 200, but less recorded 700 give -200, which becomes 0.
                        If sum_alalhasab_past_jozee_hal < 0 Then
                            sum_alalhasab_past_jozee_hal = 0
                            magdar_alalhasab = 0
                        End If
                    End If
                    ' The pay amount mirrors the computed balance, including the clamped 0.
                    magdar_pay_alalhasab = magdar_alalhasab
                End If

                ' The on-account balance goes in the value column, and column 0 of the deduction
                ' gives the row id.
                DataGridView1.Rows.Add({"C" & x1, "کسورات", Trim(dta2.DefaultView.Item(i1)(11).ToString), sum_alalhasab_past_jozee_hal, 0, Val(dta2.DefaultView.Item(i1)(0).ToString)})
                x1 += 1
            Next

        End If
        Dim dta4 As New DataTable
        Dim da4 As New SqlDataAdapter("taahodat_Ev_Etelaate_Mahane", con)
        da4.SelectCommand.CommandType = CommandType.StoredProcedure
        da4.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
        da4.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
        da4.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(t3.Text))
        da4.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(c1.SelectedIndex + 1).ToString)
        da4.Fill(dta4)
        dta4.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and noe_taahodat = 'ورودی' "
        ' Commitments of the input type are listed only when c2 is 3 or 4.
        If dta4.DefaultView.Count > 0 And (c2.SelectedIndex = 3 Or c2.SelectedIndex = 4) Then


            For i1 As Integer = 0 To dta4.DefaultView.Count - 1
                DataGridView1.Rows.Add({"t" & x1, "تعهدات", Trim(dta4.DefaultView.Item(i1)(11).ToString), 0, 0, Val(dta4.DefaultView.Item(i1)(0).ToString)})
                x1 += 1
            Next

        End If
        ' load_data runs only after every section has added its rows, so it sees the full grid.
        load_data()
        Try
            ' Clears the selection so no cell starts selected; any error doing so is ignored.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        ' set_sabt is the last step, once the grid is filled and loaded.
        set_sabt()
    End Sub

End Class
