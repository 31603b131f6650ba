' Form logic for a personnel screen. Typing in the code box (TextBox12) or the name box
' (TextBox13) builds the SQL fragments s1 and s2 and reruns dg_show_p, and only one of the two
' boxes is kept filled at a time. The Excel export joins those fragments with the other filter
' fields and an access-level restriction built from the user's highest UserD level. Key handlers
' move focus through the entry boxes and refuse to pass an empty name, family name or bad date.
' TextBox1.Enabled acts as a mode switch: while it is false, the filter handlers and the sort
' handler do nothing. The unit codes held in set_data scope every query and update.
Partial Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form
#Region "need for vb2.0 colsing change"
    ''' <summary>
    ''' Builds the name filter s2, which matches the typed text anywhere inside first name plus a
    ''' space plus family name. Quotes are doubled before the text goes through
    ''' ClsFunction.toPersianSQL.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        ' While TextBox1 is disabled, typing here leaves s2 and the grid as they are.
        If TextBox1.Enabled = False Then Exit Sub
        If Trim(TextBox13.Text) <> "" Then
            ' Example: typing O'Neil gives " and " followed by the converted "( name_p+'
            ' '+family_p like N'%O''Neil%' )". The doubled quote keeps the literal closed.
            s2 = " and " + ClsFunction.toPersianSQL(" ( name_p+' '+family_p like N'%" + Replace(Trim(TextBox13.Text), "'", "''") + "%' ) ")
        Else
            ' Empty or all-space input drops the name condition, so only the other filters apply.
            s2 = ""
        End If
        ' Runs on every keystroke, so the grid follows the text as it is typed.
        dg_show_p()
        ' When TextBox2 is disabled, the personnel code box is emptied after each refresh.
        If TextBox2.Enabled = False Then TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Builds the code filter s1, a substring match on code_p. Unlike s2, it is not passed through
    ''' toPersianSQL.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        If TextBox1.Enabled = False Then Exit Sub
        If Trim(TextBox12.Text) <> "" Then
            ' Example: typing 12 gives " and code_p like N'%12%' ", which matches both 0000000123
            ' and 0000001200.
            s1 = "  and  code_p  like N'%" + Replace(Trim(TextBox12.Text), "'", "''") + "%' "
        Else
            s1 = ""
        End If
        dg_show_p()
        If TextBox2.Enabled = False Then TextBox1.Clear()

    End Sub


    ''' <summary>
    ''' Clearing TextBox12 fires its TextChanged handler, which resets s1 to "" and refreshes. The
    ''' code and name filters are therefore never combined.
    ''' </summary>
    Private Sub TextBox13_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.Enter
        TextBox12.Clear()
    End Sub

    ''' <summary>
    ''' The same applies in reverse: entering the code box resets s2 through TextBox13's TextChanged
    ''' handler.
    ''' </summary>
    Private Sub TextBox12_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.Enter
        TextBox13.Clear()
    End Sub

    ''' <summary>
    ''' After the user sorts the grid, TextBox1 is emptied unless it is disabled. Any exception from
    ''' this is swallowed.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
        Catch ex As Exception
        End Try
        Try
            If TextBox1.Enabled = False Then Exit Sub
            TextBox1.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
    End Sub

    ''' <summary>
    ''' Enter first closes an open dropdown and stops there. A second Enter moves focus to the grid.
    ''' </summary>
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Both statements after Then belong to the single-line If, so Exit Sub runs only when
            ' the list was open.
            If ComboBox3.DroppedDown = True Then ComboBox3.DroppedDown = False : Exit Sub
            Try
            Catch ex As Exception
            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
            Catch ex As Exception
            End Try
        End If
        ' Setting Handled keeps the arrow keys from changing the combo selection. Left goes to the
        ' code box, and Right is simply blocked.
        If e.KeyCode = Keys.Left Then e.Handled = True : TextBox12.Focus()
        If e.KeyCode = Keys.Right Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter sends focus to the grid and Right goes to the code box, mirroring ComboBox3's Left
    ''' key.
    ''' </summary>
    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Right Then TextBox12.Focus()
    End Sub

    ''' <summary>
    ''' Exports the personnel list with the current filters to Excel. s_karbar adds unit and
    ''' access-level conditions, which are used only when NoeMali is 3.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        Dim s_karbar As String = ""

        ' A value in TDeh restricts the rows to the exact unit codes currently held in set_data.
        If TDeh.Text.Trim <> "" Then
            s_karbar = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If

        Dim dt As New DataTable
        ' Reads the user's highest access level above '0'. The comparison is against a string
        ' literal.
        dt = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
        ' A MAX query always returns one row. If no level matched, the cell is DBNull, whose
        ' ToString is "", and Val gives 0, so no level condition is added.
        If dt.Rows.Count > 0 Then

            ' Level 5 keeps a row only if the user has a UserD entry matching all five of that
            ' row's unit codes (code_a through code_dy).
            If Val(dt.Rows(0).Item(0).ToString) = 5 Then

                s_karbar = s_karbar & " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy  ) "

            End If

            ' Level 4 checks the same thing with the first four codes, stopping at code_da.
            If Val(dt.Rows(0).Item(0).ToString) = 4 Then

                s_karbar = s_karbar & " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da   ) "

            End If
            ' Level 3 matches code_a, code_sh and code_b.
            If Val(dt.Rows(0).Item(0).ToString) = 3 Then

                s_karbar = s_karbar & " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b    ) "

            End If
            ' Level 2 matches code_a and code_sh.
            If Val(dt.Rows(0).Item(0).ToString) = 2 Then

                s_karbar = s_karbar & " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh   ) "

            End If

            ' Level 1 matches only code_a, which is the widest scope.
            If Val(dt.Rows(0).Item(0).ToString) = 1 Then

                s_karbar = s_karbar & " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  a.code_a=code_a   ) "

            End If

        End If


        ' Outside NoeMali 3, both the TDeh condition and the level condition are discarded, so the
        ' export is limited only by code_a and the filter fields.
        If set_narmafzar.NoeMali <> 3 Then

            s_karbar = ""

        End If
        ' Each personnel row in p_etlate_persnel_show is enriched by correlated subqueries, all
        ' scoped to the five set_data unit codes. The three bank-account kinds, the tax date and
        ' the tax category each take the row with the latest tarikh_ejra; if several rows share
        ' that date, top(1) picks one of them. The military-service column maps vazhiet_nazam 0
        ' and 2 to fixed labels and any other value to a third. The education column needs
        ' balatarin='1'. The two account columns are formatted as code_h_name_m from code_hasab
        ' for the current fiscal year. Rows are ordered by code_dy, then code_p.
        Dim dt1 = New DataTable
        dt1 = objDbfunctions.FunQry("" & _
                                    " SELECT  name_p + ' ' + family_p as N'نام و نام خانوادگی', " & _
                                                "(select top(1) cast( shomare_hesab as nvarchar(50)) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p=a.code_p      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )) as 'شماره حساب', " & _
                                                "(select top(1) cast( shomare_hesab as nvarchar(50)) from p_ep_Bank where   NoeHesab=N'حساب پس انداز شخص'  and  code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب پس انداز شخص'  and  code_p=a.code_p      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )) as 'شماره حساب پس انداز شخص' , " & _
                                                 "(select top(1) cast( shomare_hesab as nvarchar(50)) from p_ep_Bank where   NoeHesab=N'حساب پس انداز دولت'  and  code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب پس انداز دولت'  and  code_p=a.code_p      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )) as 'شماره حساب پس انداز دولت' , " & _
                                                    " code_mali as 'کد ملی' ,  " & _
                                                "(select top(1) tarikh_ejra from p_ep_maliat where       code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_maliat where    code_p=a.code_p      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )) as 'تاریخ اجرای مالیات' , " & _
                                                "(select top(1) name_raste from  p_ep_maliat_show  where       code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_maliat_show where    code_p=a.code_p      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )) as 'رسته' , " & _
                                                "(select top(1) din from  p_Ep_sayer  where       code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  as 'دین' , " & _
                                                 "(select case when  vazhiet_nazam =0 then N'غیر مشمول' else case when  vazhiet_nazam =2 then 'انجام نداده'  else N'انجام داده'  end end    from  p_Ep_sayer  where       code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) as 'وضعیت نظام وظیفه' , " & _
                                                "(select top(1) name_madrak    from  p_ep_tahsilat_show  where   balatarin='1' and      code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  as 'مدرک تحصیلی'  ," & _
                                                "(select  top(1)  shomare_daftarche from   p_ep_bime_sarbarg where  shomare_daftarche is not null and       code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') as 'شماره بیمه' ," & _
                                                     "(select top(1) (select  ltrim(rtrim(code_h)) + '_' + ltrim(rtrim( name_m))  from code_hasab where b.code_dy=code_dy and b.code_da=code_da and b.code_ghp=code_g  and b.code_khp=code_k  and b.code_mhp=code_m  and b.code_thp=code_t  and b.code_t2hp=code_t2 and salmali='" & set_data.id_salmali & "'   )   from   p_ep_hasab as b  where    code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') as 'حقوق پرداختنی'," & _
                                                   "(select  top(1) (select ltrim(rtrim(code_h)) + '_' + ltrim(rtrim( name_m)) from code_hasab where b.code_dy=code_dy and b.code_da=code_da and b.code_galalhasabh=code_g  and b.code_kalalhasabh=code_k  and b.code_malalhasabh=code_m  and b.code_talalhasabh=code_t  and b.code_t2alalhasabh=code_t2 and salmali='" & set_data.id_salmali & "'   )   from   p_ep_hasab as b  where    code_p=a.code_p       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') as 'علی الحساب حقوق'  " & _
                                "from p_etlate_persnel_show as a  where code_a='" & set_data.code_a & "'   " & shart & s1 & s2 & date_t & nam & famili & name_p & code_malli & m_tavalod & m_sodor & shsh & shsh_s_h & shsh_s_a & jansiat & s_karbar & " order by code_dy,code_p", ClsFunction.DataType.DataTable)

        ' The filled DataTable is handed to ExportToExcelDt, with an empty string as the second
        ' argument.
        ClsFunction.ExportToExcelDt(dt1, "")

    End Sub

    Private Sub BindingNavigator1_RefreshItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingNavigator1.RefreshItems

    End Sub

    ''' <summary>
    ''' Down or Enter accepts the date only if its Shamsi-to-Gregorian conversion is a valid date,
    ''' or the box is blank, or it holds just "//". Otherwise an error is shown and focus stays in
    ''' the box.
    ''' </summary>
    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX2.Text))) = True Or Trim(TextBoxX2.Text) = "" Or Trim(TextBoxX2.Text) = "//" Then
                TextBoxX1.Focus()
            Else
                If Trim(TextBoxX2.Text) <> "" Then
                    Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX2.Focus()
                Else
                    TextBoxX1.Focus()
                End If

            End If
        End If
        ' Up goes back to TextBox11 whether or not the date is valid.
        If e.KeyCode = Keys.Up Then TextBox11.Focus()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Clears the filter state through reset_filter.
        reset_filter()
    End Sub
    ''' <summary>
    ''' Up always moves focus. Enter and Down refuse to leave while the first name is blank.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then TextBox1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The message, the refocus and Exit Sub all sit on this single-line If, so TextBox3 is
            ' reached only with a non-blank name.
            If Trim(TextBox2.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox2.Focus() : Exit Sub
            TextBox3.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same rule for the family name: a blank value blocks moving on to TextBox4.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox3.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox3.Focus() : Exit Sub
            TextBox4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' TextBox4 has no check: Up goes to TextBox3, and Enter or Down goes to TextBox5.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' TextBox7, 8 and 9 form an Up/Down chain from ComboBox1 through to TextBox10.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox8.Focus()
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox9.Focus()
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox10.Focus()
    End Sub

    ''' <summary>
    ''' The form opens with ButtonX10 shown only for user codes 100 and 110. ButtonX9 is shown in
    ''' NoeMali 3. After reset_p, both combos fall to their first item when they have one.
    ''' </summary>
    Private Sub C_Frm_Etlate_persnel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If set_data.code_karbar <> 100 And set_data.code_karbar <> 110 Then ButtonX10.Visible = False

        If set_narmafzar.NoeMali = 3 Then
            ButtonX9.Visible = True
        End If
        reset_p()
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        If ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Entering the combo clears both filter boxes, which resets s1 and s2 through their
    ''' TextChanged handlers.
    ''' </summary>
    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        TextBox12.Clear()
        TextBox13.Clear()


    End Sub

    ''' <summary>
    ''' TextBox14 never keeps focus; it passes focus on to BindingNavigator1.
    ''' </summary>
    Private Sub TextBox14_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>
    ''' On leaving, a positive code is zero-padded on the left to ten characters and saved in the
    ''' field code_p as well as the box.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Input with a Val of zero or less, such as "0", "abc" or a blank box, is cleared instead.
        If Val(TextBox1.Text) > 0 Then

            Dim code_ As String = ""

            If Len(Trim(TextBox1.Text)) < 10 Then
                ' The loop runs 10 minus the length times. For "123" it runs i = 0..6, adds seven
                ' zeros and gives 0000000123. Codes already ten or more characters long are not
                ' padded.
                For i As Integer = 0 To (9 - Len(Trim(TextBox1.Text)))
                    code_ = Trim(code_ & "0")
                Next
            End If

            code_p = Trim(code_ & Trim(TextBox1.Text))
            TextBox1.Text = code_p
        Else
            TextBox1.Clear()
        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
    End Sub

    ''' <summary>
    ''' A lone "0" is wiped, so the field shows blank instead of zero.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If Trim(TextBox8.Text) = "0" Then TextBox8.Clear()

    End Sub

    ''' <summary>
    ''' Same handling for TextBox9.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If Trim(TextBox9.Text) = "0" Then TextBox9.Clear()
    End Sub

    ''' <summary>
    ''' Runs sabte_farii and, if dtab has any rows, shows Form_zamayem as a dialog and then disposes
    ''' it. It then takes one of two paths depending on whether the Save button is enabled.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        sabte_farii()

        ' With no rows in dtab, the dialog and the later save steps are skipped.
        If dtab.Rows.Count < 1 Then Exit Sub
        Form_zamayem.ShowDialog() : Form_zamayem.Dispose()

        ' When Save is disabled, the flag of this code_p is set to '0' in the current unit before
        ' set_sabt_p runs. Otherwise set_sabt_edit_p runs.
        If SaveToolStripButton.Enabled = False Then
            ' The quote-escaped padded code from TextBox1 and all five set_data codes limit the
            ' update to one person in one unit.
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            set_sabt_p()
        Else
            set_sabt_edit_p()
        End If
    End Sub

    ''' <summary>
    ''' CheckBox8 shows or hides LabelX18 and TextboxX_chekadAll1 together.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked Then

            LabelX18.Visible = True
            TextboxX_chekadAll1.Visible = True
        Else
            LabelX18.Visible = False
            TextboxX_chekadAll1.Visible = False
        End If
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached with AddHandler. Up goes to
    ''' ComboBox1, and Enter or Down goes to TextBox7.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox7.Focus()
    End Sub


    ''' <summary>
    ''' TDeh works with keys only: Enter moves to TextBox1, F1 opens the unit picker, and Backspace
    ''' undoes the choice.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox1.Focus()

        ' F1 works only while the delete button is disabled. After the picker closes, the grid is
        ' refreshed and the form is reset.
        If e.KeyCode = Keys.F1 And deleteToolStripButton.Enabled = False Then
            Form_Tarif_Deh_a.ShowDialog()
            dg_show_p()
            reset_p()
        End If
        ' Backspace clears the whole field rather than one character. It restores set_data's unit
        ' codes from the form's own code fields, and re-reads the fiscal year for DateSalentekhabi
        ' before refreshing.
        If e.KeyCode = Keys.Back Then
            ' An empty TDeh also drops the unit condition from the export at the Excel button.
            TDeh.Clear() : set_data.code_a = code_a : set_data.code_sh = code_sh : set_data.code_b = code_b : set_data.code_da = code_da : set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
            dg_show_p()
            reset_p()
        End If
    End Sub
#End Region
End Class
