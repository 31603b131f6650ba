' Validates the form's input and saves one account row in kol_hasab, either inserting a new code
' or updating the row already stored for the same code_g, code_k, fiscal-year id and unit codes.
' sabt_k runs guard checks first. Each failed check shows an error through Pmsgbox and exits. A
' Yes/No confirmation then comes before any write. When CheckBox1 is ticked, a new account is also
' copied into each other registered dehyari unit, and the main and Sagf updates reach past the
' current unit; otherwise those writes stay with the current unit. Both save paths end by calling
' db_kol_show and then reset_kol.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

#Region " Declarations "


    ''' <summary>
    ''' Reads code_g, id_salmali and the unqualified code_a to code_dy values from outside this
    ''' method, and overwrites code_k on the insert path.
    ''' </summary>
    Private Sub sabt_k()
        'sabt_eslah_mizan_k
        Dim comm As SqlCommand
        ' comm2 is recreated for every insert, so each command starts with an empty Parameters
        ' collection; comm serves only the update path.
        Dim comm2 As SqlCommand
        ' j receives the next free code_k computed separately for each unit the new account is
        ' copied into.
        Dim j As Integer
        ' The account code with single quotes doubled, used wherever the code is concatenated into
        ' SQL text rather than passed as a parameter.
        Dim code_k_sql As String

        ' A blank or whitespace-only code stops here and returns focus to the code box.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید" _
                      , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                      , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub

        ElseIf code_g < 1 Or Trim(TextBoxX3.Text) = "" Then
            ' Either a code_g below 1 or an empty TextBoxX3 rejects the save, without moving
            ' focus.
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید" _
                      , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                      , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        ' Doubling quotes lets a code such as 12'3 sit inside a quoted SQL literal. The lookup
        ' that follows fills dtab before the group check runs; dtab's row count later decides
        ' insert versus update, and no row means the code is new for this group, fiscal-year id
        ' and unit.
        code_k_sql = TextBoxX1.Text.Replace("'", "''")
        'kol_dar_sal_mali
        dtab = objDbfunctions.FunQry("SELECT code_k from kol_hasab " & _
              " where code_g ='" & code_g & "' and code_k ='" & Trim(code_k_sql) & "' and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "' " & _
              " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' tafzili_masraf_daramad
        If code_g = 11 Or code_g = 12 Or code_g = 10 Then
            ' Groups 10, 11 and 12 are refused even though the lookup has already run; nothing is
            ' written.
            Pmsgbox.ShowMessage(1, "برای گروه فوق حساب کل قابل تعریف نمی باشد" _
                     , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                     , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBoxX2.Text) = "" Then
            ' The name is required, and the check trims spaces, so a name of only spaces is
            ' rejected.
            Pmsgbox.ShowMessage(1, "لطفا نام حساب را وارد نمایید" _
                      , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                      , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' Outside this condition the budget code in TextBoxX14 is not checked at all and may be
        ' saved empty.
        If set_data.salsalmali >= 1399 And set_narmafzar.NoeMali = 1 Then
            ' Length counts the untrimmed text, so leading or trailing spaces help pass the
            ' six-character minimum even though the saved value is trimmed.
            If code_g = 7 And TextBoxX14.Text.Length < 6 Then

                Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید" _
                          , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                          , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            ' Group 8 splits on the numeric value of the account code: Val("2") is 2 and needs six
            ' or more characters, while Val("5") is 5 and needs only one. Text with no leading
            ' digits gives Val 0 and falls into this stricter case.
            If code_g = 8 And Val(TextBoxX1.Text) < 4 Then

                If TextBoxX14.Text.Length < 6 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید" _
                              , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                              , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If

            End If
            If code_g = 8 And Val(TextBoxX1.Text) > 3 Then

                If TextBoxX14.Text.Length < 1 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید" _
                              , "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error _
                              , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If

            End If

        End If
        ' Only a Yes answer continues; any other result leaves the method without writing
        ' anything.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام" _
                  , MessageBoxButtons.YesNo, MessageBoxIcon.Question _
                  , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            ' comm gets its connection here but is given command text only on the update path.
            comm = New SqlCommand
            comm.Connection = ClsFunction.setcon

            ' An empty dtab from the earlier lookup means the code does not exist yet for this
            ' unit and fiscal-year id, so it is inserted.
            If dtab.Rows.Count < 1 Then


                ' code_k takes the numeric value, which feeds code_hasab, while the @code_k
                ' parameter below stores the trimmed text.
                code_k = Val(TextBoxX1.Text)
                comm2 = New SqlCommand
                comm2.Connection = ClsFunction.setcon
                ' The unit codes and date come from set_data here, whereas the existence lookup
                ' and later updates use the unqualified code_a to code_dy values.
                comm2.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)" & _
                    "values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"

                comm2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                comm2.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                comm2.Parameters.AddWithValue("@code_g", code_g)
                comm2.Parameters.AddWithValue("@code_k", Trim(TextBoxX1.Text))
                ' Arabic yeh is replaced with Persian yeh, so names typed with either character
                ' are stored with the same one.
                comm2.Parameters.AddWithValue("@name_k", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                comm2.Parameters.AddWithValue("@mahiat_h", Trim(ComboBoxEx3.Text))
                comm2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, code_k, 0, 0, 0)))
                comm2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                comm2.Parameters.AddWithValue("@code_a", set_data.code_a)
                comm2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                comm2.Parameters.AddWithValue("@code_b", set_data.code_b)
                comm2.Parameters.AddWithValue("@code_da", set_data.code_da)
                comm2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                comm2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                comm2.ExecuteNonQuery()


                ' A ticked CheckBox1 copies the new account into other units, each under its own
                ' fiscal-year id and its own next free code.
                If CheckBox1.Checked = True Then

                    Dim dtab_masre As New DataTable
                    Dim dtab_masre_mali As New DataTable

                    ' Selects every dehyari row with sabt='1' except the current unit. The NOT
                    ' EXISTS subquery matches all five codes of the outer row against set_data's
                    ' codes, so only rows equal to the current unit are dropped, and duplicate
                    ' dehyari rows for one unit each produce a copy attempt.
                    dtab_masre = objDbfunctions.FunQry("select code_a,code_sh,code_b,code_da,code_dy from dehyari as a where sabt='1' " & _
                                                   " and not EXISTS (select code_dy from dehyari where code_a='" & set_data.code_a & "' " & _
                                                   " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                                                   " and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy   )", ClsFunction.DataType.DataTable)


                    If dtab_masre.Rows.Count > 0 Then
                        Dim m As Integer = 0
                        For m = 0 To dtab_masre.Rows.Count - 1
                            ' For each unit, this looks up the sal_mali row whose shoro starts
                            ' with set_data.salsalmali and whose unit codes match that unit.
                            dtab_masre_mali = objDbfunctions.FunQry("select code from sal_mali where substring(shoro,1,4)='" & set_data.salsalmali & "' and  code_a='" & dtab_masre.Rows(m).Item(0).ToString.Trim & "' " & _
                                                 " and code_sh='" & dtab_masre.Rows(m).Item(1).ToString.Trim & "' and code_b='" & dtab_masre.Rows(m).Item(2).ToString.Trim & "' and code_da='" & dtab_masre.Rows(m).Item(3).ToString.Trim & "' and code_dy='" & dtab_masre.Rows(m).Item(4).ToString.Trim & "' ", ClsFunction.DataType.DataTable)

                            ' Units with no matching sal_mali row are skipped without any message.
                            If dtab_masre_mali.Rows.Count > 0 Then
                                ' Only the first sal_mali row is used. The code is the highest
                                ' code_k of that unit, year and group plus one: a maximum of 7
                                ' gives j = 8. The copy can therefore carry a different code than
                                ' the one typed.
                                j = Val(objDbfunctions.FunQry(" select max(code_k) as max from kol_hasab where salmali=" & Val(dtab_masre_mali.Rows(0).Item(0).ToString.Trim) & " and  code_a='" & dtab_masre.Rows(m).Item(0).ToString.Trim & "'  and code_sh='" & dtab_masre.Rows(m).Item(1).ToString.Trim & "' and code_b='" & dtab_masre.Rows(m).Item(2).ToString.Trim & "' and code_da='" & dtab_masre.Rows(m).Item(3).ToString.Trim & "' and code_dy='" & dtab_masre.Rows(m).Item(4).ToString.Trim & "' and  code_g=" & code_g & " ", ClsFunction.DataType.Int16).ToString) + 1

                                comm2 = New SqlCommand
                                comm2.Connection = ClsFunction.setcon
                                comm2.CommandText = "insert into kol_hasab(code_boje,salmali,code_g,code_k,name_k,mahiat_h,code_h,sharh,code_a,code_sh,code_b,code_da,code_dy,DateSabt)" & _
                                    "values(@code_boje,@salmali,@code_g,@code_k,@name_k,@mahiat_h,@code_h,@sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"

                                comm2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                                ' Fiscal-year id and unit codes come from the target unit, while
                                ' the budget code, name, nature and description are shared with
                                ' the original row.
                                comm2.Parameters.AddWithValue("@salmali", Val(dtab_masre_mali.Rows(0).Item(0).ToString.Trim))
                                comm2.Parameters.AddWithValue("@code_g", code_g)
                                comm2.Parameters.AddWithValue("@code_k", j)
                                comm2.Parameters.AddWithValue("@name_k", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                                comm2.Parameters.AddWithValue("@mahiat_h", Trim(ComboBoxEx3.Text))
                                ' code_h is built from j, so it matches the copy's own code rather
                                ' than the typed one.
                                comm2.Parameters.AddWithValue("@code_h", Trim(code_hasab(code_g, j, 0, 0, 0)))
                                comm2.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                                comm2.Parameters.AddWithValue("@code_a", dtab_masre.Rows(m).Item(0).ToString.Trim)
                                comm2.Parameters.AddWithValue("@code_sh", dtab_masre.Rows(m).Item(1).ToString.Trim)
                                comm2.Parameters.AddWithValue("@code_b", dtab_masre.Rows(m).Item(2).ToString.Trim)
                                comm2.Parameters.AddWithValue("@code_da", dtab_masre.Rows(m).Item(3).ToString.Trim)
                                comm2.Parameters.AddWithValue("@code_dy", dtab_masre.Rows(m).Item(4).ToString.Trim)
                                comm2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                                comm2.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If

                ' Sagf strips both ASCII and Arabic commas before Val, so "1,250,000" becomes
                ' 1250000 and a blank box gives 0. The value is written to kol_hasab, moein_hasab,
                ' tafsili_hasab and tafsili_hasab2, here limited to the current unit.
                If CheckBox1.Checked = False Then

                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                Else
                    ' With the box ticked, the unit filter is dropped, so every row with this
                    ' code_k, code_g and salmali is updated in any unit. The copies inserted above
                    ' match only if their j and fiscal-year id happen to equal these values.
                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                End If

                ' NoeEtebar and NoeMasraf store the combos' SelectedIndex, which is -1 when
                ' nothing is selected. This applies only to the current unit's row, even when the
                ' box is ticked.
                objDbfunctions.FunQry(" update kol_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                  " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                ' The refresh and form reset run only after all writes on this path have finished.
                db_kol_show()
                reset_kol()

            Else
                ' An existing code is edited in place: code_k and code_g stay as they are, and
                ' only the budget code, name, nature, description and date change.
                If CheckBox1.Checked = True Then
                    ' The subquery is correlated with each kol_hasab row's own unit codes, so it
                    ' picks that unit's fiscal-year id for the same salsalmali. Every unit's row
                    ' with this typed code and group in that year is updated, unlike the insert
                    ' path, which numbered copies with j.
                    comm.CommandText = " update kol_hasab set code_boje=@code_boje,name_k=@name_k" & _
                                " ,mahiat_h=@mahiat_h ,sharh=@sharh,DateSabt=@DateSabt where code_k='" & code_k_sql & "'and code_g='" & code_g & "'and salmali in (select code from sal_mali where substring(shoro,1,4)='" & set_data.salsalmali & "' and kol_hasab.code_a=code_a and kol_hasab.code_sh=code_sh and kol_hasab.code_b=code_b and kol_hasab.code_da=code_da and kol_hasab.code_dy=code_dy ) "

                Else
                    ' Unticked, the update is limited to the current unit and id_salmali, matching
                    ' the existence lookup's filter.
                    comm.CommandText = " update kol_hasab set code_boje=@code_boje,name_k=@name_k" & _
                                 " ,mahiat_h=@mahiat_h ,sharh=@sharh,DateSabt=@DateSabt where code_k='" & code_k_sql & "'and code_g='" & code_g & "'and salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "' " & _
                   " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                End If

                comm.CommandType = CommandType.Text

                ' Parameters are bound after CommandText is chosen; both update texts use the same
                ' five parameter names.
                comm.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                comm.Parameters.AddWithValue("@name_k", Trim(TextBoxX2.Text).Replace("ي", "ی"))
                comm.Parameters.AddWithValue("@mahiat_h", Trim(ComboBoxEx3.Text))
                comm.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
                comm.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                comm.ExecuteNonQuery()

                ' Sagf is propagated to the same four tables with the same unit-filter rule as on
                ' the insert path.
                If CheckBox1.Checked = False Then

                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                             " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                Else
                    objDbfunctions.FunQry(" update kol_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update tafsili_hasab2 set Sagf='" & Val(TextboxX_fensaro1.Text.Replace(",", "").Replace("،", "")) & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "'  ", ClsFunction.DataType.DataTable)
                End If

                ' As on the insert path, NoeEtebar and NoeMasraf change only for the current unit,
                ' whatever CheckBox1 says.
                objDbfunctions.FunQry(" update kol_hasab set NoeEtebar='" & ComboBoxEx4.SelectedIndex & "' ,NoeMasraf='" & ComboBoxEx5.SelectedIndex & "'  where code_k='" & code_k_sql & "'and code_g='" & code_g & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "' " & _
                 " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                db_kol_show()
                reset_kol()
            End If

        End If
    End Sub

#End Region


End Class
