' Builds, edits and clears salary-payment rows in p_As_Pardakht_Hogog for one payment code (the
' number in M_Frm_As_Pardakht_Hogog1A.t1) and the current fiscal-year and organisation keys.
' DataGridView1 lists candidate personnel and DataGridView2 lists the rows already stored under
' that code. ClikAll computes each candidate's amounts through mohasebe and bulk-inserts them,
' ButtonX3 deletes the whole code, and ButtonX1 copies one edited amount down the grid and writes
' each change back with UPDATE statements. The text boxes build the SQL filter fragments s, s1 to
' s4, and each handler then reloads a grid through dg1_show or dg2_show so the new filter is
' shown.
Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Inserts one payment row per listed person under the current code, then reloads both grids.
    ''' If t1 is empty or zero, it first gets a new number from max_code(), so every inserted row
    ''' shares one code.
    ''' </summary>
    Public Sub ClikAll()

        clik = True
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) = 0 Then M_Frm_As_Pardakht_Hogog1A.t1.Text = M_Frm_As_Pardakht_Hogog1A.max_code()
        Dim tbl_az As New DataTable
        ' The column list fixes the DataTable schema. Rows.Add below fills it by position, so both
        ' lists must stay in the same order with the same count.
        tbl_az = objDbfunctions.FunQry("select salmali, code, code_p, mabalg_joze, azafekari, mamoriat, jime, eidi   ,  code_a, code_sh, code_b, code_da, code_dy,sepordeBarhogog , Bime,Maliyat,    azafekarin, mamoriatn, jimen, eidin, mabalg_jozen,PayanKar,PayanKarn,refahi  from p_As_Pardakht_Hogog where code_dy='-100' ", DataType.DataTable)

        Dim j As Integer
        For j = 0 To DataGridView1.Rows.Count - 1

            ' mohasebe is called with this person's code, and the amount fields read below are the
            ' values the form holds after that call. A hidden DataGridView2 column zeroes its
            ' amount, so a hidden component is never stored.
            mohasebe(Trim(DataGridView1.Rows(j).Cells(0).Value.ToString))
            If Not DataGridView2.Columns(3).Visible Then azafekari_n = 0
            If Not DataGridView2.Columns(4).Visible Then mamoriat_n = 0
            If Not DataGridView2.Columns(5).Visible Then jime_n = 0

            If Not DataGridView2.Columns(6).Visible Then eidi_n = 0

            If Not DataGridView2.Columns(8).Visible Then mabalg_joze_n = 0

            If Not DataGridView2.Columns(7).Visible Then payankar_n = 0

            If Not DataGridView2.Columns(11).Visible Then mabbime = 0

            ' Tax is kept only when its column is visible and NoeMali equals 3. Any other NoeMali
            ' stores zero tax.
            If Not DataGridView2.Columns(12).Visible Or Not NoeMali = 3 Then mabmaliyat = 0

            If Not DataGridView2.Columns(10).Visible Then sepordeBarhogog = 0
            If Not DataGridView2.Columns(22).Visible Then refahi_n = 0

            ' Deductions are clamped at zero, so a negative result from mohasebe is stored as 0.
            If sepordeBarhogog < 0 Then sepordeBarhogog = 0
            If mabmaliyat < 0 Or Not NoeMali = 3 Then mabmaliyat = 0
            If mabbime < 0 Then mabbime = 0


            ' A negative sum of the earning items skips the person. For example, mabalg_joze_n 500
            ' plus azafekari_n -800 gives -300, so no row is added. Otherwise a row is added only
            ' if at least one earning or deduction is non-zero.
            If refahi_n + payankar_n + mabalg_joze_n + azafekari_n + mamoriat_n + jime_n + eidi_n < 0 Then


            ElseIf refahi_n <> 0 Or payankar_n <> 0 Or payankar_n <> 0 Or mabalg_joze_n <> 0 Or azafekari_n <> 0 Or mamoriat_n <> 0 Or jime_n <> 0 Or eidi_n <> 0 Or sepordeBarhogog <> 0 Or mabbime <> 0 Or mabmaliyat <> 0 Then

                ' Each earning is written twice, to the base column and to its "n" twin (azafekari
                ' and azafekarin, and so on). payankar_n fills both PayanKar and PayanKarn. The
                ' order must match the SELECT list above.
                tbl_az.Rows.Add(id_salmali, Val(M_Frm_As_Pardakht_Hogog1A.t1.Text), Trim(DataGridView1.Rows(j).Cells(0).Value.ToString), mabalg_joze_n, azafekari_n, mamoriat_n, jime_n, eidi_n, code_a, code_sh, code_b, code_da, code_dy, sepordeBarhogog, mabbime, mabmaliyat, azafekari_n, mamoriat_n, jime_n, eidi_n, mabalg_joze_n, payankar_n, payankar_n, refahi_n)
            End If
        Next
        ' All rows go to the server in one SqlBulkCopy on set_data.con, in batches of 1000 with a
        ' 600-second timeout. When nothing qualified, no connection work is done.
        If tbl_az.Rows.Count > 0 Then
            Using objSqlBulk As New SqlClient.SqlBulkCopy(set_data.con)
                objSqlBulk.BulkCopyTimeout = 600
                objSqlBulk.DestinationTableName = "p_As_Pardakht_Hogog"
                objSqlBulk.BatchSize = 1000
                objSqlBulk.WriteToServer(tbl_az)
            End Using
        End If
        dg1_show()
        dg2_show()
        ' An empty DataGridView2 after the reload means nothing was stored for this code, so the
        ' user is told the payable amount is zero.
        If DataGridView2.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "مبلغ قابل پرداخت برای پرسنل های فوق صفر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub


    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' noe is 8 only while the modal splash dialog is open. It is reset to 0 after ShowDialog
        ' returns, so later openings get the default mode.
        SplashScreen1.noe = 8
        SplashScreen1.ShowDialog()
        SplashScreen1.noe = 0
    End Sub
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        clik = True
        If DataGridView2.Rows.Count < 1 Then Exit Sub
        ' Removes every row of the current code for this fiscal year and organisation keys, not
        ' only the selected row. Both grids are then reloaded to show the result.
        objDbfunctions.FunQry(" delete  from p_As_Pardakht_Hogog where  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' " & _
                              "  and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        dg1_show()

        dg2_show()
    End Sub
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        s1 = ""
        ' Single quotes are doubled so the text can sit inside the N'...' literal. An empty box
        ' leaves s1 empty, which removes the personnel-code filter on DataGridView1.
        If Trim(t3.Text) <> "" Then s1 = "  and  p_etlate_persnel.code_p  like N'%" & Replace(Trim(t3.Text), "'", "''") & "%' "
        dg1_show()
    End Sub
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        s2 = ""
        ' Matches against first name and family joined by a space, so a search can span both
        ' parts. The condition passes through toPersianSQL before it is stored in s2.
        If Trim(t4.Text) <> "" Then s2 = "  and " & toPersianSQL(" (p_etlate_persnel.name_p + ' ' + p_etlate_persnel.family_p) like N'%" & Replace(Trim(t4.Text), "'", "''") & "%' ")
        dg1_show()
    End Sub
    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        s3 = ""
        ' s3 and s4 filter DataGridView2 by the same rules that s1 and s2 apply to DataGridView1.
        ' Their column names carry no table prefix.
        If Trim(t5.Text) <> "" Then s3 = "  and  code_p  like N'%" & Replace(Trim(t5.Text), "'", "''") & "%' "
        dg2_show()
    End Sub
    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        s4 = ""
        If Trim(t6.Text) <> "" Then s4 = "  and " & toPersianSQL(" (name_p + ' ' + family_p) like N'%" & Replace(Trim(t6.Text), "'", "''") & "%' ")
        dg2_show()
    End Sub
    ''' <summary>
    ''' Each step has its own Try, so a failure while showing the message still lets CancelEdit
    ''' restore the cell's previous value.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError


        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception : End Try

        Try
            DataGridView2.CancelEdit()

        Catch ex As Exception : End Try
    End Sub
    Private Sub TextboxX_chekadAll2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll2.TextChanged
        s = ""
        Dim tb As New DataTable
        ' Val turns non-numeric text into 0, and the lookup is limited to the current organisation
        ' keys.
        tb = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(TextboxX_chekadAll2.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        ' A match shows the employment-type name and sets s to filter DataGridView1 by that
        ' employment code. With no match, s stays empty, which removes the employment filter.
        If tb.Rows.Count > 0 Then
            TextboxX_chekadAll1.Text = Trim(tb.Rows(0).Item(0).ToString)
            s = " and  p_M_Mohasebe_HogogShowKoliFuShow.code_estakhdam='" & Val(TextboxX_chekadAll2.Text) & "'"
        Else
            TextboxX_chekadAll1.Clear()
        End If
        dg1_show()
    End Sub

    Private Sub TextboxX_chekadAll2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll2.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' frm_name is set before the modal lookup opens, so the dialog knows which form called
            ' it.
            F1_Frm_estekhdam1.frm_name = "M_Frm_As_Pardakht_Hogog_Per1"

            F1_Frm_estekhdam1.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Copies the value of the selected amount cell to every row of DataGridView2, within each
    ''' row's own limit, then recomputes row totals and the grand total.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If DataGridView2.Rows.Count < 1 Then Exit Sub
        Dim k As Integer

        Try
            ' Columns 0 to 2 and the computed total in column 9 cannot be the source. If
            ' CurrentCell is Nothing, the exception lands in the Catch and shows the same message.
            If Not DataGridView2.CurrentCell.Selected Or DataGridView2.CurrentCell.ColumnIndex < 3 Or DataGridView2.CurrentCell.ColumnIndex = 9 Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        End Try


        If Val(DataGridView2.CurrentCell.Value.ToString) = 0 And DataGridView2.CurrentCell.ColumnIndex > 2 Then
            Pmsgbox.ShowMessage(1, "برای ردیف فوق مبلغ ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید مبلغ ردیف فوق به سایر ردیف ها کپی شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

            Dim jam As Double = 0
            For k = 0 To DataGridView2.Rows.Count - 1
                Try
                    ' Before any copying, each row's columns 10 to 12 are written to
                    ' sepordeBarhogog, Bime and Maliyat. This keeps direct edits to those cells
                    ' even when another column is copied.
                    objDbfunctions.FunQry(" update   p_As_Pardakht_Hogog set sepordeBarhogog='" & Val(DataGridView2.Rows(k).Cells(10).Value.ToString) & "', Bime='" & Val(DataGridView2.Rows(k).Cells(11).Value.ToString) & "',Maliyat='" & Val(DataGridView2.Rows(k).Cells(12).Value.ToString) & "' where   code_p='" & Replace(Trim(DataGridView2.Rows(k).Cells(0).Value.ToString), "'", "''") & "'  and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "' ", DataType.DataTable)

                    ' Columns 3, 4, 5, 6 and 8 are checked against the limits in columns 16, 17,
                    ' 18, 19 and 20. A row keeps its own value when the copied amount is above its
                    ' limit. For example, copying 1,000,000 into a row whose column 16 holds
                    ' 800,000 leaves that row unchanged in both the grid and the database.
                    If DataGridView2.CurrentCell.ColumnIndex = 3 Then
                        If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.Rows(k).Cells(16).Value.ToString) Then


                        Else
                            DataGridView2.Rows(k).Cells(3).Value = Val(DataGridView2.CurrentCell.Value.ToString)
                            objDbfunctions.FunQry("update  p_As_Pardakht_Hogog set azafekari='" & Val(DataGridView2.CurrentCell.Value.ToString) & "' where code_p='" & Replace(Trim(DataGridView2.Rows(k).Cells(0).Value.ToString), "'", "''") & " ' and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        End If
                    End If

                    If DataGridView2.CurrentCell.ColumnIndex = 4 Then
                        If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.Rows(k).Cells(17).Value.ToString) Then


                        Else
                            DataGridView2.Rows(k).Cells(4).Value = Val(DataGridView2.CurrentCell.Value.ToString)
                            objDbfunctions.FunQry("update  p_As_Pardakht_Hogog set mamoriat='" & Val(DataGridView2.CurrentCell.Value.ToString) & "' where code_p='" & Replace(Trim(DataGridView2.Rows(k).Cells(0).Value.ToString), "'", "''") & " ' and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        End If

                    End If


                    If DataGridView2.CurrentCell.ColumnIndex = 5 Then
                        If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.Rows(k).Cells(18).Value.ToString) Then


                        Else
                            DataGridView2.Rows(k).Cells(5).Value = Val(DataGridView2.CurrentCell.Value.ToString)
                            objDbfunctions.FunQry("update  p_As_Pardakht_Hogog set jime='" & Val(DataGridView2.CurrentCell.Value.ToString) & "' where code_p='" & Replace(Trim(DataGridView2.Rows(k).Cells(0).Value.ToString), "'", "''") & " ' and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        End If

                    End If

                    If DataGridView2.CurrentCell.ColumnIndex = 6 Then
                        If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.Rows(k).Cells(19).Value.ToString) Then


                        Else
                            DataGridView2.Rows(k).Cells(6).Value = Val(DataGridView2.CurrentCell.Value.ToString)
                            objDbfunctions.FunQry("update  p_As_Pardakht_Hogog set eidi='" & Val(DataGridView2.CurrentCell.Value.ToString) & "' where code_p='" & Replace(Trim(DataGridView2.Rows(k).Cells(0).Value.ToString), "'", "''") & " ' and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        End If
                    End If

                    If DataGridView2.CurrentCell.ColumnIndex = 8 Then
                        If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.Rows(k).Cells(20).Value.ToString) Then


                        Else
                            DataGridView2.Rows(k).Cells(8).Value = Val(DataGridView2.CurrentCell.Value.ToString)
                            objDbfunctions.FunQry("update  p_As_Pardakht_Hogog set mabalg_joze='" & Val(DataGridView2.CurrentCell.Value.ToString) & "' where code_p='" & Replace(Trim(DataGridView2.Rows(k).Cells(0).Value.ToString), "'", "''") & " ' and  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & " ' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        End If
                    End If

                    ' Column 9 is rebuilt for every row, copied or not, as columns 3 to 8 plus
                    ' column 22. The deductions in columns 10 to 12 are not part of it.
                    DataGridView2.Rows(k).Cells(9).Value = Val(DataGridView2.Rows(k).Cells(3).Value.ToString) + Val(DataGridView2.Rows(k).Cells(4).Value.ToString) + Val(DataGridView2.Rows(k).Cells(5).Value.ToString) + Val(DataGridView2.Rows(k).Cells(6).Value.ToString) + Val(DataGridView2.Rows(k).Cells(7).Value.ToString) + Val(DataGridView2.Rows(k).Cells(8).Value.ToString) + Val(DataGridView2.Rows(k).Cells(22).Value.ToString)
                    ' jam is a Double, so the running sum keeps its fractional part and full range.
                    jam = jam + Val(DataGridView2.Rows(k).Cells(9).Value.ToString) + Val(DataGridView2.Rows(k).Cells(10).Value.ToString) + Val(DataGridView2.Rows(k).Cells(11).Value.ToString) + Val(DataGridView2.Rows(k).Cells(12).Value.ToString)

                Catch ex As Exception : Exit Sub
                End Try
            Next
            ' The grand total is shown here and also pushed to t8 on M_Frm_As_Pardakht_alalhasab,
            ' so that form sees the new sum.
            t7.Text = jam
            M_Frm_As_Pardakht_alalhasab.t8.Text = jam
        End If

    End Sub
    Private Sub DataGridView2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub
End Class
