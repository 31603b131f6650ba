Imports System.Data.SqlClient

' The asset receipt's own routines, after its twins: the goods receipt (Form_Gabz_Anbar_riyali1:
' ne), the handover minutes (Form_SoratjalaseTahvil: max_r, max_shamvalKala), the asset opening
' stock (Form_mojode_aval_dore_amval: max_shamval) and the older asset receipt
' (Form_Gabz_Anbar_riyali_amval1: print), on g_anbar1/g_anbar2 rows of kind noe='b'.
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1

    ''' <summary>Clears the form for a new receipt, unless the open one has lines and is not registered.</summary>
    Private Sub ne()
        If Val(TextBox10.Text) = 0 And Trim(TextBox1.Text) <> "" And DataGridView1.Rows.Count >= 1 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        TextBox1.Clear()
        TextBox22.Clear()
        TextBox2.Text = RTrim(Form_main.data1)
        TextBox2.Enabled = True
        For Each t As TextBox In {TextBox3, TextBox4, TextBox5, TextBox6, TextBox8, TextBox9, TextBox10, TextBox15, t1, t2, t3, t4, t5, t6}
            t.Clear()
        Next
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        j = -1
        k = -1
        Me.ActiveControl = TextBox2
    End Sub

    ''' <summary>The next line number r of the open receipt; 1 when it has none.</summary>
    Public Function max_r() As Integer
        Dim cmd As New SqlCommand("SELECT max(r) FROM g_anbar2 where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_g=@code_g", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return 1
        Return CInt(Val(v.ToString)) + 1
    End Function

    ' The highest asset number in the receipts/opening stock (view sh_amval) and the per-unit
    ' opening stock, within the years shartsalmalideh admits and, when given, one item group.
    Private Function bishtarin_shamval(ByVal code_g_k As Integer) As Integer
        Dim gt As Integer = 0
        For Each sql As String In {"select max(sh_amval) from sh_amval where " & shartsalmalideh & " 1=1" & If(code_g_k > 0, " and code_g_k=@g", ""),
                                   "select max(sh_amval) from mojode_aval_dore_amval_vahedha where " & shartsalmalideh & " 1=1" & If(code_g_k > 0, " and code_k_g=@g", "")}
            Dim cmd As New SqlCommand(sql, Form_voroda.con)
            cmd.Parameters.AddWithValue("@g", code_g_k)
            gt = Math.Max(gt, CInt(Val(cmd.ExecuteScalar() & "")))
        Next
        Return gt
    End Function

    ''' <summary>
    ''' The next asset number of a new line, numbered over all assets; 0 while sabt_asnad numbers
    ''' assets per item group (VabasteShAmval), which max_shamvalKala then does once the item is known.
    ''' </summary>
    Public Function max_shamval() As Integer
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT VabasteShAmval FROM sabt_asnad where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then Return 0
        Return bishtarin_shamval(0) + 1
    End Function

    ''' <summary>
    ''' The current line's asset number (column 6): kept when it has one or while sabt_asnad does
    ''' not number per item group; else the next number of its item group (column 12), written to
    ''' the line.
    ''' </summary>
    Public Function max_shamvalKala() As Integer
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        If Val(row.Cells(6).Value & "") > 0 Then Return CInt(Val(row.Cells(6).Value & ""))
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT VabasteShAmval FROM sabt_asnad where VabasteShAmval='0' ", ClsFunction.DataType.DataTable)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then Return CInt(Val(row.Cells(6).Value & ""))
        Dim cmd As New SqlCommand(" update g_anbar2 set sh_amval=0 where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_g=@code_g and r=@r", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@r", Val(row.Cells(0).Value & ""))
        cmd.ExecuteNonQuery()
        Dim gt As Integer = bishtarin_shamval(CInt(Val(row.Cells(12).Value & ""))) + 1
        row.Cells(6).Value = gt
        Return gt
    End Function

    ''' <summary>
    ''' Prints the registered receipt: outside municipalities the form's own layout (prints), else
    ''' the asset receipt layout with the amount in words and the signatories of its date, as the
    ''' older asset receipt prints it (Form_Gabz_Anbar_riyali_amval1.print).
    ''' </summary>
    Private Sub print()
        If Val(TextBox10.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Fensaro.set_narmafzar.NoeMali <> 1 And InStr(Fensaro.set_data.name_shercat, "شهرداری") < 1 Then
            prints()
            Exit Sub
        End If
        Try
            Dim mablag As String = Trim(Replace(TextBox4.Text, ",", ""))
            Dim horof As String = ""
            If Len(mablag) < 16 Then
                If Len(mablag) > 3 Then
                    Dim akhar As String = Trim(Three(CInt(Microsoft.VisualBasic.Right(mablag, 3))))
                    horof = Adad(CDbl(Microsoft.VisualBasic.Left(mablag, Len(mablag) - 3) & "000")) & If(akhar = "", "", " و " & akhar) & " ریال"
                Else
                    horof = Three(CInt(Val(mablag))) & " ریال"
                End If
            End If
            Dim cmd As New SqlCommand(" update mab set mab=@mab ", Form_voroda.con)
            cmd.Parameters.AddWithValue("@mab", horof)
            cmd.ExecuteNonQuery()
            Dim rep As New gabz_a_r_amval
            Dim tarikh As String = Replace(Trim(TextBox2.Text), "'", "''")
            Dim naghsh() As String = {"انباردار", "دوم", "سوم", "کارپرداز"}
            For n As Integer = 0 To naghsh.Length - 1
                Dim semat As String = "", name As String = ""
                Dim dt As DataTable = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'" & naghsh(n) & "' and code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    semat = Trim(dt.Rows(0)(0).ToString)
                    name = Trim(dt.Rows(0)(1).ToString)
                End If
                If n < 3 Then rep.SetParameterValue("samat" & (n + 1), semat)
                rep.SetParameterValue("name" & (n + 1), name)
            Next
            rep_set.seting(rep, "", "", "", "")
            rep.RecordSelectionFormula = "{g_anbar.noe}='b'  and {g_anbar.code_g}=" & Val(TextBox1.Text) & " and {g_anbar.code_a}=" & Val(TextBox7.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Whether the receipt's date (TextBox2) may be registered, as the other vouchers check theirs
    ''' (Form_havala_masraf_dakhalia.data): a real date inside the fiscal year; a date out of order
    ''' with this warehouse's asset receipts numbered before and after it is pointed out; a date
    ''' after today's (Form_main.data1) needs a Yes.
    ''' </summary>
    Private Function data() As Boolean
        Dim tarikh As String = Form_salmalia.ShamsiToMiladi(Trim(TextBox2.Text))
        If Not IsDate(tarikh) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim sal As New SqlCommand("SELECT shoro,payan FROM sal_mali where name=@name", Form_voroda.con)
        sal.Parameters.AddWithValue("@name", RTrim(Mid(namesalmali, 11, Len(namesalmali))))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sal)
            da.Fill(dt)
        End Using
        If dt.Rows.Count < 1 OrElse Trim(TextBox2.Text) < Trim(dt.Rows(0)(0).ToString) OrElse Trim(TextBox2.Text) > Trim(dt.Rows(0)(1).ToString) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim cmd As New SqlCommand("SELECT max(date) FROM g_anbar1 where noe='b' and " & shartsalmalideh & " code_a=@code_a and code_g<@code", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        Dim ghabl As Object = cmd.ExecuteScalar()
        cmd.CommandText = Replace(Replace(cmd.CommandText, "code_g<@code", "code_g>@code"), "max(date)", "min(date)")
        Dim baad As Object = cmd.ExecuteScalar()
        If ghabl IsNot Nothing AndAlso Not IsDBNull(ghabl) AndAlso IsDate(Form_salmalia.ShamsiToMiladi(Trim(ghabl.ToString))) AndAlso CDate(tarikh) < CDate(Form_salmalia.ShamsiToMiladi(Trim(ghabl.ToString))) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf baad IsNot Nothing AndAlso Not IsDBNull(baad) AndAlso IsDate(Form_salmalia.ShamsiToMiladi(Trim(baad.ToString))) AndAlso CDate(tarikh) > CDate(Form_salmalia.ShamsiToMiladi(Trim(baad.ToString))) Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If IsDate(Form_salmalia.ShamsiToMiladi(RTrim(Form_main.data1))) AndAlso CDate(tarikh) > CDate(Form_salmalia.ShamsiToMiladi(RTrim(Form_main.data1))) Then
            Return Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes
        End If
        Return True
    End Function

    ''' <summary>
    ''' Starts an asset receipt while none is open and the grid is empty, as the goods receipt does:
    ''' its header and first line (with the next asset number) under the warehouse's next receipt
    ''' number, which is then opened (TextBox1).
    ''' </summary>
    Private Sub insert()
        If Trim(TextBox1.Text) <> "" Or DataGridView1.Rows.Count > 0 Then Exit Sub
        Dim cmd As New SqlCommand("SELECT max(code_g) FROM g_anbar1 where noe='b' and " & shartsalmalideh & " code_a=@code_a", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_a", CStr(Val(TextBox7.Text)))
        Dim code As Integer = CInt(Val(cmd.ExecuteScalar() & "")) + 1
        cmd.CommandText = "insert into g_anbar1 (salmali,code_g,code_a,date,sharh,noe) values (@salmali,@code_g,@code_a,@date,@sharh,'b')"
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_g", code)
        cmd.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
        cmd.ExecuteNonQuery()
        cmd.CommandText = "insert into g_anbar2 (salmali,code_g,code_a,r,tadad,mab_v,sh_darkhast,noe,sh_amval) values (@salmali,@code_g,@code_a,1,1,0,0,'b',@sh_amval)"
        cmd.Parameters.AddWithValue("@sh_amval", max_shamval())
        cmd.ExecuteNonQuery()
        TextBox1.Text = code
    End Sub

    ' Enter on the description writes a new asset receipt and goes to its first line.
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        insert()
        sabt1()
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(3)
        End If
    End Sub
End Class
