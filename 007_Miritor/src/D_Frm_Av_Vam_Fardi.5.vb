' Loads, shows and edits the installment schedule of one loan, and handles a few related tab,
' toolbar, combo and key events. dgshow2 reads the schedule rows for loan number t1 into
' DataGridView3. For each row it checks p_M_Mohasebe_Hogog for a positive magdar in that row's
' year and month, and uses the result to mark the row and build the totals in tt2 to tt6.
' CellEnter decides whether a row's installment cell may be edited, and CellEndEdit recomputes the
' totals before either saving the edited amount or rejecting it and reloading through dgshow2.
' Every query here filters on the shared code_a, code_sh, code_b, code_da and code_dy fields.
Partial Public Class D_Frm_Av_Vam_Fardi
    Inherits System.Windows.Forms.Form

    Public Sub dgshow2()

        Dim i1 As Integer = 0

        Dim dt As New DataTable
        ' The empty mah column is added so each row has a slot for its month name. Sorting by year
        ' and then month keeps the grid in schedule order. Val turns non-numeric text in t1 into
        ' 0.
        dt = objDbfunctions.FunQry("SELECT *,'' as mah   from  " & _
                                    "p_av_vam_fardiATakhsis as a where shomare='" & Val(t1.Text) & "'  and    code_a='" & SqlText(code_a) & "'  and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by shomare,sale_geste,mah_geste ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' ClsFunction.set_name_mah turns the month number in mah_geste into the display text
            ' shown in column 1.
            For i1 = 0 To dt.Rows.Count - 1
                dt.Rows(i1)("mah") = ClsFunction.set_name_mah(dt.Rows(i1)("mah_geste").ToString())
            Next
        End If
        ' With column generation off, only the designer columns appear, and every handler below
        ' relies on this mapping: 0 is the year, 6 is the month number, 2 is mablage_vam, 3 is the
        ' installment amount and 4 is the status.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt
        DataGridView3.Columns(0).DataPropertyName = "sale_geste"
        DataGridView3.Columns(1).DataPropertyName = "mah"
        DataGridView3.Columns(2).DataPropertyName = "mablage_vam"
        DataGridView3.Columns(3).DataPropertyName = "mablage_gest"
        DataGridView3.Columns(4).DataPropertyName = "Vazeyat"
        DataGridView3.Columns(5).DataPropertyName = "mablage_mande"
        DataGridView3.Columns(6).DataPropertyName = "mah_geste"

        ' a1 sums column 2 over all rows, a2 sums column 3 only over rows found paid, and a3 sums
        ' column 3 over all rows. For example, two rows with 1000 in column 2 each, installments
        ' of 300 and 200, and only the first paid give a1=2000, a2=300, a3=500, tt4=1700 and
        ' tt6=1500.
        Dim a1, a2, a3 As Double
        a1 = 0
        a2 = 0
        a3 = 0
        If DataGridView3.Rows.Count > 0 Then
            For i1 = 0 To DataGridView3.Rows.Count - 1
                ' Val of an empty cell's text gives 0, so blank amounts add nothing.
                a1 += Val(DataGridView3.Rows(i1).Cells(2).Value.ToString)

                Dim dt1 As New DataTable

                ' Any matching row counts as paid. t4.Tag must not be Nothing, or the ToString
                ' call throws.
                dt1 = objDbfunctions.FunQry("select magdar from " & _
                                            "   p_M_Mohasebe_Hogog  where magdar >0  and   sal_jari =N'" & Val(DataGridView3.Rows(i1).Cells(0).Value.ToString) & "'  and  mah_jari =N'" & Val(DataGridView3.Rows(i1).Cells(6).Value.ToString) & "'  and  name_amalkar =N'" & t3.Text.Replace("'", "''") & "'  and   code_p =N'" & SqlText(t4.Tag.ToString.Trim) & "'  and    code_a='" & SqlText(code_a) & "'  and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'  and  SUBSTRING(noe_amalkar, 1, 1) ='o'      ", ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    ' Only the grid shows this status; no query in this file writes it back.
                    DataGridView3.Rows(i1).Cells(4).Value = "پرداخت شده"
                    a2 += Val(DataGridView3.Rows(i1).Cells(3).Value.ToString)
                    DataGridView3.Rows(i1).DefaultCellStyle.BackColor = Color.Green
                End If
                a3 += Val(DataGridView3.Rows(i1).Cells(3).Value.ToString)
            Next
        End If
        tt2.Text = a1
        tt3.Text = a2
        tt4.Text = a1 - a2
        tt5.Text = a3
        tt6.Text = a1 - a3
        ' Clearing the current cell leaves no row selected, and any exception from doing so is
        ' ignored.
        Try
            DataGridView3.CurrentCell = Nothing
        Catch ex As Exception

        End Try

        ' Rows already coloured green keep their colour, because a row's own DefaultCellStyle
        ' takes precedence over the alternating style.
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView3.AlternatingRowsDefaultCellStyle = style
    End Sub
    ''' <summary>
    ''' Doubling single quotes lets a value sit inside a quoted SQL literal. Convert.ToString turns
    ''' Nothing into an empty string instead of throwing.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Tab 0 is the editing tab and keeps save, delete and new visible. Any other tab hides them,
    ''' sets the tt1 header from t1, t3 and t4, and reloads the schedule.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        Try
            If TabControl2.SelectedTabIndex = 0 Then
                SaveToolStripButton.Visible = True
                DeleteToolStripButton.Visible = True
                newToolStripButton.Visible = True
            Else
                SaveToolStripButton.Visible = False
                DeleteToolStripButton.Visible = False
                newToolStripButton.Visible = False
                tt1.Text = "وام شماره : " + t1.Text.Trim + " نوع وام : " + t3.Text.Trim + " آقا/خانم : " + t4.Text.Trim
                dgshow2()
            End If
        Catch ex As Exception
            ' Errors from dgshow2 or its queries end up here and are shown in a message box.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub DataGridView3_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEndEdit
        ' The totals are rebuilt the same way as in dgshow2, so the tt boxes include the value
        ' just typed into column 3.
        Dim a1, a2, a3 As Double
        a1 = 0
        a2 = 0
        a3 = 0
        If DataGridView3.Rows.Count > 0 Then
            For i1 As Integer = 0 To DataGridView3.Rows.Count - 1
                a1 += Val(DataGridView3.Rows(i1).Cells(2).Value.ToString)

                Dim dt1 As New DataTable
                ' This paid test matches the one used when the grid is loaded: a positive payroll
                ' deduction for this employee, loan type and branch.
                dt1 = objDbfunctions.FunQry("select magdar from " & _
                                            "   p_M_Mohasebe_Hogog  where magdar >0  and   sal_jari =N'" & Val(DataGridView3.Rows(i1).Cells(0).Value.ToString) & "'  and  mah_jari =N'" & Val(DataGridView3.Rows(i1).Cells(6).Value.ToString) & "'  and  name_amalkar =N'" & t3.Text.Replace("'", "''") & "'  and   code_p =N'" & SqlText(t4.Tag.ToString.Trim) & "'  and    code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'  and  SUBSTRING(noe_amalkar, 1, 1) ='o'      ", ClsFunction.DataType.DataTable)

                If dt1.Rows.Count > 0 Then
                    DataGridView3.Rows(i1).Cells(4).Value = "پرداخت شده"
                    a2 += Val(DataGridView3.Rows(i1).Cells(3).Value.ToString)
                    DataGridView3.Rows(i1).DefaultCellStyle.BackColor = Color.Green
                End If
                a3 += Val(DataGridView3.Rows(i1).Cells(3).Value.ToString)
            Next
        End If
        tt2.Text = a1
        tt3.Text = a2
        tt4.Text = a1 - a2
        tt5.Text = a3
        tt6.Text = a1 - a3

        ' A negative remainder means the installments add up to more than the loan amounts, for
        ' example a1=2000 and a3=2100. In that case the edit is cancelled and dgshow2 reloads from
        ' the database, which drops the typed value because nothing has been saved yet.
        If a1 - a3 < 0 Then
            DataGridView3.CancelEdit()
            a1 = 0
            a2 = 0
            Pmsgbox.ShowMessage(1, "مبلغ مانده کوچکتر از صفر می باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dgshow2()
        Else
            ' Only the current row is updated, matched by loan number, the scope codes and its
            ' year (column 0) and month (column 6). The returned table is ignored.
            objDbfunctions.FunQry(" update      p_av_vam_fardiATakhsis " & _
                                  " set  mablage_gest='" & Val(DataGridView3.CurrentRow.Cells(3).Value.ToString) & "' " & _
                                  " where shomare='" & Val(t1.Text) & "'  and    code_a='" & SqlText(code_a) & "'  and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'  and  sale_geste='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and mah_geste='" & Val(DataGridView3.CurrentRow.Cells(6).Value.ToString).ToString() & "'  ", ClsFunction.DataType.DataTable)
        End If

    End Sub
    Private Sub DataGridView3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        ' Inside this handler t1 is the local DataTable and hides the form's t1 control. Any
        ' exception, such as t4.Tag being Nothing or there being no current row, is swallowed and
        ' leaves the cells' ReadOnly state unchanged.
        Try

            Dim t1 As New DataTable
            ' The query looks for any positive payroll row for this person in the row's own month
            ' or later. That means the same year with mah_jari at or above the row's month, or any
            ' later year.
            t1 = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_p='" & SqlText(t4.Tag.ToString.Trim) & "'    and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'   and  magdar>0 AND((sal_jari='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and mah_jari>='" & Val(DataGridView3.CurrentRow.Cells(6).Value.ToString).ToString() & "')or sal_jari>'" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "') and code_a='" & SqlText(code_a) & "' " & _
                                                          " and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'   ", ClsFunction.DataType.DataTable)

            ' The grid is made editable, but columns 0, 1, 2, 4 and 5 are locked again on every
            ' cell entry.
            DataGridView3.ReadOnly = False
            DataGridView3.CurrentRow.Cells(0).ReadOnly = True
            DataGridView3.CurrentRow.Cells(1).ReadOnly = True
            DataGridView3.CurrentRow.Cells(2).ReadOnly = True
            DataGridView3.CurrentRow.Cells(4).ReadOnly = True
            DataGridView3.CurrentRow.Cells(5).ReadOnly = True
            ' Once a later or same-month deduction exists, the installment amount is locked.
            ' Otherwise it can be edited.
            If t1.Rows.Count > 0 Then
                DataGridView3.CurrentRow.Cells(3).ReadOnly = True
            Else
                DataGridView3.CurrentRow.Cells(3).ReadOnly = False
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub C2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.SelectedIndexChanged
        ' Index 0 shows the receiving-account field t10. Any other choice hides and clears t10 and
        ' sets g2 through m32 to zero.
        If C2.SelectedIndex = 0 Then
            LabelX5.Text = "حساب دریافت کننده"
            t10.Visible = True
            LabelX1.Visible = True
        Else
            LabelX5.Text = "حساب                "
            t10.Clear()
            t10.Visible = False
            LabelX1.Visible = False
            g2 = 0
            k2 = 0
            m2 = 0
            t12 = 0
            t22 = 0
            gv2 = 0
            zv2 = 0
            m12 = 0
            m22 = 0
            m32 = 0
        End If
    End Sub
    Private Sub LabelX19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX19.Click

    End Sub
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' When NoeMali is 0 the button does nothing. Otherwise set_data_mali_shardari runs first,
        ' then the voucher number is taken from tt10, and only then is the form shown.
        If Fensaro.set_narmafzar.NoeMali = 0 Then
        Else
            set_data_mali_shardari()
            Try

                ' A failure while setting the number is ignored, and the form is still shown.
                calriro.Form_show.shomare_sanad = Val(tt10.Text)
            Catch ex As Exception
            End Try
            calriro.Form_show.form_sanad_show()
        End If
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        dgshow()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub t7_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyUp
        ' Latin and Arabic commas are removed as thousands separators, and Int drops the fraction.
        ' For example, t5 "1,000,000" and t7 "12" give t6 = 83333. A zero or non-numeric t7 clears
        ' t6 so no division by zero happens.
        If Val(t7.Text.Replace(",", "").Replace("،", "")) > 0 Then
            t6.Text = Int(Val(t5.Text.Replace(",", "").Replace("،", "")) / Val(t7.Text.Replace(",", "").Replace("،", "")))
        Else
            t6.Text = ""
        End If
    End Sub
End Class
