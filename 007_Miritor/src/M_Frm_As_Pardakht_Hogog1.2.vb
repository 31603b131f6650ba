' Handles entry of a payroll payment record whose period comes from t6 (year), c1 (month) and c3.
' ButtonX6 checks that period, writes it to the header row numbered by t1, opens the detail
' dialog, and then sums the detail amounts into t8. Once an amount or a saved number in t3 exists,
' the period inputs are locked. Every query is filtered by the code_a..code_dy fields of the
' shared set_data, and closing the form copies the form's own codes back into set_data. Function
' keys route to delete, sabt, edit, reset and print.
Imports Fensaro
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The date checks run only when c3.SelectedIndex is 1. Each failure shows an error, moves
    ''' focus and exits before any database write.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If c3.SelectedIndex = 1 Then
            If Val(t6.Text) < 1300 Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ta1.Focus()
                Exit Sub
            End If
        End If
        If Val(TextboxX_fensaroAll1.Text) < 1300 And c3.SelectedIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If
        If Val(TextboxX_fensaroAll1.Text) > Val(t6.Text) And c3.SelectedIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If
        ' For equal years, the start is rejected when c1's index is below Combobox_fensaro1's. For
        ' example, years 1402 and 1402 with indexes 3 and 5 give 3 < 5, so an error is shown.
        If Val(TextboxX_fensaroAll1.Text) = Val(t6.Text) And c1.SelectedIndex < Combobox_fensaro1.SelectedIndex And c3.SelectedIndex = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If
        Dim tabl As DataTable = New DataTable
        ' Builds the first day of the chosen month: the year from t6, set_mah applied to the
        ' 1-based month, and "01".
        Dim tarikh As String = Trim(t6.Text) & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/" & "01"
        tabl = objDbfunctions.FunQry("select payan from p_sal_mali where code=" & set_data.id_salmali.ToString & "      and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Try
            ' Compares strings, not dates, so it only orders correctly when both values have the
            ' same fixed-width layout. For example, an end of "1402/12/29" is less than
            ' "1403/01/01", so the period is rejected. If the fiscal year has no row, Rows(0)
            ' throws, the Catch swallows it, and the check is skipped.
            If Trim(tabl.Rows(0).Item(0).ToString) < Trim(tarikh) Then
                Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Focus()
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Dim tabl1 As DataTable = New DataTable
        tabl1 = objDbfunctions.FunQry("select distinct code_estakhdam from p_M_Mohasebe_Hogog where sal_jari='" & Replace(Trim(t6.Text), "'", "''") & "' and  mah_jari='" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "'       and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_p in (select code_p from  p_As_Pardakht_HogogMazya where code='" & Val(t1.Text) & "'       and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )", ClsFunction.DataType.DataTable)
        ' Saves the period to the header row for code t1: the year, the 1-based month and c3's
        ' index as noe_mande. This happens before the benefit check below, so the header is
        ' updated even when that check fails.
        objDbfunctions.FunQry(" update  p_As_Pardakht_HogogMazya_sarbarg set sal='" & Val(t6.Text) & "',mah='" & Val(c1.SelectedIndex + 1).ToString & "',noe_mande='" & Val(c3.SelectedIndex) & "' where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code='" & Val(t1.Text) & "'       and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        tabl = objDbfunctions.FunQry("SELECT     name_mazaya  FROM   p_As_Pardakht_mazayahogo   where   salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code='" & Val(t1.Text) & "'  ", ClsFunction.DataType.DataTable)
        ' With no benefit rows for this code, the user gets an error and the detail dialog is
        ' never opened.
        If tabl.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا مزایای مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Try
                ' Errors from the dialog are swallowed. Disposing the default form instance makes
                ' the next access create a fresh one.
                M_Frm_As_Pardakht_Hogog_Per1.ShowDialog()
                M_Frm_As_Pardakht_Hogog_Per1.Dispose()
            Catch ex As Exception

            End Try
            ' Adds the ten amount columns of the detail rows for code t1. With no matching rows,
            ' SUM yields NULL, ToString gives an empty string and Val turns it into 0, so t8 shows
            ' 0.
            tabl = objDbfunctions.FunQry(" select sum(mabalg_joze) + sum(azafekari) + sum(mamoriat)+ sum(jime) + sum(eidi)+sum(sepordeBarhogog) +  sum(Bime)  +  sum(Maliyat)+  sum(PayanKar) +  sum(refahi) from p_As_Pardakht_HogogMazya where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code='" & Val(t1.Text) & "' ", ClsFunction.DataType.DataTable)
            If tabl.Rows.Count > 0 Then
                t8.Text = Val(tabl.Rows(0).Item(0).ToString)
            End If
            ' The period fields are locked once amounts exist or a saved number is in t3, so the
            ' period cannot drift away from the detail rows.
            If CDec(Replace(t8.Text, ",", "")) > 0 Or t3.Text <> "" Then
                c3.Enabled = False
                c1.Enabled = False
                t6.Enabled = False
            Else
                c3.Enabled = True
                c1.Enabled = True
                t6.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the next header number: the highest code for the current fiscal year and codes, plus
    ''' 1. A maximum of 41 gives 42. When no rows exist, the NULL maximum becomes Val("") = 0, so
    ''' the result is 1.
    ''' </summary>
    Public Function max_code() As Integer
        Dim tabl As DataTable = New DataTable
        max_code = 1
        tabl = objDbfunctions.FunQry(" select max(code) from p_As_Pardakht_HogogMazya_sarbarg where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tabl.Rows.Count > 0 Then
            max_code = Val(tabl.Rows(0).Item(0).ToString) + 1
        End If
    End Function

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Index 1 of c2 opens Form_tarif_hasab and any other index opens B_Frm_sazeman. Both are
        ' disposed so they open fresh next time.
        If c2.SelectedIndex = 1 Then
            Form_tarif_hasab.ShowDialog()
            Form_tarif_hasab.Dispose()
        Else
            B_Frm_sazeman.ShowDialog()
            B_Frm_sazeman.Dispose()
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub Form_As_Pardakht_Hogog_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' And binds tighter than Or, so this reads as (t3 is 0 and t8 is positive) or t1 is
        ' disabled. For example, t3 empty and t8 "1,500" cancels the close.
        If Val(t3.Text) = 0 And CDec(Replace(t8.Text, ",", "")) > 0 Or t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If

        ' These assignments run even when the close is cancelled above. They copy the form's own
        ' codes and selected year back into the shared set_data.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub



    Private Sub TDeh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        ' F1 opens Form_Tarif_Deh_a only while ToolStripButton2 is disabled.
        If e.KeyCode = Keys.F1 And ToolStripButton2.Enabled = False Then
            Form_Tarif_Deh_a.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Maps keys to form actions: Escape closes, F2 resets, F4 saves through sabt, F5 deletes, F6
    ''' prints and F8 edits. The form only receives these while a child control has focus if
    ''' KeyPreview is set.
    ''' </summary>
    Private Sub Form_As_Pardakht_Hogog_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If

        If e.KeyCode = Keys.F8 Then
            edit()
        End If
        If e.KeyCode = Keys.F2 Then
            reset()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub


    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' Index 0 enables the cheque fields only for an unsaved record. Any other index clears all
        ' the cheque fields and disables them.
        If c2.SelectedIndex = 0 Then
            t9.Clear()
            ' A positive t3 means the record already has a number, so its cheque fields stay
            ' read-only.
            If Val(t3.Text) > 0 Then
                t11.Enabled = False
                t12.Enabled = False
                t15.Enabled = False
                tt1.Enabled = False
                tt2.Enabled = False
                tt3.Enabled = False
                tt4.Enabled = False
            Else

                Dim tabl As DataTable = New DataTable
                tabl = objDbfunctions.FunQry("select kotrol_sh_chek from samat       where code_a='" & set_data.code_a & "' " & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If tabl.Rows.Count > 0 Then
                    ' Loads the cheque-number control setting for the current codes. If no row
                    ' matches, control_shomare_chek keeps its previous value.
                    control_shomare_chek = tabl.Rows(0).Item(0)
                End If
                t9.Clear()
                t11.Enabled = True
                t12.Enabled = True
                t15.Enabled = True
                tt1.Enabled = True
                tt2.Enabled = True
                tt3.Enabled = True
                tt4.Enabled = True
            End If
        Else
            ' t13 and t14 are cleared here but never enabled or disabled in this handler.
            t9.Clear()
            t11.Clear()
            t12.Clear()
            t13.Clear()
            t14.Clear()
            t15.Clear()
            tt1.Clear()
            tt2.Clear()
            tt3.Clear()
            tt4.Clear()
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
            tt1.Enabled = False
            tt2.Enabled = False
            tt3.Enabled = False
            tt4.Enabled = False
        End If

    End Sub

End Class
