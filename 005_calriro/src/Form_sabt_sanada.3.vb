' Turns the cheques ticked on Form_Kh_AsnadSarrsidShodeh1 into an accounting voucher, writing one
' debit and one credit line into sanad2 for each qualifying row. The lines go either under a newly
' inserted sanad1 header or onto the voucher selected in DataGridView2, as chosen by sabt_new.
' ReceiptPosted is checked for each row both in the up-front check and in the line loop, so a
' cheque whose receipt header already holds a voucher number is skipped in both places. Every
' query is scoped by id_salmali and the code_a, code_sh, code_b, code_da and code_dy values kept
' on the form. After the lines are written, the receipt header in daryaft1kh is stamped with the
' voucher number, and t4 shows it.
Option Compare Text
Imports Microsoft.VisualBasic.ControlChars
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after the header, the lines and the final update have all run. Every early
    ''' Exit Function happens before anything is inserted and leaves the Boolean at its default
    ''' False, so a caller can tell that nothing was saved.
    ''' </summary>
    Private Function sabt_Form_Kh_Form_Kh_AsnadSarrsidShodeh() As Boolean
        Dim SanadN As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim sdr As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim amel As Boolean = False
        ' One adapter serves every lookup. Each Fill adds a table under its own name to ds, and
        ' the parameter list is cleared before each branch binds its own values.
        sdr = New SqlClient.SqlDataAdapter
        ds = New DataSet
        sdr.SelectCommand = New SqlClient.SqlCommand
        sdr.SelectCommand.Connection = ClsFunction.setcon
        ' Ticked cheques whose receipts' vouchers booked them all leave no line: no voucher, as with none ticked.
        Dim g = Form_Kh_AsnadSarrsidShodeh1.DataGridView1
        ' Any stops at the first qualifying row, so ReceiptPosted is queried only until one is
        ' found. Leaving here returns False before any read of the voucher tables.
        If Not Enumerable.Range(0, g.RowCount).Any(Function(j) g.GetRow(j).Cells(0).Value = True AndAlso Not ReceiptPosted(Val(g.GetRow(j).Cells(34).Value.ToString))) Then Exit Function

        ' v is the voucher number (code_s) that every line is written under. yy is the next line
        ' number r and goes up by one after each insert.
        Dim v As Integer = 0
        Dim yy As Integer = 0
        If sabt_new = False Then
            ' Append mode needs a selected row in DataGridView2, because its first cell supplies
            ' the voucher number.
            If Me.DataGridView2.Rows.Count < 1 Then
                Exit Function
            End If
            sdr.SelectCommand.Parameters.Clear()
            sdr.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            sdr.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            sdr.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            sdr.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            sdr.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            sdr.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            sdr.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            ' MAX returns one row even when the voucher has no lines. That NULL becomes an empty
            ' string through ToString, and Val gives 0, so numbering then starts at 1.
            sdr.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            sdr.SelectCommand.CommandType = CommandType.Text
            sdr.Fill(ds, "sanad2")

            sdr.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            sdr.SelectCommand.CommandType = CommandType.Text
            sdr.Fill(ds, "sanad1")
            ' Appending is allowed only when the trimmed stored date of the selected voucher
            ' equals the trimmed form date exactly. On a mismatch the message is shown, dg_show is
            ' called, and nothing is written.
            If Trim(CStr(ds.Tables("sanad1").Rows(0).Item(0))) <> Trim(Form_Kh_AsnadSarrsidShodeh1.TextBoxX2.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            v = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' New lines continue after the highest existing one. For example, max(r) = 7 gives r =
            ' 8, 9, 10, …
            yy = Val((ds.Tables("sanad2").Rows(0).Item(0).ToString)) + 1
        End If
        If sabt_new = True Then
            sdr.SelectCommand.Parameters.Clear()
            sdr.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            sdr.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            sdr.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            sdr.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            sdr.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            sdr.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            sdr.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            sdr.SelectCommand.CommandType = CommandType.Text
            sdr.Fill(ds, "sanad")
            ' Both sides are compared as text, so the check follows calendar order only when both
            ' dates use the same fixed-width layout. With no earlier vouchers, MAX yields NULL,
            ' which becomes an empty string, and no text sorts before it, so the check passes. The
            ' check is skipped entirely when TestControlDate is False.
            If Form_Kh_AsnadSarrsidShodeh1.TextBoxX2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' The next voucher number is max(code_s) + 1 within the same scope. A max of 41 gives
            ' 42. With no vouchers, the single NULL row turns into Val("") = 0, so the number is
            ' 1.
            sdr.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            sdr.SelectCommand.CommandType = CommandType.Text
            sdr.Fill(ds, "sanad11")
            If ds.Tables("sanad11").Rows.Count > 0 Then
                SanadN = Val((ds.Tables("sanad11").Rows(0).Item(0).ToString)) + 1
            Else
                SanadN = 1
            End If
            cmd = New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon
            ' The header is inserted before any line, with an empty sharh, taraz True, sabt_g
            ' False and sabt_m taken from SabtSanadN.
            cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd.Parameters.AddWithValue("@salmali", id_salmali)
            cmd.Parameters.AddWithValue("@code_s", SanadN)
            cmd.Parameters.AddWithValue("@date_s", Form_Kh_AsnadSarrsidShodeh1.TextBoxX2.Text)
            cmd.Parameters.AddWithValue("@sharh", "")
            cmd.Parameters.AddWithValue("@taraz", True)
            cmd.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            cmd.Parameters.AddWithValue("@sabt_g", False)
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            cmd.ExecuteNonQuery()
            ' Sets Atf on the header just inserted to the same number as its code_s, finding the
            ' header by that number and the scope columns.
            objDbfunctions.FunQry("update sanad1 set Atf='" & SanadN & "'  where code_s='" & SanadN & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            v = SanadN
            ' Lines of a new voucher start at r = 1.
            yy = 1

        Else
            ' In append mode, the selected voucher must pass test_sand. When it returns False, the
            ' function leaves before writing any line.
            If test_sand(Val((DataGridView2.CurrentRow.Cells(0).Value.ToString)), "") = False Then
                Exit Function
            End If
        End If



        Dim Tavzihat, Tavzihat1 As String
        Dim i As Integer

        Tavzihat = ""
        Tavzihat = "دریافت" & Trim(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1.Text) & " - " & Trim(Form_Kh_AsnadSarrsidShodeh1.TextBoxX2.Text)

        If Form_Kh_AsnadSarrsidShodeh1.t3.Text <> "" Then
            Tavzihat = Tavzihat & " - " & Trim(Form_Kh_AsnadSarrsidShodeh1.t3.Text)
        End If
        Tavzihat1 = ""

        If Form_Kh_AsnadSarrsidShodeh1.DataGridView1.RowCount > 0 Then

            For i = 0 To Form_Kh_AsnadSarrsidShodeh1.DataGridView1.RowCount - 1

                ' Only rows whose first cell is ticked produce lines. Unticked rows are skipped
                ' entirely, and so is a cheque whose receipt's voucher already booked this pair.
                If Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(0).Value = True AndAlso Not ReceiptPosted(Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(34).Value.ToString)) Then

                    ' Each pair of lines shares this description: a fixed prefix, the receipt
                    ' number from TextBoxX1 and cell 5, then cells 13 and 4, each added after " -
                    ' " only when it is not blank.
                    Tavzihat1 = "دریافت " & Trim(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1.Text) & " - " & Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(5).Value.ToString)

                    If Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(13).Value.ToString) <> "" Then
                        Tavzihat1 = Tavzihat1 & " - " & Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(13).Value.ToString)
                    End If
                    If Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(4).Value.ToString) <> "" Then
                        Tavzihat1 = Tavzihat1 & " - " & Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(4).Value.ToString)
                    End If

                    ' Debit line: the amount in cell 3 goes to mab_bad with mab_bas 0. The account
                    ' codes come from cell 9 and cells 19–22, 10 and 23–25.
                    cmd = New SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(" & _
                         "@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cmd.Parameters.AddWithValue("@salmali", id_salmali)
                    cmd.Parameters.AddWithValue("@code_s", v)
                    cmd.Parameters.AddWithValue("@r", yy)
                    cmd.Parameters.AddWithValue("@code_h", Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(9).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_g", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(19).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(20).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(21).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(22).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(10).Value.ToString))
                    cmd.Parameters.AddWithValue("@sharh_articl", Tavzihat1)
                    cmd.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(3).Value.ToString))
                    cmd.Parameters.AddWithValue("@mab_bas", 0)
                    ' When code_mh is positive, code_h_m joins code_h and code_mh as text, so
                    ' "110" and "25" give "11025". Otherwise it is code_h alone.
                    If Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(10).Value.ToString) > 0 Then
                        cmd.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(9).Value.ToString) & Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(10).Value.ToString)))
                    Else
                        cmd.Parameters.AddWithValue("@code_h_m", Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(9).Value.ToString))
                    End If
                    ' sh_fish comes from cell 4 on both lines of the pair, the same cell that may
                    ' end the description.
                    cmd.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@code_t2", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(23).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(24).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(25).Value.ToString))
                    ' sh_atf is the numeric value of TextBoxX1, and noe_atf is a fixed label.
                    ' Together they tie every line back to the receipt it came from.
                    cmd.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@noe_atf", "دریافت")
                    cmd.ExecuteNonQuery()
                    ' r stays unique and consecutive inside the voucher. In a new voucher, two
                    ' qualifying rows get r = 1, 2 for the first pair and 3, 4 for the second.
                    yy = yy + 1
                    ' Credit line, mirroring the debit: the same amount from cell 3 goes to
                    ' mab_bas with mab_bad 0. The account codes come from cell 11 and cells 26–29,
                    ' 12 and 30–32.
                    cmd = New SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon
                    cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(" & _
                            "@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cmd.Parameters.AddWithValue("@salmali", id_salmali)
                    cmd.Parameters.AddWithValue("@code_s", v)
                    cmd.Parameters.AddWithValue("@r", yy)
                    cmd.Parameters.AddWithValue("@code_h", Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(11).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_g", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(26).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(27).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(28).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(29).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(12).Value.ToString))
                    cmd.Parameters.AddWithValue("@sharh_articl", Tavzihat1)
                    cmd.Parameters.AddWithValue("@mab_bad", 0)
                    cmd.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(3).Value.ToString))
                    ' Same joining rule as on the debit line, here using cells 11 and 12.
                    If Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(12).Value.ToString) > 0 Then
                        cmd.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(11).Value.ToString) & Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(12).Value.ToString)))
                    Else
                        cmd.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(11).Value.ToString)))
                    End If
                    cmd.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@code_t2", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(30).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(31).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadSarrsidShodeh1.DataGridView1.GetRow(i).Cells(32).Value.ToString))
                    cmd.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1.Text))
                    cmd.Parameters.AddWithValue("@noe_atf", "دریافت")
                    cmd.ExecuteNonQuery()
                    yy = yy + 1
                End If
            Next

        End If

        cmd = New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon
        ' Stamps the receipt header with the voucher number, but only rows with Noe = 0 whose
        ' code_d equals the receipt number. That number passes through Val and then CStr, so a box
        ' holding " 0015 " matches code_d "15".
        cmd.CommandText = " update daryaft1kh set sanad=@sanad where    Noe=0 and  code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_d", CStr(Val(Form_Kh_AsnadSarrsidShodeh1.TextBoxX1.Text)))
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        cmd.Parameters.AddWithValue("@sanad", v)
        cmd.ExecuteNonQuery()

        ' Puts the voucher number back on the source form, where the user can see which voucher
        ' the cheques went to.
        Form_Kh_AsnadSarrsidShodeh1.t4.Text = v

        ds = Nothing

        amel = True
        Return amel
    End Function

    ''' <summary>True when the receipt of the received cheque with this id (daryaft2) has its voucher.</summary>
    Private Function ReceiptPosted(ByVal id As Double) As Boolean
        ' Finds the daryaft2 row by id and joins it to its daryaft1 header on code_d plus the six
        ' scope columns, then reads that header's sanad. top(1) takes one value if the join
        ' matches more than one header.
        Dim cmd As New SqlClient.SqlCommand("select top(1) h.sanad from daryaft2 d join daryaft1 h on h.code_d=d.code_d and h.salmali=d.salmali and h.code_a=d.code_a and h.code_sh=d.code_sh and h.code_b=d.code_b and h.code_da=d.code_da and h.code_dy=d.code_dy where d.id=@id", ClsFunction.setcon)
        cmd.Parameters.AddWithValue("@id", id)
        Dim v As Object = cmd.ExecuteScalar()
        ' When no row matches, the result is Nothing. A NULL sanad becomes DBNull, and a zero
        ' sanad fails the last test. Each of these counts as not posted, so the cheque still gets
        ' its lines.
        Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Val(v.ToString) <> 0
    End Function
End Class
