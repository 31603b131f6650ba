' Saves records in the p_estekhdam table and checks whether one may be deleted. Each record is
' keyed by a code together with the five scope values held in set_data. sabt_estekhdam validates
' the form and rejects a name already used by another code in the same scope. It then asks for
' confirmation and either inserts a new row or updates the existing one, binding one shared
' parameter set to whichever statement it chose. After writing, it clears a matching FrmFlag row,
' resets the form and moves the grid selection, while delet_chek returns True only when no
' dependent table refers to the code in TextBox1.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Fensaro.Pmsgbox

Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Nothing runs unless the save button is enabled, so a disabled toolbar state blocks saving
    ''' even when this is called from elsewhere.
    ''' </summary>
    Private Sub sabt_estekhdam()
        If SaveToolStripButton.Enabled = False Then Exit Sub

        ' Each one-line If chains its message, focus and Exit Sub with colons, so all three run
        ' only when the check fails and nothing reaches the database; c10 and TextBox2 must be
        ' non-blank after trimming.
        If Trim(c10.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا نوع استخدام اصلی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : c10.Focus() : Exit Sub
        If Trim(TextBox2.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا نوع استخدام فرعی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox2.Focus() : Exit Sub

        ' Looks for another row in the same scope with the same trimmed name but a different code,
        ' doubling single quotes in the name first. A blank TextBox1 gives Val 0, so a new record
        ' is compared against every code other than 0.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam <>'" & Val(TextBox1.Text) & "' and noe_estekhdam = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox2.Focus() : Exit Sub

        ' When c1 is checked, t6 must be filled before saving.
        If c1.Checked = True Then
            If Trim(t6.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t5.Focus() : Exit Sub
        End If

        ' Answering No cancels the save; only Yes falls through to the write.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        ' Same query as the earlier duplicate check, run again after the dialog so the test
        ' reflects the table just before the write rather than when the save began.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam <>'" & Val(TextBox1.Text) & "' and noe_estekhdam = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox2.Focus() : Exit Sub

        ' new_code starts as the typed code, for example "15" gives 15, and a blank box gives 0
        ' until a code is allocated below.
        Dim new_code As Integer = Val(TextBox1.Text)
        ' Whether a row with this code already exists in the scope decides between insert and
        ' update.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Dim cm As New SqlCommand
        cm.Connection = ClsFunction.setcon()
        ' No existing row means insert. A typed code not yet in the table is inserted as it
        ' stands; only a blank box asks max_code_estekhdam for a code, and a result of 0 aborts
        ' before anything is written.
        If dt.Rows.Count < 1 Then
            If Trim(TextBox1.Text) = "" Then
                new_code = max_code_estekhdam()
                If new_code = 0 Then
                    Pmsgbox.ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            cm.CommandText = "insert into p_estekhdam(code_estekhdam,noe_estekhdam,sabt,flag,shomare_parvande,code_gorohe_maliati,code_taminejtemai,shomare_bimetaminejtemai,code_bimedarmani,shomare_bimedarmani,code_bimebazneshastagi, shomare_bimebazneshastagi,code_bimedana,shomare_bimedana,code_bimealborz,shomare_bimealborz,chek_taminejtemai,chek_bimedarmani,chek_bimebazneshastagi,chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr,mabnaye_mohasebe ,  code_a, code_sh, code_b, code_da, code_dy,NoeEstekhdamAsli,SabtSanad,NoeEstekhdamPakna)values(@code_estekhdam,@noe_estekhdam,@sabt,@flag,@shomare_parvande,@code_gorohe_maliati,@code_taminejtemai,@shomare_bimetaminejtemai,@code_bimedarmani,@shomare_bimedarmani,@code_bimebazneshastagi, @shomare_bimebazneshastagi,@code_bimedana,@shomare_bimedana,@code_bimealborz,@shomare_bimealborz,@chek_taminejtemai,@chek_bimedarmani,@chek_bimebazneshastagi,@chek_darayi,@chek_takmili,@chek_omr,@mafiattakmili,@mafiatomr,@mabnaye_mohasebe ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@NoeEstekhdamAsli,@SabtSanad,@NoeEstekhdamPakna)"
            ' @code_estekhdam is added only for inserts. The update finds its row by the code
            ' written into its WHERE text within the current scope, and never changes the code or
            ' the scope columns.
            cm.Parameters.AddWithValue("@code_estekhdam", new_code)
        Else
            ' Existing row means update: every data column is overwritten in place, matching the
            ' typed code and the scope.
            cm.CommandText = " update p_estekhdam set flag=@flag,noe_estekhdam=@noe_estekhdam,sabt=@sabt,shomare_parvande=@shomare_parvande,code_gorohe_maliati=@code_gorohe_maliati,code_taminejtemai=@code_taminejtemai,shomare_bimetaminejtemai=@shomare_bimetaminejtemai,code_bimedarmani=@code_bimedarmani,shomare_bimedarmani=@shomare_bimedarmani,code_bimebazneshastagi=@code_bimebazneshastagi, shomare_bimebazneshastagi=@shomare_bimebazneshastagi,code_bimedana=@code_bimedana,shomare_bimedana=@shomare_bimedana,code_bimealborz=@code_bimealborz,shomare_bimealborz=@shomare_bimealborz,chek_taminejtemai=@chek_taminejtemai, chek_bimedarmani=@chek_bimedarmani, chek_bimebazneshastagi=@chek_bimebazneshastagi, chek_darayi=@chek_darayi,chek_takmili=@chek_takmili,chek_omr=@chek_omr,mafiattakmili=@mafiattakmili,mafiatomr=@mafiatomr,mabnaye_mohasebe=@mabnaye_mohasebe,NoeEstekhdamAsli=@NoeEstekhdamAsli,SabtSanad=@SabtSanad,NoeEstekhdamPakna=@NoeEstekhdamPakna  where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        End If
        ' The parameters from here on are bound for both statements, so their names must match the
        ' placeholders in the insert and the update texts alike.
        cm.Parameters.AddWithValue("@noe_estekhdam", Trim(TextBox2.Text))
        ' sabt is always written as 1 and flag as 0, on insert and update alike.
        cm.Parameters.AddWithValue("@sabt", 1)
        cm.Parameters.AddWithValue("@flag", 0)
        ' An empty sh_parvande is stored as an empty string.
        If Not sh_parvande = "" Then
            cm.Parameters.AddWithValue("@shomare_parvande", sh_parvande)
        Else
            cm.Parameters.AddWithValue("@shomare_parvande", "")
        End If

        ' A blank t5 is stored as 0; otherwise its trimmed text is bound.
        If Not Trim(t5.Text) = "" Then
            cm.Parameters.AddWithValue("@code_gorohe_maliati", Trim(t5.Text))
        Else
            cm.Parameters.AddWithValue("@code_gorohe_maliati", 0)
        End If

        ' An empty code_kargah is stored as 0.
        If Not code_kargah = "" Then
            cm.Parameters.AddWithValue("@code_taminejtemai", code_kargah)
        Else
            cm.Parameters.AddWithValue("@code_taminejtemai", 0)
        End If

        cm.Parameters.AddWithValue("@shomare_bimetaminejtemai", Trim(t9.Text))

        ' Each code_sazman_ value is stored only when positive, with zero or negative written as
        ' 0, and is paired with the trimmed number from its matching text box.
        If code_sazman_bimedarmani > 0 Then
            cm.Parameters.AddWithValue("@code_bimedarmani", code_sazman_bimedarmani)
        Else
            cm.Parameters.AddWithValue("@code_bimedarmani", 0)
        End If

        cm.Parameters.AddWithValue("@shomare_bimedarmani", Trim(t12.Text))
        If code_sazman_bimebazneshastagi > 0 Then
            cm.Parameters.AddWithValue("@code_bimebazneshastagi", code_sazman_bimebazneshastagi)
        Else
            cm.Parameters.AddWithValue("@code_bimebazneshastagi", 0)
        End If

        cm.Parameters.AddWithValue("@shomare_bimebazneshastagi", Trim(t15.Text))
        If code_sazman_bimedana > 0 Then
            cm.Parameters.AddWithValue("@code_bimedana", code_sazman_bimedana)
        Else
            cm.Parameters.AddWithValue("@code_bimedana", 0)
        End If
        cm.Parameters.AddWithValue("@shomare_bimedana", Trim(t18.Text))
        If code_sazman_bimealborz > 0 Then
            cm.Parameters.AddWithValue("@code_bimealborz", code_sazman_bimealborz)
        Else
            cm.Parameters.AddWithValue("@code_bimealborz", 0)
        End If
        cm.Parameters.AddWithValue("@shomare_bimealborz", Trim(t21.Text))
        ' Checkbox states are stored as 1 or 0; c1 feeds chek_darayi, the same box that made t6
        ' mandatory above.
        If c2.Checked = True Then
            cm.Parameters.AddWithValue("@chek_taminejtemai", 1)
        Else
            cm.Parameters.AddWithValue("@chek_taminejtemai", 0)
        End If
        If c3.Checked = True Then
            cm.Parameters.AddWithValue("@chek_bimedarmani", 1)
        Else
            cm.Parameters.AddWithValue("@chek_bimedarmani", 0)
        End If
        If c4.Checked = True Then
            cm.Parameters.AddWithValue("@chek_bimebazneshastagi", 1)
        Else
            cm.Parameters.AddWithValue("@chek_bimebazneshastagi", 0)
        End If
        If c1.Checked = True Then
            cm.Parameters.AddWithValue("@chek_darayi", 1)
        Else
            cm.Parameters.AddWithValue("@chek_darayi", 0)
        End If
        If c5.Checked = True Then
            cm.Parameters.AddWithValue("@chek_takmili", 1)
        Else
            cm.Parameters.AddWithValue("@chek_takmili", 0)
        End If
        If c6.Checked = True Then
            cm.Parameters.AddWithValue("@chek_omr", 1)
        Else
            cm.Parameters.AddWithValue("@chek_omr", 0)
        End If

        ' SelectedIndex is stored as is, so a combo box with nothing selected writes -1; the same
        ' holds for Co2 and C11.
        cm.Parameters.AddWithValue("@mafiattakmili", Co1.SelectedIndex)

        cm.Parameters.AddWithValue("@mafiatomr", Co2.SelectedIndex)


        cm.Parameters.AddWithValue("@mabnaye_mohasebe", Co3.Text.Trim)
        cm.Parameters.AddWithValue("@code_a", set_data.code_a)
        cm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cm.Parameters.AddWithValue("@code_b", set_data.code_b)
        cm.Parameters.AddWithValue("@code_da", set_data.code_da)
        cm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        cm.Parameters.AddWithValue("@NoeEstekhdamAsli", c10.Text.Trim)
        ' CheckBx1.Checked is bound as a Boolean rather than converted to 1 or 0 like the other
        ' flags.
        cm.Parameters.AddWithValue("@SabtSanad", CheckBx1.Checked)
        cm.Parameters.AddWithValue("@NoeEstekhdamPakna", C11.SelectedIndex)
        ' Executes the chosen insert or update on the connection returned by ClsFunction.setcon.
        cm.ExecuteNonQuery()

        ' Removes the FrmFlag row for this form's name, the current user, the code in TextBox1 (0
        ' when it was blank) and the scope, with salmali fixed to '0'.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' Only an allocated code is announced; a typed code is already on the form.
        If Trim(TextBox1.Text) = "" Then Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & new_code & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        ' reset_estekhdam runs before the grid selection is moved.
        reset_estekhdam()
        ' Puts the current cell on the grid's last row and then deselects it; with an empty grid
        ' the index -1 throws and the empty Catch ignores it.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the code in TextBox1 is free to delete, and False after showing a message
    ''' when any dependent table still uses it.
    ''' </summary>
    Private Function delet_chek() As Boolean
        ' False is the default result, so the early Exit Function reports the record as in use.
        delet_chek = False
        Dim dt2 As New DataTable
        Dim str_qr As String = "" ' tagvim dg
        ' One UNION query over the dependent tables, each branch tagged '1' to '8' so rows from
        ' different tables never collapse into one; any row at all blocks deletion. Branches 1 and
        ' 2 read the same table.
        str_qr = "SELECT code_estekhdam,'1' FROM p_tagvim_datagrid where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                & " union  SELECT code_estekhdam,'2' FROM p_tagvim_datagrid where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                & " union  SELECT code_estekhdam,'3' FROM p_av_karkard_khososiat where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                & " union  SELECT code_estekhdam,'4' FROM p_av_kosorat_khososiat where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                & " union  SELECT code_estekhdam,'5' FROM p_av_mazaya_khososiat where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                & " union  SELECT code_estekhdam,'6' FROM p_av_taahodat_khososiat where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                & " union  SELECT code_estekhdam,'7' FROM p_av_vam_khososiat where code_estekhdam ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

        ' This branch reads a column spelled code_estakhdam and matches by code alone, without the
        ' scope filter the other branches use.
        str_qr = str_qr & " union  SELECT code_estakhdam,'8' FROM p_Ev_Ahkam_Moshakhasat where code_estakhdam ='" & Val(TextBox1.Text) & "'"

        If Not str_qr = "" Then
            dt2 = objDbfunctions.FunQry(str_qr, ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If

        ' Reached only when no branch returned a row.
        delet_chek = True
    End Function
End Class
