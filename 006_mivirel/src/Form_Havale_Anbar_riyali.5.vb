Imports System.Data.SqlClient

' The goods issue's own routines, after its twin the asset issue (Form_Havale_Anbar_riyali_amval:
' sabt_a, b_sabt, del, code_hasab_m/t, print) and the goods receipt (Form_Gabz_Anbar_riyali1:
' check_tadad over the stock card), on havale_a1/havale_a2 rows of kind noe='a' of the fiscal year.
Partial Public Class Form_Havale_Anbar_riyali

    ' A command on the shared connection whose text ends in this issue's year, warehouse and number.
    Private Function havale_cmd(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql & " where noe='a' and salmali=@salmali and code_a=@code_a and code_h=@code_h", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
        Return cmd
    End Function

    ' TextBox9 holds the header's sabt as loaded (True/False) or as set here (1 or empty).
    Private Function sabt_shode() As Boolean
        Return Val(TextBox9.Text) <> 0 OrElse Trim(TextBox9.Text).ToLower = "true"
    End Function

    Private Sub baz_shode()
        Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>Saves the header (date, description, receiver, branch, place, total) of the open, unregistered issue.</summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or Trim(TextBox1.Text) = "" Or sabt_shode() Then Exit Sub
        Dim cmd As SqlCommand = havale_cmd(" update havale_a1 set date=@date,sharh=@sharh,masrafkonande=@masrafkonande,shobe=@shobe,mahal=@mahal,sum_k=@sum_k")
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
        cmd.Parameters.AddWithValue("@masrafkonande", Trim(tt1.Text))
        cmd.Parameters.AddWithValue("@shobe", Trim(tt2.Text))
        cmd.Parameters.AddWithValue("@mahal", Trim(tt3.Text))
        cmd.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Saves the current grid line of the open, unregistered issue (matched by its r), shows its
    ''' amount (quantity times unit amount) and brings the issue's totals up to date.
    ''' </summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Or sabt_shode() Then Exit Sub
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.Columns.Count < 20 Then Exit Sub
        Dim c As DataGridViewCellCollection = DataGridView1.CurrentRow.Cells
        Dim tadad As Double = Val(Replace(c(10).Value & "", ",", ""))
        Dim mab_v As Double = Val(Replace(c(11).Value & "", ",", ""))
        Dim cmd As SqlCommand = havale_cmd(" update havale_a2 set code_h_k=@code_h_k,tadad=@tadad,mab_v=@mab_v,code_k_k=@code_k_k,code_m_k=@code_m_k,code_k_m=@code_k_m,code_m_m=@code_m_m,code_k_t=@code_k_t,code_m_t=@code_m_t,sh_gabz=@sh_gabz")
        cmd.CommandText &= " and r=@r"
        cmd.Parameters.AddWithValue("@code_h_k", Trim(c(3).Value & ""))
        cmd.Parameters.AddWithValue("@tadad", tadad)
        cmd.Parameters.AddWithValue("@mab_v", mab_v)
        cmd.Parameters.AddWithValue("@code_k_k", Val(c(13).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_k", Val(c(14).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_m", Val(c(15).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_m", Val(c(16).Value & ""))
        cmd.Parameters.AddWithValue("@code_k_t", Val(c(17).Value & ""))
        cmd.Parameters.AddWithValue("@code_m_t", Val(c(18).Value & ""))
        cmd.Parameters.AddWithValue("@sh_gabz", Val(c(19).Value & ""))
        cmd.Parameters.AddWithValue("@r", Val(c(0).Value & ""))
        Try
            cmd.ExecuteNonQuery()
            c(12).Value = Math.Round(Math.Round(tadad, 2) * Math.Round(mab_v, 2))
            Dim jam As SqlCommand = havale_cmd("SELECT sum(tadad),sum(tadad*mab_v) FROM havale_a2")
            Using rd As SqlDataReader = jam.ExecuteReader()
                If rd.Read() Then
                    TextBox5.Text = CStr(Val(rd(0).ToString))
                    TextBox4.Text = CStr(Math.Round(Val(rd(1).ToString)))
                End If
            End Using
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the issue: saves the header, drops incomplete lines (no item or quantity, and no
    ''' amount unless sabt_asnad allows issuing without stock) after asking, and marks it registered.
    ''' </summary>
    Private Sub sabt_a()
        If ClsFunction.test_bastan_salmali(CInt(Val(Form_main.TextBox5.Text))) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then baz_shode() : Exit Sub
        If sabt_shode() Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not IsDate(ShamsiToMiladi(Trim(TextBox2.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not Form_moro_asnad_a.b_hasab() Then Exit Sub
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        sabt2()
        If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        sabt1()
        Dim manfi As Boolean = False
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT forosh_ba_mojode_manfi FROM sabt_asnad ", ClsFunction.DataType.DataTable)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0)) Then manfi = CBool(dt.Rows(0)(0))
        Dim naghes As String = " and (code_h_k='' or code_h_k is null or tadad=0 or tadad is null" & If(manfi, "", " or mab_v=0 or mab_v is null") & ")"
        Dim cmd As SqlCommand = havale_cmd("SELECT count(*) FROM havale_a2")
        cmd.CommandText &= naghes
        If Val(cmd.ExecuteScalar() & "") > 0 Then
            If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ElseIf Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        cmd = havale_cmd(" delete from havale_a2")
        cmd.CommandText &= naghes
        cmd.ExecuteNonQuery()
        db_show()
        If Val(Replace(TextBox5.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        cmd = havale_cmd(" update havale_a1 set sabt=@sabt,sum_k=@sum_k")
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
        cmd.ExecuteNonQuery()
        TextBox9.Text = "1"
    End Sub

    ''' <summary>Takes a registered issue back to unregistered.</summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(CInt(Val(Form_main.TextBox5.Text))) = False Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then baz_shode() : Exit Sub
        If Not sabt_shode() Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim cmd As SqlCommand = havale_cmd(" update havale_a1 set sabt=@sabt")
            cmd.Parameters.AddWithValue("@sabt", 0)
            cmd.ExecuteNonQuery()
            TextBox9.Text = ""
        End If
    End Sub

    ''' <summary>Deletes the open issue, header and lines, while it is not registered.</summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then baz_shode() : Exit Sub
        If sabt_shode() Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(havale_cmd("SELECT count(*) FROM havale_a1").ExecuteScalar() & "") < 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            havale_cmd(" delete from havale_a1").ExecuteNonQuery()
            havale_cmd(" delete from havale_a2").ExecuteNonQuery()
            TextBox1.Text = ""
            ne()
        End If
    End Sub

    ''' <summary>Prints the registered issue, as the issue by quantity prints its own (Form_Havale_Anbar_magdari.print).</summary>
    Private Sub print()
        If Val(TextBox9.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            report.Load(Form_voroda.directory & "\report\havale_a.rpt")
            rep_set.seting(report, "", "", "", "")
            report.RecordSelectionFormula = "{havale_a.salmali}=" & Val(codesalmali) & " and {havale_a.noe}='a' and {havale_a.code_h}=" & Val(TextBox1.Text) & " and {havale_a.code_a}=" & Val(TextBox7.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows in TextBox21 the stock of the current line's item in warehouse TextBox7 up to the
    ''' issue's date (the stock card kardaks_kala, as Form_Gabz_Anbar_riyali1.check_tadad reads it),
    ''' red when the line asks for more; says whether the stock covers the line.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            If DataGridView1.CurrentRow Is Nothing Then Return False
            Dim cmd As New SqlCommand("SELECT sum(case when Expr2 in (1,2,4) then tadad when Expr2 in (8,10) then -tadad else 0 end) FROM kardaks_kala where salmali=@salmali and code_a=@code_a and code_k_g=@code_k_g and code_k_k=@code_k_k and date<=@date", Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
            cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
            cmd.Parameters.AddWithValue("@code_k_g", Val(DataGridView1.CurrentRow.Cells(13).Value & ""))
            cmd.Parameters.AddWithValue("@code_k_k", Val(DataGridView1.CurrentRow.Cells(14).Value & ""))
            cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            Dim mojodi As Double = Val(cmd.ExecuteScalar() & "")
            TextBox21.Text = CStr(mojodi)
            test_insert_row_bamojodemanfi = mojodi >= 0
            TextBox21.BackColor = If(mojodi < 0, Color.Red, Color.White)
            Return mojodi >= 0
        Catch ex As Exception
            TextBox21.Clear()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the item code typed in column 3 against this year's items (code1 followed by code2):
    ''' one match fills name, unit and the group/item codes (columns 4, 9, 13, 14); none clears them,
    ''' says so and keeps the cell to return to.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Dim cmd As New SqlCommand("SELECT code1,code2,name2,vahad FROM kala where salmali=@salmali and ltrim(rtrim(code1))+ltrim(rtrim(code2))=@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code", Trim(DataGridView1.CurrentRow.Cells(3).Value & ""))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        If dt.Rows.Count <> 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(4).Value = ""
            DataGridView1.CurrentRow.Cells(13).Value = 0
            DataGridView1.CurrentRow.Cells(14).Value = 0
            Return False
        End If
        DataGridView1.CurrentRow.Cells(4).Value = Trim(dt.Rows(0)("name2").ToString)
        DataGridView1.CurrentRow.Cells(9).Value = Trim(dt.Rows(0)("vahad").ToString)
        DataGridView1.CurrentRow.Cells(13).Value = Val(dt.Rows(0)("code1").ToString)
        DataGridView1.CurrentRow.Cells(14).Value = Val(dt.Rows(0)("code2").ToString)
        Return True
    End Function

    ''' <summary>The place of use in column 5: an account of ledger 102; its name to column 6, its codes to 15 and 16.</summary>
    Private Function code_hasab_m() As Boolean
        Return hasab(102, 5, 6, 15, 16)
    End Function

    ''' <summary>The receiver in column 7: an account of ledger 101; its name to column 8, its codes to 17 and 18.</summary>
    Private Function code_hasab_t() As Boolean
        Return hasab(101, 7, 8, 17, 18)
    End Function

    ' As Form_Havale_Anbar_riyali_amval.code_hasab_m/t: the account code2 in column sotun of ledger
    ' code1 of this year; a miss zeroes the row's cells and says so.
    Private Function hasab(ByVal code1 As Integer, ByVal sotun As Integer, ByVal sotun_name As Integer, ByVal sotun_k As Integer, ByVal sotun_m As Integer) As Boolean
        Dim cmd As New SqlCommand("SELECT name2 FROM hasab_moein where salmali=@salmali and code1=@code1 and code2=@code2", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.Parameters.AddWithValue("@code1", code1)
        cmd.Parameters.AddWithValue("@code2", Val(DataGridView1.CurrentRow.Cells(sotun).Value & ""))
        Dim name As Object = cmd.ExecuteScalar()
        If name Is Nothing OrElse IsDBNull(name) Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(sotun).Value = 0
            DataGridView1.CurrentRow.Cells(sotun_name).Value = ""
            DataGridView1.CurrentRow.Cells(sotun_k).Value = 0
            DataGridView1.CurrentRow.Cells(sotun_m).Value = 0
            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Return False
        End If
        DataGridView1.CurrentRow.Cells(sotun_name).Value = Trim(name.ToString)
        DataGridView1.CurrentRow.Cells(sotun_k).Value = code1
        DataGridView1.CurrentRow.Cells(sotun_m).Value = Val(DataGridView1.CurrentRow.Cells(sotun).Value & "")
        Return True
    End Function
End Class
