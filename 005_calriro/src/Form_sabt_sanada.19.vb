' Routes grid and toolbar input on this form to either sabt or new_sabt, or closes the form.
' new_sabt checks that the form's date falls in the fiscal year and that no closing record exists,
' then calls the issuing routine of every visible source form in turn and finally closes. sabt_new
' is shared state that each branch sets before calling its routine. Option Compare Text makes the
' string comparisons in this file case-insensitive.
Option Compare Text

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            ' CurrentRow can be Nothing when no row is current, so the exception is swallowed and
            ' sabt still runs.
            DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        Call sabt()
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Enter clears sabt_new before calling sabt, whereas new_sabt sets it to True before each
        ' issuing routine.
        If e.KeyCode = Keys.Enter Then
            sabt_new = False
            Call sabt()
        End If
        ' Left moves focus to ToolStripButton1, whose click calls sabt, and Right moves it to
        ' NewToolStripButton, whose click calls new_sabt.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Me.BindingNavigator1
            ToolStripButton1.Select()
        End If

        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = Me.BindingNavigator1
            NewToolStripButton.Select()
        End If

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call sabt()
    End Sub
    Private Sub new_sabt()
        Try
            ' The first four characters of tarikh_form must equal the fiscal year. If this comparison
            ' throws, the exception is swallowed and issuing continues.
            If Microsoft.VisualBasic.Mid(Me.tarikh_form, 1, 4) <> set_data.salmali.ToString() Then
                Pmsgbox.ShowMessage(1, "تاریخ روز در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Dim Dt_baste As New DataTable
        ' Counts existing sanad rows of type 1 or 2 for the current fiscal-year id and the five
        ' organisation codes. Single quotes in each value are doubled so they stay inside the SQL
        ' literals. The year check above uses salmali, while this query filters on id_salmali.
        Dt_baste = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & Replace(CStr(set_data.id_salmali), "'", "''") & "' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' Any matching row blocks issuing: an error is shown, the grid is refreshed through
        ' dg_show, and the form stays open.
        If Dt_baste.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show()
            Exit Sub
        End If
        ' The visible checks are independent, so if several source forms are visible their
        ' routines all run in this order.
        If Form_Kh_moro_Daramad1.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_daramad()
        End If
        If Form_Kh_AsnadSarrsidShodeh1.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Form_Kh_AsnadSarrsidShodeh()
        End If
        If Form_Kh_AsnadDarjaryanVosol1.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Form_Kh_AsnadDarjaryanvosol()
        End If
        If Form_Kh_AsnadVosola.Visible = True Then
            sabt_new = True
            ' Routines that return Boolean can stop the sequence; a False return exits before any
            ' later routine and before Me.Close.
            If sabt_Form_Kh_Form_Kh_AsnadVosol() = False Then Exit Sub
        End If
        If Form_soratvazyat.Visible = True Then
            sabt_new = True
            If sabt_Form_soratvazyat() = False Then Exit Sub
        End If
        If Form_Budget_Mosavab1.Visible = True Then
            sabt_new = True
            If sabt_Form_Budget_Mosavab1() = False Then Exit Sub
        End If
        If Form_kartableKh.Visible = True Then
            sabt_new = True
            If sabt_Form_Budget_Khartablebodje() = False Then Exit Sub
        End If
        If Form_Kh_AsnadNekol.Visible = True Then
            sabt_new = True
            If sabt_Form_Kh_Form_Kh_AsnadNekol() = False Then Exit Sub
        End If
        If Form_Kh_Daryaft2.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Daryaft()
        End If
        If Form_Kh_Darkhast1.Visible = True Then
            sabt_new = True
            If sabt_Form_Kh_Darkhast() = False Then Exit Sub

        End If
        If Form_Kh_Takhsis1.Visible = True Then
            sabt_new = True
            If sabt_Form_Kh_Takhsis() = False Then Exit Sub
        End If
        If Form_Kh_Pardakht1.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Pardakht()

        End If
        If Form_Kh_PardakhtAmaliyat.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_PardakhtAmaliyat()
        End If
        If Form_Kh_Nagd.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Nagd()
        End If
        If Form_Kh_Vosol1.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Vosol()

        End If
        If Form_Kh_Odat.Visible = True Then
            sabt_new = True
            sabt_Form_Kh_Odat()

        End If
        ' These branches are chosen by the value of set_data.code_s rather than by form
        ' visibility. Each of the three negative values selects its own routine.
        If set_data.code_s = -1 Then
            sabt_new = True
            sabt_Form_GabzAmval()
        End If
        If set_data.code_s = -2 Then
            sabt_new = True
            sabt_Form_GabzAmvalResed()
        End If
        If set_data.code_s = -3 Then
            sabt_new = True
            sabt_Form_sorattahvil()
        End If
        If Form_sorataglam2.Visible = True Then
            ' For the last three sources, answering No exits before sabt_new is set and leaves the
            ' form open.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید سند صادر شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            sabt_new = True
            sabt_Form_Sorataglam()
        End If
        If Form_DaramadTax.Visible = True Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید سند صادر شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            sabt_new = True
            sabt_Form_DaramadTax()
        End If
        If Form_Kh_Mororetebarat.Visible = True Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید سند صادر شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            sabt_new = True
            sabt_Form_Kh_etebar()
        End If
        ' Reached only when no Boolean routine returned False and no confirmation was declined,
        ' including when no branch ran at all.
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Wired to NewToolStripButton rather than Button2 despite its name, so it is also the
        ' target that the Right arrow key focuses.
        Call new_sabt()
    End Sub
End Class
