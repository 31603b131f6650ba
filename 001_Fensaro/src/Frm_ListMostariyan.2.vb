' Drives a customer list form: selecting a grid row copies that row's cells into the edit controls
' and checkboxes, and toolbar buttons open related dialogs or export data to Excel. The buttons
' that open per-customer dialogs first look up Val(TId.Text) in the IdAsli column of
' Table_Moshtariyan and stop with an error box when no row matches. Date boxes are re-laid out as
' digits are typed and checked on leave, and one handler proposes the next Id from a numeric band
' chosen by the product text in tt1. All queries run on the shared connection cone, and Option
' Compare Text makes the = and <> string tests here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Frm_ListMostariyan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current grid row into the form by fixed column index, so the indices must match
    ''' the grid's column order, e.g. cell 27 goes to TId and cell 1 to tt2. Any exception, such as
    ''' no current row or an index beyond the grid, is swallowed and stops the copy where it
    ''' happened, leaving the remaining controls with their previous values.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellChanged
        Try

            ' Cleared first so that if reading the row fails on the next lines, tt2 does not keep
            ' the previous row's value.
            tt2.Clear()
            ' TId is filled before tt1; t18_TextChanged only proposes a new Id while TId is empty,
            ' so a loaded row keeps its own number.
            TId.Text = Trim(DataGridView1.CurrentRow.Cells(27).Value)
            tt2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            tt10.Text = Trim(DataGridView1.CurrentRow.Cells(26).Value)
            tt1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            tt3.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
            tt8.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
            tt4.Text = Trim(DataGridView1.CurrentRow.Cells(7).Value)
            tt5.Text = Trim(DataGridView1.CurrentRow.Cells(8).Value)
            tt6.Text = Trim(DataGridView1.CurrentRow.Cells(9).Value)
            tt9.Text = Trim(DataGridView1.CurrentRow.Cells(20).Value)
            tt11.Text = Trim(DataGridView1.CurrentRow.Cells(19).Value)

            ' Convert.ToBoolean throws on a DBNull cell, which ends the copy here through the
            ' Catch.
            ch1.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(10).Value)
            ch2.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(11).Value)
            ch3.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(12).Value)
            ch4.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(13).Value)
            ch5.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(14).Value)
            ch6.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(15).Value)
            ch7.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(16).Value)
            ch8.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(17).Value)
            ch9.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(18).Value)

            tt14.Text = Trim(DataGridView1.CurrentRow.Cells(4).Value)
            tt15.Text = Trim(DataGridView1.CurrentRow.Cells(5).Value)

            tt17.Text = Trim(DataGridView1.CurrentRow.Cells(21).Value)
            tt18.Text = Trim(DataGridView1.CurrentRow.Cells(22).Value)
            tt16.Text = Trim(DataGridView1.CurrentRow.Cells(23).Value)
            tt19.Text = Trim(DataGridView1.CurrentRow.Cells(24).Value)


            tt12.Text = Trim(DataGridView1.CurrentRow.Cells(6).Value)
            tt13.Text = Trim(DataGridView1.CurrentRow.Cells(25).Value)
            cc1.Text = Trim(DataGridView1.CurrentRow.Cells(35).Value)
            CheckBox2.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(29).Value)
            CheckBox3.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(30).Value)
            CheckBox4.Checked = Convert.ToBoolean(DataGridView1.CurrentRow.Cells(31).Value)
            ' CheckBox1 is not read from the row; it is reset to unchecked on each selection.
            CheckBox1.Checked = False
            ' Cell 37 holds a 1-based position: a value of 3 selects index 2, while 0 or an empty
            ' cell gives -1, which clears the selection.
            C1.SelectedIndex = Val(DataGridView1.CurrentRow.Cells(37).Value.ToString) - 1

            ' tt7 is shown read-only; t18_TextChanged also disables it in both of its branches.
            tt7.Text = Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString)
            tt7.Enabled = False

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Re-lays out tt8 as the user types: slashes are stripped, the digits are read as a number
    ''' with Val and formatted with the ####/##/## pattern, e.g. 12345678 becomes 1234/56/78 and a
    ''' partial 12345 becomes 1/23/45. When no digits remain, Val gives 0, which formats to //, and
    ''' that text is cleared on the next pass.
    ''' </summary>
    Private Sub t6_TextChanged(sender As Object, e As EventArgs) Handles tt8.TextChanged

        If tt8.Text <> "//" And tt8.Text <> "" Then
            tt8.Text = Format(Val(Replace(tt8.Text, "/", "")), "####/##/##")
            ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
            tt8.SelectionStart = Len(tt8.Text)
        Else
            tt8.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same layout rule as t6_TextChanged, applied to tt9.
    ''' </summary>
    Private Sub t7_TextChanged(sender As Object, e As EventArgs) Handles tt9.TextChanged
        If tt9.Text <> "//" And tt9.Text <> "" Then
            tt9.Text = Format(Val(Replace(tt9.Text, "/", "")), "####/##/##")
            tt9.SelectionStart = Len(tt9.Text)
        Else
            tt9.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Validates tt8 on leave by passing its text through shamsi_to_miliadi.tabdil and requiring
    ''' IsDate to accept the result; non-blank text that fails is cleared after an error box and
    ''' focus is sent back. Blank text passes.
    ''' </summary>
    Private Sub t6_Leave(sender As Object, e As EventArgs) Handles tt8.Leave
        If IsDate(shamsi_to_miliadi.tabdil(tt8.Text)) = False And tt8.Text.Trim <> "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt8.Clear()
            tt8.Focus()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Same check as t6_Leave, applied to tt9.
    ''' </summary>
    Private Sub t7_Leave(sender As Object, e As EventArgs) Handles tt9.Leave
        If IsDate(shamsi_to_miliadi.tabdil(tt9.Text)) = False And tt9.Text.Trim <> "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt9.Clear()
            tt9.Focus()
        Else

        End If
    End Sub


    ''' <summary>
    ''' Opens Form_Tanzimat only for a customer that exists: TId is turned into a number with Val,
    ''' so empty text becomes 0, and matched against IdAsli; with no match an error box is shown and
    ''' the dialog is not opened.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click


        Dim k As New DataTable, sda As SqlDataAdapter
        sda = New SqlDataAdapter("select Id from Table_Moshtariyan where   IdAsli='" & Val(TId.Text) & "'  ", cone)

        sda.Fill(k)
        If k.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, "مشتری فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Form_Tanzimat.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same existence check as ToolStripButton3_Click, then opens Frm_ListMostariyanSharh.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim k As New DataTable, sda As SqlDataAdapter
        sda = New SqlDataAdapter("select Id from Table_Moshtariyan where IdAsli='" & Val(TId.Text) & "'   ", cone)
        sda.Fill(k)
        If k.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, "مشتری فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Frm_ListMostariyanSharh.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds thousands separators to tt12: commas are removed, the text is read with CDec and
    ''' formatted again, e.g. 1234567 becomes 1,234,567, and the caret is moved to the end.
    ''' </summary>
    Private Sub t15_TextChanged(sender As Object, e As EventArgs)

        tt12.Text = Format(CDec(Replace(tt12.Text, ",", "")), "###,###,###,###")
        tt12.SelectionStart = Len(tt12.Text)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Frm_ListMostariyanUpdate.ShowDialog()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Frm_ListMostariyanSharhKoli.ShowDialog()

    End Sub

    Private Sub LabelX5_Click(sender As Object, e As EventArgs) Handles LabelX5.Click

    End Sub

    ''' <summary>
    ''' Same existence check, then opens Frm_ListMostariyanDataPostibani1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Dim k As New DataTable, sda As SqlDataAdapter
        sda = New SqlDataAdapter("select Id from Table_Moshtariyan where IdAsli='" & Val(TId.Text) & "'  ", cone)
        sda.Fill(k)
        If k.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, "مشتری فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Frm_ListMostariyanDataPostibani1.ShowDialog()
    End Sub

    Private Sub LabelX2_Click(sender As Object, e As EventArgs) Handles LabelX2.Click
    End Sub

    ''' <summary>
    ''' Same slash-stripping layout as t6_TextChanged, applied to tt10.
    ''' </summary>
    Private Sub T17_TextChanged(sender As Object, e As EventArgs)
        If tt10.Text <> "//" And tt10.Text <> "" Then
            tt10.Text = Format(Val(Replace(tt10.Text, "/", "")), "####/##/##")
            tt10.SelectionStart = Len(tt10.Text)
        Else
            tt10.Clear()
        End If
    End Sub
    ''' <summary>
    ''' For a new record, meaning TId is empty, proposes the next number in tt2: the product text in
    ''' tt1 selects an Id band, the band's Max(Id) is read and 1 is added, e.g. a maximum of 300041
    ''' in the band above 299999 gives 300042. It then shows or hides tt7, grid column 28,
    ''' ToolStripButton3, cc1 and their labels by the same product text.
    ''' </summary>
    Private Sub t18_TextChanged(sender As Object, e As EventArgs)
        If TId.Text = "" Then

            Dim dtMaxId As New DataTable, sda4 As SqlDataAdapter
            ' The six names tested here each route to one of the higher bands below; any other
            ' text, blank included, uses the band up to 199999.
            If tt1.Text <> "مالی سازمان" And tt1.Text <> "مالی دهیاری" And tt1.Text <> "مالی" And tt1.Text <> "مالی شورا" And tt1.Text <> "مالی شورا و بودجه" And tt1.Text <> "اطلاعات دهیاری" Then
                sda4 = New SqlDataAdapter("select Max(Id) from Table_Moshtariyan where Id <= '199999'  ", cone)
                sda4.Fill(dtMaxId)
            Else
                If tt1.Text = "مالی سازمان" Then
                    Dim sda4a As New SqlDataAdapter("select Max(Id) from Table_Moshtariyan where Id > '199999' and Id <= '299999'  ", cone)
                    sda4a.Fill(dtMaxId)
                End If
                If tt1.Text = "مالی دهیاری" Or tt1.Text = "اطلاعات دهیاری" Then
                    Dim sda4a As New SqlDataAdapter("select Max(Id) from Table_Moshtariyan where Id > '299999' and Id <= '399999'  ", cone)
                    sda4a.Fill(dtMaxId)
                End If
                If tt1.Text = "مالی" Then
                    Dim sda4a As New SqlDataAdapter("select Max(Id) from Table_Moshtariyan where Id > '399999' and Id <= '499999'  ", cone)
                    sda4a.Fill(dtMaxId)
                End If
                If tt1.Text = "مالی شورا" Or tt1.Text = "مالی شورا و بودجه" Then
                    Dim sda4a As New SqlDataAdapter("select Max(Id) from Table_Moshtariyan where Id > '499999' and Id <= '599999'  ", cone)
                    sda4a.Fill(dtMaxId)
                End If
            End If
            ' An error while reading the result leaves tt2 empty instead of holding a stale
            ' number.
            Try
                tt2.Text = Val(dtMaxId.Rows(0).Item(0).ToString) + 1
            Catch ex As Exception
                tt2.Text = ""
            End Try

        End If

        ' Blank product text never keeps a proposed number, even though the lowest-band query
        ' above has already run.
        If tt1.Text = "" Then
            tt2.Text = ""
        End If

        If tt1.Text.Trim = "مالی دهیاری" Or tt1.Text.Trim = "اطلاعات دهیاری و دبیرخانه" Or tt1.Text.Trim = "اطلاعات دهیاری" Then


            LabelX20.Visible = True
            tt7.Visible = True
            ' Grid column 28 and tt7 are shown only for these product lines. tt7 is disabled
            ' in both branches.
            DataGridView1.RootTable.Columns(28).Visible = True

            ToolStripButton3.Visible = True


            tt7.Enabled = False
        Else

            LabelX20.Visible = False
            tt7.Visible = False
            DataGridView1.RootTable.Columns(28).Visible = False

            ToolStripButton3.Visible = False


            tt7.Enabled = False
        End If

        ' cc1 and its label are shown only for this one product name; cc1 is filled from cell 35
        ' when a row is selected.
        If tt1.Text.Trim = "دریافت" Then
            LabelX23.Visible = True
            cc1.Visible = True
        Else
            LabelX23.Visible = False
            cc1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Same existence check, then opens Form_AddressAll.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click


        Dim k As New DataTable, sda As SqlDataAdapter
        sda = New SqlDataAdapter("select Id from Table_Moshtariyan where IdAsli='" & Val(TId.Text) & "'   ", cone)

        sda.Fill(k)
        If k.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, "مشتری فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_AddressAll.ShowDialog()

    End Sub

    Private Sub t5_TextChanged(sender As Object, e As EventArgs) Handles tt6.TextChanged

    End Sub

    ''' <summary>
    ''' A new filter choice reloads the grid through db_m_show; indexes 1 and 2 of ComboBox1 also
    ''' pick the GFaal filter used by the two export buttons.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        db_m_show()

    End Sub
    ''' <summary>
    ''' After a grid filter is applied, sums column 6 over the rows GetRows now returns and shows
    ''' the total. Val reads each cell's text, so a non-numeric cell adds 0, and with no rows the
    ''' total box stays blank instead of showing 0.
    ''' </summary>
    Private Sub DataGridView1_FilterApplied(sender As Object, e As EventArgs) Handles DataGridView1.FilterApplied
        Dim totalprice As Double = 0
        TextboxX_fensaroAll2.Clear()
        If DataGridView1.RowCount > 0 Then
            For i As Integer = 0 To DataGridView1.RowCount - 1 Step 1
                totalprice = totalprice + Val(DataGridView1.GetRows()(i).Cells(6).Value.ToString)
            Next
            TextboxX_fensaroAll2.Text = totalprice
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row runs the same IdAsli existence check as the toolbar buttons and opens
    ''' Frm_ListMostariyanSharh; errors such as a failed query are swallowed.
    ''' </summary>
    Private Sub DataGridView1_RowDoubleClick(sender As Object, e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Try


            Dim k As New DataTable, sda As SqlDataAdapter
            sda = New SqlDataAdapter("select Id from Table_Moshtariyan where IdAsli='" & Val(TId.Text) & "'   ", cone)

            sda.Fill(k)
            If k.Rows.Count < 1 Then
                Call Pmsgbox.ShowMessage(1, "مشتری فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Frm_ListMostariyanSharh.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no rows.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        If DataGridView1.RowCount < 1 Then

        Else
            Dim dt As New DataTable
            ClsFunction.ExportToExcel(dt, "")
        End If

    End Sub

    ''' <summary>
    ''' Exports the rows of the table-valued function Table_MoshtariyanUserNameShow to Excel.
    ''' ComboBox1 index 1 keeps GFaal='0' rows, index 2 keeps GFaal='1' rows, and any other index
    ''' keeps all rows.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Dim dt As New DataTable, sda As SqlDataAdapter
        Dim str As String = ""
        If ComboBox1.SelectedIndex = 1 Then
            str = " where GFaal='0' "
        End If
        If ComboBox1.SelectedIndex = 2 Then
            str = " where GFaal='1' "
        End If
        sda = New SqlDataAdapter("select * from Table_MoshtariyanUserNameShow() as a " & str & " order by Ostan, Shahrestab, Bakhsh, UserName ", cone)
        ' A failed query is swallowed and leaves dt empty, so the row check below skips the
        ' export.
        Try
            sda.Fill(dt)
        Catch ex As Exception

        End Try

        If dt.Rows.Count < 1 Then

        Else

            ClsFunction.ExportToExcelDt(dt, "")
        End If

    End Sub

    ''' <summary>
    ''' db_m_show runs only after the modal dialog closes, so the grid is reloaded once the user
    ''' returns.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Frm_ListMostariyanSms.ShowDialog()
        db_m_show()
    End Sub

    ''' <summary>
    ''' Exports, for customers with the one SoftName in the query, per-customer sums of tadaddeh and
    ''' TedadTasviye from Table_MoshtariyanTedadDeh for four fixed sal values, matched on Idkarbar =
    ''' IdAsli. The GFaal filter is appended with and because the query already has a WHERE clause;
    ''' a customer with no rows for a sal value gets NULL in that column.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Dim dt As New DataTable, sda As SqlDataAdapter
        Dim str As String = ""
        If ComboBox1.SelectedIndex = 1 Then
            str = " and GFaal='0' "
        End If
        If ComboBox1.SelectedIndex = 2 Then
            str = " and GFaal='1' "
        End If
        sda = New SqlDataAdapter("  select SoftName,UserName,Ostan,Shahrestab,Bakhsh,Modir,Mobile1,(select  sum( tadaddeh)  from Table_MoshtariyanTedadDeh where sal='1399' and  Idkarbar=a.IdAsli   ) as 'تعداد1399',(select  sum(TedadTasviye)  from Table_MoshtariyanTedadDeh where sal='1399' and  Idkarbar=a.IdAsli   )as 'تعداد واریزی1399',(select sum( tadaddeh)  from Table_MoshtariyanTedadDeh where sal='1400' and  Idkarbar=a.IdAsli   ) as 'تعداد1400',(select  sum(TedadTasviye)  from Table_MoshtariyanTedadDeh where sal='1400' and  Idkarbar=a.IdAsli   )as 'تعداد واریزی1400',(select sum( tadaddeh)  from Table_MoshtariyanTedadDeh where sal='1401' and  Idkarbar=a.IdAsli   ) as 'تعداد1401',(select  sum(TedadTasviye)  from Table_MoshtariyanTedadDeh where sal='1401' and  Idkarbar=a.IdAsli   )as 'تعداد واریزی1401'  ,(select sum( tadaddeh)  from Table_MoshtariyanTedadDeh where sal='1402' and  Idkarbar=a.IdAsli   ) as 'تعداد1402',(select  sum(TedadTasviye)  from Table_MoshtariyanTedadDeh where sal='1402' and  Idkarbar=a.IdAsli   )as 'تعداد واریزی1402' from Table_Moshtariyan as a  where SoftName=N'مالی دهیاری' " & str & " order by Ostan,Shahrestab,Bakhsh  ", cone)
        Try
            sda.Fill(dt)
        Catch ex As Exception

        End Try

        If dt.Rows.Count < 1 Then

        Else

            ClsFunction.ExportToExcelDt(dt, "")
        End If

    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click

        ' Opens the print dialog only when the numeric value of Frm_vorod.t1 is 1, 2, 4 or 7. Any
        ' other value, blank text included since Val then gives 0, shows an error box and returns
        ' focus to tt2.
        If Val(Frm_vorod.t1.Text) <> 1 And Val(Frm_vorod.t1.Text) <> 2 And Val(Frm_vorod.t1.Text) <> 4 And Val(Frm_vorod.t1.Text) <> 7 Then
            Call Pmsgbox.ShowMessage(1, "امکان نمایش برای کاربر فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt2.Focus()
            Exit Sub
        End If

        Form_PrintFactorDehA.ShowDialog()
    End Sub

End Class
