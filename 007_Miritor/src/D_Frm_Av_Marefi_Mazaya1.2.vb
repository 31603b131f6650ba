' Saves a row to p_av_mazaya_khososiat for the employee selected in DataGridView3, then opens the
' calculation-method dialog for that row. ButtonX1_Click checks for an account code and calls
' sabte_farii, which validates the chosen period and inserts the row. Only when that succeeds does
' it pass the employee code, the new row code and the name to D_Frm_Av_mazaya_Mohasebat.
' sabte_farii writes the generated code back into TextboxX_fensaroAll1, and that box's value and
' Enabled state decide whether a later call inserts again. max_olaviat and max_sort give the next
' olaviat and sort numbers within the scope set by code_a, code_sh, code_b, code_da and code_dy,
' and both use the shared dt field.
Imports calriro.Classes
Imports calriro.ClsFunction
Imports calriro.modPublic
Imports Fensaro.Classes
Imports calriro.set_data
Imports calriro.mdlDateFunctions

Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one more than the largest olaviat in the current five-code scope. MAX without GROUP
    ''' BY still returns one row when nothing matches, holding NULL; its text is empty, Val gives 0,
    ''' and the result is 1. Example: a largest olaviat of 4 gives 5.
    ''' </summary>
    Private Function max_olaviat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_av_moarefi_mazaya     where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim i As Integer
        If dt.Rows.Count > 0 Then i = Val(dt.Rows(0).Item(0).ToString) + 1 Else i = 1
        If i > Integer.MaxValue Then i = 0
        Return i
    End Function

    ''' <summary>
    ''' Applies the same rule to sort: a largest sort of 7 gives 8, and no matching rows gives 1.
    ''' The call to max_olaviat inside runs its own query and leaves dt holding that result.
    ''' </summary>
    Private Function max_sort() As Integer
        dt = objDbfunctions.FunQry("SELECT max(sort) as [max] FROM p_av_moarefi_mazaya     where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        Dim i As Integer
        If dt.Rows.Count > 0 Then i = Val(dt.Rows(0).Item(0).ToString) + 1 Else i = 1
        If max_olaviat() > Integer.MaxValue Then i = 0
        Return i
    End Function
    ''' <summary>
    ''' Returns False to stop the caller and True otherwise. The period checks run only while
    ''' SaveToolStripButton is enabled.
    ''' </summary>
    Private Function sabte_farii() As Boolean
        If SaveToolStripButton.Enabled = True Then
            If TextBoxX9.Text.Trim <> "عیدی و پاداش" Then
                ' For any other name, MyRecord.in_Etelate_mahane is asked about the employee code,
                ' the year in TextBoxX10 and the month (SelectedIndex 0 gives month 1); a True
                ' answer aborts.
                If MyRecord.in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX10.Text), Val(ComboBox6.SelectedIndex + 1), True, "") = True Then Return False
            End If
            If TextBoxX9.Text.Trim = "عیدی و پاداش" Then
                Dim dt As New DataTable
                ' For the special name, any bonus header for this employee later than the chosen
                ' year and month blocks the save. For example, year 1400 and month 3 match rows
                ' with a later sal_jari, or sal_jari 1400 with mah_jari above 3. Quotes in the
                ' year are doubled first.
                dt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_M_Mohasebe_EydiSarbarg where  ((sal_jari>'" & Replace(TextBoxX10.Text.Trim, "'", "''") & "' )or (sal_jari='" & Replace(TextBoxX10.Text.Trim, "'", "''") & "' and mah_jari>'" & ComboBox6.SelectedIndex + 1 & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'        ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "بعد از تاریخ فوق عیدی ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
                    Return False
                End If

            End If

        End If
        Dim Code_khososiat As Integer
        ' Inserts only when no code is held yet (empty or zero) and the box is still enabled. A
        ' successful insert writes the code back here, so a repeated call skips this block.
        If Val(TextboxX_fensaroAll1.Text) = 0 And TextboxX_fensaroAll1.Enabled = True Then
            Dim Command As New SqlClient.SqlCommand
            Command.Connection = setcon()
            Command.CommandText = "insert into p_av_mazaya_khososiat( name_mazaya, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar, sabt, geyre_faal,sal_etabar,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)values( @name_mazaya, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @bime, @maliat, @bazneshastegi, @anbashtgar, @moavage_sale_jari, @moavage_na_pazir, @entegal, @estegrar, @sabt, @geyre_faal,@sal_etabar,@mah_etabar    ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            ' The key is taken before execution and kept so it can be written back on success.
            Code_khososiat = max_code_makhfi_khososiat()
            Command.Parameters.AddWithValue("@code_makhfi", Code_khososiat)
            Command.Parameters.AddWithValue("@name_mazaya", Trim(TextBoxX9.Text))
            Command.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))

            Command.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
            Command.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
            Command.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
            Command.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
            Command.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
            Command.Parameters.AddWithValue("@bime", CheckBoxX12.Checked)
            Command.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
            Command.Parameters.AddWithValue("@bazneshastegi", CheckBoxX2.Checked)
            Command.Parameters.AddWithValue("@anbashtgar", CheckBoxX1.Checked)
            Command.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
            Command.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)
            Command.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
            Command.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
            Command.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
            ' New rows start with sabt 0.
            Command.Parameters.AddWithValue("@sabt", 0)

            Command.Parameters.AddWithValue("@sal_etabar", Val(TextboxX_fensaroAll3.Text))

            ' With no month chosen, mah_etabar is stored as 0; otherwise it is the index plus one.
            If Combobox_fensaro1.SelectedItem <> Nothing Then
                Command.Parameters.AddWithValue("@mah_etabar", Val(Combobox_fensaro1.SelectedIndex) + 1)
            Else
                Command.Parameters.AddWithValue("@mah_etabar", 0)
            End If

            Command.Parameters.AddWithValue("@code_a", code_a)
            Command.Parameters.AddWithValue("@code_sh", code_sh)
            Command.Parameters.AddWithValue("@code_b", code_b)
            Command.Parameters.AddWithValue("@code_da", code_da)
            Command.Parameters.AddWithValue("@code_dy", code_dy)


            Try
                Command.ExecuteNonQuery()
                TextboxX_fensaroAll1.Text = Code_khososiat

            Catch ex As SqlClient.SqlException
                If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_av_moarefi_kosorat'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_kosorat', column 'name_kosorat'.") Then
                End If
                If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_estekhdam'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") Then
                End If

                ' Any SQL error is shown and returns False, and TextboxX_fensaroAll1 keeps its old
                ' value, so the next click tries the insert again.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
                Return False
            End Try

        End If
        Return True
    End Function


    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' TextBoxX3 must hold an account code unless TextBox2.Tag holds the one exempt value.
        If Trim(TextBoxX3.Text) = "" And Trim(TextBox2.Tag) <> "کارکرد موثر" Then

            Pmsgbox.ShowMessage(1, "کد حساب انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If
        If sabte_farii() = True Then

            ' The dialog's default instance is filled before ShowDialog, so it opens with this
            ' employee, code and name.
            D_Frm_Av_mazaya_Mohasebat.frm_name = "mazaya"
            D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            D_Frm_Av_mazaya_Mohasebat.code_khososiat = Val(TextboxX_fensaroAll1.Text)
            D_Frm_Av_mazaya_Mohasebat.TextboxX_fensaroAll2.Text = Trim(TextboxX_fensaroAll2.Text)
            D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "مزایا"
            D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه مزایا"
            D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Trim(TextBoxX9.Text)
            D_Frm_Av_mazaya_Mohasebat.ShowDialog()
            ' When the dialog reports reset_shavad, the dialog is disposed, reset_khososiat runs
            ' and the Save focus below is skipped.
            If D_Frm_Av_mazaya_Mohasebat.result = "reset_shavad" Then
                D_Frm_Av_mazaya_Mohasebat.Dispose()
                reset_khososiat()
                Exit Sub
            End If
            ' Disposing the default instance makes the next access create a fresh dialog.
            D_Frm_Av_mazaya_Mohasebat.Dispose()
            If SaveToolStripButton.Enabled = True Then
                Me.ActiveControl = BindingNavigator1
                Me.SaveToolStripButton.Select()
            End If
            ' A disabled TextboxX_fensaroAll1 makes sabte_farii skip the insert on later clicks.
            If TextBoxX10.Enabled = True Then TextboxX_fensaroAll1.Enabled = False
        End If

    End Sub

End Class
