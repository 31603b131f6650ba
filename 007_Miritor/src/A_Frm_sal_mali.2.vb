' Saves a financial period (name, Shamsi start and end dates) from this form into p_sal_mali,
' scoped by the current code_a, code_sh, code_b, code_da and code_dy values in set_data. sabt runs
' validation, then checks per software type (set_narmafzar.NoeMali): a budget-code workbook for
' the start year, year limits for demo and full installs, and a per-year row allowance held
' encrypted in sharcat. It then chooses insert or update from whether the code already exists in
' scope. After a successful write it clears this form's FrmFlag entry, mirrors the period into
' Form_salmali, seeds default tax groups if none exist, runs entegale_tagvim and resets the form.
Option Strict Off
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Controls
Imports System.Text
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code of the preceding period; a value of 0 is written to code_sale_gabl as NULL.
    ''' </summary>
    Public code_sale_gabl As Integer
    ''' <summary>
    ''' Code of the period being saved, resolved inside sabt; it is reused for the duplicate-year
    ''' check, the insert or update, Form_salmali and entegale_tagvim.
    ''' </summary>
    Public cod As Integer
    ''' <summary>
    ''' Encrypts the start year so it can be matched against the byte values in sharcat.sal, and
    ''' decrypts the stored sal and count values.
    ''' </summary>
    Private Encryptor As New Encrypt

#Region "Send"
    ''' <summary>
    ''' Validates the form and then inserts a new p_sal_mali row or updates an existing one. Each
    ''' failed check shows an error, focuses the offending field and leaves without writing
    ''' anything.
    ''' </summary>
    Private Sub sabt()
        If Not SaveToolStripButton.Enabled Then Exit Sub
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام دوره را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            TextBoxX2.SelectAll()
            Exit Sub
        End If

        ' The start date is converted from Shamsi to Gregorian and must parse as a date; the end
        ' date gets the same check below.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX3.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            TextBoxX3.SelectAll()
            Exit Sub
        End If


        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX4.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            TextBoxX4.SelectAll()
            Exit Sub
        End If

        ' The dates are compared as text, so the order is only right for fixed-width strings, e.g.
        ' "1401/12/29" < "1402/01/01".
        If Trim(TextBoxX3.Text) > Trim(TextBoxX4.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ پایان دوره نمی تواند کوچکتر از تاریخ شروع باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            TextBoxX4.SelectAll()
            Exit Sub
        End If

        ' sabt_error is checked here and again after the confirmation dialog, so its rules apply
        ' at both points.
        If Not sabt_error() Then Exit Sub

        Dim DataTable As New DataTable

        DataTable = objDbfunctions.FunQry("SELECT code FROM p_sal_mali where code ='" & code_sale_gabl & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' For software types 1, 3 and 5 with a start year after 1395, a workbook for that year
        ' must exist under set_data.buffer. Type 1 adds the prefix "Sha" and type 5 adds "Sho", so
        ' type 1 starting 1402/01/01 reads Sha1402.xls. Its goroh_hasab sheet must have at least
        ' one row.
        If (set_narmafzar.NoeMali = 3 Or set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5) And Val(Mid(TextBoxX3.Text, 1, 4)) > 1395 Then
            Dim sal As String = ""
            If set_narmafzar.NoeMali = 3 Then sal = Mid(TextBoxX3.Text, 1, 4)
            If set_narmafzar.NoeMali = 1 Then sal = "Sha" & Mid(TextBoxX3.Text, 1, 4)
            If set_narmafzar.NoeMali = 5 Then sal = "Sho" & Mid(TextBoxX3.Text, 1, 4)

            Dim connection_string As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\" & sal & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
            Dim dt_goroh As New DataTable
            ' Any failure to open the file or sheet is swallowed, leaving dt_goroh empty, so a
            ' missing workbook ends in the support message below.
            Try
                Dim da_excel As New OleDbDataAdapter("Select * From [goroh_hasab$]", connection_string)
                da_excel.Fill(dt_goroh)
            Catch ex As Exception

            End Try
            If dt_goroh.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدهای بودجه با شرکت پشتیبان نرم افزار به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
                Exit Sub
            End If
        End If


        ' Full installs of type 3 cannot create periods starting after 1403.
        If Val(Mid(TextBoxX3.Text, 1, 4) > 1403) And (set_narmafzar.NoeMali = 3) And (Not set_data.demo) Then
            Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینگ با شرکت پشتیبان نرم افزار به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Sub
        End If

        ' Demo installs only accept periods whose start and end both fall in 1393, or both fall in
        ' 1394. For example, 1394/01/01–1394/12/29 passes, while 1393/10/01–1394/09/30 is
        ' rejected.
        If (Mid(TextBoxX3.Text, 1, 4) <> "1394" Or Mid(TextBoxX4.Text, 1, 4) <> "1394") And (Mid(TextBoxX3.Text, 1, 4) <> "1393" Or Mid(TextBoxX4.Text, 1, 4) <> "1393") And (set_data.demo) Then
            Pmsgbox.ShowMessage(1, "لطفا جهت تهیه نسخه اصلی نرم افزار با شرکت پشتیبان نرم افزار به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Sub
        End If

        ' Start plus 365 days is compared as text with the end date. Either mismatch only shows an
        ' informational message, and saving continues.
        If DateFunction.ShamsiDateAdd_day(Trim(TextBoxX3.Text), 365) < Trim(TextBoxX4.Text) Then
            Pmsgbox.ShowMessage(1, "طول دوره بیشتر از 365 روز می باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf Trim(DateFunction.ShamsiDateAdd_day(Trim(TextBoxX3.Text), 365)) > Trim(TextBoxX4.Text) Then
            Pmsgbox.ShowMessage(1, "طول دوره کمتر از 365 روز می باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        ' A blank code field creates a new period with the next code from max_code; otherwise the
        ' typed code is edited.
        If Trim(TextBoxX1.Text) = "" Then
            cod = max_code()
        Else
            cod = Val(Me.TextBoxX1.Text)
        End If
        ' Except for type 3, each start year may appear only once in sal_mali. The current code is
        ' excluded so that editing a period does not match its own row.
        If (set_narmafzar.NoeMali <> 3) Then
            Dim dt_code As New DataTable
            dt_code = objDbfunctions.FunQry("select code from sal_mali where substring(shoro,1,4) ='" & Replace(Mid(TextBoxX3.Text, 1, 4), "'", "''") & "' and code<>'" & cod & "' ", ClsFunction.DataType.DataTable)
            If dt_code.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "دوره مورد نظر در سیستم مالی با کد " & Trim(dt_code.Rows(0)(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
                Exit Sub
            End If
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If Not sabt_error() Then Exit Sub
        ' Whether a row with cod already exists in the current scope decides between the insert
        ' and update branches.
        DataTable = objDbfunctions.FunQry("SELECT code FROM p_sal_mali where code ='" & cod & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim sqlComm As New SqlCommand
        sqlComm.Connection = ClsFunction.setcon()

        If DataTable.Rows.Count < 1 Then
            ' User code 110 and every non-type-3 install skip the per-year allowance check and go
            ' straight to the insert.
            If Val(set_data.code_karbar) = 110 Or set_narmafzar.NoeMali <> 3 Then GoTo peyvast_sal
            Dim DT_SH As New DataTable
            DT_SH = objDbfunctions.FunQry("select sal,count from sharcat", ClsFunction.DataType.DataTable)
            If DT_SH.Rows.Count < 0 Then Exit Sub
            ' When sharcat holds exactly one row and both its decrypted sal and count equal 1, the
            ' allowance check is also skipped.
            If DT_SH.Rows.Count = 1 Then
                t_d_s.Text = Encoding.UTF8.GetString(DT_SH.Rows(0)(0)).ToString
                t_d_t.Text = Encoding.UTF8.GetString(DT_SH.Rows(0)(1)).ToString
                If Val(Encryptor.DecryptText(Trim(t_d_s.Text), "ENCRYPTION_KEY")) = 1 And Val(Encryptor.DecryptText(Trim(t_d_t.Text), "ENCRYPTION_KEY")) = 1 Then GoTo peyvast_sal
            End If


            ' Looks up the sharcat row for the start year by comparing the UTF-8 bytes of the
            ' encrypted year. A match needs EncryptText to give the same output for the same
            ' input.
            Dim sal_mali As String = Trim(TextBoxX3.Text)
            Dim sh_shard As New DataTable
            Dim Comshard_sal As New SqlCommand
            Comshard_sal.CommandType = CommandType.Text
            Comshard_sal.Connection = ClsFunction.setcon()
            Comshard_sal.CommandText = "select sal,count,id from sharcat  where sal=@sal "
            Comshard_sal.Parameters.AddWithValue("@sal", Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(sal_mali, 1, 4), "ENCRYPTION_KEY")))
            Dim Dataadapter_shard_sal As New SqlDataAdapter
            Dataadapter_shard_sal.SelectCommand = Comshard_sal
            Dataadapter_shard_sal.Fill(sh_shard)
            If sh_shard.Rows.Count < 1 Then

                ' If the start year has no sharcat row, the start year of the newest earlier
                ' period in the same scope is used instead (code_dy '039184' excluded). The lookup
                ' then runs again with that year.
                DataTable = objDbfunctions.FunQry("select substring(shoro,1,4) from p_sal_mali as a where   code_dy<>'039184' and  code in(select max(code)  from p_sal_mali where  substring(shoro,1,4)<'" & Replace(Mid(Trim(TextBoxX3.Text), 1, 4), "'", "''") & "'  and a.code_a=code_a and a.code_b=code_b and a.code_sh=code_sh and a.code_dy=code_dy and a.code_da=code_da  )", ClsFunction.DataType.DataTable)
                If DataTable.Rows.Count > 0 Then
                    sal_mali = Trim(DataTable.Rows(0)(0).ToString)
                End If
                Dim Comshard_sal_new As New SqlCommand
                Comshard_sal_new.CommandType = CommandType.Text
                Comshard_sal_new.Connection = ClsFunction.setcon()
                Comshard_sal_new.CommandText = "select sal,count,id from sharcat  where sal=@sal "
                Comshard_sal_new.Parameters.AddWithValue("@sal", Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(sal_mali, 1, 4), "ENCRYPTION_KEY")))
                Dim Dataadapter_shard_sal_new As New SqlDataAdapter
                Dataadapter_shard_sal_new.SelectCommand = Comshard_sal_new
                ' The retry fills the same sh_shard table, so a hit here gives the row read at
                ' next_step.
                Dataadapter_shard_sal_new.Fill(sh_shard)
                ' If the earlier year has no allowance row either, the save stops with the
                ' allowance-exceeded message.
                If sh_shard.Rows.Count > 0 Then GoTo next_step


                Pmsgbox.ShowMessage(1, "تعداد دهیاری ها بیشتر از حد مجاز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
next_step:
            Dim tedad_sharcat As Integer = 0
            ' Counts existing periods starting in the same year across all scopes, except code_dy
            ' '039184'.
            DataTable = objDbfunctions.FunQry("select shoro from p_sal_mali where  code_dy<>'039184' and    substring(shoro,1,4)='" & Replace(Mid(Trim(TextBoxX3.Text), 1, 4), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If DataTable.Rows.Count > 0 Then

                tedad_sharcat = DataTable.Rows.Count
            End If
            t_d_t.Text = ""
            t_d_t.Text = Encoding.UTF8.GetString(sh_shard.Rows(0)(1)).ToString
            Dim sh_shard_as_int As Integer = Val(Encryptor.DecryptText(Trim(t_d_t.Text), "ENCRYPTION_KEY"))
            ' Rejects when the decrypted allowance is 0, or when the count equals it exactly. With
            ' an allowance of 5, four existing rows allow the insert and five block it.
            If Val(Encryptor.DecryptText(Trim(t_d_t.Text), "ENCRYPTION_KEY")) = 0 Or tedad_sharcat = Val(Encryptor.DecryptText(Trim(t_d_t.Text), "ENCRYPTION_KEY")) Then
                Pmsgbox.ShowMessage(1, "تعداد دهیاری ها بیشتر از حد مجاز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
' Reached by the bypasses above and after a passing allowance check. The scope parameters are only
' needed by the insert, so they are added here.
peyvast_sal:
            sqlComm.CommandText = "insert into p_sal_mali(code,name,shoro,payan,code_sale_gabl,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)values(@code,@name,@shoro,@payan,@code_sale_gabl,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            sqlComm.Parameters.AddWithValue("@code", cod)
            sqlComm.Parameters.AddWithValue("@code_a", set_data.code_a)
            sqlComm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            sqlComm.Parameters.AddWithValue("@code_b", set_data.code_b)
            sqlComm.Parameters.AddWithValue("@code_da", set_data.code_da)
            sqlComm.Parameters.AddWithValue("@code_dy", set_data.code_dy)

        Else
            ' The update keeps code and scope unchanged and matches on them, with the values built
            ' into the SQL text.
            sqlComm.CommandText = " update p_sal_mali set flag=@flag,name=@name,sabt=@sabt,shoro=@shoro,payan=@payan,code_sale_gabl=@code_sale_gabl where code='" & cod & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        End If


        ' These parameters are shared by the insert and update texts built above.
        sqlComm.Parameters.AddWithValue("@name", Trim(TextBoxX2.Text))
        sqlComm.Parameters.AddWithValue("@shoro", Trim(TextBoxX3.Text))
        sqlComm.Parameters.AddWithValue("@payan", Trim(TextBoxX4.Text))
        If code_sale_gabl = 0 Then
            sqlComm.Parameters.AddWithValue("@code_sale_gabl", DBNull.Value)
        Else
            sqlComm.Parameters.AddWithValue("@code_sale_gabl", code_sale_gabl)
        End If
        sqlComm.Parameters.AddWithValue("@sabt", 1)
        sqlComm.Parameters.AddWithValue("@flag", 0)

        ' A failed write shows the database message and stops before any of the follow-up steps.
        Try
            sqlComm.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Try

            ' Removes this form's FrmFlag entry for the user, code and scope. A new period with a
            ' blank code field is matched with code 0, and any error is ignored.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBoxX1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        Catch ex As Exception

        End Try

        Try


            ' For every type except 0, the saved values are copied into Form_salmali and its own
            ' sabt is called. Errors there are swallowed, so they never undo this save.
            If set_narmafzar.NoeMali <> 0 Then
                Form_salmali.code_a = set_data.code_a
                Form_salmali.code_b = set_data.code_b
                Form_salmali.code_dy = set_data.code_dy
                Form_salmali.code_da = set_data.code_da
                Form_salmali.code_sh = set_data.code_sh
                Form_salmali.db_show()
                Form_salmali.TextBoxX1.Text = cod
                Form_salmali.TextBoxX2.Text = Trim(TextBoxX2.Text)
                Form_salmali.TextBoxX3.Text = Trim(TextBoxX3.Text)
                Form_salmali.TextBoxX4.Text = Trim(TextBoxX4.Text)
                Form_salmali.ComboBox1.Text = Trim(ComboBox1.Text)
                Form_salmali.sabt()
            End If

        Catch ex As Exception

        End Try

        ' The generated code is only announced for new periods, where the code field was blank.
        If Trim(TextBoxX1.Text) = "" Then Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & cod & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' If the edited period is the active one (set_data.id_salmali), the main form's caption
        ' shows the new name.
        If set_data.id_salmali = Val(Me.TextBoxX1.Text) And Val(Me.TextBoxX1.Text) <> 0 Then frm_main_payroll.ToolStripTextBox5.Text = "سال مالی :" & Trim(TextBoxX2.Text)

        Dim dataTable_ As New DataTable
        ' When the scope has no tax groups yet, defaults are seeded. Type 3 seeds with the scope
        ' codes, type 4 with zeros through SabtPhishfarzMali, and every other type with zeros
        ' through SabtPhishfarzPayShahrdari.
        dataTable_ = objDbfunctions.FunQry("select * from p_gorohe_maliati where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dataTable_.Rows.Count < 1 Then
            If set_narmafzar.NoeMali = 3 Then
                set_data.SabtPhishfarzPayDeh(set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)

            ElseIf set_narmafzar.NoeMali = 4 Then
                set_data.SabtPhishfarzMali(0, 0, 0, 0, 0)

            Else
                set_data.SabtPhishfarzPayShahrdari(0, 0, 0, 0, 0)
            End If
        End If

        ' entegale_tagvim runs for the saved code; a failure is reported but the form still
        ' resets.
        Try
            entegale_tagvim(cod)

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        reset()
        Try
            ' After reset, the last grid row becomes current with nothing selected. An empty grid
            ' raises an exception that is ignored.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
