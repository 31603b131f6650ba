Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits Form

    ''' <summary>Saves a sub-group of a dependent group at the level of the open tab (2 to 5), in every fiscal year; as Miritor's Form_tarif_hasab_Vabaste.</summary>
    Private Sub sabt2()

        If Trim(TextBoxX8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سرفصل حساب را انتخاب نمایید", "خطا")
            TextBoxX8.Focus()
            Exit Sub
        End If
        Dim g1 As String = ""
        Dim go As String = "1"
        Dim s1 As String = " code_m,name_m,gofl,sharh "

        ''''''''' کل 
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            If Trim(TextboxX_fensaro1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سرفصل حساب را انتخاب نمایید", "خطا")
                TextboxX_fensaro1.Focus()
                Exit Sub
            End If
            go = "2"
            s1 = " code_m1,name_m,gofl,sharh "


            g1 = " and code_m='" & code_m & "' "

        End If
        ''''''''''''''''''''moen
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            If Trim(TextboxX_fensaro3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سرفصل حساب را انتخاب نمایید", "خطا")
                TextboxX_fensaro3.Focus()
                Exit Sub
            End If
            go = "3"
            s1 = " code_m2,name_m,gofl,sharh "

            g1 = " and code_m='" & code_m & "'  and code_m1='" & code_m1 & "' "

        End If
        '''''''''''''''''''''''''''''''
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            If Trim(TextboxX_fensaro5.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا سرفصل حساب را انتخاب نمایید", "خطا")
                TextboxX_fensaro5.Focus()
                Exit Sub
            End If
            go = "4"
            s1 = " code_m3,name_m,gofl,sharh "


            g1 = " and code_m='" & code_m & "'  and code_m1='" & code_m1 & "'  and code_m2='" & code_m2 & "'  "

        End If


        '''''''''''''''''''''''''''
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد زیر گروه را وارد نمایید", "خطا")
            TextBox1.Focus()
        ElseIf Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام زیر گروه را وارد نمایید", "خطا")
            TextBox2.Focus()
        Else
            ''''''''' در زیر گروه که بعضی حساب رسمی و غیر رسمی با هم می آیند و می خواهد باز هم حساب ها با هم یکی باشید. یا اینکه زیر گروه غیر رسمی باشد
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            If CheckBoxX1.Checked = True Then

                Dim dt1 As DataTable = objDbfunctions.FunQry("SELECT code_zirgroh from ertabat_zirgroh_vabaste  where code_groh ='" & Trim(TextBoxX8.Text).Replace("'", "''") & "' and code_zirgroh ='" & Trim(TextBox1.Text).Replace("'", "''") & "' and  ertabat =1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then

                End If

            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                code_m = Val(TextBox1.Text)
                dtab = objDbfunctions.FunQry("SELECT code_m, code_groh from zirgroh_vabaste  where code_groh='" & Trim(TextBoxX8.Text).Replace("'", "''") & "' and  code_m <> '" & Trim(TextBox1.Text).Replace("'", "''") & "' and " & ClsFunction.toPersianSQL(" name_m=N'" & Trim(TextBox2.Text).Replace("'", "''") & "' ") & " and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "نام حساب فوق ثبت شده است ", "خطا")
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            Try
                If TabControl1.SelectedTab.Name = "TabItem3" Then
                    code_m1 = Val(TextBox1.Text)
                    dtab = objDbfunctions.FunQry("SELECT code_m, code_groh,code_m1  from zirgroh_vabaste  where  code_groh='" & Trim(TextBoxX8.Text).Replace("'", "''") & "'  and  code_m='" & code_m & "' and  code_m1 <> '" & Trim(TextBox1.Text).Replace("'", "''") & "'  and " & ClsFunction.toPersianSQL(" name_m=N'" & Trim(TextBox2.Text).Replace("'", "''") & "' ") & " and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "نام حساب فوق ثبت شده است ", "خطا")
                        TextBox2.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception

            End Try

            Try
                If TabControl1.SelectedTab.Name = "TabItem4" Then
                    code_m2 = Val(TextBox1.Text)
                    dtab = objDbfunctions.FunQry("SELECT code_m, code_groh,code_m1,code_m2  from zirgroh_vabaste  where  code_groh='" & Trim(TextBoxX8.Text).Replace("'", "''") & "'  and  code_m='" & code_m & "' and  code_m1='" & code_m1 & "'  and  code_m2 <> '" & Trim(TextBox1.Text).Replace("'", "''") & "'  and " & ClsFunction.toPersianSQL(" name_m=N'" & Trim(TextBox2.Text).Replace("'", "''") & "' ") & " and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "نام حساب فوق ثبت شده است ", "خطا")
                        TextBox2.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception

            End Try

            Try
                If TabControl1.SelectedTab.Name = "TabItem5" Then
                    code_m3 = Val(TextBox1.Text)
                    dtab = objDbfunctions.FunQry("SELECT code_m, code_groh,code_m1,code_m2  from zirgroh_vabaste  where  code_groh='" & Trim(TextBoxX8.Text).Replace("'", "''") & "'  and  code_m='" & code_m & "' and  code_m1='" & code_m1 & "' and  code_m2='" & code_m2 & "'   and  code_m3 <> '" & Trim(TextBox1.Text).Replace("'", "''") & "'  and " & ClsFunction.toPersianSQL(" name_m=N'" & Trim(TextBox2.Text).Replace("'", "''") & "' ") & " and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "نام حساب فوق ثبت شده است ", "خطا")
                        TextBox2.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception

            End Try


            ' کد بودجه
            If TabControl1.SelectedTab.Name = "TabItem5" And Val(TextBoxX8.Text) = 8 Then
                If TextBoxX14.Text.Length < 8 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد بودجه را صحیح وارد نمایید", "خطا")
                    TextBoxX14.Focus()
                    Exit Sub
                End If
                dtab = objDbfunctions.FunQry("SELECT code_m, code_groh from zirgroh_vabaste  where code_groh='" & Trim(TextBoxX8.Text).Replace("'", "''") & "'  and code_m='" & code_m & "'  and code_m1='" & code_m1 & "' and   code_m2='" & code_m2 & "'  and   code_m3 <> '" & Trim(TextBox1.Text).Replace("'", "''") & "' and code_boje='" & Trim(TextBoxX14.Text).Replace("'", "''") & "' and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کد بودجه فوق ثبت شده است ", "خطا")
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If

            '''''''''''''''''''''''''''''''''''''''''
            If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                sabt_mode = 255
                For taf_dt1 As Integer = 0 To dt1.Rows.Count - 1
                    If Val(TextBoxX8.Text) = 8 And Not set_data.id_salmali = Val(dt1.Rows(taf_dt1).Item(0).ToString) Then
                        Continue For
                    End If
                    dtab = objDbfunctions.FunQry("SELECT code_m,gofl from zirgroh_vabaste  where code_groh ='" & Trim(TextBoxX8.Text).Replace("'", "''") & "' and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & code_m2 & "'  and code_m3 ='" & code_m3 & "' and salmali=" & Val(dt1.Rows(taf_dt1).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    If dtab.Rows.Count < 1 Then

                        Dim cm As New SqlCommand
                        cm.Connection = ClsFunction.setcon()
                        cm.CommandText = "insert into zirgroh_vabaste(code_boje,salmali,code_m,code_m1,code_m2,code_m3,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt)values(@code_boje,@salmali,@code_m,@code_m1,@code_m2,@code_m3,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_groh,@DateSabt)"
                        cm.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        cm.Parameters.AddWithValue("@salmali", Val(dt1.Rows(taf_dt1).Item(0).ToString))
                        cm.Parameters.AddWithValue("@code_m", code_m)
                        cm.Parameters.AddWithValue("@code_m1", code_m1)
                        cm.Parameters.AddWithValue("@code_m2", code_m2)
                        cm.Parameters.AddWithValue("@code_m3", code_m3)
                        cm.Parameters.AddWithValue("@name_m", Trim(TextBox2.Text))
                        cm.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                        cm.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                        cm.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cm.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cm.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cm.Parameters.AddWithValue("@code_groh", Trim(TextBoxX8.Text))
                        cm.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        cm.ExecuteNonQuery()

                        Dim dt2 As New DataTable
                        Dim jadval_ertabat As String = "ertabat_groh_vabaste"
                        Dim w1 As String = ""
                        Dim v1 As String = Trim(TextBoxX8.Text & TextBox1.Text)
                        If TabControl1.SelectedTab.Name = "TabItem3" Then
                            jadval_ertabat = "ertabat_zirgroh_vabaste"
                            w1 = "  and code_zirgroh ='" & code_m & "'  "
                            v1 = Trim(TextBoxX8.Text & code_m.ToString & TextBox1.Text)
                        End If
                        If TabControl1.SelectedTab.Name = "TabItem4" Then
                            jadval_ertabat = "ertabat_zirgroh_vabaste"
                            w1 = "  and code_zirgroh ='" & code_m & "'  and code_m1 ='" & code_m1 & "'  "
                            v1 = Trim(TextBoxX8.Text & code_m.ToString & code_m1.ToString & TextBox1.Text)
                        End If
                        If TabControl1.SelectedTab.Name = "TabItem5" Then
                            jadval_ertabat = "ertabat_zirgroh_vabaste"
                            w1 = "  and code_zirgroh ='" & code_m & "'  and code_m1 ='" & code_m1 & "'   and code_m2 ='" & code_m2 & "'  "
                            v1 = Trim(TextBoxX8.Text & code_m.ToString & code_m1.ToString & code_m2.ToString & TextBox1.Text)
                        End If

                        Dim dt1ertabat As DataTable = objDbfunctions.FunQry(" SELECT  code_g,code_k,code_m,code_t,code_t2,code_h,code_a,code_sh,code_b,code_da,code_dy from " & jadval_ertabat & "  where ertabat='1' and code_groh ='" & Trim(TextBoxX8.Text).Replace("'", "''") & "'  and salmali=" & Val(dt1.Rows(taf_dt1).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & w1, ClsFunction.DataType.DataTable)
                        If dt1ertabat.Rows.Count > 0 Then
                            For taf_dt2ertabat As Integer = 0 To dt1ertabat.Rows.Count - 1

                                Dim cmd1 As New SqlCommand
                                cmd1.Connection = ClsFunction.setcon()
                                cmd1.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v,code_m1,code_m2,code_m3)values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v,@code_m1,@code_m2,@code_m3)"
                                cmd1.Parameters.AddWithValue("@salmali", Val(dt1.Rows(taf_dt1).Item(0).ToString))
                                cmd1.Parameters.AddWithValue("@code_groh", Val(TextBoxX8.Text))
                                cmd1.Parameters.AddWithValue("@code_zirgroh", Trim(TextBox1.Text))
                                cmd1.Parameters.AddWithValue("@code_g", Val(dt1ertabat.Rows(taf_dt2ertabat).Item(0).ToString))
                                cmd1.Parameters.AddWithValue("@code_k", Val(dt1ertabat.Rows(taf_dt2ertabat).Item(1).ToString))
                                cmd1.Parameters.AddWithValue("@code_m", Val(dt1ertabat.Rows(taf_dt2ertabat).Item(2).ToString))
                                cmd1.Parameters.AddWithValue("@code_t", Val(dt1ertabat.Rows(taf_dt2ertabat).Item(3).ToString))
                                cmd1.Parameters.AddWithValue("@code_t2", Val(dt1ertabat.Rows(taf_dt2ertabat).Item(4).ToString))
                                cmd1.Parameters.AddWithValue("@ertabat", 1)
                                cmd1.Parameters.AddWithValue("@code_h", Trim(dt1ertabat.Rows(taf_dt2ertabat).Item(5).ToString))
                                cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                                cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                                cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                                cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                cmd1.Parameters.AddWithValue("@code_v", v1)
                                cmd1.Parameters.AddWithValue("@code_m1", code_m1)
                                cmd1.Parameters.AddWithValue("@code_m2", code_m2)
                                cmd1.Parameters.AddWithValue("@code_m3", code_m3)
                                Try
                                    cmd1.ExecuteNonQuery()
                                Catch ex As Exception

                                End Try
                            Next

                        End If
                    Else
                        Dim w1 As String = ""
                        Dim w2 As String = ""
                        If TabControl1.SelectedTab.Name = "TabItem2" Then w2 = "  and  code_m1=0 "
                        If TabControl1.SelectedTab.Name = "TabItem3" Then
                            w1 = "  and code_m1 ='" & code_m1 & "'  "
                            w2 = "  and code_m1 ='" & code_m1 & "'  and code_m2=0 "
                        End If
                        If TabControl1.SelectedTab.Name = "TabItem4" Then
                            w1 = "  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & code_m2 & "'  "
                            w2 = "  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & code_m2 & "'  and code_m3=0  "
                        End If
                        If TabControl1.SelectedTab.Name = "TabItem5" Then
                            w1 = "  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & code_m2 & "'   and code_m3 ='" & code_m3 & "'  "
                            w2 = "  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & code_m2 & "'   and code_m3 ='" & code_m3 & "'  "
                        End If

                        cmd.CommandText = " update zirgroh_vabaste set code_boje=@code_boje,name_m=@name_m ,sharh=@sharh,gofl=@gofl,DateSabt=@DateSabt where code_groh ='" & Trim(TextBoxX8.Text).Replace("'", "''") & "' and code_m='" & code_m & "' and salmali=" & Val(dt1.Rows(taf_dt1).Item(0).ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & w2
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        cmd.Parameters.AddWithValue("@name_m", Trim(TextBox2.Text))
                        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                        cmd.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                        cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                        cmd.ExecuteNonQuery()

                        If CheckBoxX1.Checked <> dtab.Rows(0).Item(1) Then
                            objDbfunctions.FunQry(" update   zirgroh_vabaste set gofl ='" & CheckBoxX1.Checked & "'  where   code_groh ='" & Trim(TextBoxX8.Text).Replace("'", "''") & "'  and code_m='" & code_m & "' and   code_a='" & set_data.code_a & "' and salmali=" & Val(dt1.Rows(taf_dt1).Item(0).ToString) & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & w1, ClsFunction.DataType.DataTable)
                        End If

                    End If
                    Dim dtrsmall_sal As New DataTable
                    Dim shart_sath As String = ""


                    If TabControl1.SelectedTab.Name <> "TabItem2" Then shart_sath = "  and code_m1 ='" & code_m1 & "'  and code_m2 ='" & code_m2 & "'  and code_m3 ='" & code_m3 & "'  "

                    dtrsmall_sal = objDbfunctions.FunQry("SELECT * FROM zirgroh_vabaste_Address  where code_groh=" & Val(TextBoxX8.Text) & "  and code_m=" & code_m & "  and salmali=" & Val(dt1.Rows(taf_dt1).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & shart_sath, ClsFunction.DataType.DataTable)
                    If dtrsmall_sal.Rows.Count < 1 Then

                        cmd.CommandText = " insert into zirgroh_vabaste_Address(code_m1,code_m2,code_m3, salmali, code_groh, code_m, ostan, shahr, code_posti, tel, email, fax, shomaretamas, address, code_a, code_sh, code_b, code_da, code_dy)values( @code_m1,@code_m2,@code_m3,@salmali, @code_groh, @code_m, @ostan, @shahr, @code_posti, @tel, @email, @fax, @shomaretamas, @address, @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        cmd.Parameters.AddWithValue("@code_m1", code_m1)
                        cmd.Parameters.AddWithValue("@code_m2", code_m2)
                        cmd.Parameters.AddWithValue("@code_m3", code_m3)
                        cmd.Parameters.AddWithValue("@salmali", Val(dt1.Rows(taf_dt1).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@code_groh", Val(TextBoxX8.Text))
                        cmd.Parameters.AddWithValue("@code_m", code_m)
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Else

                        cmd.CommandText = " update  zirgroh_vabaste_Address set  ostan=@ostan, shahr=@shahr, code_posti=@code_posti, tel=@tel, email=@email, fax=@fax, shomaretamas=@shomaretamas, address=@address where code_groh=" & Val(TextBoxX8.Text) & "  and code_m=" & code_m & "  and salmali=" & Val(dt1.Rows(taf_dt1).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & shart_sath

                    End If


                    cmd.Parameters.AddWithValue("@ostan", Trim(Form_Address.t1.Text))
                    cmd.Parameters.AddWithValue("@shahr", Trim(Form_Address.t2.Text))
                    cmd.Parameters.AddWithValue("@code_posti", Trim(Form_Address.t3.Text))
                    cmd.Parameters.AddWithValue("@tel", Trim(Form_Address.t4.Text))
                    cmd.Parameters.AddWithValue("@email", Trim(Form_Address.t5.Text))
                    cmd.Parameters.AddWithValue("@fax", Trim(Form_Address.t6.Text))
                    cmd.Parameters.AddWithValue("@shomaretamas", Trim(Form_Address.t7.Text))
                    cmd.Parameters.AddWithValue("@address", Trim(Form_Address.t8.Text))

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "خطا در ثبت آدرس" & vbCrLf & ex.Message, "خطا")
                    End Try


                Next
                reset()
            End If

        End If

    End Sub

End Class
