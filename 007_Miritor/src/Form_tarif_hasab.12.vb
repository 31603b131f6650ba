' Partial code of Form_tarif_hasab that saves one account entry from the form's text boxes into
' moein_hasab and its related tables. The save reads shared form state: the parent codes code_g
' and code_k, the scope codes code_a, code_sh, code_b, code_da and code_dy, id_salmali, NoeMali,
' dtSal and set_data.salsalmali. All read queries go through objDbfunctions.FunQry as string-built
' SQL. Row inserts use parameterised SqlCommand objects whose connections come from setcon().
' After a save the form's list is refreshed and its inputs are reset.
Imports Fensaro.set_data
Imports Fensaro.ClsFunction
Imports Fensaro.Form_PrintEX
Imports Bravara.Form_Ino_Dehyari
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every validation runs before the confirmation prompt, and each failure shows a message
    ''' and exits before anything is written. After Yes, the account is inserted for each
    ''' qualifying dtSal row, or updated where the insert throws. The limit and the NoeEtebar
    ''' and NoeMasraf fields are then set for id_salmali only.
    ''' </summary>
    Private Sub sabt_mSh()
        ' Validation runs top-down and stops at the first failure, with focus returned to the
        ' offending box. Trim makes a code made only of spaces count as empty.
        If Trim(TextBoxX1.Text) = "" Then
            ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        If Trim(TextBoxX2.Text) = "" Then
            ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' Duplicate-name check. It looks in the same parent, scope and id_salmali for a row that
        ' has a different code_m but the same name. The message shows the first clashing code, so
        ' a rename onto an existing name is refused while resaving the same code is allowed.
        dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and " + toPersianSQL(" name_m =N'" & Trim(TextBoxX2.Text).Replace("'", "''") & "' ") & " and salmali=" & Trim((id_salmali).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            ShowMessage(1, "نام حساب در کد " + Trim(dtab.Rows(0)(0).ToString) + " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' When the parent codes are not positive or TextBoxX10 is blank, only a message is shown.
        ' Every later step, including the save, sits in the Else, so nothing is written, though
        ' focus is not moved.
        If code_g < 1 Or code_k < 1 Or Trim(TextBoxX10.Text) = "" Then
            ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If CheckBoxX7.Checked = True Then
                Dim dtab As Data.DataTable
                Dim dtab2 As Data.DataTable
                Dim dtab22 As Data.DataTable
                Dim dtab3 As Data.DataTable
                dtab = objDbfunctions.FunQry("select code_h from boje_kol where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and sum_mande <> 0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                dtab2 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                dtab22 = objDbfunctions.FunQry("select * from dasta_chek where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                dtab3 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If dtab.Rows.Count > 0 Or dtab2.Rows.Count > 0 Or dtab22.Rows.Count > 0 Or dtab3.Rows.Count > 0 Then

                End If
            End If
            If set_data.salsalmali >= 1399 And NoeMali = 1 Then
                ' Length counts the raw text, spaces included. With code_g 7, "12345" (5
                ' characters) is refused and "123456" passes.
                If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                    ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' For code_g 8 the split falls between code_k 3 and 4. Example: code_k 3 needs at
                ' least 6 characters, while code_k 4 accepts a 2-character code such as "41".
                If code_g = 8 And code_k < 4 Then
                    If TextBoxX14.Text.Length < 6 Then
                        ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                If code_g = 8 And code_k > 3 Then
                    If TextBoxX14.Text.Length < 2 Then
                        ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
            Else
                ' This rule set runs only for NoeMali not in {4, 3, 2, -1, 5} and salsalmali below
                ' 1396. In groups 7 and 8 a non-blank budget code is required, and it is then
                ' matched as exact trimmed text.
                If NoeMali <> 4 And NoeMali <> 3 And NoeMali <> 2 And NoeMali <> -1 And NoeMali <> 5 And set_data.salsalmali < 1396 Then
                    If code_g = 7 Or code_g = 8 Then
                        If Trim(TextBoxX14.Text) = "" Then
                            ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        If code_g = 7 Then
                            ' MaxLength only limits what is typed afterwards. The text being
                            ' checked here is compared as it stands.
                            TextBoxX14.MaxLength = 2
                            ' The comparison is by string, so "1" is refused even though "01" is
                            ' accepted. The later rule set uses Val, where leading zeros do not
                            ' matter.
                            If NoeMali <> 5 And Trim(TextBoxX14.Text) <> "01" And Trim(TextBoxX14.Text) <> "02" And Trim(TextBoxX14.Text) <> "03" And Trim(TextBoxX14.Text) <> "04" And Trim(TextBoxX14.Text) <> "05" And Trim(TextBoxX14.Text) <> "06" And Trim(TextBoxX14.Text) <> "07" Then
                                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If
                        End If
                        If NoeMali <> 5 And code_g = 8 And (code_k = 1 Or code_k = 2) Then
                            ' With code_g 8 and code_k 1 or 2, the only accepted codes are "1" to
                            ' "4" as exact text. With code_k 3, only "301" to "309" are accepted.
                            If Trim(TextBoxX14.Text) <> "1" And Trim(TextBoxX14.Text) <> "2" And Trim(TextBoxX14.Text) <> "3" And Trim(TextBoxX14.Text) <> "4" Then
                                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If
                        End If
                        If NoeMali <> 5 And code_g = 8 And code_k = 3 Then
                            If Trim(TextBoxX14.Text) <> "301" And Trim(TextBoxX14.Text) <> "302" And Trim(TextBoxX14.Text) <> "303" And Trim(TextBoxX14.Text) <> "304" And Trim(TextBoxX14.Text) <> "305" And Trim(TextBoxX14.Text) <> "306" And Trim(TextBoxX14.Text) <> "307" And Trim(TextBoxX14.Text) <> "308" And Trim(TextBoxX14.Text) <> "309" Then
                                ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBoxX14.Focus()
                                Exit Sub
                            End If
                        End If
                        ' Duplicate budget-code check within the same parent, scope and
                        ' id_salmali. Another code_m that already holds this code_boje blocks the
                        ' save, but the account being edited may keep its own code.
                        dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "' and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and salmali=" & Trim((id_salmali).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dtab.Rows.Count > 0 Then
                            ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If

                    End If
                End If
                ' Rule set for salsalmali 1396 and later. NoeMali 5 is not excluded here; for it
                ' only the blank check and the duplicate check run, because each value test is
                ' guarded by NoeMali <> 5.
                If NoeMali <> 4 And NoeMali <> 3 And NoeMali <> 2 And NoeMali <> -1 And set_data.salsalmali >= 1396 Then
                    If code_g = 7 Then
                        If NoeMali = 5 Then
                            TextBoxX14.MaxLength = 5
                        Else
                            TextBoxX14.MaxLength = 4
                        End If

                        If Trim(TextBoxX14.Text) = "" Then
                            ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        ' The test uses Val, so "1000", "01000" and "1000.0" all pass for group 7,
                        ' while "1500" is refused.
                        If NoeMali <> 5 And Val(TextBoxX14.Text) <> 1000 And Val(TextBoxX14.Text) <> 2000 And Val(TextBoxX14.Text) <> 3000 And Val(TextBoxX14.Text) <> 4000 And Val(TextBoxX14.Text) <> 5000 And Val(TextBoxX14.Text) <> 6000 And Val(TextBoxX14.Text) <> 7000 Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dtab.Rows.Count > 0 Then
                            ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If

                    End If
                    ' For code_g 8 with code_k 1 or 2, the accepted values are 10000, 20000, 30000
                    ' and 40000 by Val. With code_k 3, Val must be 301 to 308. Any other code_k in
                    ' group 8 gets no budget check in this branch.
                    If code_g = 8 And (code_k = 1 Or code_k = 2) Then
                        TextBoxX14.MaxLength = 5
                        If Trim(TextBoxX14.Text) = "" Then
                            ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        If NoeMali <> 5 And Val(TextBoxX14.Text) <> 10000 And Val(TextBoxX14.Text) <> 20000 And Val(TextBoxX14.Text) <> 30000 And Val(TextBoxX14.Text) <> 40000 Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dtab.Rows.Count > 0 Then
                            ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If

                    If code_g = 8 And code_k = 3 Then
                        TextBoxX14.MaxLength = 5
                        If Trim(TextBoxX14.Text) = "" Then
                            ShowMessage(1, "لطفا کد بودجه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        If NoeMali <> 5 And Val(TextBoxX14.Text) <> 301 And Val(TextBoxX14.Text) <> 302 And Val(TextBoxX14.Text) <> 303 And Val(TextBoxX14.Text) <> 304 And Val(TextBoxX14.Text) <> 305 And Val(TextBoxX14.Text) <> 306 And Val(TextBoxX14.Text) <> 307 And Val(TextBoxX14.Text) <> 308 Then
                            ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                        dtab = objDbfunctions.FunQry("SELECT code_m  from moein_hasab  where code_g ='" & code_g & "'  and salmali='" & id_salmali & "'  and code_k ='" & code_k & "' and code_m <>'" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_boje ='" & Trim(TextBoxX14.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dtab.Rows.Count > 0 Then
                            ShowMessage(1, " کد بودجه قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX14.Focus()
                            Exit Sub
                        End If
                    End If

                End If
            End If
            ' Reads the stored code_boje for this exact account with no salmali filter, so the
            ' first matching row from any year is compared. A budget-code change is allowed only
            ' while nothing refers to the account.
            dtab = objDbfunctions.FunQry("SELECT code_boje  from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If (code_g = 7 Or code_g = 8) And dtab.Rows.Count > 0 Then
                If Trim(dtab.Rows(0)(0).ToString) <> Trim(TextBoxX14.Text) Then

                    Dim dtab1 As New Data.DataTable
                    Dim dtab2 As New Data.DataTable
                    Dim dtab3 As New Data.DataTable
                    ' Reuses dtab only after its first row was compared above, so this order must
                    ' stay. The four lookups cover tafsili_hasab rows under the account, sanad2
                    ' lines with code_t 0, pish_farz rows, and sanad2 lines that use the account
                    ' in the code_gd, code_kd and code_md columns. Any hit blocks the change.
                    dtab = objDbfunctions.FunQry("SELECT code_m  from tafsili_hasab  where code_g ='" & code_g & "' and code_k ='" & code_k & "' and code_m ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    dtab1 = objDbfunctions.FunQry("select code_h from sanad2 where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'and  code_t =0 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    dtab2 = objDbfunctions.FunQry("select code_h from pish_farz where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    dtab3 = objDbfunctions.FunQry("select code_h from sanad2 where code_kd='" & code_k & "'and code_gd='" & code_g & "'and code_md='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    If dtab.Rows.Count > 0 Or dtab1.Rows.Count > 0 Or dtab2.Rows.Count > 0 Or dtab3.Rows.Count > 0 Then
                        ShowMessage(1, "کد حساب " + TextBoxX1.Text + " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' Everything before this prompt only reads. Answering No leaves the database
            ' untouched.
            If ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = MsgBoxResult.No Then Exit Sub
            sabt_mode = 255
            code_m = Val(TextBoxX1.Text)
            '-------------------------------
            For i = 0 To dtSal.Rows.Count - 1
                Try
                    ' Opens the shared set_data.con when it is closed; any error from opening is
                    ' swallowed. The commands below take their connection from setcon() instead.
                    If set_data.con.State = ConnectionState.Closed Then
                        set_data.con.Open()
                    End If
                Catch ex As Exception
                End Try
                ' Column 0 of each dtSal row is the salmali written. For code_g 7 or 8 only
                ' the row equal to id_salmali is written, and other groups get every row.
                ' Under DatabaseName "FENSAROAll_BELROTRA" only rows whose value is above 10
                ' qualify. And binds tighter than Or, so the grouping reads as shown.
                If ((code_g = 7 Or code_g = 8) And id_salmali = Val(dtSal.Rows(i)(0).ToString) Or (code_g <> 7 And code_g <> 8)) And (DatabaseName <> "FENSAROAll_BELROTRA" Or (DatabaseName = "FENSAROAll_BELROTRA" And Val(dtSal.Rows(i)(0).ToString) > 10)) Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = setcon()
                    cmd.CommandText = "insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,maheat_h,g_fahal,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,code_boje)values(@salmali,@code_g,@code_k,@code_m,@name_m,@maheat_h,@g_fahal,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_boje)"
                    ' Each qualifying dtSal row produces its own insert, with salmali taken as Val
                    ' of column 0. A row holding "1403", for example, is written with salmali
                    ' 1403.
                    cmd.Parameters.AddWithValue("@salmali", Val(dtSal.Rows(i)(0).ToString))
                    cmd.Parameters.AddWithValue("@code_g", code_g)
                    cmd.Parameters.AddWithValue("@code_k", code_k)
                    cmd.Parameters.AddWithValue("@code_m", Trim(TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                    cmd.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                    cmd.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                    If NoeMali <> 4 And NoeMali <> -1 And NoeMali <> 3 Then
                        If code_g = 7 Or code_g = 8 Then
                            cmd.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                        Else
                            cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                        End If
                    Else
                        cmd.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                    End If
                    cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    Try
                        ' Any exception from the insert, whatever its cause, switches this dtSal
                        ' row to the update path below. Exceptions raised inside that Catch are
                        ' not caught, so they leave the method with the earlier rows already
                        ' written.
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Dim cmd_up As New SqlCommand
                        cmd_up.Connection = setcon()
                        ' boje.fahal is updated only in groups 7 and 8 and only when NoeMali is
                        ' not 4, -1 or 3. It is matched on this dtSal row's salmali and the full
                        ' account key, and set to 1 or 0 from CheckBoxX7.
                        If (code_g = 7 Or code_g = 8) And (NoeMali <> 4 And NoeMali <> -1 And NoeMali <> 3) Then
                            cmd_up.CommandText = " update boje set fahal=@fahal where salmali='" & Val(dtSal.Rows(i)(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                            cmd_up.CommandType = CommandType.Text
                            If CheckBoxX7.Checked = True Then
                                cmd_up.Parameters.AddWithValue("@fahal", 1)
                            Else
                                cmd_up.Parameters.AddWithValue("@fahal", 0)
                            End If
                            cmd_up.ExecuteNonQuery()
                        End If
                        ' cmd_up is reused, with new text and a new parameter, so that
                        ' tafsili_hasab rows under this account and year get the same g_fahal
                        ' value.
                        cmd_up.CommandText = " update tafsili_hasab set g_fahal=@g_fahal where salmali='" & Val(dtSal.Rows(i)(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "' and code_m='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        cmd_up.CommandType = CommandType.Text
                        If CheckBoxX7.Checked = True Then
                            cmd_up.Parameters.AddWithValue("@g_fahal", 1)
                        Else
                            cmd_up.Parameters.AddWithValue("@g_fahal", 0)
                        End If
                        cmd_up.ExecuteNonQuery()

                        Dim cmd_up2 As New SqlCommand
                        cmd_up2.Connection = setcon()
                        cmd_up2.CommandType = CommandType.Text
                        ' Rewrites the descriptive fields of the existing moein_hasab row for this
                        ' dtSal year. The values match what the failed insert would have stored.
                        ' In the WHERE clause code_m is given as Val of the text.
                        cmd_up2.CommandText = " update moein_hasab set name_m=@name_m , maheat_h=@maheat_h,sharh=@sharh,g_fahal=@g_fahal,code_boje=@code_boje,code_h=@code_h  where salmali='" & Val(dtSal.Rows(i)(0).ToString) & "'and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                        cmd_up2.CommandType = CommandType.Text
                        cmd_up2.Parameters.AddWithValue("@name_m", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                        cmd_up2.Parameters.AddWithValue("@maheat_h", Trim(ComboBoxEx3.Text))
                        cmd_up2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                        cmd_up2.Parameters.AddWithValue("@g_fahal", Val(CheckBoxX7.Checked))
                        cmd_up2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        If NoeMali <> 4 And NoeMali <> -1 And NoeMali <> 3 Then
                            If code_g = 7 Or code_g = 8 Then
                                cmd_up2.Parameters.AddWithValue("@code_h", Trim(TextBoxX14.Text))
                            Else
                                cmd_up2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                            End If
                        Else
                            cmd_up2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, code_m, 0, 0)))
                        End If
                        cmd_up2.ExecuteNonQuery()

                    End Try
                End If
            Next


            ' The limit text has "," and the Arabic comma "،" removed before Val, so "1,250,000"
            ' is stored as 1250000. It goes to moein_hasab, tafsili_hasab and tafsili_hasab2, but
            ' only for id_salmali.
            If CheckBox1.Checked <> True Then
                objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Else
                ' With CheckBox1 checked, the filter drops code_a, code_sh, code_b, code_da and
                ' code_dy. The limit is then set on every scope's rows that share this code_g,
                ' code_k, code_m and id_salmali.
                objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "'  and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "'  and code_g='" & code_g & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
            End If
            ' The combos' SelectedIndex values are stored as they are, so a combo with nothing
            ' selected writes -1.
            objDbfunctions.FunQry(" update moein_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'   where code_m='" & TextBoxX1.Text.Replace("'", "''") & "' and code_k='" & code_k & "' and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            ' The list is refreshed and the form cleared only after every insert, update and limit
            ' write has finished without an uncaught exception.
            db_moein_show()
            reset_moein()
        End If
    End Sub


End Class
