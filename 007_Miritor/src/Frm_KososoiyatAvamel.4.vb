' Part of a form that works on four kinds of per-employee item records, kept in the tables
' p_av_karkard_khososiat, p_av_mazaya_khososiat, p_av_kosorat_khososiat and
' p_av_taahodat_khososiat. It hands out the next hidden code (code_makhfi) for a new record and
' checks each grid cell edit against the database. Every query is scoped to the same employee key:
' Val(te1.Text) as the employment code plus the five set_data codes. The combo box's selected
' index chooses which of the four tables the edit checks use. When a check fails, the user sees a
' message and the grid's CancelCurrentEdit rolls the cell back.
Imports System.Data.SqlClient
Imports Bravara.MiladiToShamsi
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndex picks the item table for endedite: 0 karkard, 1 mazaya, 2 kosorat, 3
    ''' taahodat. Any other index leaves the table and column names empty.
    ''' </summary>
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro

    ''' <summary>
    ''' Returns one more than the highest code_makhfi stored for this item name and employee. For
    ''' example, a stored maximum of 41 gives 42. The name's single quotes are doubled before it is
    ''' placed inside the N'' literal.
    ''' </summary>
    Private Function max_code_makhfi_khososiatKarkard(ByVal name_karkard As String) As Integer
        Dim rec As New DataTable 'DataTable است
        Dim max_code As Integer
        rec = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_karkard_khososiat where name_karkard = N'" & Replace(name_karkard, "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' MAX with no GROUP BY returns one row even when nothing matches. Its NULL then reads as 0
        ' through Val, so the first record gets 1. The Else branch only runs if FunQry hands back
        ' no rows at all.
        If rec.Rows.Count > 0 Then 'اگر رکوردی براش برگشت
            max_code = Val(rec.Rows(0)(0).ToString) + 1
        Else
            max_code = 1
        End If
        ' Any result above 999999999 is replaced by 0 rather than returned as is.
        If max_code > 999999999 Then max_code = 0
        Return max_code
    End Function

    ''' <summary>
    ''' Same numbering scheme as max_code_makhfi_khososiatKarkard, but over the mazaya table and its
    ''' name_mazaya column.
    ''' </summary>
    Private Function max_code_makhfi_khososiatmazaya(ByVal name_karkard As String) As Integer
        Dim rec As New DataTable 'DataTable است
        Dim max_code As Integer
        rec = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_mazaya_khososiat where name_mazaya = N'" & Replace(name_karkard, "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If rec.Rows.Count > 0 Then 'اگر رکوردی براش برگشت
            max_code = Val(rec.Rows(0)(0).ToString) + 1
        Else
            max_code = 1
        End If
        If max_code > 999999999 Then max_code = 0
        Return max_code
    End Function

    ''' <summary>
    ''' Same numbering scheme, applied to the kosorat table and its name_kosorat column.
    ''' </summary>
    Private Function max_code_makhfi_khososiatkosorat(ByVal name_karkard As String) As Integer
        Dim rec As New DataTable 'DataTable است
        Dim max_code As Integer
        rec = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_kosorat_khososiat where name_kosorat = N'" & Replace(name_karkard, "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If rec.Rows.Count > 0 Then 'اگر رکوردی براش برگشت
            max_code = Val(rec.Rows(0)(0).ToString) + 1
        Else
            max_code = 1
        End If
        If max_code > 999999999 Then max_code = 0
        Return max_code
    End Function

    ''' <summary>
    ''' Same numbering scheme, applied to the taahodat table and its name_taahodat column.
    ''' </summary>
    Private Function max_code_makhfi_khososiattaahodat(ByVal name_karkard As String) As Integer
        Dim rec As New DataTable 'DataTable است
        Dim max_code As Integer
        rec = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_taahodat_khososiat where name_taahodat = N'" & Replace(name_karkard, "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If rec.Rows.Count > 0 Then 'اگر رکوردی براش برگشت
            max_code = Val(rec.Rows(0)(0).ToString) + 1
        Else
            max_code = 1
        End If
        If max_code > 999999999 Then max_code = 0
        Return max_code
    End Function

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Save()
    End Sub

    ''' <summary>
    ''' Runs every check on the grid's current row after a cell edit. Cells 2 and 3 hold the issue
    ''' year and month, cells 4 and 5 the execution year and month, cells 6 and 7 the validity year
    ''' and month. Cell 0 holds the item name and cell 19 the code_makhfi, where 0 means a row not
    ''' yet saved. Month cells are turned into numbers through set_name_mahindex.
    ''' </summary>
    Private Sub endedite()
        Dim tabl As New DataTable
        Try
            ' The payroll lock applies only while saving is enabled.
            If SaveToolStripButton.Enabled = True Then

                If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 0 And Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)) > 0 Then
                    ' Looks for a recorded (sabt='1') month in p_Ev_Etelaate_Mahane at or after
                    ' the edited issue month. For example, an issue date of 1402/05 is blocked by
                    ' a record for 1402/05, 1402/09 or any month of 1403.
                    tabl = objDbfunctions.FunQry("select sal_jari,mah_jari from p_Ev_Etelaate_Mahane where sabt='1' and ((sal_jari='" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "' and mah_jari>='" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "')or sal_jari>'" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "') and   code_estakhdam='" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                End If
                ' If the year or month is not positive, tabl stays empty and no message appears. A
                ' cancelled edit does not stop the second Try block; it still runs.
                If tabl.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CancelCurrentEdit()
                End If

            End If
        Catch ex As Exception

        End Try
        Try
            Dim proper_code_makhfi As String = ""
            Dim propetr As String = ""

            If ComboBox_fensaro1.SelectedIndex = 0 Then       'نوع حکم
                proper_code_makhfi = "p_av_karkard_khososiat"
                propetr = "name_karkard"
            End If
            If ComboBox_fensaro1.SelectedIndex = 1 Then
                proper_code_makhfi = "p_av_mazaya_khososiat"
                propetr = "name_mazaya"
            End If
            If ComboBox_fensaro1.SelectedIndex = 2 Then
                proper_code_makhfi = "p_av_kosorat_khososiat"
                propetr = "name_kosorat"
            End If

            If ComboBox_fensaro1.SelectedIndex = 3 Then
                proper_code_makhfi = "p_av_taahodat_khososiat"
                propetr = "name_taahodat"
            End If


            ' A year cell (2, 4 or 6) holding a positive value shorter than four characters is
            ' cancelled without a message. For example, 99 is rejected and 1402 passes.
            If (DataGridView1.CurrentColumn.Index = 2 Or DataGridView1.CurrentColumn.Index = 4 Or DataGridView1.CurrentColumn.Index = 6) And Val(DataGridView1.GetValue(DataGridView1.CurrentColumn.Index).ToString) > 0 And Len(DataGridView1.GetValue(DataGridView1.CurrentColumn.Index).ToString) < 4 Then
                DataGridView1.CancelCurrentEdit()
                Exit Try
            End If
            If DataGridView1.CurrentColumn.Index = 3 Or DataGridView1.CurrentColumn.Index = 2 Then
                ' A saved row must not match itself, so the duplicate lookup leaves out its own
                ' code_makhfi. A new row checks against every stored record.
                If Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) = 0 Then
                    tabl = objDbfunctions.FunQry("SELECT sale_sodor FROM  " & proper_code_makhfi & "   where mahe_sodor ='" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "' and sale_sodor = '" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "' and  " & propetr & "   = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                Else
                    tabl = objDbfunctions.FunQry("SELECT sale_sodor FROM  " & proper_code_makhfi & "   where mahe_sodor ='" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)) & "' and sale_sodor = '" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "' and  " & propetr & "   = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  code_makhfi <> '" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                End If

                If tabl.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CancelCurrentEdit()
                    Exit Try
                End If
                If Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) = 0 Then
                    ' Finds the latest issue date for this item. For a saved row, it looks only at
                    ' records with a smaller code_makhfi, meaning those numbered before it.
                    tabl = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM   " & proper_code_makhfi & "   where  " & propetr & "   = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                Else
                    tabl = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM   " & proper_code_makhfi & "   where  code_makhfi<'" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and  " & propetr & "   = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Replace(te1.Text.Trim, "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                End If
                If tabl.Rows.Count > 0 Then
                    ' In VB, And binds tighter than Or, so this reads as "latest year is later, or
                    ' the same year with a later month". For example, a stored 1402/05 rejects
                    ' 1402/03 and 1402/04. An equal date was already caught by the duplicate check
                    ' above.
                    If Val(tabl.Rows(0)(0).ToString) > Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) Or Val(tabl.Rows(0)(0).ToString) = Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) And Val(tabl.Rows(0)(1).ToString) > Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)) Then
                        Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CancelCurrentEdit()
                        Exit Try
                    End If
                End If


                ' Builds the issue date as year/month text, padding single-digit months so the
                ' text comparison orders them. For example, 1402 and 3 give 1402/03, which sorts
                ' before 1402/10.
                Dim a1 As String = ""
                If Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)) < 10 Then
                    a1 = Val(DataGridView1.CurrentRow.Cells(2).Value.ToString).ToString & "/0" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)).ToString
                Else
                    a1 = Val(DataGridView1.CurrentRow.Cells(2).Value.ToString).ToString & "/" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString)).ToString
                End If
                ' This is a string comparison against the date returned by tabdil for the
                ' Gregorian parts of dRemoteDate.
                If a1 > tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
                    Pmsgbox.ShowMessage(1, "تاریخ نمی تواند بزرگتر از تاریخ روز باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CancelCurrentEdit()

                    Exit Try
                End If
            End If

            If DataGridView1.CurrentColumn.Index = 6 Or DataGridView1.CurrentColumn.Index = 7 Then
                ' Skipped for an empty or "0" validity year, no validity month yet (the save keeps
                ' no validity without one), an unsaved row, and the item named عیدی و پاداش.
                If DataGridView1.CurrentRow.Cells(6).Value.ToString.Trim <> "" And DataGridView1.CurrentRow.Cells(6).Value.ToString.Trim <> "0" And Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 And Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) > 0 And DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim <> "عیدی و پاداش" Then
                    Dim tabl8 As New DataTable
                    ' The validity year is placed into SQL as trimmed raw text, not through Val,
                    ' so its single quotes are doubled first.
                    Dim sal_etebar As String = Replace(DataGridView1.CurrentRow.Cells(6).Value.ToString.Trim, "'", "''")
                    ' Any row from either table past the validity year, or in that year past the
                    ' validity month, rejects the edit; the union only needs to return a row.
                    tabl8 = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1'  and ((sal_jari>'" & sal_etebar & "' )or (sal_jari='" & sal_etebar & "' and mah_jari>'" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(7).Value.ToString)).ToString & "'))    and code_estakhdam = '" & Val(te1.Text) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where   ((sal_jari>'" & sal_etebar & "' )or (sal_jari='" & sal_etebar & "' and mah_jari>'" & Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(7).Value.ToString)).ToString & "'))   and code_estakhdam = '" & Val(te1.Text) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    ' The check treats any row from either half of the union the same way,
                    ' whatever its values.
                    If tabl8.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CancelCurrentEdit()
                        Exit Try
                    End If
                End If

                ' A validity date counts only when its year is above 1000 and it has a month. It
                ' must not fall before the execution date. For example, execution 1402/07 with
                ' validity 1402/04 is rejected, while validity 1402/07 passes.
                If Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                    If Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) Or Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) And Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(5).Value.ToString)) > Val(set_name_mahindex(DataGridView1.CurrentRow.Cells(7).Value.ToString)) Then
                        Pmsgbox.ShowMessage(1, "تاریخ اعتبار نمی تواند از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CancelCurrentEdit()
                        Exit Try
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fires once a grid cell edit is committed. All validation lives in endedite, and any
    ''' exception raised there, such as from an empty cell or no current row, is swallowed, leaving
    ''' the edit in place.
    ''' </summary>
    Private Sub DataGridView1_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles DataGridView1.CellEdited

        endedite()


    End Sub
End Class
