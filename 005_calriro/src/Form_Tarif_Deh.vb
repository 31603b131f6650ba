' Saves one village record and keeps the village list on the form current. sabt checks the entry,
' asks the user to confirm, and then takes one of two paths. If no village exists for the five
' trimmed codes (province, county, county part, district, village), it inserts a dehyari row and a
' samat row. Otherwise it may add a samat row, updates the dehyari row and calls the two set_data
' routines. Both paths end in reset, which clears the entry and calls db_show to reload the grid
' with the s1 and s2 filters kept on the form. Option Compare Text makes string comparisons here,
' such as the empty-text checks and names(n) <> "", case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates, confirms and writes the current village; any failed check or database error
    ''' leaves the entry as typed so the user can correct it and press save again.
    ''' </summary>
    Private Sub sabt()

        ' Computed only after validation passes, and then shared by the insert path and the update
        ' path.
        Dim show_arm As Integer
        '==================================
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا استان مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
        Else
            '==================================
            If Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شهرستان مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Focus()
            Else

                '==================================
                If Trim(TextBox5.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا بخش مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox5.Focus()
                Else
                    '==================================
                    If Trim(TextBox7.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "لطفا دهستان مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBox7.Focus()
                    Else
                        '==================================
                        If Trim(TextBox9.Text) = "" Then
                            Pmsgbox.ShowMessage(1, "لطفا کد دهیاری را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBox9.Focus()
                        Else
                            '==================================
                            If Trim(TextBox10.Text) = "" Then
                                Pmsgbox.ShowMessage(1, "لطفا نام دهیاری را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                TextBox10.Focus()
                            Else
                                ' show_arm is stored as ShowArm: 1 when an emblem image is loaded, 0 when
                                ' PictureBox1 is empty.
                                show_arm = 1
                                ' For example, a form reopened with no emblem image leaves
                                ' show_arm at 0, and that value is written to ShowArm on both the
                                ' insert and the update paths.
                                If PictureBox1.Image Is Nothing Then
                                    show_arm = 0
                                End If

                                ' Nothing is read or written unless the user answers Yes. Any
                                ' other answer ends the method with the form unchanged.
                                If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    ' Reads the sabt flag for this five-code key into the
                                    ' form-level dtab. The row count decides between insert and
                                    ' update, and the value in the first column drives the extra
                                    ' samat insert below. Single quotes in each code are doubled
                                    ' before they are placed in the literal SQL, so a code typed
                                    ' as 12'3 is sent as 12''3.
                                    dtab = objDbfunctions.FunQry(" select sabt from show_dehyari  where code_a='" & Replace(Trim(TextBox1.Text), "'", "''") & "'  and code_sh='" & Replace(Trim(TextBox3.Text), "'", "''") & "' and code_b='" & Replace(Trim(TextBox5.Text), "'", "''") & "' and code_da='" & Replace(Trim(TextBox7.Text), "'", "''") & "' and code_dy='" & Replace(Trim(TextBox9.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                                    ' Cmd is created with no parameters. Each branch adds its own
                                    ' full parameter set, so the insert parameters never mix with
                                    ' the update parameters.
                                    Dim Cmd As New SqlClient.SqlCommand
                                    Cmd.Connection = ClsFunction.setcon()
                                    ' No matching row means a new village; in that case the
                                    ' dehyari row, then a samat row, are inserted.
                                    If dtab.Rows.Count < 1 Then
                                        Cmd.CommandText = "insert into " & _
                                        "dehyari(code_a,code_sh,code_b,code_da,code_dy,name_dy,code_posty,tel,fax,adress,arm,codeing_p,sabt,ShowArm,Daraje,Groh, Jamiyat, Kanevar, Bostan, AtashNeshani, GameZobale, HamleZpbale, GolzarShohada, Aramestan, Gasalkhane,Email,NameLatin,ShenaseMaliyati,KilidKhososi,sh_egtasadi,KilidOmomi)" & _
                                        "values(@code_a,@code_sh,@code_b,@code_da,@code_dy,@name_dy,@code_posty,@tel,@fax,@adress,@arm,@codeing_p,@sabt,@ShowArm,@Daraje,@Groh, @Jamiyat, @Kanevar, @Bostan, @AtashNeshani, @GameZobale, @HamleZpbale, @GolzarShohada, @Aramestan, @Gasalkhane,@Email,@NameLatin,@ShenaseMaliyati,@KilidKhososi,@sh_egtasadi,@KilidOmomi)"

                                        ' The same five trimmed codes are written here and used
                                        ' again as the key in the samat insert, the update's where
                                        ' clause and the set_data calls. The trimming must stay
                                        ' identical everywhere, or later lookups will miss the
                                        ' row.
                                        Cmd.Parameters.AddWithValue("@code_a", Trim(TextBox1.Text))
                                        Cmd.Parameters.AddWithValue("@code_sh", Trim(TextBox3.Text))
                                        Cmd.Parameters.AddWithValue("@code_b", Trim(TextBox5.Text))
                                        Cmd.Parameters.AddWithValue("@code_da", Trim(TextBox7.Text))
                                        Cmd.Parameters.AddWithValue("@code_dy", Trim(TextBox9.Text))

                                        Cmd.Parameters.AddWithValue("@name_dy", Trim(TextBox10.Text))
                                        Cmd.Parameters.AddWithValue("@code_posty", Trim(TextBox11.Text))
                                        Cmd.Parameters.AddWithValue("@tel", Trim(TextBox12.Text))
                                        Cmd.Parameters.AddWithValue("@fax", Trim(TextBox13.Text))
                                        Cmd.Parameters.AddWithValue("@adress", Trim(TextBox14.Text))


                                        ' With no image loaded, Save throws on Nothing and the
                                        ' exception is swallowed. The stream stays empty, so arm
                                        ' receives an empty byte array and ShowArm (show_arm) is 0.
                                        Dim fs As MemoryStream = New MemoryStream()
                                        Try
                                            PictureBox1.Image.Save(fs, PictureBox1.Image.RawFormat)
                                        Catch ex As Exception

                                        End Try
                                        Dim bin() As Byte
                                        bin = fs.ToArray()
                                        fs.Close()
                                        Cmd.Parameters.AddWithValue("@arm", bin)


                                        ' The CheckBox1 state is stored as the integer 1 or 0, not
                                        ' as a boolean.
                                        If CheckBox1.Checked = True Then
                                            Cmd.Parameters.AddWithValue("@codeing_p", 1)
                                        Else
                                            Cmd.Parameters.AddWithValue("@codeing_p", 0)
                                        End If

                                        ' sabt is always written as 1 on save. On the update path
                                        ' a stored 0 therefore triggers the extra samat insert
                                        ' only once, because the next save reads 1.
                                        Cmd.Parameters.AddWithValue("@sabt", 1)
                                        Cmd.Parameters.AddWithValue("@ShowArm", show_arm)
                                        ' Grade is stored one above the combo index. For example,
                                        ' index 0 is stored as 1, and a combo with nothing
                                        ' selected (index -1) is stored as 0.
                                        Cmd.Parameters.AddWithValue("@Daraje", ComboBox1.SelectedIndex + 1)
                                        ' Group is stored as the raw combo index, so no selection
                                        ' stores -1. This offset differs from Daraje; keep both in
                                        ' step with the combo item order.
                                        Cmd.Parameters.AddWithValue("@Groh", ComboBox2.SelectedIndex)
                                        ' Val reads the leading number of the text, so "250
                                        ' people" gives 250 and an empty box gives 0. The result
                                        ' is a Double, not an error.
                                        Cmd.Parameters.AddWithValue("@Jamiyat", Val(Jamiyat.Text))
                                        Cmd.Parameters.AddWithValue("@Kanevar", Val(Kanevar.Text))

                                        ' The seven facility check boxes are passed as booleans,
                                        ' in the same column order as the insert list.
                                        Cmd.Parameters.AddWithValue("@Bostan", Bostan.Checked)
                                        Cmd.Parameters.AddWithValue("@AtashNeshani", AtashNeshani.Checked)
                                        Cmd.Parameters.AddWithValue("@GameZobale", GameZobale.Checked)
                                        Cmd.Parameters.AddWithValue("@HamleZpbale", HamleZpbale.Checked)
                                        Cmd.Parameters.AddWithValue("@GolzarShohada", GolzarShohada.Checked)
                                        Cmd.Parameters.AddWithValue("@Aramestan", Aramestan.Checked)
                                        Cmd.Parameters.AddWithValue("@Gasalkhane", Gasalkhane.Checked)
                                        ' These six tax-system fields are trimmed but not
                                        ' validated, so an empty box stores an empty string.
                                        Cmd.Parameters.AddWithValue("@Email", Email.Text.Trim)
                                        Cmd.Parameters.AddWithValue("@NameLatin", NameLatin.Text.Trim)
                                        Cmd.Parameters.AddWithValue("@ShenaseMaliyati", ShenaseMaliyati.Text.Trim)
                                        Cmd.Parameters.AddWithValue("@KilidKhososi", KilidKhososi.Text.Trim)
                                        Cmd.Parameters.AddWithValue("@sh_egtasadi", sh_egtasadi.Text.Trim)
                                        Cmd.Parameters.AddWithValue("@KilidOmomi", KilidOmomi.Text.Trim)

                                        ' An error from this insert is shown to the user and stops
                                        ' the save, so no samat row is added and the form is not
                                        ' reset.
                                        Try
                                            Cmd.ExecuteNonQuery()
                                        Catch ex As Exception
                                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            Exit Sub
                                        End Try
                                        Dim tbl_p As New DataTable
                                        ' Reads every samat row without any key filter. Only the
                                        ' first row is used below, as a template for the approval
                                        ' flags and the print and document settings of the new
                                        ' village. The order of the rows is left to the database.
                                        tbl_p = objDbfunctions.FunQry(" select * from samat ", ClsFunction.DataType.DataTable)
                                        Dim Cmd_p As New SqlClient.SqlCommand
                                        Cmd_p.Connection = ClsFunction.setcon()
                                        Cmd_p.CommandText = "insert into " & _
"samat " & _
"(name1,name2,name3,name4,samat1,samat2,samat3,samat4,tayid_karbar,tayid_poshtiban,kontrol_boje,kotrol_sh_chek,code_a,code_sh,code_b,code_da,code_dy,kotrol_sh_fish,chap,new_sanad , h_v, h_m, h_p, h_b, h_ch, h_c)values" & _
"(@name1,@name2,@name3,@name4,@samat1,@samat2,@samat3,@samat4,@tayid_karbar,@tayid_poshtiban,@kontrol_boje,@kotrol_sh_chek,@code_a,@code_sh,@code_b,@code_da,@code_dy,@kotrol_sh_fish,@chap,@new_sanad,@h_v,@h_m,@h_p,@h_b,@h_ch,@h_c)"

                                        ' Each new samat row starts with four empty signer names.
                                        ' The four titles below are fixed labels for the
                                        ' accountant, the financial manager, the village head and
                                        ' the village council chair.
                                        Cmd_p.Parameters.AddWithValue("@name1", "")
                                        Cmd_p.Parameters.AddWithValue("@name2", "")
                                        Cmd_p.Parameters.AddWithValue("@name3", "")
                                        Cmd_p.Parameters.AddWithValue("@name4", "")
                                        Cmd_p.Parameters.AddWithValue("@samat1", ": حسابدار")
                                        Cmd_p.Parameters.AddWithValue("@samat2", ": مدير مالی")
                                        Cmd_p.Parameters.AddWithValue("@samat3", ": دهيار")
                                        Cmd_p.Parameters.AddWithValue("@samat4", ": رئيس شوراي اسلامي روستا")
                                        ' With at least one existing samat row, its tayid_karbar
                                        ' and tayid_poshtiban are copied. An empty table falls
                                        ' back to 0 and 1.
                                        If tbl_p.Rows.Count > 0 Then
                                            Cmd_p.Parameters.AddWithValue("@tayid_karbar", tbl_p.Rows(0)("tayid_karbar"))
                                            Cmd_p.Parameters.AddWithValue("@tayid_poshtiban", tbl_p.Rows(0)("tayid_poshtiban"))
                                        Else
                                            Cmd_p.Parameters.AddWithValue("@tayid_karbar", 0)
                                            Cmd_p.Parameters.AddWithValue("@tayid_poshtiban", 1)
                                        End If

                                        ' kontrol_boje and kotrol_sh_fish are always 2, and
                                        ' kotrol_sh_chek is always 0, whatever the template row
                                        ' holds.
                                        Cmd_p.Parameters.AddWithValue("@kontrol_boje", 2)
                                        Cmd_p.Parameters.AddWithValue("@kotrol_sh_chek", 0)
                                        ' These key values tie the samat row to the dehyari row
                                        ' just inserted.
                                        Cmd_p.Parameters.AddWithValue("@code_a", Trim(TextBox1.Text))
                                        Cmd_p.Parameters.AddWithValue("@code_sh", Trim(TextBox3.Text))
                                        Cmd_p.Parameters.AddWithValue("@code_b", Trim(TextBox5.Text))
                                        Cmd_p.Parameters.AddWithValue("@code_da", Trim(TextBox7.Text))
                                        Cmd_p.Parameters.AddWithValue("@code_dy", Trim(TextBox9.Text))
                                        Cmd_p.Parameters.AddWithValue("@kotrol_sh_fish", 2)
                                        If tbl_p.Rows.Count > 0 Then
                                            Cmd_p.Parameters.AddWithValue("@chap", tbl_p.Rows(0)("chap"))
                                            Cmd_p.Parameters.AddWithValue("@new_sanad", tbl_p.Rows(0)("new_sanad"))
                                            Cmd_p.Parameters.AddWithValue("@h_v", tbl_p.Rows(0)("h_v"))
                                            Cmd_p.Parameters.AddWithValue("@h_m", tbl_p.Rows(0)("h_m"))
                                            Cmd_p.Parameters.AddWithValue("@h_p", tbl_p.Rows(0)("h_p"))
                                            Cmd_p.Parameters.AddWithValue("@h_b", tbl_p.Rows(0)("h_b"))
                                            Cmd_p.Parameters.AddWithValue("@h_ch", tbl_p.Rows(0)("h_ch"))
                                            ' h_c alone passes through Val(ToString). A DBNull or
                                            ' non-numeric template value therefore becomes 0,
                                            ' while the other h_ fields are copied as stored.
                                            Cmd_p.Parameters.AddWithValue("@h_c", Val(tbl_p.Rows(0)("h_c").ToString))

                                        Else
                                            ' Defaults used when the samat table is empty: chap 1
                                            ' and zero for new_sanad and all six h_ fields.
                                            Cmd_p.Parameters.AddWithValue("@chap", 1)
                                            Cmd_p.Parameters.AddWithValue("@new_sanad", 0)
                                            Cmd_p.Parameters.AddWithValue("@h_v", 0)
                                            Cmd_p.Parameters.AddWithValue("@h_m", 0)
                                            Cmd_p.Parameters.AddWithValue("@h_p", 0)
                                            Cmd_p.Parameters.AddWithValue("@h_b", 0)
                                            Cmd_p.Parameters.AddWithValue("@h_ch", 0)
                                            Cmd_p.Parameters.AddWithValue("@h_c", 0)
                                        End If

                                        ' Errors from the samat insert are shown to the user and
                                        ' stop the save as well.
                                        Try
                                            Cmd_p.ExecuteNonQuery()
                                        Catch ex As Exception
                                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            Exit Sub
                                        End Try
                                        ' reset() runs only after both inserts above succeeded.
                                        reset()
                                    Else
                                        ' The village exists. A stored sabt of 0 marks a row not
                                        ' yet saved through this form, so it first gets a samat
                                        ' row built exactly as in the insert branch. This insert
                                        ' happens before the dehyari update.
                                        If dtab.Rows(0).Item(0) = 0 Then

                                            Dim tbl_p As New DataTable
                                            ' Uses the same unfiltered samat template as the
                                            ' insert branch. Any change to the samat columns or
                                            ' defaults must be made in both copies.
                                            tbl_p = objDbfunctions.FunQry(" select * from samat ", ClsFunction.DataType.DataTable)
                                            Dim Cmd_p As New SqlClient.SqlCommand
                                            Cmd_p.Connection = ClsFunction.setcon()
                                            Cmd_p.CommandText = "insert into " & _
  "samat " & _
  "(name1,name2,name3,name4,samat1,samat2,samat3,samat4,tayid_karbar,tayid_poshtiban,kontrol_boje,kotrol_sh_chek,code_a,code_sh,code_b,code_da,code_dy,kotrol_sh_fish,chap,new_sanad , h_v, h_m, h_p, h_b, h_ch, h_c)values" & _
  "(@name1,@name2,@name3,@name4,@samat1,@samat2,@samat3,@samat4,@tayid_karbar,@tayid_poshtiban,@kontrol_boje,@kotrol_sh_chek,@code_a,@code_sh,@code_b,@code_da,@code_dy,@kotrol_sh_fish,@chap,@new_sanad,@h_v,@h_m,@h_p,@h_b,@h_ch,@h_c)"


                                            Cmd_p.Parameters.AddWithValue("@name1", "")
                                            Cmd_p.Parameters.AddWithValue("@name2", "")
                                            Cmd_p.Parameters.AddWithValue("@name3", "")
                                            Cmd_p.Parameters.AddWithValue("@name4", "")
                                            Cmd_p.Parameters.AddWithValue("@samat1", ": حسابدار")
                                            Cmd_p.Parameters.AddWithValue("@samat2", ": مدير مالی")
                                            Cmd_p.Parameters.AddWithValue("@samat3", ": دهيار")
                                            Cmd_p.Parameters.AddWithValue("@samat4", ": رئيس شوراي اسلامي روستا")
                                            If tbl_p.Rows.Count > 0 Then
                                                Cmd_p.Parameters.AddWithValue("@tayid_karbar", tbl_p.Rows(0)("tayid_karbar"))
                                                Cmd_p.Parameters.AddWithValue("@tayid_poshtiban", tbl_p.Rows(0)("tayid_poshtiban"))
                                            Else
                                                Cmd_p.Parameters.AddWithValue("@tayid_karbar", 0)
                                                Cmd_p.Parameters.AddWithValue("@tayid_poshtiban", 1)
                                            End If

                                            Cmd_p.Parameters.AddWithValue("@kontrol_boje", 2)
                                            Cmd_p.Parameters.AddWithValue("@kotrol_sh_chek", 0)
                                            Cmd_p.Parameters.AddWithValue("@code_a", Trim(TextBox1.Text))
                                            Cmd_p.Parameters.AddWithValue("@code_sh", Trim(TextBox3.Text))
                                            Cmd_p.Parameters.AddWithValue("@code_b", Trim(TextBox5.Text))
                                            Cmd_p.Parameters.AddWithValue("@code_da", Trim(TextBox7.Text))
                                            Cmd_p.Parameters.AddWithValue("@code_dy", Trim(TextBox9.Text))
                                            Cmd_p.Parameters.AddWithValue("@kotrol_sh_fish", 2)
                                            If tbl_p.Rows.Count > 0 Then
                                                Cmd_p.Parameters.AddWithValue("@chap", tbl_p.Rows(0)("chap"))
                                                Cmd_p.Parameters.AddWithValue("@new_sanad", tbl_p.Rows(0)("new_sanad"))
                                                Cmd_p.Parameters.AddWithValue("@h_v", tbl_p.Rows(0)("h_v"))
                                                Cmd_p.Parameters.AddWithValue("@h_m", tbl_p.Rows(0)("h_m"))
                                                Cmd_p.Parameters.AddWithValue("@h_p", tbl_p.Rows(0)("h_p"))
                                                Cmd_p.Parameters.AddWithValue("@h_b", tbl_p.Rows(0)("h_b"))
                                                Cmd_p.Parameters.AddWithValue("@h_ch", tbl_p.Rows(0)("h_ch"))
                                                Cmd_p.Parameters.AddWithValue("@h_c", Val(tbl_p.Rows(0)("h_c").ToString))

                                            Else
                                                Cmd_p.Parameters.AddWithValue("@chap", 1)
                                                Cmd_p.Parameters.AddWithValue("@new_sanad", 0)
                                                Cmd_p.Parameters.AddWithValue("@h_v", 0)
                                                Cmd_p.Parameters.AddWithValue("@h_m", 0)
                                                Cmd_p.Parameters.AddWithValue("@h_p", 0)
                                                Cmd_p.Parameters.AddWithValue("@h_b", 0)
                                                Cmd_p.Parameters.AddWithValue("@h_ch", 0)
                                                Cmd_p.Parameters.AddWithValue("@h_c", 0)
                                            End If

                                            ' If this insert fails, the method exits before the
                                            ' update, so the dehyari row keeps sabt 0 and the next
                                            ' save will try the samat insert again.
                                            Try
                                                Cmd_p.ExecuteNonQuery()
                                            Catch ex As Exception
                                                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                Exit Sub
                                            End Try
                                        End If

                                        ' Reuses Cmd, which is still empty in this branch, for the
                                        ' update. The five codes only select the row, so they are
                                        ' never changed. All other entry fields, the image and
                                        ' sabt=1 are overwritten.
                                        Cmd.CommandText = " update dehyari set   " & _
                                            " sh_egtasadi=@sh_egtasadi,KilidOmomi=@KilidOmomi,NameLatin=@NameLatin,ShenaseMaliyati=@ShenaseMaliyati,KilidKhososi=@KilidKhososi, Email=@Email,Jamiyat=@Jamiyat,Kanevar=@Kanevar,Bostan=@Bostan, AtashNeshani=@AtashNeshani, GameZobale=@GameZobale, HamleZpbale=@HamleZpbale, GolzarShohada=@GolzarShohada, Aramestan=@Aramestan, Gasalkhane=@Gasalkhane,Groh=@Groh,name_dy=@name_dy,code_posty=@code_posty,tel=@tel,fax=@fax,adress=@adress,arm=@arm,codeing_p=@codeing_p,sabt=@sabt,ShowArm=@ShowArm,Daraje=@Daraje" & _
                                            " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                                        ' Parameters may be added in any order. They bind by name
                                        ' to the @ placeholders in the update text.
                                        Cmd.Parameters.AddWithValue("@code_a", Trim(TextBox1.Text))
                                        Cmd.Parameters.AddWithValue("@code_sh", Trim(TextBox3.Text))
                                        Cmd.Parameters.AddWithValue("@code_b", Trim(TextBox5.Text))
                                        Cmd.Parameters.AddWithValue("@code_da", Trim(TextBox7.Text))
                                        Cmd.Parameters.AddWithValue("@code_dy", Trim(TextBox9.Text))

                                        Cmd.Parameters.AddWithValue("@sh_egtasadi", Trim(sh_egtasadi.Text))
                                        Cmd.Parameters.AddWithValue("@KilidOmomi", Trim(KilidOmomi.Text))
                                        Cmd.Parameters.AddWithValue("@NameLatin", Trim(NameLatin.Text))
                                        Cmd.Parameters.AddWithValue("@ShenaseMaliyati", Trim(ShenaseMaliyati.Text))
                                        Cmd.Parameters.AddWithValue("@KilidKhososi", Trim(KilidKhososi.Text))
                                        Cmd.Parameters.AddWithValue("@Email", Trim(Email.Text))

                                        Cmd.Parameters.AddWithValue("@Jamiyat", Val(Jamiyat.Text))
                                        Cmd.Parameters.AddWithValue("@Kanevar", Val(Kanevar.Text))

                                        Cmd.Parameters.AddWithValue("@Bostan", Bostan.Checked)
                                        Cmd.Parameters.AddWithValue("@AtashNeshani", AtashNeshani.Checked)
                                        Cmd.Parameters.AddWithValue("@GameZobale", GameZobale.Checked)
                                        Cmd.Parameters.AddWithValue("@HamleZpbale", HamleZpbale.Checked)
                                        Cmd.Parameters.AddWithValue("@GolzarShohada", GolzarShohada.Checked)
                                        Cmd.Parameters.AddWithValue("@Aramestan", Aramestan.Checked)
                                        Cmd.Parameters.AddWithValue("@Gasalkhane", Gasalkhane.Checked)
                                        Cmd.Parameters.AddWithValue("@Groh", ComboBox2.SelectedIndex)
                                        Cmd.Parameters.AddWithValue("@name_dy", Trim(TextBox10.Text))
                                        Cmd.Parameters.AddWithValue("@code_posty", Trim(TextBox11.Text))
                                        Cmd.Parameters.AddWithValue("@tel", Trim(TextBox12.Text))
                                        Cmd.Parameters.AddWithValue("@fax", Trim(TextBox13.Text))
                                        Cmd.Parameters.AddWithValue("@adress", Trim(TextBox14.Text))


                                        ' Built the same way as on the insert path. Saving an
                                        ' update with no picture overwrites any stored emblem with
                                        ' an empty byte array.
                                        Dim fs As MemoryStream = New MemoryStream()
                                        Try
                                            PictureBox1.Image.Save(fs, PictureBox1.Image.RawFormat)
                                        Catch ex As Exception

                                        End Try
                                        Dim bin() As Byte
                                        bin = fs.ToArray()
                                        fs.Close()
                                        Cmd.Parameters.AddWithValue("@arm", bin)

                                        If CheckBox1.Checked = True Then
                                            Cmd.Parameters.AddWithValue("@codeing_p", 1)
                                        Else
                                            Cmd.Parameters.AddWithValue("@codeing_p", 0)
                                        End If

                                        Cmd.Parameters.AddWithValue("@sabt", 1)
                                        ' Comes from the PictureBox1 check made before
                                        ' confirmation, so it matches the bytes placed in @arm.
                                        Cmd.Parameters.AddWithValue("@ShowArm", show_arm)
                                        ' Uses the same +1 offset as the insert, so the same combo
                                        ' item stores the same grade on both paths.
                                        Cmd.Parameters.AddWithValue("@Daraje", ComboBox1.SelectedIndex + 1)
                                        ' Update errors are shown to the user and stop the save
                                        ' before the payroll calls and reset().
                                        Try
                                            Cmd.ExecuteNonQuery()
                                        Catch ex As Exception
                                            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            Exit Sub
                                        End Try
                                        Dim tbl As New DataTable
                                        ' SabtPhishfarzPayDeh runs only when p_gorohe_maliati has
                                        ' no row for this key, so repeated saves do not call it
                                        ' again.
                                        tbl = objDbfunctions.FunQry("select * from p_gorohe_maliati where   code_a='" & Replace(Trim(TextBox1.Text), "'", "''") & "'  and code_sh='" & Replace(Trim(TextBox3.Text), "'", "''") & "' and code_b='" & Replace(Trim(TextBox5.Text), "'", "''") & "' and code_da='" & Replace(Trim(TextBox7.Text), "'", "''") & "' and code_dy='" & Replace(Trim(TextBox9.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                                        ' The lookup uses the same quote-doubled codes as the sabt
                                        ' query above.
                                        If tbl.Rows.Count < 1 Then
                                            Miritor.set_data.SabtPhishfarzPayDeh(Trim(TextBox1.Text), Trim(TextBox3.Text), Trim(TextBox5.Text), Trim(TextBox7.Text), Trim(TextBox9.Text))

                                        End If

                                        ' Unlike the call above, SabtPhishfarzPayDehNew runs on
                                        ' every successful update save, with the same five trimmed
                                        ' codes.
                                        Miritor.set_data.SabtPhishfarzPayDehNew(Trim(TextBox1.Text), Trim(TextBox3.Text), Trim(TextBox5.Text), Trim(TextBox7.Text), Trim(TextBox9.Text))

                                        ' Reached only after the update succeeds. An error inside
                                        ' either set_data call is not caught here.
                                        reset()
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Lists the villages (show_dehyari) under the code filter s1 or the name filter s2, in the
    ''' grid's column order: village code and name, the names of district, county part, county and
    ''' province, their codes, grade, the chosen flag and the tax-system fields.
    ''' </summary>
    Private Sub db_show()
        ' where 1=1 lets s1 and s2 each be either empty or a clause starting with and. With both
        ' empty, every village is listed, sorted by the five codes from province down to village.
        Dim dtab As DataTable = objDbfunctions.FunQry("select code_dy, name_dy, name_da, name_b, name_sh, name_a, code_a, code_sh, code_b, code_da, Daraje, sabt, NameLatin, ShenaseMaliyati, KilidKhososi, sh_egtasadi, KilidOmomi from show_dehyari where 1=1 " & s1 & s2 & " order by code_a, code_sh, code_b, code_da, code_dy", ClsFunction.DataType.DataTable)
        ' Clearing DataSource first forces the grid to rebind to the new table. With
        ' AutoGenerateColumns off, only the designer's columns are shown.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        ' Each entry is the data column for the grid column at the same index. The empty entry at
        ' index 12 leaves that grid column unbound, so data columns after it shift one grid column
        ' to the right.
        Dim names() As String = {"code_dy", "name_dy", "name_da", "name_b", "name_sh", "name_a", "code_a", "code_sh", "code_b", "code_da", "Daraje", "sabt", "", "NameLatin", "ShenaseMaliyati", "KilidKhososi", "sh_egtasadi", "KilidOmomi"}
        ' The loop stops at the smaller of the two counts. For example, with 15 grid columns,
        ' names 15 to 17 are skipped and never bound.
        For n As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            If names(n) <> "" Then DataGridView1.Columns(n).DataPropertyName = names(n)
        Next
        ' Every other row gets a WhiteSmoke background so long lists are easier to read.
        Dim DgvCellStyle As New DataGridViewCellStyle()
        DgvCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DgvCellStyle
        ' Clearing the current cell leaves no row selected after a reload. Any exception from this
        ' is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the village entry (codes and names, details, picture, tax-system fields) for a new
    ''' village, keeping the list's search filters, and reloads the list.
    ''' </summary>
    Private Sub reset()
        ' Clears all fourteen code and detail text boxes, including the even-numbered ones, which
        ' sabt never reads.
        For Each tb As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14}
            tb.Clear()
        Next
        ' Clears the population, household, email and tax-system controls through their Text
        ' property, so this works whatever control type each one is.
        For Each c As Control In New Control() {Jamiyat, Kanevar, Email, NameLatin, ShenaseMaliyati, KilidKhososi, sh_egtasadi, KilidOmomi}
            c.Text = ""
        Next
        ' Only the seven facility boxes are unchecked. CheckBox1, ComboBox1 and ComboBox2 keep
        ' their current values for the next entry.
        For Each cb As CheckBox In New CheckBox() {Bostan, AtashNeshani, GameZobale, HamleZpbale, GolzarShohada, Aramestan, Gasalkhane}
            cb.Checked = False
        Next
        ' With the image removed, the next save computes show_arm as 0 unless a new picture is
        ' loaded.
        PictureBox1.Image = Nothing
        ' Reloads the grid so that a row just inserted or updated appears under the unchanged
        ' filters.
        db_show()
        TextBox1.Focus()
    End Sub

End Class
