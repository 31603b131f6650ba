Option Compare Text

' What makes and saves a statement, after its twin Form_sorataglam2 (TextBox3's Enter and insert,
' the grid's CellEndEdit, the toolbar), on this form's tables soratVazyat1 / soratVazyat2.
Partial Public Class Form_soratvazyat

    ''' <summary>
    ''' Enter in the description: a new statement (empty grid) is written with its first line, the
    ''' header saved, and the first line's kind takes the focus.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If SoratTable("select * from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy").Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox1.Text) <> id Then
            Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not chek_date(Trim(TextBox2.Text)) Then TextBox2.Focus() : Exit Sub
        If DataGridView1.Rows.Count < 1 Then insert()
        sabt1()
        If DataGridView1.Rows.Count > 0 Then
            e.Handled = True
            ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If
    End Sub

    ''' <summary>
    ''' Writes the statement in TextBox1 (an empty one takes the next number, max_cod) with the
    ''' form's header fields, when it has none yet, and its first line; TextBox1 then shows it.
    ''' </summary>
    Private Sub insert()
        If TNameBank.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا پیمانکار را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TIdBank.Focus()
            Exit Sub
        End If
        Dim n As Integer = If(Val(TextBox1.Text) > 0, CInt(Val(TextBox1.Text)), max_cod())
        If SoratTable("select code_s from soratVazyat1 where" & SoratKey).Rows.Count = 0 Then
            SoratTable("insert into soratVazyat1(salmali,code_s,date_s,sharh,code_h,code_g,code_k,code_m,code_t,code_t2,noe_kala,noe_moamele,mab_peyman,code_a,code_sh,code_b,code_da,code_dy)" &
                       " values (@salmali,@n,@date_s,@sharh,@code_h,@code_g,@code_k,@code_m,@code_t,@code_t2,@noe_kala,@noe_moamele,@mab_peyman,@code_a,@code_sh,@code_b,@code_da,@code_dy)",
                       "@n", n, "@date_s", Trim(TextBox2.Text), "@sharh", TextBox3.Text.Trim, "@code_h", TIdBank.Text.Trim,
                       "@code_g", g1, "@code_k", k1, "@code_m", m1, "@code_t", t1, "@code_t2", t2,
                       "@noe_kala", ComboBox19.Text.Trim, "@noe_moamele", ComboBox1.Text.Trim,
                       "@mab_peyman", Val(TextBoxX4.Text.Replace(",", "").Replace("،", "")))
        End If
        SoratTable("insert into soratVazyat2(salmali,code_s,r,mab_bad,mab_bes,sharh_articl,date_s,code_a,code_sh,code_b,code_da,code_dy)" &
                   " values (@salmali,@n,1,0,0,@sharh_articl,@date_s,@code_a,@code_sh,@code_b,@code_da,@code_dy)",
                   "@n", n, "@sharh_articl", If(copysharhkoliSoratrize, TextBox3.Text.Trim, ""), "@date_s", Trim(TextBox2.Text))
        id = n
        If Val(TextBox1.Text) = n Then db_show() Else TextBox1.Text = n
    End Sub

    ''' <summary>
    ''' A typed line is saved (sabt2): a typed account code (column 2) first takes its account's
    ''' levels (cells 8 to 12), as in its twin; a statement booked in a voucher (t4) is left as it is.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If Val(t4.Text) > 0 Then Exit Sub
        If e.ColumnIndex = 2 Then Form_sorataglam2.LineAccount(DataGridView1.CurrentRow, 8)
        sabt2()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Last, next, first and previous (ToolStripButton5, 6, 7, 8; previous from an empty number: the
    ''' last): TextBox1 takes that statement of soratVazyat1, as Form_DaramadTax's do over DaramadTax1.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click, ToolStripButton6.Click, ToolStripButton7.Click, ToolStripButton8.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim pick As String = If(sender Is ToolStripButton5 OrElse sender Is ToolStripButton8, "max(code_s)", "min(code_s)")
        Dim bound As String = If(sender Is ToolStripButton6, " code_s > @bound and", If(sender Is ToolStripButton8, " code_s < @bound and", ""))
        Dim dt = SoratTable("select " & pick & " from soratVazyat1 where" & bound & " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy",
                            "@bound", If(Trim(TextBox1.Text) = "" And sender Is ToolStripButton8, max_cod(), CInt(Val(TextBox1.Text))))
        If Not IsDBNull(dt.Rows(0)(0)) Then TextBox1.Text = dt.Rows(0)(0).ToString
    End Sub
End Class
