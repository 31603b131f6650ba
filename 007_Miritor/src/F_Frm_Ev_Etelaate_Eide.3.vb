' Calculates and lists each person's annual bonus for one employment code, year and month, and
' passes the chosen organisational codes back to other forms. RRefresh does the main work: it
' loads or creates a header record in p_M_Mohasebe_EydiSarbarg, clears stale unsaved monthly
' records, fills the grid with the bonus rows and totals them, then enables or disables the
' controls. The header Id shown in t0 is the shared state. Whether t0 is enabled, which RRefresh
' decides from the header's first column, controls whether the form may close and whether F1 opens
' the rates dialog. Keyboard shortcuts route to Reset, delete, Edite and Close.
Imports Miritor.ClsFunction
Imports Miritor.modPublic
Partial Public Class F_Frm_Ev_Etelaate_Eide
    Inherits System.Windows.Forms.Form

    '     -------------------------------------------------
    Private Sub F_Frm_Ev_Etelaate_Eide_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A disabled t0 means the last RRefresh found no header or found one whose first column
        ' was false. Closing is refused until that changes, and focus returns to the employment
        ' code box.
        If t0.Enabled = False Then
            e.Cancel = True
            Pmsgbox.ShowMessage(1, "اطلاعات فوق محاسبه نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()


            Exit Sub
        End If
        ' مقادیر انتخابی را نتظیم میکند تا در فرم دیگر نمایش داده شود
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(modPublic.DateSalentekhabi)


    End Sub

    ''' <summary>
    ''' Enter moves on to the employment code box. F1 opens the rates dialog modally and then resets
    ''' the form, but only while t0 is enabled.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = 13 Then
            t1.Focus()
        End If

        If e.KeyCode = Keys.F1 And t0.Enabled = True Then

            Form_Tarif_Deh_a.ShowDialog()
            Reset()

        End If
    End Sub

    ''' <summary>
    ''' Each key is tested separately. Escape goes through Close, so the FormClosing check still
    ''' applies to it.
    ''' </summary>
    Private Sub F_Frm_Ev_Etelaate_Eide_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F2 Then
            Reset()


        End If
        If e.KeyCode = Keys.F5 Then
            delete()


        End If
        If e.KeyCode = Keys.F8 Then
            Edite()

        End If

    End Sub
    ''' <summary>
    ''' The grid shows either the saved rows of header t0 or those rows plus newly eligible
    ''' personnel. It also writes a new header when none exists, so calling it twice with t0 at zero
    ''' can create two headers.
    ''' </summary>
    Private Sub RRefresh()
        '-----------------

        Dim SumEydi_Sabtnashode As Double
        Dim SumMaliyat_Sabtnashode As Double
        Dim SumKhalasPard_Sabtnashode As Double
        Dim Dt1 = New DataTable

        ' Val turns a blank or non-numeric t0 into 0, so the lookup then finds no header unless
        ' one has Id 0.
        Dt1 = objDbfunctions.FunQry("select sabt,mah_jari,code_estakhdam from p_M_Mohasebe_EydiSarbarg where Id='" & Val(t0.Text) & "'", DataType.DataTable)

        If Dt1.Rows.Count < 1 Then
            ' With no existing header there is nothing to load, so the user must have chosen a
            ' value first.
            If Trim(t2.Text) = "" Then

                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If

        End If


        Dim mah_shoro1, Sal_shoro As String
        Sal_shoro = t3.Text

        ' SelectedIndex is zero-based. Index 7 gives "8", which is padded below to "08".
        mah_shoro1 = (c1.SelectedIndex + 1).ToString

        If Val(mah_shoro1) < 10 Then
            mah_shoro1 = "0" & mah_shoro1

        End If

        ' date_shoro and date_payan are form-level fields, so later queries and other methods see
        ' the values set here. For year 1394 and index 7 they become 1394/08/01 and 1394/08/30.
        date_shoro = Trim(Trim(Sal_shoro.ToString) & "/" & Trim(mah_shoro1.ToString) & "/" & "01")

        ' Months 1 to 6 end on day 31, month 12 ends on day 29, and months 7 to 11 end on day 30.
        Select Case Val(mah_shoro1)
            Case Is < 7

                date_payan = Trim(Trim(Sal_shoro.ToString) & "/" & Trim(mah_shoro1.ToString) & "/" & "31")

            Case Is = 12

                date_payan = Trim(Trim(Sal_shoro.ToString) & "/" & Trim(mah_shoro1.ToString) & "/" & "29")
            Case Else

                date_payan = Trim(Trim(Sal_shoro.ToString) & "/" & Trim(mah_shoro1.ToString) & "/" & "30")

        End Select

        Dim dt0 = New DataTable
        Dim hamkar As Boolean = False

        If Dt1.Rows.Count > 0 Then
            'هام كار دارد
            hamkar = CBool(Dt1.Rows(0)(0))
            ' An existing header overrides whatever the user picked: its employment code goes into
            ' t1 and its stored month becomes the combo index, hence the minus one.
            t1.Text = Val(Dt1.Rows(0)(2).ToString)
            c1.SelectedIndex = (Val(Dt1.Rows(0)(1).ToString) - 1)
        Else
            'نام كار ندارد
            dt0 = objDbfunctions.FunQry("select Sal from P_SanadPardakhtMaliyat where Sal='" & Replace(t3.Text, "'", "''") & "' and mah='" & c1.SelectedIndex + 1 & "' ", DataType.DataTable)
            If dt0.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        End If


        ' This deletes this year's unsaved (sabt=0) monthly records for anyone no longer valid for
        ' that record's own month and employment code. The SQL rebuilds each record's month range
        ' as yyyy/mm/01 to yyyy/mm/31, zero-padding months below 10. People with a g_fal flag
        ' dated by the month end are exempt from the valid-person test.
        objDbfunctions.FunQry(" delete  from      p_Ev_Etelaate_Mahane  where sal_jari='" & Replace(t3.Text, "'", "''") & "' and   code_p not in(  select code_p   from personel_motabar_mahane( CAST( p_Ev_Etelaate_Mahane.sal_jari as nvarchar(4))+ '/' + case when  mah_jari <10 then '0' +CAST( p_Ev_Etelaate_Mahane.mah_jari as nvarchar(1)) else CAST( p_Ev_Etelaate_Mahane.mah_jari as nvarchar(2)) end +'/01',CAST( p_Ev_Etelaate_Mahane.sal_jari as nvarchar(4))+ '/' + case when  mah_jari <10 then '0' +CAST( p_Ev_Etelaate_Mahane.mah_jari as nvarchar(1)) else CAST( p_Ev_Etelaate_Mahane.mah_jari as nvarchar(2)) end +'/31') where code_estekhdam=p_Ev_Etelaate_Mahane.code_estakhdam    and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<=CAST( p_Ev_Etelaate_Mahane.sal_jari as nvarchar(4))+ '/' + case when  mah_jari <10 then '0' +CAST( p_Ev_Etelaate_Mahane.mah_jari as nvarchar(1)) else CAST( p_Ev_Etelaate_Mahane.mah_jari as nvarchar(2)) end +'/31' and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy      )      ) and sabt=0 ", DataType.DataTable)

        If hamkar = True Then
            'در حالت ویرایش تغییری در تعدا کل ریکورد ایجاد نمی شود

            dt0 = objDbfunctions.FunQry("SELECT     'ّFalse' as Entekhab , " & _
                                         " p_M_Mohasebe_Eydi.code_p, " & _
                                         " p_M_Mohasebe_Eydi.Karkard, p_M_Mohasebe_Eydi.Mablag, p_M_Mohasebe_Eydi.Maliayat, p_M_Mohasebe_Eydi.KhalasPay,  " & _
                                         " p_etlate_persnel.name_p + ' ' + p_etlate_persnel.family_p AS Name_p " & _
                                        " FROM            p_M_Mohasebe_Eydi INNER JOIN " & _
                                                                 " p_etlate_persnel ON p_M_Mohasebe_Eydi.code_p = p_etlate_persnel.code_p    where p_M_Mohasebe_Eydi.Id='" & Val(t0.Text) & "' " & _
                                                                 " order by code_p", DataType.DataTable)

        Else
            'در حالت شروع مجدد تعداد کل ریکوردها محاسبه می شود
            Dim qry As String = "  SELECT     'ّFalse' as Entekhab , " & _
                                         " p_M_Mohasebe_Eydi.code_p, " & _
                                         " p_M_Mohasebe_Eydi.Karkard, p_M_Mohasebe_Eydi.Mablag, p_M_Mohasebe_Eydi.Maliayat, p_M_Mohasebe_Eydi.KhalasPay,  " & _
                                         " p_etlate_persnel.name_p + ' ' + p_etlate_persnel.family_p AS Name_p ," & _
                                         " p_M_Mohasebe_Eydi.code_a, p_M_Mohasebe_Eydi.code_sh, p_M_Mohasebe_Eydi.code_b, p_M_Mohasebe_Eydi.code_da, p_M_Mohasebe_Eydi.code_dy" & _
                                         " FROM            p_M_Mohasebe_Eydi INNER JOIN " & _
                                         " p_etlate_persnel ON p_M_Mohasebe_Eydi.code_p = p_etlate_persnel.code_p where p_M_Mohasebe_Eydi.Id='" & Val(t0.Text) & "'"

            ' The second query adds eligible people who have no row yet. Their Karkard is the sum
            ' of three day-count items up to the selected month, plus the sick-leave item capped
            ' at 3 per monthly record. For example, monthly sick values 5 and 2 contribute 3 + 2 =
            ' 5. They must have a positive normal-work entry this year, and their highest-priority
            ' salary decree issued and executed by date_payan must carry this employment code.
            ' Anyone already in any bonus calculation for the same code and year is excluded.
            ' Amount columns start at '0'.
            qry = qry _
                                        & " union" & _
                                            " SELECT  'False' as Entekhab , " & _
                                         " code_p, " & _
                                         " isnull((select sum(magdar) from p_Ev_Etelaate_Mahane where  sal_jari='" & Replace(t3.Text, "'", "''") & "'  and mah_jari<='" & c1.SelectedIndex + 1 & "'  and code_p=p_etlate_persnel.code_p    and (name=N'کارکرد عادی _ روز' or  name=N'تعطیلات _ روز' or  name=N'مرخصی استحقاقی _ روز')),0)+" & _
                                         "isnull((select sum(case when magdar>3 then 3 else magdar end ) from p_Ev_Etelaate_Mahane where  sal_jari='" & Replace(t3.Text, "'", "''") & "'  and mah_jari<='" & c1.SelectedIndex + 1 & "'  and code_p=p_etlate_persnel.code_p    and (name=N'مرخصی استعلاجی _ روز' )),0) AS Karkard ,'0' as Mablag," & _
                                         " '0' AS Maliayat, '0' AS KhalasPay,  name_p + ' ' + family_p AS Name_p," & _
                                         " code_a, code_sh, code_b, code_da, code_dy" & _
                                        " FROM dbo.p_etlate_persnel " & _
                                        " WHERE code_p IN" & _
                                        " ( " & _
                                         " SELECT top(1) code_p FROM dbo.p_Ev_Ahkam_Moshakhasat_show" & _
                                         " WHERE dbo.p_etlate_persnel.code_p=code_p" & _
                                         " and noe_hokm=N'حقوق'" & _
                                         " AND code_estakhdam='" & Replace(t1.Text, "'", "''") & "'  " & _
                                         "  and date_sodor<='" & Replace(date_payan, "'", "''") & "'" & _
                                         "  and date_ejra<='" & Replace(date_payan, "'", "''") & "'  " & _
                                         "   AND     olaviat in(select max(olaviat ) from p_Ev_Ahkam_Moshakhasat_show where  dbo.p_etlate_persnel.code_p=code_p and noe_hokm=N'حقوق'     and date_sodor<='" & Replace(date_payan, "'", "''") & "'  and date_ejra<='" & Replace(date_payan, "'", "''") & "'  )" & _
                                           ")  " & _
                                         "  and code_p  in(select code_p from p_Ev_Etelaate_Mahane  where sal_jari='" & Replace(t3.Text, "'", "''") & "' and magdar>0 and name=N'کارکرد عادی _ روز' ) " & _
                                         " and code_p not in(select code_p from p_M_Mohasebe_Eydi where  Id in(select Id " & _
                                         " from  p_M_Mohasebe_EydiSarbarg where " & _
                                        "   code_estakhdam='" & Replace(t1.Text, "'", "''") & "'  and sal_jari='" & Replace(t3.Text, "'", "''") & "' ) ) " & _
                                         " order by code_p "
            dt0 = objDbfunctions.FunQry(qry, DataType.DataTable)
        End If

        ' An empty result stops the method before any header is written or the grid is touched.
        If dt0.Rows.Count < 1 Then 'پرسئلی وجود دارد یا ندارد
            'نداشت
            Pmsgbox.ShowMessage(1, "پرسنلی برای محاسبه عیدی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        Else

            If Dt1.Rows.Count < 1 Then 'اگر ماهیت پرسنلی جدید است
                ' A non-zero t0 that matched no header is reused as the new Id.
                Dim repet As Integer = Val(t0.Text) ' برای تثبین اینکه ایا کسی استفاده نشده است


                If repet = 0 Then

                    Dim tabl1 As New DataTable
                    ' The next Id is the current maximum plus one, so a maximum of 41 gives 42. If
                    ' the lookup row cannot be read, the Catch falls back to 1.
                    tabl1 = objDbfunctions.FunQry("select max(Id) from p_M_Mohasebe_EydiSarbarg ", DataType.DataTable)
                    Try
                        repet = Val(tabl1.Rows(0)(0).ToString) + 1
                    Catch ex As Exception
                        repet = 1


                    End Try

                End If
                objDbfunctions.FunQry("insert into p_M_Mohasebe_EydiSarbarg (Id,code_estakhdam,sal_jari,mah_jari)values ('" & repet & "','" & Replace(t1.Text, "'", "''") & "','" & Replace(t3.Text, "'", "''") & "','" & c1.SelectedIndex + 1 & "')", DataType.DataTable)

                ' From here on t0 holds the new header's Id, so a later refresh reloads this
                ' header instead of inserting again.
                t0.Text = repet

            End If
        End If


        Dim DefaultCellStyle As New DataGridViewCellStyle()

        DefaultCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DefaultCellStyle
        'توجه به اینکه مقادیر با توجه به ترتیبب اعداد درج می شوند. لازمست که تمامی کد های بخش های پرسنلی برای ادامه کار حفظ شوند

        Try

            ' If clearing the old binding throws, the method exits with the grid and the buttons
            ' left as they were.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try


        Me.DataGridView1.AutoGenerateColumns = False

        ' The row filter is the two filter fragments simply concatenated, so either one may be
        ' empty.
        dt0.DefaultView.RowFilter = s_code_p & s_name

        Me.DataGridView1.DataSource = dt0.DefaultView


        ' Columns are bound by position. Column 0 stays unbound because it is the selection
        ' checkbox, reset to False below. Reordering the designer columns would shift every
        ' mapping.
        Me.DataGridView1.Columns(1).DataPropertyName = "code_p"
        Me.DataGridView1.Columns(2).DataPropertyName = "Name_p"
        Me.DataGridView1.Columns(3).DataPropertyName = "Karkard"
        Me.DataGridView1.Columns(4).DataPropertyName = "Mablag"
        Me.DataGridView1.Columns(5).DataPropertyName = "Maliayat"
        Me.DataGridView1.Columns(6).DataPropertyName = "KhalasPay"
        Me.DataGridView1.Columns(7).DataPropertyName = "code_a"
        Me.DataGridView1.Columns(8).DataPropertyName = "code_sh"
        Me.DataGridView1.Columns(9).DataPropertyName = "code_b"
        Me.DataGridView1.Columns(10).DataPropertyName = "code_da"
        Me.DataGridView1.Columns(11).DataPropertyName = "code_dy"

        Try
            ' There may be no current row, for example when the view is empty or filtered to
            ' nothing. The exception is ignored in that case.
            DataGridView1.CurrentRow.Selected = False

        Catch ex As Exception

        End Try
        TextboxX_chekadAll1.Text = DataGridView1.Rows.Count

        s1.Clear()
        s2.Clear()
        s3.Clear()
        If DataGridView1.Rows.Count > 0 Then

            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(i).Cells(0).Value = False
                ' Totals come from the Mablag, Maliayat and KhalasPay columns of every grid row,
                ' so they follow the active row filter.
                SumEydi_Sabtnashode += Val(DataGridView1.Rows(i).Cells(4).Value.ToString)
                SumMaliyat_Sabtnashode += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                SumKhalasPard_Sabtnashode += Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                ' Karkard is capped at 365 days after the sums are taken, so 370 is shown as 365.
                ' The cap changes only the cell value.
                If Val(DataGridView1.Rows(i).Cells(3).Value.ToString) > 365 Then

                    DataGridView1.Rows(i).Cells(3).Value = 365


                End If
            Next i

        End If

        s1.Text = SumEydi_Sabtnashode
        s2.Text = SumMaliyat_Sabtnashode
        s3.Text = SumKhalasPard_Sabtnashode

        ' A loaded header with a true first column turns on record navigation and the new button,
        ' and turns off ToolStripButton3 and ToolStripButton6. Otherwise the reverse applies. In
        ' both cases t1 and c1 are locked, so the code and month cannot change under the loaded
        ' rows.
        If hamkar = True Then
            t0.Enabled = True
            Akharin.Enabled = True
            Badi.Enabled = True
            Gabli.Enabled = True
            Avalin.Enabled = True
            ToolStripButton3.Enabled = False
            newToolStripButton.Enabled = True
            t1.Enabled = False
            c1.Enabled = False
            ToolStripButton6.Enabled = False
        Else
            t0.Enabled = False
            Akharin.Enabled = False
            Badi.Enabled = False
            Gabli.Enabled = False
            Avalin.Enabled = False
            ToolStripButton3.Enabled = True
            newToolStripButton.Enabled = False
            ToolStripButton6.Enabled = True
            t1.Enabled = False
            c1.Enabled = False
        End If
        CheckBox8.Checked = False
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        '۱۳۹۴/۱2/19 --------------------------
        RRefresh()

    End Sub
    ''' <summary>
    ''' Handling the event stops the grid from showing its default data-error dialog. With an empty
    ''' body, no binding error is reported.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' The grid reuses its editing control, so the handler is removed before it is added again.
    ''' This keeps repeated edits from stacking duplicate KeyPress handlers. Removing a handler that
    ''' is not attached does nothing.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex > 0 Then

            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
            AddHandler e.Control.KeyPress, AddressOf Me.validatecell
        Else
            ' Column 0 is the checkbox, and digit filtering is detached so it does not carry over
            ' to it.
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
        End If
    End Sub
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only Enter, Backspace and characters that IsNumeric accepts get through. For example,
        ' "5" passes while "a" is swallowed by setting Handled.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
