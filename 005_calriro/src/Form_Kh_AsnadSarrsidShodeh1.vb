Option Compare Text

Imports System.Data.SqlClient
' Form_Kh_AsnadSarrsidShodeh1 ("اسناد سررسید نشده": received cheques at the cashbox not yet due, booked to
' the cheques-at-the-cashbox pair, daryaft1kh Noe 0 of the organisation's code_dy, cheques linked by IdKh) is its
' sibling Form_Kh_AsnadDarjaryanVosol1's window; it overrides only the members whose documents, links and lines differ.

Public Class Form_Kh_AsnadSarrsidShodeh1
    Inherits Form_Kh_AsnadDarjaryanVosol1

    Public Sub New()
        MyBase.New()
        Name = "Form_Kh_AsnadSarrsidShodeh1"
        Text = "اسناد سررسید نشده"
    End Sub

    Protected Overrides Function max_code() As Integer
        Dim tbl As New DataTable
        ' The highest number is taken within the same fiscal year, code_a, code_sh, code_b,
        ' code_da, code_dy and Noe = 0, so numbering restarts for each such combination.
        tbl = objDbfunctions.FunQry("SELECT max(code_d) as [max] FROM  daryaft1kh  where  Noe=0 and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            ' With no matching documents max is NULL, which reads as an empty string; Val turns it
            ' into 0, so the first number is 1.
            Return Val(tbl.Rows(0).Item(0).ToString) + 1
        Else
            Return 1
        End If
    End Function

    Protected Overrides Sub Entekhab()
        Try
            Try
                Dim satr As Integer = DataGridView1.Row
                ' Moving off the current row and back ends the cell edit, so the tick value read
                ' below is the one just set.
                DataGridView1.Row = -3
                DataGridView1.Row = satr

                DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(0)

            Catch ex As Exception

            End Try
            ' Only clicks on column 0, the tick column, change links; clicks anywhere else do
            ' nothing.
            If DataGridView1.CurrentColumn.Index <> 0 Then Exit Sub
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = False Then
                ' Unticking unlinks the cheque whose Id is in cell 34 from any document.
                objDbfunctions.FunQry("update  daryaft2 set  IdKh='0'  where Id='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
                Dim jam_mablagh As Double = 0
                Dim jam_chek As Double = 0
                ' Totals are rebuilt from every ticked row rather than adjusted, with cell 3 as
                ' the amount. For example, ticks on 1,000,000 and 250,000 give t2 = 2 and t1 =
                ' 1,250,000.
                If DataGridView1.RowCount > 0 Then
                    For j As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(j).Cells(0).Value = True Then
                            jam_mablagh += Val(DataGridView1.GetRow(j).Cells(3).Value.ToString)
                            jam_chek += 1
                        End If
                    Next
                End If
                t2.Text = jam_chek
                t1.Text = jam_mablagh.ToString("N0")
            End If
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = True Then
                Dim tbl_2 As New DataTable
                tbl_2 = objDbfunctions.FunQry("select code_d from daryaft1kh where   Noe=0 and  code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "'  and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' A header is inserted only when the number in TextBoxX1 has none yet, so further
                ' ticks reuse the same document.
                If tbl_2.Rows.Count < 1 Then
                    Dim sel_cmd As New SqlCommand
                    With sel_cmd
                        .Connection = ClsFunction.setcon()
                        .CommandText = "insert into daryaft1kh(Noe,salmali,code_d,date,sharh,sanad,falag,nagde,code_g_daryaftkonande,code_k_daryaftkonande,code_m_daryaftkonande,code_t_daryaftkonande,code_t2_daryaftkonande,code_gv_daryaftkonande,code_zv_daryaftkonande,code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,code_gv_daramad,code_zv_daramad,mablag_nagd,sh_phish,shomare_parvand1, shomarePlak, date_fish, kolbadahi, tasgit ,  code_a, code_sh, code_b, code_da, code_dy)values(@Noe,@salmali,@code_d,@date,@sharh,@sanad,@falag,@nagde,@code_g_daryaftkonande,@code_k_daryaftkonande,@code_m_daryaftkonande,@code_t_daryaftkonande,@code_t2_daryaftkonande,@code_gv_daryaftkonande,@code_zv_daryaftkonande,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@code_gv_daramad,@code_zv_daramad,@mablag_nagd,@sh_phish,@shomare_parvand1, @shomarePlak, @date_fish, @kolbadahi, @tasgit ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' Noe = 0 and the organisation's code_dy match the filters used by max_code and
                        ' DgShowKoli, so the new header is found again by them.
                        .Parameters.AddWithValue("@Noe", "0")
                        .Parameters.AddWithValue("@salmali", id_salmali)
                        ' An empty number box means a new document, numbered one past the current
                        ' highest.
                        If Trim(TextBoxX1.Text) = "" Then
                            .Parameters.AddWithValue("@code_d", max_code)
                        Else
                            .Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
                        End If
                        .Parameters.AddWithValue("@date", TextBoxX2.Text)
                        .Parameters.AddWithValue("@sharh", t3.Text)
                        .Parameters.AddWithValue("@sanad", "0")
                        .Parameters.AddWithValue("@falag", "0")
                        .Parameters.AddWithValue("@nagde", False)
                        .Parameters.AddWithValue("@code_g_daryaftkonande", code_gb)
                        .Parameters.AddWithValue("@code_k_daryaftkonande", code_kb)
                        .Parameters.AddWithValue("@code_m_daryaftkonande", code_mb)
                        .Parameters.AddWithValue("@code_t_daryaftkonande", code_tb)
                        .Parameters.AddWithValue("@code_t2_daryaftkonande", code_t2b)
                        .Parameters.AddWithValue("@code_gv_daryaftkonande", 0)
                        .Parameters.AddWithValue("@code_zv_daryaftkonande", 0)

                        .Parameters.AddWithValue("@code_g_daramad", 0)
                        .Parameters.AddWithValue("@code_k_daramad", 0)
                        .Parameters.AddWithValue("@code_m_daramad", 0)
                        .Parameters.AddWithValue("@code_t_daramad", 0)
                        .Parameters.AddWithValue("@code_t2_daramad", 0)
                        .Parameters.AddWithValue("@code_gv_daramad", 0)
                        .Parameters.AddWithValue("@code_zv_daramad", 0)
                        .Parameters.AddWithValue("@mablag_nagd", 0)

                        .Parameters.AddWithValue("@sh_phish", "")
                        .Parameters.AddWithValue("@shomarePlak", "")
                        .Parameters.AddWithValue("@date_fish", "")
                        .Parameters.AddWithValue("@kolbadahi", 0)
                        .Parameters.AddWithValue("@tasgit", "")
                        .Parameters.AddWithValue("@shomare_parvand1", "")
                        .Parameters.AddWithValue("@code_a", code_a)
                        .Parameters.AddWithValue("@code_sh", code_sh)
                        .Parameters.AddWithValue("@code_b", code_b)
                        .Parameters.AddWithValue("@code_da", code_da)
                        .Parameters.AddWithValue("@code_dy", code_dy)
                        Try
                            .ExecuteNonQuery()
                            ' Reads back the number just inserted. If the highest was 7, the
                            ' insert used 8, max_code now returns 9, and 9 - 1 = 8.
                            If Trim(TextBoxX1.Text) = "" Then
                                TextBoxX1.Text = max_code() - 1
                            End If
                        Catch ex As Exception
                        End Try
                    End With
                End If

                ' Runs whether the header was just created or already existed, linking this cheque
                ' to the document number in TextBoxX1.
                objDbfunctions.FunQry("update  daryaft2 set  IdKh='" & Val(TextBoxX1.Text) & "'  where Id='" & Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)

                Dim jam_mablagh As Double = 0
                Dim jam_chek As Double = 0
                If DataGridView1.RowCount > 0 Then
                    For j As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(j).Cells(0).Value = True Then
                            jam_mablagh += Val(DataGridView1.GetRow(j).Cells(3).Value.ToString)
                            jam_chek += 1

                        End If
                    Next
                End If
                t2.Text = jam_chek
                t1.Text = jam_mablagh.ToString("N0")

            End If
        Catch ex As Exception
        End Try

    End Sub

    Protected Overrides Sub DgShowKoli()
        Dim tbl_d As New DataTable
        tbl_d = objDbfunctions.FunQry("select * from daryaft1kh where    Noe=0 and   code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If tbl_d.Rows.Count > 0 Then
            TextBoxX2.Text = tbl_d.Rows(0)("date").ToString.Trim
            t3.Text = tbl_d.Rows(0)("sharh").ToString.Trim
            t4.Text = tbl_d.Rows(0)("sanad").ToString.Trim
            ' These codes are kept in fields because a later tick that inserts a header writes
            ' them as the receiver.
            code_gb = Val(tbl_d.Rows(0)("code_g_daryaftkonande").ToString.Trim)
            code_kb = Val(tbl_d.Rows(0)("code_k_daryaftkonande").ToString.Trim)
            code_mb = Val(tbl_d.Rows(0)("code_m_daryaftkonande").ToString.Trim)
            code_tb = Val(tbl_d.Rows(0)("code_t_daryaftkonande").ToString.Trim)
            code_t2b = Val(tbl_d.Rows(0)("code_t2_daryaftkonande").ToString.Trim)
            Dim tbl_b As New DataTable
            ' Looks up the display code and name of the receiver account; the boxes are blanked
            ' when the account is not found for this fiscal year.
            tbl_b = objDbfunctions.FunQry("select code_h,name_m from code_hasab where   code_g='" & code_gb & "' and  code_k='" & code_kb & "' and  code_m='" & code_mb & "' and  code_t='" & code_tb & "' and  code_t2='" & code_t2b & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If tbl_b.Rows.Count > 0 Then
                TextBoxX3.Text = tbl_b.Rows(0)("code_h").ToString.Trim
                t5.Text = tbl_b.Rows(0)("name_m").ToString.Trim
            Else
                TextBoxX3.Text = ""
                t5.Text = ""
            End If
            ButtonX1_Click(Nothing, Nothing)
        Else
            ' No document with this number: the form is cleared and the date defaults to
            ' date_roze, ready for a new document.
            TextBoxX2.Text = date_roze
            t3.Text = ""
            t4.Text = ""
            TextBoxX3.Text = ""
            t5.Text = ""
            DataGridView1.DataSource = Nothing
            t1.Clear()
            t2.Clear()

        End If
    End Sub

    Protected Overrides Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
        End Try
        ' VB applies Not before And, so this blocks navigation only when cheques are ticked and
        ' sanad is still 0.
        If Not Val(t2.Text) = 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Jumps to the highest document number in scope and reloads it.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where    Noe=0 and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
            Exit Sub
        End Try
    End Sub

    Protected Overrides Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
        End Try
        If Not Val(t2.Text) = 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Next document: the smallest number above the current one.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daryaft1kh  where   Noe=0 and  code_d>'" & Val(TextBoxX1.Text) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
            Exit Sub
        End Try
    End Sub

    Protected Overrides Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
        End Try
        If Not Val(t2.Text) = 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Previous document: the largest number below the current one.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where   Noe=0 and  code_d<'" & Val(TextBoxX1.Text) & "' and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()
        Catch ex As Exception
            TextBoxX1.Clear()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Takes the posting of document TextBoxX1 back: its lines (sh_atf = the document, noe_atf =
    ''' دریافت) leave voucher t4 and the header forgets the voucher. A voucher already made
    ''' permanent (sabt_m) must be taken back on the voucher itself first.
    ''' </summary>
    Protected Overrides Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ToolStripButton3.Enabled = False Then Exit Sub
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If KhBooksClosed() Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("select sabt_m from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddKhKeys(cmd)
        Dim sabt_m As Object = cmd.ExecuteScalar()
        If sabt_m IsNot Nothing AndAlso Not IsDBNull(sabt_m) AndAlso CBool(sabt_m) Then
            Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBoxX1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd.CommandText = "delete from sanad2 where code_s=@code_s and sh_atf=@sh_atf and noe_atf=@noe_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@sh_atf", Val(TextBoxX1.Text))
        cmd.Parameters.AddWithValue("@noe_atf", "دریافت")
        cmd.ExecuteNonQuery()
        cmd.CommandText = "update daryaft1kh set sanad='' where Noe=0 and code_d=@sh_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        t4.Text = ""
        SaveToolStripButton.Enabled = True
        ToolStripButton3.Enabled = False
        DgShowKoli()
    End Sub

    ''' <summary>
    ''' Deletes document TextBoxX1 (header in daryaft1kh, Noe 1) after the user agrees and
    ''' releases its cheques (IdKh = 0); refused once the document has a voucher (t4).
    ''' </summary>
    Protected Overrides Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ToolStripButton1.Enabled = False Then Exit Sub
        If Trim(t4.Text) <> "" And Val(t4.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("select count(*) from daryaft1kh where Noe=0 and code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da", ClsFunction.setcon())
        AddKhKeys(cmd)
        cmd.Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
        If Val(cmd.ExecuteScalar().ToString) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBoxX1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd.CommandText = "delete from daryaft1kh where Noe=0 and code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "update daryaft2 set IdKh=0 where IdKh=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        TextBoxX1.Text = ""
        NewToolStripButton_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Lists the received cheques at the cashbox that no document of these registers holds and that
    ''' fall due after the date in TextBoxX2, unticked,
    ''' and the cheques of document TextBoxX1, ticked. A posted document (t4) lists only its own.
    ''' </summary>
    Protected Overrides Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Const cols As String = " r, noe_chekA as noe_chek, mablag_chek, sh_chek, date_chek, sh_jari, name_bank_shobe, code_h_daramad_r, code_h_h_a, code_h_zv_h_a, code_h_t_a, code_h_zv_t_a, shomare_parvand, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r, code_t2_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a, code_bank_shobe, id, saheb_chek, code_gv_daramad, code_zv_daramad, name_h_daramad_r, SharhChek FROM daryaft_show_kol where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim cmd As New SqlCommand("", ClsFunction.setcon())
        AddKhKeys(cmd)
        cmd.Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
        cmd.Parameters.AddWithValue("@date", Trim(TextBoxX2.Text))
        Dim mine As String = "SELECT cast(1 as bit) as En," & cols & " and IdKh>0 and IdKh=@code_d"
        If Val(t4.Text) = 0 Then
            cmd.CommandText = "SELECT cast(0 as bit) as En," & cols & " and vaziat='nazdesandog' and IdKh=0 and IdDa=0 and IdVo=0 and IdNe=0 and date_chek>@date union " & mine & " order by sh_chek"
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.CheckBox
        Else
            cmd.CommandText = mine & " order by sh_chek"
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        Dim total As Double = 0, count As Integer = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("r") = i + 1
            If CBool(dt.Rows(i)("En")) Then
                total += Val(dt.Rows(i)("mablag_chek").ToString)
                count += 1
            End If
        Next
        DataGridView1.DataSource = dt
        For c As Integer = 0 To Math.Min(dt.Columns.Count, DataGridView1.RootTable.Columns.Count) - 1
            DataGridView1.RootTable.Columns(c).DataMember = dt.Columns(c).ColumnName
        Next
        t2.Text = count
        t1.Text = total.ToString("N0")
    End Sub

End Class
