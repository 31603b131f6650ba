' Saves the numbers shown in DataGridView1 to SQL Server tables. Each grid row is keyed by the
' code in its first cell, and each column from index 2 onward becomes one database row, named by
' the column's Name and HeaderText. sabt writes these to p_M_Mohasebe_Hogog and writes the
' non-zero cell Tag/ToolTipText pairs to p_M_Mohasebe_Hogog_Mohasebe. sabt_moavge writes the same
' grid to p_M_Mohasebe_Moavage under a year and month read from whichever of two other forms is
' visible, then adds zero rows for items that exist only in Hogog. Every write deletes the
' matching rows first and then bulk-inserts, so saving again replaces data instead of duplicating
' it. The form fields sal, mah, code_estakhdam and code_a…code_dy, plus that form's id_max, supply
' the keys for every query.
Imports Microsoft.Office.Interop
Imports Miritor.clsRptExcel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Miritor.fensaro_report_func.kh
Imports Miritor.fensaro_report_func

Imports fensaro900411
Imports Miritor.fensaro_report_func.ch_rp
Imports Miritor.fensaro_report_func.kh3
Imports System.Data.SqlClient


Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form without saving; nothing here triggers sabt.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a '...' SQL literal built by concatenation,
    ''' and turns Nothing into an empty string. For example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function sql_str(ByVal s As String) As String
        If s Is Nothing Then
            Return ""
        End If
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns one more than the highest id in either Moavage or Hogog for the current
    ''' code_a…code_dy, with 1 as the floor. For example, if Moavage's max is 7 (mx = 8) and Hogog's
    ''' max is 12, the second check gives 13 ≥ 8, so the result is 13.
    ''' </summary>
    Public Function max_id() As Double
        Dim dt As DataTable
        Dim mx As Double
        mx = 1
        dt = New DataTable

        dt = objDbfunctions.FunQry("select max(id) from p_M_Mohasebe_Moavage   where code_a='" & sql_str(code_a) & "' " & " and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' " & " ", ClsFunction.DataType.DataTable)

        ' MAX over no rows yields a single NULL row, and its ToString is "", so Val gives 0 and mx
        ' stays 1 for an empty table.
        If dt.Rows.Count > 0 Then
            mx = Val(dt.Rows(0)(0).ToString) + 1

        End If

        dt = objDbfunctions.FunQry("select max(id) from p_M_Mohasebe_Hogog   where code_a='" & sql_str(code_a) & "' " & " and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' " & " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' Takes the larger of the two candidates so the returned id is above the ids in both
            ' tables.
            If Val(dt.Rows(0)(0).ToString) + 1 >= mx Then
                mx = Val(dt.Rows(0)(0).ToString) + 1
            End If
        End If


        Return mx
    End Function
    ''' <summary>
    ''' Copies the grid into p_M_Mohasebe_Moavage, tagged with the current period (sal, mah) and a
    ''' second period (sal_moaser, mah_moaser) taken from another form. It then pads in zero-valued
    ''' rows for items the person has in Hogog but not yet in Moavage.
    ''' </summary>
    Public Sub sabt_moavge()
        Dim dt As DataTable
        Dim mx_moavage As Double
        Dim sal_moaser, mah_moaser As String
        Dim i, j, n, k As Integer
        Dim bulk As SqlBulkCopy

        Dim dtmo As DataTable
        Dim mo As Integer
        Dim bulk_mo As SqlBulkCopy
        Dim mx_mobalegh As Double

        ' Skips the save while the form is shown with saving disabled. When the form is hidden,
        ' this check is bypassed so callers can still run it.
        If Me.SaveToolStripButton.Enabled = False And Me.Visible = True Then

            Exit Sub
        End If


        ' A grid with only row 0 has nothing to save, because the loops below start at row index
        ' 1.
        If Me.DataGridView1.Rows.Count < 2 Then
            Exit Sub

        End If

        If Me.DataGridView1.Columns.Count < 2 Then
            Exit Sub

        End If
        dt = New DataTable

        ' Only the visible form among the two is read. The second period's month is the combo
        ' index plus one, so index 0 gives "1" and no selection (-1) gives "0".
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then

            sal_moaser = CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3, TextBox).Text
            mx_mobalegh = Val((CType(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1, ComboBox).SelectedIndex + 1))

            mah_moaser = mx_mobalegh.ToString

            mx_moavage = F_Frm_Ev_Etelaate_Mahane_Fardi2.id_max

        Else

            sal_moaser = CType(F_Frm_Ev_Etelaate_Mahane2.t3, TextBox).Text
            mx_mobalegh = Val((CType(F_Frm_Ev_Etelaate_Mahane2.c1, ComboBox).SelectedIndex + 1))

            mah_moaser = mx_mobalegh.ToString

            mx_moavage = F_Frm_Ev_Etelaate_Mahane2.id_max

        End If
        ' Used for its column layout. The rows added below must follow this exact column order,
        ' because SqlBulkCopy maps columns by position.
        dt = objDbfunctions.FunQry("select code_estakhdam,sal_jari, mah_jari,code_p,olaviat,noe_amalkar,name_amalkar,magdar,noe,sal_moaser,mah_moaser,id ,  code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_Moavage where code_estakhdam=-10000 ", ClsFunction.DataType.DataTable)

        ' Row 0 and columns 0–1 are never saved. Column 0 holds the person code used as code_p in
        ' every row.
        For i = 1 To DataGridView1.Rows.Count - 1
            For j = 2 To DataGridView1.Columns.Count - 1
                If Trim(Me.DataGridView1.Columns(j).HeaderText.ToString) = "تفاوت حد اقل دریافتی" Then
                    n = 0
                End If
                If Trim(Me.DataGridView1.Columns(j).HeaderText.ToString) = "جمع مزایا" Then
                    k = 0
                End If

                ' Removes any existing row for this item, person and both periods before re-adding
                ' it, so repeated saves replace values instead of piling up duplicates.
                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where noe_amalkar=N'" & sql_str(Trim(Me.DataGridView1.Columns(j).Name.ToString)) & "'  " & "and     name_amalkar=N'" & sql_str(Trim(Me.DataGridView1.Columns(j).HeaderText.ToString)) & "'  and     code_p='" & sql_str(Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString)) & "'" & " and  sal_jari='" & Val(sal) & "'  and  mah_jari='" & Val(Me.mah) & "'  and  sal_moaser='" & Val(sal_moaser) & "'  and  mah_moaser='" & Val(mah_moaser) & "'  and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' ", ClsFunction.DataType.DataTable)
                ' Empty cells are stored as 0 rather than skipped, so every item column gets a row
                ' for each person.
                If Me.DataGridView1.Rows(i).Cells(j).Value Is Nothing Then
                    dt.Rows.Add(Val(Me.code_estakhdam),
                               Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                               1, Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), 0, 0, Val(sal_moaser), Val(mah_moaser), mx_moavage, code_a, code_sh, code_b, code_da, code_dy)
                ElseIf Trim(Me.DataGridView1.Columns(j).HeaderText) = "کارکرد موثر" Then
                    ' This one header keeps two decimals. Other columns fall through to Math.Round
                    ' with no digits, which rounds halves to even (2.5 → 2, 3.5 → 4).
                    dt.Rows.Add(Val(Me.code_estakhdam),
                                Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                                1, Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), Math.Round(Val(Me.DataGridView1.Rows(i).Cells(j).Value.ToString), 2), 0, Val(sal_moaser), Val(mah_moaser), mx_moavage, code_a, code_sh, code_b, code_da, code_dy)
                Else
                    dt.Rows.Add(Val(Me.code_estakhdam),
                                Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                                1, Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), Math.Round(Val(Me.DataGridView1.Rows(i).Cells(j).Value.ToString)), 0, Val(sal_moaser), Val(mah_moaser), mx_moavage, code_a, code_sh, code_b, code_da, code_dy)
                End If


            Next
        Next


        ' Settings: a 600-second timeout and batches of 1000 rows. The Finally block disposes the
        ' copier even if WriteToServer throws.
        If dt.Rows.Count > 0 Then
            bulk = New SqlBulkCopy(Fensaro.set_data.con)
            Try
                bulk.BulkCopyTimeout = 600
                bulk.DestinationTableName = "p_M_Mohasebe_Moavage"
                bulk.BatchSize = 1000


                bulk.WriteToServer(dt)
            Finally
                If Not bulk Is Nothing Then
                    DirectCast(bulk, IDisposable).Dispose()
                End If
            End Try
        End If


        ' Reloads an empty layout so the second pass inserts only the padding rows, not the grid
        ' rows already written.
        dt = objDbfunctions.FunQry("select code_estakhdam,sal_jari, mah_jari,code_p,olaviat,noe_amalkar,name_amalkar,magdar,noe,sal_moaser,mah_moaser,id ,  code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_Moavage where code_estakhdam=-10000 ", ClsFunction.DataType.DataTable)

        For i = 1 To DataGridView1.Rows.Count - 1

            dtmo = New DataTable


            ' Selects this person's Hogog items for the current period whose key is missing from
            ' Moavage. The key is name_amalkar plus '/' plus the first character of noe_amalkar,
            ' so two items matching on name and first type letter count as the same item.
            dtmo = objDbfunctions.FunQry("select code_estakhdam, sal_jari, mah_jari, code_p, olaviat, noe_amalkar, name_amalkar, magdar, noe, id, code_a, code_sh, code_b, code_da, code_dy FROM            p_M_Mohasebe_Hogog  where code_p='" & sql_str(Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString)) & "' and  sal_jari='" & Val(sal) & "'  and  mah_jari='" & sql_str(Me.mah) & "'  and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' and name_amalkar+'/' + substring(noe_amalkar,1,1) not in (select name_amalkar+'/' + substring(noe_amalkar,1,1) from p_M_Mohasebe_Moavage where  code_p='" & sql_str(Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString)) & "' and  sal_jari='" & Val(sal) & "'  and  mah_jari='" & sql_str(Me.mah) & "'  and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "'  )  ", ClsFunction.DataType.DataTable)


            If dtmo.Rows.Count > 0 Then
                For mo = 0 To dtmo.Rows.Count - 1

                    ' Deletes first and then queues a zero-valued row, so each missing item ends
                    ' up with exactly one Moavage row for the second period.
                    objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where noe_amalkar=N'" & sql_str(dtmo.Rows(mo).Item("noe_amalkar").ToString.Trim) & "'  " & "and     name_amalkar=N'" & sql_str(dtmo.Rows(mo).Item("name_amalkar").ToString.Trim) & "'  and     code_p='" & sql_str(Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString)) & "'" & " and  sal_jari='" & Val(sal) & "'  and  mah_jari='" & Val(Me.mah) & "'  and  sal_moaser='" & Val(sal_moaser) & "'  and  mah_moaser='" & Val(mah_moaser) & "'  and code_a='" & sql_str(code_a) & "'  and code_sh='" & sql_str(code_sh) & "' and code_b='" & sql_str(code_b) & "' and code_da='" & sql_str(code_da) & "' and code_dy='" & sql_str(code_dy) & "' ", ClsFunction.DataType.DataTable)

                    dt.Rows.Add(Val(Me.code_estakhdam),
                                Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                                1, dtmo.Rows(mo).Item("noe_amalkar").ToString.Trim, dtmo.Rows(mo).Item("name_amalkar").ToString.Trim, 0, 0, Val(sal_moaser), Val(mah_moaser), mx_moavage, code_a, code_sh, code_b, code_da, code_dy)
                Next
            End If


        Next

        If dt.Rows.Count > 0 Then
            bulk_mo = New SqlBulkCopy(Fensaro.set_data.con)
            Try
                bulk_mo.BulkCopyTimeout = 600
                bulk_mo.DestinationTableName = "p_M_Mohasebe_Moavage"
                bulk_mo.BatchSize = 1000


                bulk_mo.WriteToServer(dt)
            Finally
                If Not bulk_mo Is Nothing Then
                    DirectCast(bulk_mo, IDisposable).Dispose()
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes the grid to p_M_Mohasebe_Hogog for the current period, using the set_data codes
    ''' rather than the form's own code_a…code_dy. Cells whose Tag is set and not "0" also go to
    ''' p_M_Mohasebe_Hogog_Mohasebe.
    ''' </summary>
    Private Sub sabt()
        Dim dt, dt_mo As DataTable
        Dim mx As Double


        ' While mohasebe_moavage is set, this save does nothing at all, not even the confirmation
        ' prompt.
        If mohasebe_moavage = True Then
            Exit Sub
        End If


        If Me.SaveToolStripButton.Enabled = False And Me.Visible = True Then

            Exit Sub
        End If


        If Me.DataGridView1.Rows.Count < 2 Then
            Exit Sub

        End If

        If Me.DataGridView1.Columns.Count < 2 Then
            Exit Sub

        End If


        ' The Yes/No confirmation appears only when the form is visible. A hidden form saves
        ' without asking.
        If Me.Visible = True Then

            If Pmsgbox.ShowMessage(1, "آیا می خواهید محاسبه فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then

                Exit Sub
            End If
        End If


        If Me.DataGridView1.Rows.Count < 2 Then
            Exit Sub

        End If

        ' The id written with every Hogog row comes from whichever of the two other forms is
        ' visible.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then


            mx = F_Frm_Ev_Etelaate_Mahane_Fardi2.id_max

        Else

            mx = F_Frm_Ev_Etelaate_Mahane2.id_max

        End If


        Dim i, j As Integer
        Dim bulk As SqlBulkCopy
        Dim bulk_mo As SqlBulkCopy
        dim nobat as string = ""

        dt = New DataTable
        dt = objDbfunctions.FunQry("select code_estakhdam,sal_jari, mah_jari,code_p,olaviat,noe_amalkar,name_amalkar,magdar,noe,id ,  code_a, code_sh, code_b, code_da, code_dy from p_M_Mohasebe_Hogog where code_estakhdam=-1000", ClsFunction.DataType.DataTable)
        dt_mo = New DataTable
        ' Mohasebe rows are keyed with the current sal/mah in both the moaser and jari period
        ' columns, and their moavage flag is 0.
        dt_mo = objDbfunctions.FunQry("select  sal_moaser, mah_moaser, sal_jari, mah_jari, code_p, noe_amalkar, name_amalkar, Formol, Mohasebe, code_a, code_sh, code_b, code_da, code_dy, moavage from p_M_Mohasebe_Hogog_Mohasebe where code_dy='-1000'", ClsFunction.DataType.DataTable)

        For i = 1 To DataGridView1.Rows.Count - 1
            For j = 2 To DataGridView1.Columns.Count - 1
                If Trim(Me.DataGridView1.Columns(j).HeaderText.ToString) = "اضافه کاری" Then

                Else
                End If

                ' Same value rules as in sabt_moavge: empty cells give 0, the "کارکرد موثر" column
                ' keeps two decimals, and others round to a whole number.
                If Me.DataGridView1.Rows(i).Cells(j).Value Is Nothing Then
                    dt.Rows.Add(Val(Me.code_estakhdam),
                                Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                                1, Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), 0, 0, mx, set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
                ElseIf Trim(Me.DataGridView1.Columns(j).HeaderText) = "کارکرد موثر" Then
                    dt.Rows.Add(Val(Me.code_estakhdam),
                                Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                                1, Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), Math.Round(Val(Me.DataGridView1.Rows(i).Cells(j).Value.ToString), 2), 0, mx, set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
                Else
                    dt.Rows.Add(Val(Me.code_estakhdam),
                                Val(Me.sal), Me.mah, Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString),
                                1, Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), Math.Round(Val(Me.DataGridView1.Rows(i).Cells(j).Value.ToString)), 0, mx, set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
                End If


                ' Tag supplies the Mohasebe column and ToolTipText supplies the Formol column. A
                ' Tag of "0" or no Tag means the cell gets no Mohasebe row.
                If Me.DataGridView1.Rows(i).Cells(j).Tag <> Nothing Then
                    If Trim(Me.DataGridView1.Rows(i).Cells(j).Tag.ToString) <> "0" Then

                        dt_mo.Rows.Add(sal, mah, sal, mah, _
                                       Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString), _
                                       Trim(Me.DataGridView1.Columns(j).Name.ToString), Trim(Me.DataGridView1.Columns(j).HeaderText.ToString), Trim(Me.DataGridView1.Rows(i).Cells(j).ToolTipText.ToString), _
                                       Trim(Me.DataGridView1.Rows(i).Cells(j).Tag.ToString), _
                                       set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy, 0)


                    End If
                End If

            Next

        Next


        ' Deletes all of this person's Hogog rows for the period before the insert, not just the
        ' items being re-added. Any item no longer in the grid therefore disappears.
        If dt.Rows.Count > 0 Then
            For i = 1 To DataGridView1.Rows.Count - 1
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(Me.code_estakhdam) & _
                                  "    and code_a='" & sql_str(set_data.code_a) & "'  and code_sh='" & sql_str(set_data.code_sh) & "' and code_b='" & sql_str(set_data.code_b) & "' and code_da='" & sql_str(set_data.code_da) & "' and code_dy='" & sql_str(set_data.code_dy) & "'" & _
                   "  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and code_p = '" & sql_str(Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
            Next

            bulk = New SqlBulkCopy(Fensaro.set_data.con)
            Try
                bulk.BulkCopyTimeout = 600
                bulk.DestinationTableName = "p_M_Mohasebe_Hogog"
                bulk.BatchSize = 1000


                bulk.WriteToServer(dt)
            Finally
                If Not bulk Is Nothing Then
                    DirectCast(bulk, IDisposable).Dispose()
                End If
            End Try
        End If

        ' Sets Formol and Mohasebe to nvarchar(3000) on every save, so long formula texts in
        ' ToolTipText/Tag fit when the bulk copy runs.
        objDbfunctions.FunQry(" ALTER TABLE [dbo].[p_M_Mohasebe_HoGOg_Mohasebe]  ALTER COLUMN [Formol] [nvarchar](3000) NULL ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" ALTER TABLE [dbo].[p_M_Mohasebe_HoGOg_Mohasebe]  ALTER COLUMN [Mohasebe] [nvarchar](3000) NULL ", ClsFunction.DataType.DataTable)

        ' Deletion is keyed on sal_moaser/mah_moaser, which match the values written in the rows
        ' above, so older formula rows for each person are replaced.
        If dt_mo.Rows.Count > 0 Then
            For i = 1 To DataGridView1.Rows.Count - 1
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where code_a='" & sql_str(set_data.code_a) & "'  and code_sh='" & sql_str(set_data.code_sh) & "' and code_b='" & sql_str(set_data.code_b) & "' and code_da='" & sql_str(set_data.code_da) & "' and code_dy='" & sql_str(set_data.code_dy) & "'" & "  and sal_moaser=" & Val(sal) & " and mah_moaser=" & Val(mah) & "  and code_p = '" & sql_str(Trim(Me.DataGridView1.Rows(i).Cells(0).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
            Next

            bulk_mo = New SqlBulkCopy(Fensaro.set_data.con)
            Try
                bulk_mo.BulkCopyTimeout = 600
                bulk_mo.DestinationTableName = "p_M_Mohasebe_Hogog_Mohasebe"
                bulk_mo.BatchSize = 1000


                bulk_mo.WriteToServer(dt_mo)
            Finally
                If Not bulk_mo Is Nothing Then
                    DirectCast(bulk_mo, IDisposable).Dispose()
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The toolbar save runs only sabt; sabt_moavge is not called from this form's code.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()

    End Sub
End Class
