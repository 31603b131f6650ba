' Loads, edits and saves batches of year-end payment rows keyed by header Ids in
' p_M_Mohasebe_EydiSarbarg, and exports them to Excel. The four navigation handlers pick a header
' in the year typed in t3, put its Id in t0, its code_estakhdam in t1 and its month in c1, and
' then call RRefresh. t0 is the key that every query and the save use, and its TextChanged handler
' rejects numbers past the next free Id. Grid edits keep column 6 equal to column 4 minus column
' 5. Saving replaces the batch's detail rows by bulk copy and flags the header, unless a tax
' document already exists for that month. A separate handler exports a yearly report built from
' saved rows and monthly attendance totals.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

Partial Public Class F_Frm_Ev_Etelaate_Eide
    Inherits System.Windows.Forms.Form

    Private Sub Akharin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Akharin.Click
        Dim rs As New DataTable
        ' The subquery finds the highest Id for the year in t3, and the outer IN returns that one
        ' header. If the year has no headers, no row comes back and the form is left unchanged.
        rs = objDbfunctions.FunQry("select Id ,mah_jari,code_estakhdam from p_M_Mohasebe_EydiSarbarg where id in (select max(Id) from p_M_Mohasebe_EydiSarbarg where sal_jari ='" & t3.Text.Replace("'", "''") & "' ) ", ClsFunction.DataType.DataTable)
        If rs.Rows.Count > 0 Then
            ' Assigning t0 fires t0_TextChanged. An Id read from the table is never above its
            ' maximum, so that check passes here.
            t0.Text = Val(rs.Rows(0).Item(0).ToString())

            t1.Text = Val(rs.Rows(0).Item(2).ToString())
            ' mah_jari is 1-based and c1 is indexed from 0, so month 1 selects index 0. A missing
            ' month gives Val 0 and index -1, which clears the selection.
            c1.SelectedIndex = Val(rs.Rows(0).Item(1).ToString()) - 1

            RRefresh()

        End If

    End Sub

    Private Sub Badi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Badi.Click

        ' An empty or non-numeric t0 gives Val 0, so there is no starting Id and the handler does
        ' nothing.
        If Val(t0.Text) = 0 Then Exit Sub
        Dim rs As New DataTable
        ' Next batch: ascending order makes the first row the nearest higher Id in the same year.
        rs = objDbfunctions.FunQry("select Id ,mah_jari,code_estakhdam from p_M_Mohasebe_EydiSarbarg where id >'" & t0.Text.Replace("'", "''") & "' and  sal_jari ='" & t3.Text.Replace("'", "''") & "' ORDER BY Id ASC ", ClsFunction.DataType.DataTable)
        If rs.Rows.Count > 0 Then
            t0.Text = Val(rs.Rows(0).Item(0).ToString())
            t1.Text = Val(rs.Rows(0).Item(2).ToString())
            c1.SelectedIndex = Val(rs.Rows(0).Item(1).ToString()) - 1
            RRefresh()
        End If
    End Sub

    Private Sub Gabli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gabli.Click
        ' With no current Id there is nothing to step back from.
        If Val(t0.Text) = 0 Then Exit Sub
        Dim rs As New DataTable
        ' Descending order puts the nearest lower Id in the same year first. At the year's first
        ' batch no row returns and the form stays as it is.
        rs = objDbfunctions.FunQry("select Id ,mah_jari,code_estakhdam from p_M_Mohasebe_EydiSarbarg where id <'" & t0.Text.Replace("'", "''") & "' and  sal_jari ='" & t3.Text.Replace("'", "''") & "' ORDER BY Id DESC ", ClsFunction.DataType.DataTable)
        If rs.Rows.Count > 0 Then
            t0.Text = Val(rs.Rows(0).Item(0).ToString())
            t1.Text = Val(rs.Rows(0).Item(2).ToString())
            c1.SelectedIndex = Val(rs.Rows(0).Item(1).ToString()) - 1

            RRefresh()
        End If
    End Sub

    Private Sub Avalin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avalin.Click
        Dim rs As New DataTable
        ' Mirrors Akharin_Click but with min(Id), loading the year's first header.
        rs = objDbfunctions.FunQry("select Id ,mah_jari,code_estakhdam from p_M_Mohasebe_EydiSarbarg where id in (select min(Id) from p_M_Mohasebe_EydiSarbarg where sal_jari ='" & t3.Text.Replace("'", "''") & "' ) ", ClsFunction.DataType.DataTable)
        If rs.Rows.Count > 0 Then
            t0.Text = Val(rs.Rows(0).Item(0).ToString())
            t1.Text = Val(rs.Rows(0).Item(2).ToString())
            c1.SelectedIndex = Val(rs.Rows(0).Item(1).ToString()) - 1
            RRefresh()

        End If

    End Sub

    Private Sub newToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton.Click

        Reset()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' The export runs only when the grid has rows.
        If DataGridView1.Rows.Count > 0 Then
            ClsFunction.ExportToExceldgolde(DataGridView1)
        End If
    End Sub

    Private Sub t0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t0.TextChanged

        Dim rs As New DataTable
        ' The maximum is taken across all years, not just the year in t3.
        rs = objDbfunctions.FunQry(" select max (Id) from p_M_Mohasebe_EydiSarbarg ", ClsFunction.DataType.DataTable)
        If rs.Rows.Count > 0 Then
            ' Any Id up to one past the highest stored is allowed, so a new batch can take the
            ' next number. With a max of 40, typing 41 is kept and 42 is cleared. On an empty
            ' table the max is NULL, Val reads it as 0, and only 1 passes. The check runs on every
            ' keystroke, so each prefix of a typed number is checked too.
            If Val(rs.Rows(0).Item(0).ToString()) + 1 < Val(t0.Text) And Val(t0.Text) > 0 Then
                Pmsgbox.ShowMessage(1, "شماره وارده بزرگتر از آخرین شماره ثبت شده می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Clearing fires this handler again with empty text. Val reads that as 0, which
                ' passes, so the handler does not loop.
                t0.Clear()
                t0.Focus()
            End If
        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

    End Sub

    ''' <summary>
    ''' Runs when a cell leaves edit mode. Any exception, such as a cell whose Value is Nothing, is
    ''' swallowed and leaves column 6 as it was.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try


            ' Column 6 becomes column 4 minus column 5. If that is negative, column 5 is reset to
            ' 0. For example, 100 and 130 give -30, so column 5 becomes 0 and column 6 becomes
            ' 100.
            If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim) - Val(DataGridView1.CurrentRow.Cells(5).Value.ToString.Trim)
                If Val(DataGridView1.CurrentRow.Cells(6).Value) < 0 Then
                    DataGridView1.CurrentRow.Cells(5).Value = 0
                    DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim) - Val(DataGridView1.CurrentRow.Cells(5).Value.ToString.Trim)
                End If
            End If
            ' The same rule applies when column 5 is edited: a value larger than column 4 is
            ' dropped to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 5 Then
                DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim) - Val(DataGridView1.CurrentRow.Cells(5).Value.ToString.Trim)
                If Val(DataGridView1.CurrentRow.Cells(6).Value) < 0 Then
                    DataGridView1.CurrentRow.Cells(5).Value = 0
                    DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim) - Val(DataGridView1.CurrentRow.Cells(5).Value.ToString.Trim)
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t0.Focus()
            Exit Sub
        End If
        Dim rss As New DataTable
        ' The month is sent as SelectedIndex + 1, matching mah_jari's 1-based numbering. Any row
        ' for that year and month blocks the save.
        rss = objDbfunctions.FunQry("select Sal from P_SanadPardakhtMaliyat where Sal='" & t3.Text.Replace("'", "''") & "' and mah='" & (c1.SelectedIndex + 1).ToString() & "' ", ClsFunction.DataType.DataTable)
        If rss.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' This commits a cell still being typed so its value, and the column 6 recalculation
            ' from CellEndEdit, are included.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Dim dtt As New DataTable
        ' The result's columns give the layout that Rows.Add fills by position. SqlBulkCopy
        ' without column mappings also matches columns by position, so the value order below must
        ' follow the table's column order.
        dtt = objDbfunctions.FunQry("select * from  p_M_Mohasebe_Eydi  where Id=-1000 ", ClsFunction.DataType.DataTable)

        For p As Integer = 0 To DataGridView1.Rows.Count - 1
            Try
                ' Each row holds the batch Id from t0, cell 1 as text, cells 3 to 6 as numbers,
                ' and then five zeros. A row whose cell is Nothing throws and is skipped without
                ' notice.
                dtt.Rows.Add(t0.Text, DataGridView1.Rows(p).Cells(1).Value.ToString.Trim, _
                            Val(DataGridView1.Rows(p).Cells(3).Value.ToString.Trim), Val(DataGridView1.Rows(p).Cells(4).Value.ToString.Trim), _
                            Val(DataGridView1.Rows(p).Cells(5).Value.ToString.Trim), _
                            Val(DataGridView1.Rows(p).Cells(6).Value.ToString.Trim), _
                            0, 0, 0, 0, 0)
            Catch ex As Exception

            End Try

        Next
        ' If no row was collected, nothing is deleted and Sabt is left unchanged.
        If dtt.Rows.Count > 0 Then

            ' Deleting first makes a repeated save replace the batch's rows instead of duplicating
            ' them.
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Eydi where Id='" & t0.Text.Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
            Using bulkcopy As SqlClient.SqlBulkCopy = New SqlClient.SqlBulkCopy(Fensaro.set_data.con)
                ' The copy may run up to 600 seconds and sends rows in batches of 1000.
                bulkcopy.BulkCopyTimeout = 600
                bulkcopy.DestinationTableName = "p_M_Mohasebe_Eydi"
                bulkcopy.BatchSize = 1000
                bulkcopy.WriteToServer(dtt)
            End Using

            ' The batch is marked saved only when its rows were written.
            objDbfunctions.FunQry(" update  p_M_Mohasebe_EydiSarbarg set Sabt='1'  where Id='" & t0.Text.Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)

        End If

        ' RRefresh runs whether or not anything was written.
        RRefresh()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        ' The year is escaped once here and reused in every subquery.
        Dim sal As String = t3.Text.Replace("'", "''")
        ' The column order is 0 year, 1 month, 2 code_p, 3 name, 4 Karkard, 5 Mablag, 6 Maliayat
        ' and 7 KhalasPay. The loop below relies on indexes 4, 8 and 9.
        Dim sq As String = " SELECT        p_M_Mohasebe_EydiSarbarg.sal_jari as N'سال', p_M_Mohasebe_EydiSarbarg.mah_jari as N'ماه', p_M_Mohasebe_Eydi.code_p as N'کد پرسنل', p_etlate_persnel.name_p + ' ' + p_etlate_persnel.family_p  as N'نام و نام خانوادگی', p_M_Mohasebe_Eydi.Karkard as N'کارکرد عیدی', "
        ' Column 8 adds the three day totals, capped together at 365, to the fourth total, where
        ' each monthly row is capped at 3. The sum can therefore exceed 365 until the loop caps
        ' it.
        sq = sq & "                  p_M_Mohasebe_Eydi.Mablag as N'مبلغ عیدی', p_M_Mohasebe_Eydi.Maliayat as N'مالیات', p_M_Mohasebe_Eydi.KhalasPay as N'خالط پرداختی'" _
        & " ,  isnull((select case when sum(magdar)>365 then 365 else  sum(magdar) end  from p_Ev_Etelaate_Mahane where  sal_jari='" & sal & "'  " _
        & " and code_p=p_etlate_persnel.code_p    and (name=N'کارکرد عادی _ روز' or  name=N'تعطیلات _ روز' or  name=N'مرخصی استحقاقی _ روز')),0)" _
        & "+isnull((select sum(case when magdar>3 then 3 else magdar end ) from p_Ev_Etelaate_Mahane where  sal_jari='" & sal & "'   " _
        & " and code_p=p_etlate_persnel.code_p    and (name=N'مرخصی استعلاجی _ روز' )),0) AS  N'کارکرد محاسبه شده'"
        ' Column 9 is a placeholder 0 that the loop fills in. The following columns show each
        ' component uncapped, plus the p_M_Mohasebe_Hogog total.
        sq = sq & " , 0 as N'اختلاف' " _
        & " ,  isnull((select sum(magdar) from p_Ev_Etelaate_Mahane where  sal_jari='" & sal & "'  " _
        & " and code_p=p_etlate_persnel.code_p    and (name=N'کارکرد عادی _ روز' )),0) AS  N'کارکرد عادی _ روز'"
        sq = sq & " ,  isnull((select sum(magdar) from p_Ev_Etelaate_Mahane where  sal_jari='" & sal & "'  " _
        & " and code_p=p_etlate_persnel.code_p    and (name=N'تعطیلات _ روز' )),0) AS  N'تعطیلات _ روز'"
        sq = sq & "  ,  isnull((select sum(magdar) from p_Ev_Etelaate_Mahane where  sal_jari='" & sal & "'  " _
       & " and code_p=p_etlate_persnel.code_p    and (name=N'مرخصی استحقاقی _ روز' )),0) AS  N'مرخصی استحقاقی _ روز'"
        sq = sq & "  ,  isnull((select sum(magdar) from p_Ev_Etelaate_Mahane where  sal_jari='" & sal & "'  " _
      & " and code_p=p_etlate_persnel.code_p    and (name=N'مرخصی استعلاجی _ روز' )),0) AS  N'مرخصی استعلاجی _ روز'"
        sq = sq & "  ,  isnull((select sum(magdar) from p_M_Mohasebe_Hogog where  sal_jari='" & sal & "'  " _
        & " and code_p=p_etlate_persnel.code_p    and (name_amalkar=N'کارکرد موثر' )),0) AS  N'کارکرد موثر'"

        ' Inner joins drop detail rows that lack a matching personnel or header record, so only
        ' saved rows with both appear.
        sq = sq & "  FROM            p_M_Mohasebe_Eydi INNER JOIN"
        sq = sq & "                  p_etlate_persnel ON p_M_Mohasebe_Eydi.code_p = p_etlate_persnel.code_p INNER JOIN"
        sq = sq & "          p_M_Mohasebe_EydiSarbarg ON p_M_Mohasebe_Eydi.Id = p_M_Mohasebe_EydiSarbarg.Id " _
        & " where  p_M_Mohasebe_EydiSarbarg.sal_jari='" & sal & "' order by p_M_Mohasebe_EydiSarbarg.mah_jari,Name_p  "
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(sq, ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' For example, 364 plus 3 + 2 from the fourth total gives 369, which is capped to
                ' 365. With a Karkard of 360, column 9 becomes 5.
                If Val(dt.Rows(i).Item(8).ToString()) > 365 Then
                    dt.Rows(i).Item(8) = 365
                End If
                dt.Rows(i).Item(9) = Val(dt.Rows(i).Item(8).ToString()) - Val(dt.Rows(i).Item(4).ToString())
            Next

        End If

        ' The table is exported even when the query returned no rows.
        ClsFunction.ExportToExcelDt(dt, "")


    End Sub

End Class
