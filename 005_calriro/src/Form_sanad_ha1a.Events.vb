Option Compare Text
Imports System.Data.SqlClient

' Handlers of the voucher window that nothing joined, written after the same controls of its
' sibling Form_sanad_ha1Del (toolbar buttons, the total boxes handing focus to the grid, pasting a
' copied voucher, copying the difference into a line) and after Form_sorataglam2's line menu
' (insert and delete a line), on this form's tables sanad2 / sanad2markazhazine and its grid
' (amounts in columns 5 and 6, line key r in column 18).
Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If Val(TextBox5.Text) = 0 And Val(TextBox4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_sanadmadark.code_s = CInt(Val(TextBox1.Text))
            Form_sanadmadark.noe = 1
            Form_sanadmadark.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        TextBox1.Text = " "
        TextBox1.Clear()
        If bastab_hasab.test = False Then Form_darj_sanad_khali1.ShowDialog()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        TextBox1.Text = " "
        TextBox1.Clear()
        If bastab_hasab.test = False Then Form_shomaregozari_asnad1.ShowDialog()
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        Try
            If (DataGridView1.Rows.Count < 1) Then
                Pmsgbox.ShowMessage(1, "لطفا سند مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
                Exit Sub
            End If
            Form_entakhab_shand_aCopy.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ' The totals are computed; focus goes on to the lines.
    Private Sub TextBox11_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.Enter, TextBox4.Enter, TextBox5.Enter, TextBoxX1.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        Form_tarif_hasab.ShowDialog()
    End Sub

    ''' <summary>Copies the current line, for جایگذاری سطر to paste.</summary>
    Private Sub کپیسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیسطرToolStripMenuItem.Click
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = False Then Exit Sub
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        copy_code_s = 0
        copy_r = -1
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Or DataGridView1.CurrentRow Is Nothing Then Exit Sub
        copy_r = Val(DataGridView1.CurrentRow.Cells(18).Value.ToString)
        copy_code_s = Val(TextBox1.Text)
        copy_salmali = set_data.id_salmali
        copy_codedy = set_data.code_dy
        copy_codeda = set_data.code_da
    End Sub

    ''' <summary>Pastes every line of the voucher CopyToolStripButton copied after this voucher's lines.</summary>
    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") = False Then Exit Sub
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Or copy_code_s < 1 Or copy_r > 0 Then Exit Sub
        Dim src As New SqlCommand("select * from sanad2 where code_s=@code_s and salmali=@salmali and code_da=@code_da and code_dy=@code_dy order by r", ClsFunction.setcon())
        src.Parameters.AddWithValue("@code_s", copy_code_s)
        src.Parameters.AddWithValue("@salmali", copy_salmali)
        src.Parameters.AddWithValue("@code_da", copy_codeda)
        src.Parameters.AddWithValue("@code_dy", copy_codedy)
        Dim dt As DataTable = FillTable(src)
        Dim top As DataTable = SanadTable("select max(r) from sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_s", Val(TextBox1.Text))
        Dim maxr As Integer = If(top.Rows.Count > 0, CInt(Val(top.Rows(0)(0).ToString)), 0)
        If dt.Rows.Count < 1 Or maxr < 1 Then Exit Sub
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim satr_kopi As DataRow = dt.Rows(i)
            ' An account missing from this year's chart is pasted without its codes, as the sibling does.
            Dim known As Boolean = SanadTable("select code_h from code_hasab where code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy",
                                              "@g", Val(satr_kopi("code_g").ToString), "@k", Val(satr_kopi("code_k").ToString), "@m", Val(satr_kopi("code_m").ToString), "@t", Val(satr_kopi("code_t").ToString), "@t2", Val(satr_kopi("code_t2").ToString)).Rows.Count > 0
            Dim cm1 As New SqlCommand("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3,Ersal)" &
                                      " values (@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,0,@code_a,@code_sh,@code_b,@code_da,@code_dy,0,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3,0)", ClsFunction.setcon())
            AddSanadFilter(cm1)
            cm1.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
            cm1.Parameters.AddWithValue("@r", maxr + i + 1)
            cm1.Parameters.AddWithValue("@code_h", If(known, Trim(satr_kopi("code_h").ToString), ""))
            For Each c As String In New String() {"code_g", "code_k", "code_m", "code_t", "code_mh", "code_t2", "code_goroh", "code_zirgoroh", "code_m1", "code_m2", "code_m3"}
                cm1.Parameters.AddWithValue("@" & c, If(known, Val(satr_kopi(c).ToString), 0))
            Next
            cm1.Parameters.AddWithValue("@code_h_m", If(known, Trim(satr_kopi("code_h_m").ToString), ""))
            cm1.Parameters.AddWithValue("@sharh_articl", Trim(satr_kopi("sharh_articl").ToString))
            cm1.Parameters.AddWithValue("@mab_bad", CDec(Val(satr_kopi("mab_bad").ToString)))
            cm1.Parameters.AddWithValue("@mab_bas", CDec(Val(satr_kopi("mab_bas").ToString)))
            Try
                cm1.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                db_show()
                Exit Sub
            End Try
            Dim mh As New SqlCommand("insert into sanad2markazhazine select salmali, @code_s as code_s, @r as r, code_a, code_sh, code_b, @code_da as code_da, @code_dy as code_dy, code_goroh, code_zirgoroh, mab, code_m1, code_m2, code_m3 from sanad2markazhazine" &
                                     " where code_s=@src and salmali=@src_salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@src_da and code_dy=@src_dy and r=@src_r", ClsFunction.setcon())
            AddSanadFilter(mh)
            mh.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
            mh.Parameters.AddWithValue("@r", maxr + i + 1)
            mh.Parameters.AddWithValue("@src", copy_code_s)
            mh.Parameters.AddWithValue("@src_salmali", copy_salmali)
            mh.Parameters.AddWithValue("@src_da", copy_codeda)
            mh.Parameters.AddWithValue("@src_dy", copy_codedy)
            mh.Parameters.AddWithValue("@src_r", Val(satr_kopi("r").ToString))
            Try
                mh.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next
        db_show()
        sabt1()
    End Sub

    ''' <summary>Inserts an empty line above the current one.</summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Or DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As Integer = Val(DataGridView1.CurrentRow.Cells(18).Value.ToString)
        Dim radif_jari As Integer = DataGridView1.CurrentRow.Index
        SanadTable("update sanad2 set r=r+1 where r>=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@r", r, "@code_s", Val(TextBox1.Text))
        SanadTable("update sanad2markazhazine set r=r+1 where r>=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@r", r, "@code_s", Val(TextBox1.Text))
        SanadTable("insert into sanad2 (salmali,code_s,r,mab_bad,mab_bas,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,sharh_articl,Ersal)" &
                   " values (@salmali,@code_s,@r,0,0,0,@code_a,@code_sh,@code_b,@code_da,@code_dy,0,@sharh_articl,0)",
                   "@code_s", Val(TextBox1.Text), "@r", r, "@sharh_articl", IIf(CopySharhKoli, Trim(TextBox3.Text), ""))
        db_show()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(1)
        Catch ex As Exception
        End Try
        enter_moshkhat()
    End Sub

    ''' <summary>Deletes the current line after asking.</summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Or DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.YesNo) <> DialogResult.Yes Then Exit Sub
        Dim r As Integer = Val(DataGridView1.CurrentRow.Cells(18).Value.ToString)
        SanadTable("delete from sanad2 where r=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@r", r, "@code_s", Val(TextBox1.Text))
        SanadTable("delete from sanad2markazhazine where r=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@r", r, "@code_s", Val(TextBox1.Text))
        db_show()
        sabt1()
    End Sub

    Private Sub کپیمبلغاختلافبهبدهکارسطرToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles کپیمبلغاختلافبهبدهکارسطرToolStripMenuItem.Click
        CopyEkhtelaf(5)
    End Sub

    Private Sub کپیمبلغاختلافبهبستانکارسطرToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles کپیمبلغاختلافبهبستانکارسطرToolStripMenuItem.Click
        CopyEkhtelaf(6)
    End Sub

    ''' <summary>
    ''' Writes the voucher's difference (TextBox11) into the debit (5) or credit (6) cell of the current
    ''' line, when that line has no amount and was not made from another document, and saves the line.
    ''' </summary>
    Private Sub CopyEkhtelaf(ByVal cell As Integer)
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Try
            If CheckBox2.Checked = False Then
                If DataGridView1.Rows.Count > 0 Then
                    If Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> "" Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق بصورت اتوماتیک ایجاد شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    If Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 Or Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق دارای مبلغ می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    Dim radif_jari As Integer = DataGridView1.CurrentCell.RowIndex
                    DataGridView1.CurrentRow.Cells(cell).Value = Math.Abs(Val(TextBox11.Text.Trim.Replace(",", "")))
                    sabt2()
                    db_show()
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(cell)
                    Catch ex As Exception
                    End Try
                End If
            Else
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        End Try
        sabt1()
        enter_moshkhat()
    End Sub
    ' The voucher number loads as it is typed (TextChanged); Enter or Down moves on to the date.
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox2.Focus()
    End Sub

    ' The keys the toolbar names: F5 deleting the voucher, F7 the print preview, F8 taking the posting back.
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F7 Then print(0)
        If e.KeyCode = Keys.F8 Then b_sabt()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        print(0)
    End Sub

    ''' <summary>
    ''' Deletes the shown voucher after asking, with the right to delete vouchers (as the deleted-voucher
    ''' window's del does): its header, lines and cost-centre rows are first kept in Sanad1Del, Sanad2Del
    ''' and Sanad2Delmarkazhazine under the time of the deletion (DelTime), which "اسناد حذف شده" lists
    ''' and Form_sanad_ha1Del opens; the deletion is logged as the window's other actions are.
    ''' </summary>
    Private Sub del()
        If Val(TextBox1.Text) = 0 Then Exit Sub
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "حذف") Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Const key As String = " code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Dim code_s As Integer = CInt(Val(TextBox1.Text))
        Dim delTime As String = Now.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Const lines As String = "salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3,noe_atf,name_h_m,chek,dae_ch,vagh,sh_atf"
        SanadTable("insert into Sanad1Del (noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy,Ersal,DelTime)" &
                   " select noe,salmali,code_s,Atf,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy,0,@DelTime from sanad1 where" & key, "@code_s", code_s, "@DelTime", delTime)
        SanadTable("insert into Sanad2Del (" & lines & ",Ersal,DelTime) select " & lines & ",0,@DelTime from sanad2 where" & key, "@code_s", code_s, "@DelTime", delTime)
        SanadTable("insert into Sanad2Delmarkazhazine select * from sanad2markazhazine where" & key, "@code_s", code_s)
        For Each t As String In {"sanad2markazhazine", "sanad2", "sanad1"}
            SanadTable("delete from " & t & " where" & key, "@code_s", code_s)
        Next
        SanadTable("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali,code_a,code_sh,code_b,code_da,code_dy)" &
                   " values (@code_k,@name_k,N'سند',@code_s,@date_s,N'حذف',@date_amal,@time_amal,'',@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy)",
                   "@code_k", Val(set_data.code), "@name_k", Trim(set_data.name_karbar), "@code_s", code_s, "@date_s", Trim(TextBox2.Text),
                   "@date_amal", set_data.date_roze & "", "@time_amal", Trim(Form_Main_mali_a1.ToolStripTextBox2.Text))
        id = 0
        ne()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Takes the posted mark off the shown voucher (sabt_m back to 0), as Form_bargash_sabt_asnad does for
    ''' a batch: only with the right to edit vouchers, and only a voucher not reviewed, approved or
    ''' finally posted; then the national system is told, as after posting.
    ''' </summary>
    Private Sub b_sabt()
        If Val(TextBox1.Text) = 0 Then Exit Sub
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "اصلاح") Then Exit Sub
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Const key As String = " code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        If SanadTable("select code_s from sanad1 where sabt_m=1 and barasi=0 and tayid=0 and sabt_g<>1 and" & key, "@code_s", Val(TextBox1.Text)).Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برگشت ثبت سند شماره " & TextBox1.Text & " امکان پذیر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره " & TextBox1.Text & " برگشت ثبت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        SanadTable("update sanad1 set sabt_m=0 where" & key, "@code_s", Val(TextBox1.Text))
        CheckBox2.Checked = False
        ComboBox1.Enabled = True
        Dim kol As New Form_Main_mali_a1.MyDetailSanad
        kol.code_s = "" : kol.salmali = "" : kol.code_da = "" : kol.code_dy = "" : kol.code_a = "" : kol.code_sh = "" : kol.code_b = ""
        check_mostanadat_sanad(kol)
    End Sub

    ''' <summary>As in Form_soratvazyat, the window opens on the date box (Load's own Focus comes before the window shows).</summary>
    Private Sub Form_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox2.Focus()
    End Sub

    ''' <summary>The voucher number takes digits and Backspace only, as in Form_soratvazyat.</summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = Chr(0)
    End Sub

    ' The amount box shown over the grid while an amount is typed only echoes the cell; focus
    ' goes back to the lines, as from the total boxes.
    Private Sub TextboxX_chekad2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekad2.Enter
        Me.ActiveControl = DataGridView1
    End Sub

    ' The checks the line prints of Form_sanad_ha1Del make before printing from a line: a
    ' registered voucher, cheque control on, a selected line paid out (credit above zero).
    Private Function LineToPrint() As Boolean
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        If Not (DataGridView1.Rows.Count > 0 And sh = True) Then Return False
        Try
            If DataGridView1.CurrentCell.Selected = False Then Throw New InvalidOperationException
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End Try
        Return Val(DataGridView1.CurrentRow.Cells(6).Value & "") > 0
    End Function

    ' The current line of the voucher (its key r is grid column 18).
    Private Function CurrentLine(ByVal columns As String) As DataTable
        Return SanadTable("select " & columns & " from sanad2 where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and r=@r and code_s=@code_s",
                          "@r", CInt(Val(DataGridView1.CurrentRow.Cells(18).Value & "")), "@code_s", CInt(Val(TextBox1.Text)))
    End Function

    ''' <summary>
    ''' "دستور پرداخت": the payment order of the selected paid-out line, on the bank account of the
    ''' line's account, as Form_sanad_ha1Del prints it (its generic layout Sanade_DastorPay; the
    ''' layouts that form keeps for named organisations are not in this form).
    ''' </summary>
    Private Sub دستورپرداختToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دستورپرداختToolStripMenuItem.Click
        If Not LineToPrint() Then Exit Sub
        If CurrentLine("dae_ch,mab_bas,shomare,vagh").Rows.Count < 1 Then Exit Sub
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        Dim F As DataTable = SanadTable("select name_b, name as NSameShobe, shomare_hesab from moshakhasat_bank_show where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and Expr1=@code_sh and Expr2=@code_b and code_da=@code_da and code_dy=@code_dy",
                                        "@g", Val(row.Cells(8).Value & ""), "@k", Val(row.Cells(9).Value & ""), "@m", Val(row.Cells(10).Value & ""), "@t", Val(row.Cells(11).Value & ""), "@t2", Val(row.Cells(16).Value & ""))
        If F.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "مشخصات بانک ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dastor_pardakht As New Sanade_DastorPay
        chap_samat = True
        rep_set.seting(dastor_pardakht)
        chap_samat = False
        If set_narmafzar.NoeMali = 3 Then
            dastor_pardakht.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Else
            dastor_pardakht.SetParameterValue("moshakhasat", "")
        End If
        dastor_pardakht.SetParameterValue("ShJ", Trim(F.Rows(0).Item("shomare_hesab").ToString))
        dastor_pardakht.SetParameterValue("name_sh", set_data.name_shercat)
        ' The samat flag BabatDastorpardakht takes the voucher's narration instead of the line's.
        If SanadTable("select BabatDastorpardakht from samat where BabatDastorpardakht='1' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy").Rows.Count > 0 Then
            dastor_pardakht.SetParameterValue("babat", TextBox3.Text.Trim)
        Else
            dastor_pardakht.SetParameterValue("babat", row.Cells(4).Value & "")
        End If
        dastor_pardakht.RecordSelectionFormula = " {sanad2.r}=" & Val(row.Cells(18).Value & "") & " and {sanad2.code_a}='" & set_data.code_a & "' and {sanad2.code_sh}='" & set_data.code_sh & "' and {sanad2.code_b}='" & set_data.code_b & "' and {sanad2.code_da}='" & set_data.code_da & "' and {sanad2.code_dy}='" & set_data.code_dy & "' and  {sanad2.salmali}=" & set_data.id_salmali & " and {sanad2.code_s}=" & Val(TextBox1.Text)
        Form_gozaresh.CrystalReportViewer1.ReportSource = dastor_pardakht
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>
    ''' "درخواست علی الحساب و تنخواه": the funds request of the selected paid-out line, in the layout
    ''' the settings form stores as formatDarkhastSanad (0 DarkhastAlalhesab, 1 DarkhastAlalhesab2),
    ''' as Form_sanad_ha1Del prints it.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Try
            If Not LineToPrint() Then Exit Sub
            Dim dtshar As DataTable = CurrentLine("dae_ch,mab_bas,shomare,vagh,sharh_articl")
            If dtshar.Rows.Count < 1 Then Exit Sub
            Dim dt_format As DataTable = SanadTable("select formatDarkhastSanad from samat where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
            formatDarkhastSanad = If(dt_format.Rows.Count > 0, CInt(Val(dt_format.Rows(0).Item(0).ToString)), 0)
            Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument
            If formatDarkhastSanad = 0 Then
                report = New DarkhastAlalhesab
            ElseIf formatDarkhastSanad = 1 Then
                report = New DarkhastAlalhesab2
            Else
                Exit Sub
            End If
            Dim r As DataRow = dtshar.Rows(0)
            chap_samat = True
            rep_set.seting(report)
            report.SetParameterValue("date", Trim(r("dae_ch").ToString))
            report.SetParameterValue("mab_a", Trim(r("mab_bas").ToString))
            report.SetParameterValue("mab_h", DateFunction.mablaghorofi(Trim(r("mab_bas").ToString)))
            report.SetParameterValue("sh_chek", Trim(r("shomare").ToString))
            report.SetParameterValue("name_b", "")
            report.SetParameterValue("shobe", "")
            report.SetParameterValue("shomare", "")
            report.SetParameterValue("darvagh", Trim(r("vagh").ToString))
            report.SetParameterValue("babat", Trim(r("sharh_articl").ToString))
            report.SetParameterValue("sherkat", set_data.name_shercat)
            report.SetParameterValue("ShSanad", TextBox1.Text.Trim())
            report.SetParameterValue("dates", TextBox2.Text.Trim())
            If formatDarkhastSanad = 1 Then report.SetParameterValue("sharh", TextBox3.Text.Trim())
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ' Line operations change only a voucher not yet registered, as inserting and deleting do.
    Private Function LinesEditable() As Boolean
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count > 0
    End Function

    ''' <summary>
    ''' "مرتب کردن ردیف ها براساس مبلغ بدهکاری": the lines are renumbered so the debit lines come
    ''' first, largest debit first, the others after them in their order. The line numbers r stay the
    ''' same set; the cost-centre rows (sanad2markazhazine) follow their lines, as they do when a
    ''' line is inserted.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        If Not LinesEditable() Then Exit Sub
        Dim code_s As Integer = CInt(Val(TextBox1.Text))
        Dim w As String = " code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Dim lines As DataTable = SanadTable("select r, mab_bad from sanad2 where" & w & " order by r", "@code_s", code_s)
        Dim keys As New List(Of Integer)
        For Each l As DataRow In lines.Rows
            keys.Add(CInt(l("r")))
        Next
        Dim order As List(Of DataRow) = lines.Rows.Cast(Of DataRow).OrderByDescending(Function(l) Val(l("mab_bad").ToString)).ThenBy(Function(l) CInt(l("r"))).ToList
        ' Two steps, through negative numbers, so no two lines share an r on the way.
        For i As Integer = 0 To order.Count - 1
            Dim old As Integer = CInt(order(i)("r"))
            If old = keys(i) Then Continue For
            For Each t As String In {"sanad2", "sanad2markazhazine"}
                SanadTable("update " & t & " set r=@nr where r=@r and" & w, "@nr", -keys(i), "@r", old, "@code_s", code_s)
            Next
        Next
        For Each t As String In {"sanad2", "sanad2markazhazine"}
            SanadTable("update " & t & " set r=-r where r<0 and" & w, "@code_s", code_s)
        Next
        db_show()
        sabt1()
    End Sub

    ''' <summary>
    ''' "جابجایی مبلغ بدهکار و بستانکار": the debit and credit amounts of the selected lines (the
    ''' current line when none is selected) change places; lines made from another document are
    ''' left as they are, as the difference copy leaves them.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        If Not LinesEditable() Then Exit Sub
        Dim rows As New List(Of DataGridViewRow)
        For Each row As DataGridViewRow In DataGridView1.SelectedRows
            rows.Add(row)
        Next
        If rows.Count = 0 AndAlso DataGridView1.CurrentRow IsNot Nothing Then rows.Add(DataGridView1.CurrentRow)
        Dim radif_jari As Integer = If(DataGridView1.CurrentRow Is Nothing, 0, DataGridView1.CurrentRow.Index)
        For Each row As DataGridViewRow In rows
            If Trim(row.Cells(12).Value & "") <> "" Then
                Pmsgbox.ShowMessage(1, "ردیف فوق بصورت اتوماتیک ایجاد شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Continue For
            End If
            SanadTable("update sanad2 set mab_bad=@bad, mab_bas=@bas where r=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy",
                       "@bad", CDec(Val(Replace(row.Cells(6).Value & "", ",", ""))), "@bas", CDec(Val(Replace(row.Cells(5).Value & "", ",", ""))),
                       "@r", CInt(Val(row.Cells(18).Value & "")), "@code_s", CInt(Val(TextBox1.Text)))
        Next
        db_show()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(1)
        Catch ex As Exception
        End Try
        sabt1()
    End Sub

    ' As Form_soratvazyat does when it moves to the date, the date is selected on entry so typing
    ' replaces it.
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox2.SelectAll()
    End Sub

    ''' <summary>"سند هزینه قطعی فرمت n" (Load names the format): the expense voucher of a posted
    ''' voucher, as the statement forms print it through print_SanadHazine.</summary>
    Private Sub سندهزینهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles سندهزینهToolStripMenuItem.Click
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        print_SanadHazine(False)
    End Sub

    ''' <summary>
    ''' After a cell of a line is edited, as in Form_sanad_ha1Del: an account code typed in cell 1 is
    ''' looked up in the year's chart (hasab_kol); one account puts its codes into the hidden cells
    ''' 8-11 and 16 and its name into cell 3, several open the account picker on that code (which
    ''' saves the line it fills), none is refused. The line is then saved (sabt2) and an amount
    ''' updates the voucher's totals.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.ColumnIndex = 1 Then
            Dim code_h As String = Trim(DataGridView1.CurrentRow.Cells(1).Value & "")
            Dim dt As DataTable = SanadTable("select code_g,code_k,code_m,code_t,code_t2,name_h from hasab_kol where " & ShartCodeHesab & " code_h=@code_h and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code_h", code_h)
            If dt.Rows.Count <> 1 Then
                DataGridView1.CurrentRow.Cells(1).Value = ""
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    s3 = " and code_h='" & Replace(code_h, "'", "''") & "'"
                    Form_entakhab_hasab_asli.ShowDialog()
                    s3 = ""
                End If
                Exit Sub
            End If
            For c As Integer = 0 To 3
                DataGridView1.CurrentRow.Cells(8 + c).Value = dt.Rows(0)(c)
            Next
            DataGridView1.CurrentRow.Cells(16).Value = dt.Rows(0)("code_t2")
            DataGridView1.CurrentRow.Cells(3).Value = Trim(dt.Rows(0)("name_h").ToString)
        End If
        sabt2()
        ' An amount changes the voucher's debit, credit and difference totals (sum_sanad there).
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            Dim bd As Decimal = 0, bs As Decimal = 0
            For Each r As DataGridViewRow In DataGridView1.Rows
                bd += Val(r.Cells(5).Value & "")
                bs += Val(r.Cells(6).Value & "")
            Next
            TextBox5.Text = bd
            TextBox4.Text = bs
            TextBox11.Text = bd - bs
        End If
    End Sub

    ''' <summary>F1 on a line opens the account picker, which fills the line's account (Form_entakhab_hasab_asli's branch for this form).</summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.F1 Then Form_entakhab_hasab_asli.ShowDialog()
    End Sub
End Class
