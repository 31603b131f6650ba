' Validates and saves a moein_hasab account row, keyed by group code_g, parent code_k and code_m,
' for the current office given by the set_data keys. sabt_mDeh checks the typed code, the name and
' the chosen parent first. For groups 6 and 7 it then checks the budget code in TextBoxX14 against
' a fixed list per group and parent, and against other accounts. After the user confirms, it can
' copy the account into every other registered office, inserts it for the fiscal years in dtSal,
' falls back to an update when the row already exists, and finally writes the ceiling (Sagf) for
' the current year. code_g and code_k must be set before the call, and the shared code_m field is
' overwritten here.
Imports Miritor.ClsFunction
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, showing an error box and usually
    ''' focusing the field at fault. Nothing is written until the user answers Yes to the
    ''' confirmation. Every query is limited to the current office through set_data.code_a, code_sh,
    ''' code_b, code_da and code_dy.
    ''' </summary>
    Private Sub sabt_mDeh()
        ' A blank or spaces-only code stops the save before any database access.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
        ElseIf Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
        ElseIf code_g < 1 Or code_k < 1 Or Trim(TextBoxX10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If CheckBoxX7.Checked = True Then
                Dim dtab_sanad1 As DataTable = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtab_sanad2 As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtab_salms As DataTable = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim dtab_sanad2d As DataTable = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab_sanad1.Rows.Count > 0 Or dtab_sanad2.Rows.Count > 0 Or dtab_salms.Rows.Count > 0 Or dtab_sanad2d.Rows.Count > 0 Then

                End If

            End If

            ' Group 6 needs a budget code from the thousands list below, and its allowed length
            ' depends on set_narmafzar.NoeMali.
            If code_g = 6 Then
                If set_narmafzar.NoeMali = 5 Then
                    ' MaxLength only limits what the user types afterwards; text already in the
                    ' box is validated exactly as it stands.
                    TextBoxX14.MaxLength = 5
                Else
                    TextBoxX14.MaxLength = 4
                End If


                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If


                ' Val reads the number at the start of the text, and the trimmed text must also be
                ' exactly that number.
                If (Val(TextBoxX14.Text) <> 1000 And Val(TextBoxX14.Text) <> 2000 And Val(TextBoxX14.Text) <> 3000 And Val(TextBoxX14.Text) <> 4000 And Val(TextBoxX14.Text) <> 5000 And Val(TextBoxX14.Text) <> 6000 And Val(TextBoxX14.Text) <> 7000) Or Trim(TextBoxX14.Text) <> CStr(Val(TextBoxX14.Text)) Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                ' Rejects the budget code when another account under the same group and parent, in
                ' this office and fiscal year, already holds it, so each budget code belongs to
                ' one account there. The current account's own row is excluded by code_m <>, so
                ' saving it again with its own code passes.
                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If


            End If
            ' Parents 1 and 2 of group 7 share one list of five-digit codes, 10000 to 40000 in
            ' steps of 10000. For example, 20000 passes, while 25000 fails the list and 020000
            ' fails the Val round-trip.
            If code_g = 7 And (code_k = 1 Or code_k = 2) Then
                TextBoxX14.MaxLength = 5
                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub

                End If
                If (Val(TextBoxX14.Text) <> 10000 And Val(TextBoxX14.Text) <> 20000 And Val(TextBoxX14.Text) <> 30000 And Val(TextBoxX14.Text) <> 40000) Or Trim(TextBoxX14.Text) <> CStr(Val(TextBoxX14.Text)) Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If


                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If


            End If

            ' Parent 3 of group 7 uses 31000 to 38000 in steps of 1000. Any other group 7 parent
            ' has no budget-code check at all and can be saved with TextBoxX14 blank.
            If code_g = 7 And code_k = 3 Then
                TextBoxX14.MaxLength = 5
                If Trim(TextBoxX14.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub

                End If


                If (Val(TextBoxX14.Text) <> 31000 And Val(TextBoxX14.Text) <> 32000 And Val(TextBoxX14.Text) <> 33000 And Val(TextBoxX14.Text) <> 34000 And Val(TextBoxX14.Text) <> 35000 And Val(TextBoxX14.Text) <> 36000 And Val(TextBoxX14.Text) <> 37000 And Val(TextBoxX14.Text) <> 38000) Or Trim(TextBoxX14.Text) <> CStr(Val(TextBoxX14.Text)) Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                ' Same per-office, per-year uniqueness check as for the other budget-code lists,
                ' excluding the account being saved.
                dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "'  and salmali='" & set_data.id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX14.Focus()
                    Exit Sub
                End If


            End If
            ' Reads the stored budget code of this account in this office across all fiscal years,
            ' since there is no salmali filter, and only the first row returned is compared. For
            ' groups other than 6 and 7, this result stays in dtab, and the copy loop further down
            ' reads its row count.
            dtab = objDbfunctions.FunQry("SELECT code_boje  from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If (code_g = 6 Or code_g = 7) And dtab.Rows.Count > 0 Then
                ' For an existing group 6 or 7 account, changing the budget code is refused once
                ' the account is in use. In use means it has tafsili_hasab rows this year, appears
                ' in sanad2 with code_t 0 or on the code_kd/code_gd/code_md side, or appears in
                ' pish_farz. An unchanged code, compared after trimming, skips these lookups.
                If Trim(dtab.Rows(0).Item(0).ToString) <> Trim(TextBoxX14.Text) Then
                    Dim dtab1, dtab2, dtab3 As New DataTable
                    ' dtab is overwritten here, so for groups 6 and 7 it now holds this
                    ' tafsili_hasab lookup. The copy loop only reads dtab for the other groups.
                    dtab = objDbfunctions.FunQry("SELECT code_m from tafsili_hasab  where   salmali='" & set_data.id_salmali & "'  and code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    dtab1 = objDbfunctions.FunQry("select code_h from sanad2 where  salmali='" & set_data.id_salmali & "'  and  code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    dtab2 = objDbfunctions.FunQry("select code_h from pish_farz where  salmali='" & set_data.id_salmali & "'  and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    dtab3 = objDbfunctions.FunQry("select code_h from sanad2 where  salmali='" & set_data.id_salmali & "'  and code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Or dtab1.Rows.Count > 0 Or dtab2.Rows.Count > 0 Or dtab3.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' The default button is Yes. Answering No leaves both the database and the form
            ' untouched.
            If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon
                ' The shared code_m is set here, before code_hasab is called in the inserts and
                ' updates below. Val turns a typed "0012" into 12.
                code_m = Val(TextBoxX1.Text)

                ' With CheckBox1 on, the account is first copied into the other registered
                ' offices, and only then are the current office's own rows written.
                If CheckBox1.Checked = True Then


                    Dim dtabs As New DataTable
                    Dim dtabs1 As New DataTable
                    ' Picks each dehyari row with sabt '1' whose five office keys differ from the
                    ' current office. The NOT EXISTS subquery matches the outer row against the
                    ' current office's keys.
                    dtabs = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1'  and not EXISTS (select code_dy from dehyari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", ClsFunction.DataType.DataTable)
                    If dtabs.Rows.Count > 0 Then
                        Dim h, k As Integer
                        h = 0 : k = 0

                        For h = 0 To dtabs.Rows.Count - 1

                            ' Each fiscal year of the target office comes from sal_mali. A copy is
                            ' made for a year only when that office already has the same code_g
                            ' and code_k in kol_hasab for it, so offices or years lacking the
                            ' parent are passed over.
                            dtabs1 = objDbfunctions.FunQry("select code from sal_mali where   code_a='" & dtabs.Rows(h).Item(0).ToString.Trim & "'  and code_sh='" & dtabs.Rows(h).Item(1).ToString.Trim & "' and code_b='" & dtabs.Rows(h).Item(2).ToString.Trim & "' and code_da='" & dtabs.Rows(h).Item(3).ToString.Trim & "' and code_dy='" & dtabs.Rows(h).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                            If dtabs1.Rows.Count > 0 Then
                                For k = 0 To dtabs1.Rows.Count - 1
                                    Dim dtabs2 As New DataTable
                                    dtabs2 = objDbfunctions.FunQry("select salmali  from kol_hasab where salmali='" & Val(dtabs1.Rows(k).Item(0).ToString) & "' and  code_g='" & code_g & "' and code_k='" & code_k & "'   and   code_a='" & dtabs.Rows(h).Item(0).ToString.Trim & "'  and code_sh='" & dtabs.Rows(h).Item(1).ToString.Trim & "' and code_b='" & dtabs.Rows(h).Item(2).ToString.Trim & "' and code_da='" & dtabs.Rows(h).Item(3).ToString.Trim & "' and code_dy='" & dtabs.Rows(h).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                    If dtabs2.Rows.Count > 0 Then
                                        If code_g = 6 Or code_g = 7 Then
                                            Dim dta = New DataTable
                                            ' For groups 6 and 7, a target year that already has
                                            ' an account with this budget code under the same
                                            ' parent is skipped, which keeps budget codes unique
                                            ' per office as checked above.
                                            dta = objDbfunctions.FunQry("select code_g from moein_hasab  where code_boje='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' and   salmali='" & Val(dtabs1.Rows(k).Item(0).ToString) & "' and  code_g='" & code_g & "' and code_k='" & code_k & "'   and   code_a='" & dtabs.Rows(h).Item(0).ToString.Trim & "'  and code_sh='" & dtabs.Rows(h).Item(1).ToString.Trim & "' and code_b='" & dtabs.Rows(h).Item(2).ToString.Trim & "' and code_da='" & dtabs.Rows(h).Item(3).ToString.Trim & "' and code_dy='" & dtabs.Rows(h).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                                            If dta.Rows.Count > 0 Then

                                                Continue For
                                            End If
                                        End If
                                        ' A copied account does not keep the entered code. It gets
                                        ' the highest code_m under the same parent in that office
                                        ' and fiscal year plus one, so existing codes 4, 7 and 12
                                        ' give 13. Only the current office stores the code typed
                                        ' in TextBoxX1.
                                        ' Outside groups 6 and 7, an account that already exists in
                                        ' this office is not copied again.
                                        If code_g <> 6 And code_g <> 7 And dtab.Rows.Count > 0 Then
                                            Continue For
                                        End If
                                        Dim co_moein As Integer = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Val(dtabs1.Rows(k).Item(0).ToString) & "  and  code_a='" & dtabs.Rows(h).Item(0).ToString.Trim & "'  and code_sh='" & dtabs.Rows(h).Item(1).ToString.Trim & "' and code_b='" & dtabs.Rows(h).Item(2).ToString.Trim & "' and code_da='" & dtabs.Rows(h).Item(3).ToString.Trim & "' and code_dy='" & dtabs.Rows(h).Item(4).ToString.Trim & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1

                                        ' The copy takes its office keys from the dtabs row and
                                        ' its fiscal year from sal_mali, not from set_data.
                                        Dim cmd1 As New SqlCommand
                                        cmd1.Connection = ClsFunction.setcon
                                        cmd1.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                                        cmd1.Parameters.AddWithValue("@salmali", Val(dtabs1.Rows(k).Item(0).ToString))
                                        cmd1.Parameters.AddWithValue("@code_g", code_g)
                                        cmd1.Parameters.AddWithValue("@code_k", code_k)
                                        cmd1.Parameters.AddWithValue("@code_m", co_moein)
                                        ' Arabic-form yeh in the name is replaced with the Persian
                                        ' form, so stored names use one form of the letter.
                                        cmd1.Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                        cmd1.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                        cmd1.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                        If code_g = 6 Or code_g = 7 Then
                                            cmd1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                        Else
                                            ' Outside groups 6 and 7, code_h is produced by
                                            ' code_hasab from co_moein, so the copy's code_h
                                            ' follows its own new code rather than the typed one.
                                            cmd1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, co_moein, 0, 0)))
                                        End If
                                        cmd1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                        cmd1.Parameters.AddWithValue("@code_a", dtabs.Rows(h).Item(0).ToString.Trim)
                                        cmd1.Parameters.AddWithValue("@code_sh", dtabs.Rows(h).Item(1).ToString.Trim)
                                        cmd1.Parameters.AddWithValue("@code_b", dtabs.Rows(h).Item(2).ToString.Trim)
                                        cmd1.Parameters.AddWithValue("@code_da", dtabs.Rows(h).Item(3).ToString.Trim)
                                        cmd1.Parameters.AddWithValue("@code_dy", dtabs.Rows(h).Item(4).ToString.Trim)
                                        ' code_boje is stored for every group. Outside groups 6
                                        ' and 7 it is whatever TextBoxX14 holds, possibly blank.
                                        cmd1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                        cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                        ' Any exception from this insert is caught with no action,
                                        ' so the loops carry on with the next fiscal year and
                                        ' office.
                                        Try
                                            cmd1.ExecuteNonQuery()
                                        Catch ex As Exception

                                        End Try


                                    End If
                                Next
                            End If
                        Next
                    End If

                End If
                For i As Integer = 0 To dtSal.Rows.Count - 1

                    ' Groups 6 and 7 get a row only in the current fiscal year, the only year
                    ' whose budget codes were checked above. Every other group gets a row in each
                    ' fiscal year listed in column 0 of dtSal.
                    If ((code_g = 6 Or code_g = 7) And set_data.id_salmali = Val(dtSal.Rows(i).Item(0).ToString)) Or (code_g <> 6 And code_g <> 7) Then
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = ClsFunction.setcon
                        ' Each selected fiscal year gets its own row with the same typed code, so
                        ' one account spans several salmali values in this office.
                        cmd1.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje,@DateSabt)"
                        cmd1.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i).Item(0).ToString))
                        cmd1.Parameters.AddWithValue("@code_g", code_g)
                        cmd1.Parameters.AddWithValue("@code_k", code_k)
                        cmd1.Parameters.AddWithValue("@code_m", Trim(TextBoxX1.Text))
                        cmd1.Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                        cmd1.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                        cmd1.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                        If code_g = 6 Or code_g = 7 Then
                            cmd1.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            cmd1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                        End If
                        cmd1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                        cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        ' A duplicate-key error from this insert sends the row down the update
                        ' path, so saving an account that already exists edits it rather than
                        ' adding a second row. Any other error is shown.
                        Try
                            cmd1.ExecuteNonQuery()

                        Catch ex As SqlException When ex.Number = 2627 Or ex.Number = 2601
                            ' On the duplicate path, g_fahal is first set to 1 or 0 from
                            ' CheckBoxX7 on every tafsili_hasab row under this account in this
                            ' office. There is no salmali filter, so all fiscal years change.
                            Dim cmd2 As New SqlCommand
                            cmd2.Connection = ClsFunction.setcon
                            With cmd2
                                .CommandText = " update tafsili_hasab set g_fahal=@g_fahal where code_k='" & code_k & "'and code_g='" & code_g & "' and code_m=@code_m and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                                .CommandType = CommandType.Text
                                If CheckBoxX7.Checked = True Then
                                    .Parameters.AddWithValue("@g_fahal", 1)
                                Else
                                    .Parameters.AddWithValue("@g_fahal", 0)
                                End If
                                .Parameters.AddWithValue("@code_m", Trim(TextBoxX1.Text))
                                .ExecuteNonQuery()
                            End With

                            ' cmd3 rewrites the account's fields in moein_hasab for this office in
                            ' every fiscal year, since the WHERE has no salmali. When several
                            ' years hit the duplicate error, each pass writes the same values
                            ' again. code_m is matched as Val of the text, so a typed "07" is sent
                            ' as 7.
                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = ClsFunction.setcon
                            With cmd3
                                .CommandType = CommandType.Text
                                If CheckBox1.Checked = True Then
                                    ' With CheckBox1 on, this update is still limited to the
                                    ' current office, since copies elsewhere carry their own codes.
                                    .CommandText = " update moein_hasab set name_m=@name_m , maheat_h=@maheat_h,sharh=@sharh,g_fahal=@g_fahal,code_boje=@code_boje,code_h=@code_h,DateSabt=@DateSabt  where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Val(TextBoxX1.Text) & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

                                Else
                                    .CommandText = " update moein_hasab set name_m=@name_m , maheat_h=@maheat_h,sharh=@sharh,g_fahal=@g_fahal,code_boje=@code_boje,code_h=@code_h,DateSabt=@DateSabt  where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Val(TextBoxX1.Text) & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"

                                End If
                                .CommandType = CommandType.Text
                                .Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                .Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                                .Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                .Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                                .Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                ' code_h is the budget code in groups 6 and 7; otherwise it comes
                                ' from code_hasab using the code_m set before the loop.
                                If code_g = 6 Or code_g = 7 Then
                                    .Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                                Else
                                    .Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                                End If
                                .Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                .ExecuteNonQuery()
                            End With
                        Catch ex As Exception
                            ' Any other error from the insert is shown, and the loop then moves on
                            ' to the next fiscal year.
                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try


                    End If

                Next
                ' The ceiling is written once, after the loop, and only to the current fiscal
                ' year's rows in moein_hasab, tafsili_hasab and tafsili_hasab2 for this office.
                ' Latin and Arabic commas are removed before Val, so "1,250,000" is stored as
                ' 1250000, and text Val cannot read becomes 0.
                If CheckBox1.Checked = False Then


                    ' Here code_m is matched against the typed text with quotes doubled, not
                    ' against its Val form as in the update above.
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                Else
                    ' With CheckBox1 on, the ceiling is still written to this office only: the
                    ' copies in other offices carry codes of their own.
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                End If
                ' Runs after every confirmed save, even when errors were shown inside the
                ' fiscal-year loop.
                db_moein_show()
                reset_moein()

            End If

        End If

    End Sub

End Class
