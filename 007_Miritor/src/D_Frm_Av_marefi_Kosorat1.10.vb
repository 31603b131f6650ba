' Saves and deletes one deduction's settings record in p_av_kosorat_khososiat. The record is keyed
' by the code in TextboxX_chekadAll1, the deduction name in TextBoxX7, the employment code in the
' current DataGridView3 row and the five shared code_a..code_dy fields. sabt_khososiat validates
' and asks for confirmation, then inserts or updates once per location tuple. It temporarily
' overwrites the shared code fields for each tuple and restores them in a Finally block. A save
' can also remove unposted monthly rows in p_Ev_Etelaate_Mahane whose period falls outside the new
' dates, while delete_khososiat refuses to delete once computed amounts exist.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports chekad.Chekad_Setting
Imports chekad.Chekad_MultiLanguage
Imports DevComponents.DotNetBar
Imports fensaro
Imports Chekad.set_data
Imports Chekad.ClsFunction
Imports System.Data
Imports Miritor.modPublic

Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form's settings for each target location tuple, choosing insert or update per
    ''' tuple, then resets the editor and clears the selection in DataGridView4.
    ''' </summary>
    Private Sub sabt_khososiat()

        ' A disabled Save button blocks the save silently, so any caller other than the button is
        ' held to the same rule.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If sabt_khososiat_erore() = False Then Exit Sub

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub


        ' Validation runs again after the dialog, so a save happens only if sabt_khososiat_erore
        ' returns True both times.
        If sabt_khososiat_erore() = False Then Exit Sub

        ' code_a..code_dy are form-level state that the WHERE clauses here and in delete_khososiat
        ' read. They are copied here so the loop can overwrite them and the Finally block can put
        ' them back.
        Dim saved_code_a, saved_code_sh, saved_code_b, saved_code_da As String
        saved_code_a = code_a
        saved_code_sh = code_sh
        saved_code_b = code_b
        saved_code_da = code_da
        Dim saved_code_dy As String = code_dy
        Dim dt_dehyari As New DataTable
        ' When NoeMali is 3, the record is written for every dehyari row with sabt='1', so three
        ' such rows give three inserts or updates. Otherwise one row is used.
        If NoeMali = 3 Then
            dt_dehyari = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", DataType.DataTable)
        Else
            ' A SELECT of five literals returns exactly one row holding the current codes, so the
            ' loop below runs once. Columns are read by position 0..4, so their names do not
            ' matter.
            dt_dehyari = objDbfunctions.FunQry(" select '" & saved_code_a & "','" & saved_code_sh & "','" & saved_code_b & "','" & saved_code_da & "','" & saved_code_dy & "' ", DataType.DataTable)
        End If
        Try
            ' If no dehyari row is registered, nothing is written, yet reset_khososiat still runs
            ' afterward.
            If dt_dehyari.Rows.Count > 0 Then


                For m As Integer = 0 To dt_dehyari.Rows.Count - 1
                    code_a = dt_dehyari.Rows(m).Item(0).ToString
                    code_sh = dt_dehyari.Rows(m).Item(1).ToString
                    code_b = dt_dehyari.Rows(m).Item(2).ToString
                    code_da = dt_dehyari.Rows(m).Item(3).ToString
                    code_dy = dt_dehyari.Rows(m).Item(4).ToString
                    ' Looks for an existing record with this key under the current loop codes. An
                    ' empty result selects the insert branch, and any row selects the update
                    ' branch.
                    dt = objDbfunctions.FunQry("SELECT mahe_sodor FROM p_av_kosorat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                    Dim sql As New SqlCommand
                    ' A fresh command per iteration keeps parameters from one tuple from leaking
                    ' into the next.
                    sql.Connection = setcon()

                    If dt.Rows.Count < 1 Then
                        ' Only the insert sets name_kosorat, code_estekhdam and code_makhfi. The
                        ' update keeps these fixed because they form its WHERE key.
                        sql.CommandText = "insert into p_av_kosorat_khososiat(name_kosorat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal,sal_etabar, moavage_sale_jari, moavage_na_pazir,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_kosorat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal,@sal_etabar, @moavage_sale_jari, @moavage_na_pazir,@mah_etabar ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' A new row takes its code from max_code_makhfi_khososiat, not from
                        ' TextboxX_chekadAll1, which the lookup and update use.
                        sql.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat())
                        sql.Parameters.AddWithValue("@name_kosorat", Trim(TextBoxX7.Text))
                        sql.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
                    Else
                        sql.CommandText = " update p_av_kosorat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir,mah_etabar=@mah_etabar where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    "
                        Dim Chek_etelaate_mahane As New DataTable
                        ' Fetches unposted (sabt='0') monthly rows of a type starting with C for
                        ' the same key. Only the first row's year and month are compared below.
                        Chek_etelaate_mahane = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='0' and (name = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 'C%'  and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                        If Chek_etelaate_mahane.Rows.Count > 0 Then
                            ' Conflict test: either a nonzero validity date (TextboxX_chekadAll3,
                            ' Combobox_chekad1 index+1) earlier than the monthly row's (sal_jari,
                            ' mah_jari), or an execution date (TextBoxX11, ComboBox7 index+1)
                            ' later than it. Example: monthly row 1402/5 with validity 1402/3
                            ' gives 3<5, so it prompts; execution 1402/7 gives 7>5, so it also
                            ' prompts.
                            If (Val(TextboxX_chekadAll3.Text) <> 0 And (Val(TextboxX_chekadAll3.Text) < Val(Chek_etelaate_mahane.Rows(0).Item(0).ToString) Or (Val(TextboxX_chekadAll3.Text) = Val(Chek_etelaate_mahane.Rows(0).Item(0).ToString) And Val(Combobox_chekad1.SelectedIndex + 1) < Val(Chek_etelaate_mahane.Rows(0).Item(1).ToString)))) Or (Val(TextBoxX11.Text) > Val(Chek_etelaate_mahane.Rows(0).Item(0).ToString) Or (Val(TextBoxX11.Text) = Val(Chek_etelaate_mahane.Rows(0).Item(0).ToString) And Val(ComboBox7.SelectedIndex + 1) > Val(Chek_etelaate_mahane.Rows(0).Item(1).ToString))) Then

                                ' Answering No leaves the sub without saving this tuple or any
                                ' later one, though earlier tuples in the loop are already
                                ' written. The Finally block still restores the codes.
                                If ShowMessage(1, "اطلاعات فوق در ورود اطلاعات فردی استفاده شده و در صورت ثبت حذف خواهد شد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub


                                ' Deletes every matching unposted monthly row, not only the first
                                ' one that was compared.
                                Chek_etelaate_mahane = objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where sabt='0' and (name = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 'C%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            End If
                        End If
                    End If

                    ' These parameters apply to both statements. SqlClient binds them by name, so
                    ' adding them after CommandText and in any order works.
                    sql.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX1.Text))
                    ' Months are stored as combo index + 1, so the first item saves 1 and no
                    ' selection (index -1) saves 0.
                    sql.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox1.SelectedIndex + 1))
                    sql.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
                    sql.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
                    sql.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
                    sql.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
                    sql.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
                    sql.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
                    sql.Parameters.AddWithValue("@anbashtgar", CheckBoxX2.Checked)
                    sql.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
                    ' Every save marks the record as registered, whether inserted or updated.
                    sql.Parameters.AddWithValue("@sabt", 1)


                    sql.Parameters.AddWithValue("@sal_etabar", Val(TextboxX_chekadAll3.Text))
                    sql.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
                    sql.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)

                    ' With no item selected, mah_etabar is stored as 0, which matches the index+1
                    ' value the conflict test above uses for an empty selection.
                    If Combobox_chekad1.SelectedItem <> Nothing Then
                        sql.Parameters.AddWithValue("@mah_etabar", Val(Combobox_chekad1.SelectedIndex) + 1)
                    Else
                        sql.Parameters.AddWithValue("@mah_etabar", 0)
                    End If


                    ' Location parameters take the current loop values, so each dehyari tuple gets
                    ' its own record.
                    sql.Parameters.AddWithValue("@code_a", code_a)
                    sql.Parameters.AddWithValue("@code_sh", code_sh)
                    sql.Parameters.AddWithValue("@code_b", code_b)
                    sql.Parameters.AddWithValue("@code_da", code_da)
                    sql.Parameters.AddWithValue("@code_dy", code_dy)

                    Try
                        sql.ExecuteNonQuery()
                    Catch err As SqlException

                        ' Known foreign-key failures are recognised by matching the server's exact
                        ' message text and shown as specific messages. Any other SqlException
                        ' shows its raw text. Every failure ends the loop.
                        If InStr(err.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_av_moarefi_kosorat'. The conflict occurred in database 'Chekad', table 'p_av_moarefi_kosorat', column 'name_kosorat'.") Then
                            ShowMessage(1, "کسورات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                        If InStr(err.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_estekhdam'. The conflict occurred in database 'Chekad', table 'p_estekhdam', column 'code_estekhdam'.") Then
                            ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                        ShowMessage(1, err.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                Next


            End If
        Finally
            ' Runs on normal completion, on Exit Sub and on exceptions, so later code always sees
            ' the codes the user had before saving.
            code_a = saved_code_a
            code_sh = saved_code_sh
            code_b = saved_code_b
            code_da = saved_code_da
            code_dy = saved_code_dy
        End Try


        ' Reached only when no earlier Exit Sub fired.
        reset_khososiat()
        Try
            ' Moves the current cell to the last row and then deselects it. On an empty grid the
            ' index is -1 and the exception is swallowed.
            DataGridView4.CurrentCell = Me.DataGridView4.Rows(Me.DataGridView4.Rows.Count - 1).Cells(0)
            DataGridView4.CurrentCell.Selected = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Exits only when there is no selected row and Save is also disabled; either condition alone
    ''' still calls sabt_jozi_2.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.SelectedRows.Count = 0 And SaveToolStripButton.Enabled = False Then Exit Sub
        sabt_jozi_2()
    End Sub

    ''' <summary>
    ''' Deletes the record for the current code fields only, with no loop over dehyari rows. It
    ''' removes zero-amount dependent rows first and the main record last.
    ''' </summary>
    Private Sub delete_khososiat()
        If deleteToolStripButton.Enabled = False Then Exit Sub


        Dim dt_chek As New DataTable
        ' Combines posted monthly rows and salary-calculation rows with a positive magdar for this
        ' key; any row blocks the delete. In p_M_Mohasebe_Hogog, the textbox code is matched
        ' against olaviat.
        dt_chek = objDbfunctions.FunQry("  SELECT  sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where  sabt='1' and  magdar>'0' and (name = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 'C%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     union SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "')   and noe_amalkar like 'o%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and olaviat='" & Val(TextboxX_chekadAll1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
        If dt_chek.Rows.Count > 0 Then
            ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub


        Try

            ' Only rows with magdar='0' are removed here. Rows with amounts were already ruled out
            ' by the check above.
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog  where magdar='0' and  (name_amalkar = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "')   and noe_amalkar like 'o%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and olaviat='" & Val(TextboxX_chekadAll1.Text) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where magdar='0' and  (name = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 'C%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)

            ' In p_avkosorat_mohasebat, the same textbox code is matched against code_khososiat.
            objDbfunctions.FunQry("delete from p_avkosorat_mohasebat where  name_kosorat=N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and code_khososiat='" & Val(TextboxX_chekadAll1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            objDbfunctions.FunQry("delete from p_av_kosorat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
            reset_khososiat()
        Catch ex As Exception
            ' Any exception from the four deletes shows this one message and skips
            ' reset_khososiat.
            ShowMessage(1, " تاریخ صدور فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub

End Class
