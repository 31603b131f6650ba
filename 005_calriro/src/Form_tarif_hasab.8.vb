' Validates the entry form and saves one kol_hasab row, inserting it when no row matches code_g,
' code_k, salmali and the five set_data codes (code_a, code_sh, code_b, code_da, code_dy), or
' updating the match otherwise. The lookup stored in the shared field dtab during validation is
' what later chooses insert or update, so it must run before the save. With CheckBox1 ticked, an
' insert is also copied to each other dehyari row with sabt='1' that has a sal_mali row for the
' same year. Both paths then write Sagf to four account tables and NoeEtebar/NoeMasraf to
' kol_hasab before calling db_kol_show and reset_kol.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads its inputs from the form controls, the fields code_g and dtab, and the set_data and
    ''' set_narmafzar settings. Each failed check shows a message and returns before any write, and
    ''' nothing is written unless the user answers Yes to the confirmation.
    ''' </summary>
    Private Sub sabt_k()
        Dim cmd As SqlCommand
        Dim cmd0 As SqlCommand
        Dim da_Dehyari As New DataTable
        Dim da_Dehyari_Sal As New DataTable
        Dim i_D As Integer

        ' Trim makes a code made only of spaces count as empty, so focus goes back to the code
        ' box.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        ElseIf code_g < 1 Or Trim(TextBoxX3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        Else
            ' Loads any existing row with this code_g, code_k, year and five-code key into dtab.
            ' The result is not read during validation. It is read after confirmation, where an
            ' empty table means insert and any row means update. Single quotes in the typed code
            ' are doubled so the literal stays intact.
            dtab = objDbfunctions.FunQry("SELECT code_k from kol_hasab  where code_g ='" & code_g & "' and code_k ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' Groups 10, 11 and 12 are refused after the lookup, so dtab may already be refreshed
            ' when this exits.
            If code_g = 11 Or code_g = 12 Or code_g = 10 Then
                Pmsgbox.ShowMessage(1, "برای گروه فوق حساب کل قابل تعریف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        End If
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
            ' Budget-code checks apply only when set_data.salmali is 1399 or more and NoeMali is
            ' 1, or NoeMali is 0 with SystemB set.
            If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB)) Then
            ' For group 7, TextBoxX14 needs at least 6 characters. Its length is taken untrimmed,
            ' so spaces count toward the 6.
            If code_g = 7 And TextBoxX14.Text.Length < 6 Then
                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Val reads the leading number of the code. For group 8, a code of "3" gives 3 and
            ' needs at least 6 characters here, while "5" falls to the next block, where one
            ' character is enough.
            If code_g = 8 And Val(TextBoxX1.Text) < 4 Then
                If TextBoxX14.Text.Length < 6 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If
            End If
            If code_g = 8 And Val(TextBoxX1.Text) > 3 Then
                If TextBoxX14.Text.Length < 1 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If
            End If
        End If

        ' Everything below runs only when the user answers Yes. Choosing No leaves the database
        ' untouched.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            ' cmd is given a connection now but is only executed in the update branch.
            cmd = New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            ' An empty dtab means no matching row exists for the current key, so a new one is
            ' inserted.
            If dtab.Rows.Count < 1 Then

                ' Sets the class-level code_k before the insert, because the code_h parameter
                ' below is computed from it.
                code_k = Val(TextBoxX1.Text)
                cmd0 = New SqlCommand
                cmd0.Connection = ClsFunction.setcon()
                ' Sagf, NoeEtebar and NoeMasraf are not in this insert. They are filled by the
                ' updates that follow it.
                cmd0.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                cmd0.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                cmd0.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                cmd0.Parameters.AddWithValue("@code_g", code_g)
                cmd0.Parameters.AddWithValue("@code_k", Trim(TextBoxX1.Text))
                ' Replaces Arabic yeh with Persian yeh so names stored with either keyboard layout
                ' match. The same normalisation is used in every write of name_k.
                cmd0.Parameters.AddWithValue("@name_k", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                cmd0.Parameters.AddWithValue("@mahiat_h", Trim(ComboBoxEx3.Text))
                cmd0.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, 0, 0, 0)))
                cmd0.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                cmd0.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd0.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd0.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd0.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd0.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd0.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                cmd0.ExecuteNonQuery()
                ' When ticked, the new account is also created for other dehyari rows, each within
                ' its own fiscal-year row.
                If CheckBox1.Checked = True Then
                    da_Dehyari = New DataTable
                    da_Dehyari_Sal = New DataTable
                    ' Picks every dehyari row with sabt='1' except the one whose five codes equal
                    ' the current set_data codes, so the current row is not inserted twice.
                    da_Dehyari = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1'  and not EXISTS (select code_dy from dehyari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", ClsFunction.DataType.DataTable)

                    If da_Dehyari.Rows.Count > 0 Then
                        i_D = 0
                        For i_D = 0 To da_Dehyari.Rows.Count - 1
                            ' Finds that row's sal_mali code whose shoro begins with the same
                            ' four-character year as set_data.salmali. Rows with no such year are
                            ' skipped.
                            da_Dehyari_Sal = objDbfunctions.FunQry("select code from sal_mali where substring(shoro,1,4)='" & set_data.salmali & "' and  code_a='" & da_Dehyari.Rows(i_D)(0).ToString.Trim & "'  and code_sh='" & da_Dehyari.Rows(i_D)(1).ToString.Trim & "' and code_b='" & da_Dehyari.Rows(i_D)(2).ToString.Trim & "' and code_da='" & da_Dehyari.Rows(i_D)(3).ToString.Trim & "' and code_dy='" & da_Dehyari.Rows(i_D)(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)
                            If da_Dehyari_Sal.Rows.Count > 0 Then
                                ' This local code_k shadows the field inside the loop. It is the
                                ' highest code_k in that row's year for this code_g plus one. For
                                ' example, a maximum of 5 gives 6, and a result whose text is
                                ' empty gives Val 0 and so 1. So a copy's code can differ from the
                                ' code typed for the current row.
                                Dim code_k As Integer = Val(objDbfunctions.FunQry(" select max(code_k) as max from kol_hasab where salmali=" & Val(da_Dehyari_Sal.Rows(0)(0).ToString.Trim) & " and  code_a='" & da_Dehyari.Rows(i_D)(0).ToString.Trim & "'  and code_sh='" & da_Dehyari.Rows(i_D)(1).ToString.Trim & "' and code_b='" & da_Dehyari.Rows(i_D)(2).ToString.Trim & "' and code_da='" & da_Dehyari.Rows(i_D)(3).ToString.Trim & "' and code_dy='" & da_Dehyari.Rows(i_D)(4).ToString.Trim & "' and  code_g=" & code_g & " ", ClsFunction.DataType.Int16).ToString) + 1
                                Dim cmd1 As New SqlCommand
                                cmd1.Connection = ClsFunction.setcon()
                                cmd1.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt,Sagf)values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt,@Sagf)"
                                cmd1.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                ' The copy's salmali is that row's own sal_mali code, not
                                ' set_data.id_salmali.
                                cmd1.Parameters.AddWithValue("@salmali", Val(da_Dehyari_Sal.Rows(0)(0).ToString.Trim))
                                cmd1.Parameters.AddWithValue("@code_g", code_g)
                                cmd1.Parameters.AddWithValue("@code_k", code_k)
                                cmd1.Parameters.AddWithValue("@name_k", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                cmd1.Parameters.AddWithValue("@mahiat_h", Trim(ComboBoxEx3.Text))
                                ' code_h is built from the local code_k, so each copy's code_h
                                ' follows its own number.
                                cmd1.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, 0, 0, 0)))
                                cmd1.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                ' The five codes are stored as read, untrimmed, although the
                                ' lookups above compared trimmed values.
                                cmd1.Parameters.AddWithValue("@code_a", da_Dehyari.Rows(i_D)(0).ToString)
                                cmd1.Parameters.AddWithValue("@code_sh", da_Dehyari.Rows(i_D)(1).ToString)
                                cmd1.Parameters.AddWithValue("@code_b", da_Dehyari.Rows(i_D)(2).ToString)
                                cmd1.Parameters.AddWithValue("@code_da", da_Dehyari.Rows(i_D)(3).ToString)
                                cmd1.Parameters.AddWithValue("@code_dy", da_Dehyari.Rows(i_D)(4).ToString)
                                cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                ' Strips Latin and Arabic thousands separators before Val. For
                                ' example, "1,250,000" becomes 1250000. Unlike the first insert,
                                ' the copies carry Sagf directly.
                                cmd1.Parameters.AddWithValue("@Sagf", Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")))
                                cmd1.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
                ' Unticked: Sagf is written only to rows with the current five-code key, in
                ' kol_hasab, moein_hasab, tafsili_hasab and tafsili_hasab2. The code_k filter uses
                ' the raw textbox text, not the trimmed value that was inserted.
                If CheckBox1.Checked = False Then
                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                Else
                        ' Ticked: the same four tables are updated by code_k, code_g and
                        ' set_data.id_salmali alone, with no five-code filter. The copies, stored
                        ' under other salmali values and possibly other code_k values, are not
                        ' matched unless those happen to coincide.
                        objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    End If
                ' Stores the combo positions, not their text. A combo with nothing selected gives
                ' -1. This update is limited to the current five-code key.
                objDbfunctions.FunQry(" update kol_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                ' db_kol_show and reset_kol run only after every write above has finished.
                db_kol_show()
                reset_kol()
            Else
                ' Existing row: the ticked and unticked cases differ only in which rows the WHERE
                ' clause reaches.
                If CheckBox1.Checked = True Then

                    ' Ticked: updates this code_k and code_g in any row whose salmali is a
                    ' sal_mali code with the same year as set_data.salmali. The correlated
                    ' subquery ties each sal_mali row to the kol_hasab row's own five codes.
                    cmd.CommandText = " update kol_hasab set code_boje=@code_boje,name_k=@name_k ,mahiat_h=@mahiat_h ,sharh=@sharh,DateSabt=@DateSabt where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali in (select code from sal_mali where substring(shoro,1,4)='" & set_data.salmali & "' and kol_hasab.code_a=code_a and kol_hasab.code_sh=code_sh and kol_hasab.code_b=code_b and kol_hasab.code_da=code_da and kol_hasab.code_dy=code_dy ) "
                Else
                    ' Unticked: only the row with the current year id and five-code key is
                    ' updated.
                    cmd.CommandText = " update kol_hasab set code_boje=@code_boje,name_k=@name_k ,mahiat_h=@mahiat_h ,sharh=@sharh,DateSabt=@DateSabt where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                End If

                cmd.CommandType = CommandType.Text
                ' The edited fields are passed as parameters, while the key values are spliced
                ' into the command text. Sagf, NoeEtebar and NoeMasraf are handled by the separate
                ' updates below.
                cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    cmd.Parameters.AddWithValue("@name_k", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                cmd.Parameters.AddWithValue("@mahiat_h", Trim(ComboBoxEx3.Text))
                cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                cmd.ExecuteNonQuery()
                ' Same Sagf handling as after an insert: the current five-code key when unticked,
                ' or code_k, code_g and year id only when ticked.
                If CheckBox1.Checked = False Then
                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "'  ", ClsFunction.DataType.DataTable)
                End If
                ' As on insert, NoeEtebar and NoeMasraf change only on the current key's row, even
                ' when CheckBox1 is ticked.
                objDbfunctions.FunQry(" update kol_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'  where code_k='" & TextBoxX1.Text.Replace("'", "''") & "' and code_g='" & code_g & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                ' db_kol_show and reset_kol run last here too, after the four Sagf updates and the
                ' NoeEtebar/NoeMasraf update.
                db_kol_show()
                reset_kol()
            End If
        End If
    End Sub

End Class
