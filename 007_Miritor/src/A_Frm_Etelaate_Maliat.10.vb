' Saves and deletes tax-information records in p_etelaate_maliat from this form's fields, and
' every query is limited to the scope held in code_a, code_sh, code_b, code_da and code_dy.
' sabt_etelaat validates the fields by taxpayer type and rejects a national code already stored on
' another record of the same type. After the user confirms, it inserts or updates the record and
' clears the matching FrmFlag row. delete_etelaat checks that the code exists and that
' delete_etelaat_chek finds no p_Ev_Ahkam_Sayer row using the file number, both before and after
' confirmation, and then deletes. Both methods call reset_etelaat once they succeed.
Imports Miritor.modPublic
Imports System.Data.SqlClient
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in screen order. Each failure shows a message, focuses the offending field and
    ''' stops, so one attempt reports at most one error. Nothing is written until every check and
    ''' the Yes/No prompt pass.
    ''' </summary>
    Private Sub sabt_etelaat()
        Dim i As Integer
        Dim dt As New DataTable
        ' A blank taxpayer type stops here; every other check lives in the Else branch.
        If Trim(ComboBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ComboBox1.Focus()
        Else

            ' Index 0 needs ComboBox2 and TextboxX_fensaroAll10, and index 1 needs a name, a
            ' family name and a ten-digit national code. Any other index, such as -1 when text is
            ' typed without picking an item, skips both blocks and goes straight to the branch
            ' checks.
            If ComboBox1.SelectedIndex = 0 Then ' اگر نوع مودی حقوقی پاشد

                If Trim(ComboBox2.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ComboBox2.Focus()
                    Exit Sub
                End If

                If Trim(TextboxX_fensaroAll10.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا نام شرکت را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll10.Focus()
                    Exit Sub

                End If

                ' Looks for the same national code on a different type 0 record in the same scope.
                ' Val turns a blank code box into 0, so a new record is compared against all
                ' others. Quotes in the national code are doubled before it is embedded.
                dt = objDbfunctions.FunQry("SELECT TIN_codemeli FROM p_etelaate_maliat where TIN_codemeli =N'" & Replace(Trim(TextboxX_fensaroAll11.Text), "'", "''") & "' and code_etelaat <> '" & Val(TextboxX_fensaroAll7.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and noe_moadi1 ='0' ", ClsFunction.DataType.DataTable)
                ' For type 0 the national code is optional, so a match counts only when the box is
                ' not blank.
                If dt.Rows.Count > 0 And Trim(TextboxX_fensaroAll11.Text) <> "" Then
                    Pmsgbox.ShowMessage(1, "کد ملی مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll11.Focus()
                    Exit Sub
                End If

            ElseIf ComboBox1.SelectedIndex = 1 Then ' اگر نوع مودی حقیقی باشد

                If Trim(TextboxX_fensaroAll9.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll9.Focus()
                    Exit Sub
                End If
                If Trim(TextboxX_fensaroAll10.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll10.Focus()
                    Exit Sub
                End If
                If Trim(TextboxX_fensaroAll11.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "لطفا کد ملی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll11.Focus()
                    Exit Sub
                ElseIf Not IsTenDigitCode(TextboxX_fensaroAll11.Text) Then

                    ' Reached when the code is not exactly ten digits. A code starting with zero,
                    ' such as 0012345678, passes.
                    Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll11.Focus()
                    Exit Sub
                End If

                ' Same duplicate lookup limited to type 1; by this point the national code is
                ' known to be non-blank.
                dt = objDbfunctions.FunQry("SELECT TIN_codemeli FROM p_etelaate_maliat where TIN_codemeli =N'" & Replace(Trim(TextboxX_fensaroAll11.Text), "'", "''") & "' and code_etelaat <> '" & Val(TextboxX_fensaroAll7.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and noe_moadi1 ='1' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کد ملی مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextboxX_fensaroAll11.Focus()
                    Exit Sub
                End If
            End If
            ' Val turns a blank or non-numeric branch code into 0, which counts as no branch
            ' chosen.
            If Val(code_sazeman) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextboxX_fensaroAll25.Focus()
                Exit Sub
            End If
            If Trim(t1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شناسه شعبه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                t1.Focus()
                Exit Sub
            End If
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شناسه ملی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                t2.Focus()
                Exit Sub
            End If
            ' Declining leaves the form unchanged and writes nothing.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Val reads leading digits only, so a code box holding 12a gives 12 and a blank box
            ' gives 0.
            i = Val(TextboxX_fensaroAll7.Text)
            Dim cmd As New SqlClient.SqlCommand
            ' Whether this code already exists in the scope decides between insert and update. An
            ' empty code field always inserts.
            dt = objDbfunctions.FunQry("SELECT code_etelaat FROM p_etelaate_maliat where code_etelaat ='" & Val(TextboxX_fensaroAll7.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


            With cmd
                .Connection = ClsFunction.setcon()
                ' Or evaluates both sides. Because a blank box also inserts, a stored row with
                ' code 0 is never updated through a blank box.
                If dt.Rows.Count < 1 Or Trim(TextboxX_fensaroAll7.Text) = "" Then
                    If Trim(TextboxX_fensaroAll7.Text) = "" Then
                        ' New codes come from max_code_etelaat only when the box is blank; a typed
                        ' code with no stored row is inserted under that typed number.
                        i = max_code_etelaat()
                    End If
                    .CommandText = "insert into p_etelaate_maliat(code_etelaat,shomare_parvande,geyre_faal,noe_moadi1,noe_moadi2,code_sazeman,nam, famili_sherkat,TIN_codemeli,code_vahede_maliati,name_edare_kol,code_posti,tel,address,code_meli_1,nam_1,famili_1,semat_1,code_meli_2,nam_2,famili_2,semat_2,sabt,flag,  code_a, code_sh, code_b, code_da, code_dy,ShOmareShobe,ShenaseMeli)values(@code_etelaat,@shomare_parvande,@geyre_faal,@noe_moadi1,@noe_moadi2,@code_sazeman,@nam,@famili_sherkat,@TIN_codemeli,@code_vahede_maliati,@name_edare_kol,@code_posti,@tel,@address,@code_meli_1,@nam_1,@famili_1,@semat_1,@code_meli_2,@nam_2,@famili_2,@semat_2,@sabt,@flag  ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@ShOmareShobe,@ShenaseMeli)"
                    ' Only the insert binds the key and scope columns. The update leaves them out
                    ' of SET and uses them in its WHERE clause instead.
                    .Parameters.AddWithValue("@code_etelaat", i)

                    .Parameters.AddWithValue("@code_a", code_a)
                    .Parameters.AddWithValue("@code_sh", code_sh)
                    .Parameters.AddWithValue("@code_b", code_b)
                    .Parameters.AddWithValue("@code_da", code_da)
                    .Parameters.AddWithValue("@code_dy", code_dy)

                Else

                    ' The row is located by i and the scope values written into the text, so
                    ' code_etelaat and the scope columns never change on update.
                    .CommandText = " update p_etelaate_maliat set flag=@flag,shomare_parvande=@shomare_parvande,geyre_faal=@geyre_faal,noe_moadi1=@noe_moadi1,noe_moadi2=@noe_moadi2,code_sazeman=@code_sazeman,nam=@nam,famili_sherkat=@famili_sherkat,TIN_codemeli=@TIN_codemeli,code_vahede_maliati=@code_vahede_maliati,name_edare_kol=@name_edare_kol,code_posti=@code_posti,tel=@tel,address=@address,code_meli_1=@code_meli_1,nam_1=@nam_1,famili_1=@famili_1,semat_1=@semat_1,code_meli_2=@code_meli_2,nam_2=@nam_2,famili_2=@famili_2,semat_2=@semat_2,sabt=@sabt,ShOmareShobe=@ShOmareShobe,ShenaseMeli=@ShenaseMeli where code_etelaat='" & i & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                End If

                .Parameters.AddWithValue("@shomare_parvande", Trim(TextboxX_fensaroAll8.Text))
                ' geyre_faal stores the check box state and the two type columns store combo
                ' indexes, so the list order of ComboBox1 and ComboBox2 defines the stored values.
                .Parameters.AddWithValue("@geyre_faal", CheckBox1.Checked)
                .Parameters.AddWithValue("@noe_moadi1", ComboBox1.SelectedIndex)
                .Parameters.AddWithValue("@noe_moadi2", ComboBox2.SelectedIndex)
                .Parameters.AddWithValue("@code_sazeman", code_sazeman)
                .Parameters.AddWithValue("@nam", Trim(TextboxX_fensaroAll9.Text))
                .Parameters.AddWithValue("@famili_sherkat", Trim(TextboxX_fensaroAll10.Text))
                .Parameters.AddWithValue("@TIN_codemeli", Trim(TextboxX_fensaroAll11.Text))
                ' code_vahede_maliati is stored as a number through Val, while the other text
                ' fields are stored trimmed.
                .Parameters.AddWithValue("@code_vahede_maliati", Val(TextboxX_fensaroAll12.Text))
                .Parameters.AddWithValue("@name_edare_kol", Trim(TextboxX_fensaroAll13.Text))
                .Parameters.AddWithValue("@code_posti", Trim(TextboxX_fensaroAll14.Text))
                .Parameters.AddWithValue("@tel", Trim(TextboxX_fensaroAll15.Text))
                .Parameters.AddWithValue("@address", Trim(TextboxX_fensaroAll16.Text))

                .Parameters.AddWithValue("@code_meli_1", Trim(TextboxX_fensaroAll17.Text))
                .Parameters.AddWithValue("@nam_1", Trim(TextboxX_fensaroAll18.Text))
                .Parameters.AddWithValue("@famili_1", Trim(TextboxX_fensaroAll19.Text))
                .Parameters.AddWithValue("@semat_1", Trim(TextboxX_fensaroAll20.Text))
                .Parameters.AddWithValue("@code_meli_2", Trim(TextboxX_fensaroAll21.Text))
                .Parameters.AddWithValue("@nam_2", Trim(TextboxX_fensaroAll22.Text))
                .Parameters.AddWithValue("@famili_2", Trim(TextboxX_fensaroAll23.Text))
                .Parameters.AddWithValue("@semat_2", Trim(TextboxX_fensaroAll24.Text))



                ' sabt is written as 1 and flag as 0 on both insert and update.
                .Parameters.AddWithValue("@sabt", 1)
                .Parameters.AddWithValue("@flag", 0)
                .Parameters.AddWithValue("@ShOmareShobe", Trim(t1.Text))
                .Parameters.AddWithValue("@ShenaseMeli", Trim(t2.Text))

                Try


                    .ExecuteNonQuery()

                    ' Runs only after the write succeeded. It removes the FrmFlag row for this
                    ' form's name plus _1, the current user and the code in the box. For a new
                    ' record with a blank box, Val gives 0, so the row matched has code 0 rather
                    ' than the code just assigned.
                    objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


                Catch ex As System.Data.SqlClient.SqlException
                    ' A foreign key failure against p_sazeman means the chosen branch row no
                    ' longer exists. The user is sent to the branch picker with frm_name set, and
                    ' the save stops without retrying.
                    If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_etelaate_maliat_p_sazeman'. The conflict occurred in database 'Fensaro'") <> 0 Then
                        Pmsgbox.ShowMessage(1, "شعبه فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TextboxX_fensaroAll25.Focus()
                        F1_Frm_Sazeman.frm_name = "Etelaate_maliati"
                        F1_Frm_Sazeman.ShowDialog()
                        F1_Frm_Sazeman.Dispose()
                        Exit Sub
                    End If
                    ' Any other SQL error is shown as its raw message, and the form keeps its
                    ' values.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try


                ' Only auto-numbered inserts report the number, because only then did i come from
                ' max_code_etelaat rather than the box.
                If Trim(TextboxX_fensaroAll7.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & i & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                reset_etelaat()


                Try
                    ' Moves the current cell to the grid's last row and clears its highlight. An
                    ' empty grid makes the index -1, and the resulting exception is swallowed.
                    DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(0)
                    DataGridView3.CurrentCell.Selected = False

                Catch ex As Exception

                End Try


            End With
        End If

    End Sub

    ''' <summary>
    ''' Returns False after showing a message when any p_Ev_Ahkam_Sayer row in the current scope
    ''' uses the file number now in TextboxX_fensaroAll8. It reads the text box, not the stored
    ''' record's file number.
    ''' </summary>
    Private Function delete_etelaat_chek() As Boolean
        Dim chek_del As Boolean = False
        Dim dt_chek As New DataTable
        Dim cmd_chek As String = ""
        cmd_chek = "SELECT code_p FROM p_Ev_Ahkam_Sayer where shomare_parvande= '" & Replace(Trim(TextboxX_fensaroAll8.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

        If cmd_chek <> "" Then
            dt_chek = objDbfunctions.FunQry(cmd_chek, ClsFunction.DataType.DataTable)
            If dt_chek.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Function returns chek_del while it is still False.
                Exit Function
            End If
        End If
        chek_del = True

        Return chek_del
    End Function

    Private Sub delete_etelaat()

        If Trim(TextboxX_fensaroAll7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextboxX_fensaroAll7.Focus()
            Exit Sub
        End If
        ' Existence is tested with the same Val conversion as the delete, so 12a both looks up and
        ' deletes code 12.
        dt = objDbfunctions.FunQry("SELECT code_etelaat FROM p_etelaate_maliat where code_etelaat ='" & Val(TextboxX_fensaroAll7.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_fensaroAll7.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If

        If Not delete_etelaat_chek() Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Repeated after the prompt, so a reference created while the dialog was open still blocks
        ' the delete.
        If Not delete_etelaat_chek() Then
            Exit Sub
        End If

        Try

            ' Any exception from the delete, whatever its cause, is reported as the record being
            ' in use, and reset_etelaat runs only on success.
            objDbfunctions.FunQry("delete from p_etelaate_maliat where code_etelaat='" & Val(TextboxX_fensaroAll7.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            reset_etelaat()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
