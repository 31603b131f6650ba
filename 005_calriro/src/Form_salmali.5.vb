' Validates a fiscal period typed into this form and then either creates it or edits it within the
' scope given by code_a, code_sh, code_b, code_da and code_dy. sabt runs the checks in a fixed
' order: permission, an optional copy of the period from the code_dy '0' row, field and date
' checks, edition and year gates, the yearly coding workbook, the previous-period list, duplicate
' names and then the lookup by code. A new code first passes a licence count and an overlap check,
' then gets seeded groups and links, its sal_mali and samat rows and its yearly coding, and is
' mirrored into A_Frm_sal_mali. An existing code passes the overlap check and is updated: name and
' dates, or only the name once accounting documents exist for it. Rejections after the permission
' check clear the form's TestSabt flag, and alldeh suppresses the confirmation prompt and the grid
' refresh.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Fensaro
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing, so callers learn the outcome from TestSabt, from the message boxes and from
    ''' the rows written. Option Compare Text makes every string comparison below (=, &lt;,
    ''' &lt;&gt;) text-based and case-insensitive, and this includes the date ordering checks.
    ''' </summary>
    Public Sub sabt()
        ' Asks set_data.TestSabt whether the user may save in the base-information section's
        ' fiscal-year screen. A refusal exits before any field is read, and TestSabt is left as it
        ' was.
        If set_data.TestSabt("اطلاعات پایه", "مدیریت سال مالی") = False Then
            Exit Sub
        End If


        ' With SystemKh on and code_dy "1", the period is not taken from what the user typed.
        ' Code, start and end are copied from the code_dy '0' row in the same scope that has the
        ' same start date, and the typed name is kept through shorot.
        If Fensaro.set_narmafzar.SystemKh = True And code_dy = "1" Then
            Dim dtkh1 As New DataTable

            Dim shorot As String = TextBoxX2.Text

            ' Only the start date is escaped by doubling apostrophes. The scope codes go into the
            ' query unchanged, and the first matching row wins.
            dtkh1 = objDbfunctions.FunQry(" SELECT code,shoro,payan   FROM sal_mali   where shoro='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "'   and code_a='" & code_a & "'   and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If dtkh1.Rows.Count > 0 Then
                ' Val turns the stored code into a number, so a code that is not numeric becomes 0
                ' and is rejected by the check just below.
                TextBoxX1.Text = Val(dtkh1.Rows(0).Item(0).ToString)
                TextBoxX3.Text = Trim(dtkh1.Rows(0).Item(1).ToString)
                TextBoxX4.Text = Trim(dtkh1.Rows(0).Item(2).ToString)
                TextBoxX2.Text = shorot
            End If
            ' Rejects when no row matched or when the copied code is 0. The message says the
            ' fiscal year is not defined in the municipal financial system, and focus moves to the
            ' code box.
            If dtkh1.Rows.Count < 1 OrElse Val(TextBoxX1.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "سال مالی در سیستم مالی شهرداری تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
                TestSabt = False
                Exit Sub
            End If
        End If

        ' The period code is required. It is later placed unquoted in SQL comparisons and passed
        ' to Val, so it also has to pass IsNumeric on the next check.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد دوره را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            TestSabt = False
            Exit Sub
        End If
        If IsNumeric(Trim(TextBoxX1.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا کد دوره را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            TestSabt = False
            Exit Sub
        End If

        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام دوره را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            TestSabt = False
            Exit Sub
        End If
        ' Each date must convert through ShamsiToMiladi to a value that IsDate accepts. The start
        ' date is checked first, so only the first bad date is reported.
        If IsDate(ShamsiToMiladi(Trim(TextBoxX3.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ شروع را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            TestSabt = False
            Exit Sub
        End If
        If IsDate(ShamsiToMiladi(Trim(TextBoxX4.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ پایان را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            TestSabt = False
            Exit Sub
        End If

        ' Dates are ordered as plain strings, which works only when both use the same fixed-width
        ' year/month/day form. For example "1403/12/29" against a start of "1404/01/01" is
        ' rejected, while equal start and end dates pass.
        If Trim(TextBoxX4.Text) < Trim(TextBoxX3.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ پایان دوره کوچکتر از تاریخ شروع دوره می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            TestSabt = False
            Exit Sub
        End If

        ' On a non-demo install with NoeMali 3, a start or end whose first four characters exceed
        ' 1403 is refused with a request to contact the vendor for a coding update. For example, a
        ' start of "1404/01/01" gives Val("1404") = 1404 > 1403, so it is rejected.
        If (Val(Mid(TextBoxX3.Text, 1, 4)) > 1403 Or Val(Mid(TextBoxX4.Text, 1, 4)) > 1403) And set_data.demo = False And set_narmafzar.NoeMali = 3 Then
            Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدینگ با شرکت نمونه به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            TestSabt = False
            Exit Sub
        End If
        ' Demo installs accept only a period lying wholly inside 1394 or wholly inside 1393. A
        ' start of 1393/07/01 and an end of 1394/06/31 fail both pairs, so the period is rejected.
        If (Mid(TextBoxX3.Text, 1, 4) <> "1394" Or Mid(TextBoxX4.Text, 1, 4) <> "1394") And (Mid(TextBoxX3.Text, 1, 4) <> "1393" Or Mid(TextBoxX4.Text, 1, 4) <> "1393") And set_data.demo = True Then
            Pmsgbox.ShowMessage(1, "لطفا جهت تهیه نسخه اصلی نرم افزار با شرکت نمونه به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            TestSabt = False
            Exit Sub
        End If

        ' For these editions, when the start year is after 1395, a workbook named after the year
        ' must exist in the set_data.buffer folder, and its goroh_hasab sheet must return at least
        ' one row.
        If (set_narmafzar.NoeMali = 3 Or set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 5) And Val(Mid(TextBoxX3.Text, 1, 4)) > 1395 Then
            Dim nam_ As String
            Dim file_name_ As String = ""
            ' The file name prefix depends on the edition: NoeMali 3 uses the bare year, NoeMali 1
            ' (or 0 with SystemB) uses "Sha", and NoeMali 5 uses "Sho". For example, NoeMali 1
            ' with start 1398/01/01 gives Sha1398.xls.
            If set_narmafzar.NoeMali = 3 Then
                file_name_ = Mid(TextBoxX3.Text, 1, 4)
            End If
            If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Then
                file_name_ = "Sha" & Mid(TextBoxX3.Text, 1, 4)
            End If
            If set_narmafzar.NoeMali = 5 Then
                file_name_ = "Sho" & Mid(TextBoxX3.Text, 1, 4)
            End If
            ' This runs after the "Sho" assignment, so with shorab "1" a NoeMali 5 install looks
            ' for ShoB followed by the year instead.
            If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "1" Then
                file_name_ = "ShoB" & Mid(TextBoxX3.Text, 1, 4)
            End If
            ' The ACE OLEDB provider reads the .xls as Excel 8.0. HDR=YES takes the first row as
            ' column names, and IMEX=1 reads mixed-type columns as text.
            nam_ = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & set_data.buffer & "\" & file_name_ & ".xls; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
            Dim dta1 As New DataTable
            Dim da1 As New OleDbDataAdapter("Select * From [goroh_hasab$]", nam_)
            ' Any failure here, such as a missing file, provider or sheet, is swallowed and leaves
            ' dta1 empty. The empty table then triggers the "update the budget codes" rejection
            ' below.
            Try
                da1.Fill(dta1)
            Catch ex As Exception
            End Try
            If dta1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا جهت بروز رسانی کدهای بودجه با شرکت نمونه به شماره تماس 02100000000 تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
                TestSabt = False
                Exit Sub
            End If
        End If

        ' Fills ComboBox1 with the names of the periods in this scope that end before the new
        ' start, in code order. It then selects the last one, which has the highest code. When
        ' there are none, the list stays empty.
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT name,code from sal_mali   where payan  < '" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code", ClsFunction.DataType.DataTable)
        ComboBox1.Items.Clear()
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ComboBox1.Items.Add(Trim(dt.Rows(i).Item(0).ToString))
            Next
            ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        End If
        ' When the scope has any period at all, the combo text is replaced by the name of the
        ' period with the highest code, whatever its dates. This replaces the selection just made,
        ' and the text ends up in name_sal_gabl on insert.
        dt = objDbfunctions.FunQry("SELECT *  from sal_mali   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            dt = objDbfunctions.FunQry("SELECT name from sal_mali where code in (select  max(code)  from sal_mali    where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ComboBox1.Text = Trim(dt.Rows(0).Item(0).ToString)
            End If
        End If
        ' Rejects a name already used by another code in the same scope. The period's own code is
        ' excluded, so re-saving an existing period under its current name passes.
        dt = objDbfunctions.FunQry("SELECT name from sal_mali  where code <>" & Trim(TextBoxX1.Text) & " and name='" & Replace(Trim(TextBoxX2.Text), "'", "''") & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام دوره قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            TestSabt = False
            Exit Sub
        End If
        ' Whether a row with this code exists in the scope decides the branch below: no row means
        ' insert, a row means update.
        dt = objDbfunctions.FunQry("SELECT code from sal_mali  where code ='" & Trim(TextBoxX1.Text) & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

        ' When not running under alldeh, any answer other than Yes jumps to lododoff. That skips
        ' every write and leaves TestSabt untouched.
        If alldeh = False Then
            If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then
                GoTo lododoff
            End If
        End If


        ' cm gets its connection from ClsFunction.setcon. It is used only by the update branch;
        ' the insert branch builds its own commands.
        Dim cm As New SqlCommand
        cm.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            ' del_salmali runs before the licence and overlap checks, so it runs even when one of
            ' those checks then rejects the new period.
            del_salmali()


            ' The licence count check applies only to NoeMali 3 installs whose set_data.code is
            ' not 110. All other installs skip straight to the overlap check.
            If Val(set_data.code) = 110 Or set_narmafzar.NoeMali <> 3 Then

            Else
                If set_narmafzar.NoeMali = 3 Then
                    Dim dtsal As New DataTable
                    Dim dtcount As New DataTable
                    ' sharcat stores sal and count as bytes. They are decoded as UTF-8 into the
                    ' hidden boxes t_d_s and t_d_t and then decrypted.
                    dtcount = objDbfunctions.FunQry("select sal,count from sharcat", ClsFunction.DataType.DataTable)
                    If dtcount.Rows.Count < 0 Then
                        Pmsgbox.ShowMessage(1, "تعداد دهیاری ها بیشتر از حد مجاز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        TestSabt = False
                        Exit Sub
                    End If

                    ' When sharcat holds exactly one row and both its values decrypt to 1, the
                    ' whole per-year count check is skipped through tayid1.
                    If dtcount.Rows.Count = 1 Then

                        t_d_s.Text = System.Text.Encoding.UTF8.GetString(dtcount.Rows(0).Item(0)).ToString
                        t_d_t.Text = System.Text.Encoding.UTF8.GetString(dtcount.Rows(0).Item(1)).ToString
                        If Val(Encryptor.DecryptText(Trim(t_d_s.Text), "YOUR_ENCRYPTION_KEY")) = 1 And Val(Encryptor.DecryptText(Trim(t_d_t.Text), "YOUR_ENCRYPTION_KEY")) = 1 Then
                            GoTo tayid1
                        End If
                    End If


                    Dim st As String
                    st = Trim(TextBoxX3.Text)
                    Dim dtsh1 As New DataTable

                    Dim cm_sh As New SqlCommand
                    cm_sh.CommandType = CommandType.Text
                    cm_sh.Connection = ClsFunction.setcon()
                    ' The sharcat row for the start year is found by comparing stored bytes with
                    ' freshly encrypted bytes of the year. This matches only if EncryptText gives
                    ' the same output for the same year each time.
                    cm_sh.CommandText = "select sal,count,id from sharcat  where sal=@sal "
                    cm_sh.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(st, 1, 4), "YOUR_ENCRYPTION_KEY")))
                    Dim da1 As New SqlDataAdapter()
                    da1.SelectCommand = cm_sh
                    da1.Fill(dtsh1)


                    ' When the start year has no sharcat row, the year of an earlier period is
                    ' used instead: the start year of the highest-coded earlier period in a scope,
                    ' skipping rows with code_dy '039184'. If no earlier period exists, st keeps
                    ' the new start date, and the same year is looked up again.
                    If dtsh1.Rows.Count < 1 Then

                        dtsal = objDbfunctions.FunQry("select substring(shoro,1,4) from sal_mali as a  where  code_dy<>'039184' and   code in(select max(code)  from sal_mali where  substring(shoro,1,4)<'" & Replace(Mid(Trim(TextBoxX3.Text), 1, 4), "'", "''") & "'  and a.code_a=code_a and a.code_b=code_b and a.code_sh=code_sh and a.code_dy=code_dy and a.code_da=code_da   )", ClsFunction.DataType.DataTable)
                        If dtsal.Rows.Count > 0 Then
                            st = Trim(dtsal.Rows(0).Item(0).ToString)
                        End If
                        Dim cm2 As New SqlCommand
                        cm2.CommandType = CommandType.Text
                        cm2.Connection = ClsFunction.setcon()
                        cm2.CommandText = "select sal,count,id from sharcat  where sal=@sal "
                        cm2.Parameters.AddWithValue("@sal", System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(Mid(st, 1, 4), "YOUR_ENCRYPTION_KEY")))
                        Dim da2 As New SqlDataAdapter()
                        da2.SelectCommand = cm2
                        ' Fill adds into dtsh1, which is still empty at this point, so the licence
                        ' count comes from this fallback row when one exists.
                        da2.Fill(dtsh1)
                        If dtsh1.Rows.Count > 0 Then

                        Else
                            Pmsgbox.ShowMessage(1, "تعداد دهیاری ها بیشتر از حد مجاز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                            TestSabt = False

                            Exit Sub


                        End If

                    End If
                    ' p counts every sal_mali row starting in the same year, across all scopes
                    ' except code_dy '039184'. The count is taken before the new row is inserted.
                    Dim p As Integer = 0

                    dtsal = objDbfunctions.FunQry("select shoro from sal_mali where   code_dy<>'039184' and   substring(shoro,1,4)='" & Replace(Mid(Trim(TextBoxX3.Text), 1, 4), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    If dtsal.Rows.Count > 0 Then
                        p = dtsal.Rows.Count
                    End If
                    t_d_t.Text = ""
                    ' Row 0 is safe to read here, because every path that reaches this line has at
                    ' least one sharcat row in dtsh1.
                    t_d_t.Text = System.Text.Encoding.UTF8.GetString(dtsh1.Rows(0).Item(1)).ToString

                    Dim i2 As Integer = Val(Encryptor.DecryptText(Trim(t_d_t.Text), "YOUR_ENCRYPTION_KEY"))

                    ' Rejects when the allowed count decrypts to 0 or to text that Val reads as 0,
                    ' or when p already equals it. With an allowed count of 5, four existing
                    ' periods give p = 4 and the save proceeds; with five, p = 5 and it is
                    ' refused.
                    If Val(Encryptor.DecryptText(Trim(t_d_t.Text), "YOUR_ENCRYPTION_KEY")) = 0 Or p = Val(Encryptor.DecryptText(Trim(t_d_t.Text), "YOUR_ENCRYPTION_KEY")) Then
                        Pmsgbox.ShowMessage(1, "تعداد دهیاری ها بیشتر از حد مجاز می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        TestSabt = False

                        Exit Sub
                    End If

                End If
tayid1:
            End If


            ' Overlap test against the other codes in the scope, with start S and end E. An
            ' existing row clashes if it starts on or before S and ends within [S, E], starts
            ' within [S, E], or spans the whole of [S, E]. For example, an existing
            ' 1402/01/01–1402/12/29 against a new 1402/06/01–1403/05/31 matches the first case.
            dt = objDbfunctions.FunQry("select payan from sal_mali where  code <> " & Trim(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and ((shoro <= '" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and payan<='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "' and payan>='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "') or (shoro>='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and shoro<='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "')or(shoro<='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and payan>='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "')) ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ در محدوده دوره های قبلی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
                TestSabt = False
                Exit Sub
            End If


            ' An empty DataGridView1 sends the new period down the empty-seeding path, either
            ' sabt_khaliDeh or sabt_khaliSh depending on the edition. Otherwise the sabt_kDeh or
            ' sabt_kSh path runs in the else branch.
            If DataGridView1.Rows.Count < 1 Then

                If set_narmafzar.NoeMali = 3 Then
                    sabt_khaliDeh()
                Else
                    ' Exceptions from sabt_khaliSh are swallowed and the save continues.
                    ' sabt_khaliDeh is not wrapped, so its exceptions leave sabt.
                    Try
                        sabt_khaliSh()
                    Catch ex As Exception
                    End Try
                End If
                ' Four default groh_vabaste groups are added with code_m 1 to 4: natural persons,
                ' legal persons, departments and organisations, and staff. Their scope columns
                ' come from set_data rather than from the form's own code fields.
                Dim cm_1 As New SqlCommand
                cm_1.Connection = ClsFunction.setcon()
                cm_1.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cm_1.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cm_1.Parameters.AddWithValue("@code_m", 1)
                cm_1.Parameters.AddWithValue("@name_m", Trim("اشخاص حقیقی"))
                cm_1.Parameters.AddWithValue("@sharh", "")
                cm_1.Parameters.AddWithValue("@gofl", False)
                cm_1.Parameters.AddWithValue("@code_a", set_data.code_a)
                cm_1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cm_1.Parameters.AddWithValue("@code_b", set_data.code_b)
                cm_1.Parameters.AddWithValue("@code_da", set_data.code_da)
                cm_1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                ' A failed insert shows the database error and stops. Rows written by the earlier
                ' inserts and by the seeding calls are not undone here.
                Try
                    cm_1.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TestSabt = False
                    Exit Sub

                End Try

                Dim cm_2 As New SqlCommand
                cm_2.Connection = ClsFunction.setcon()
                cm_2.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cm_2.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cm_2.Parameters.AddWithValue("@code_m", 2)
                cm_2.Parameters.AddWithValue("@name_m", Trim("اشخاص حقوقی"))
                cm_2.Parameters.AddWithValue("@sharh", "")
                cm_2.Parameters.AddWithValue("@gofl", False)
                cm_2.Parameters.AddWithValue("@code_a", set_data.code_a)
                cm_2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cm_2.Parameters.AddWithValue("@code_b", set_data.code_b)
                cm_2.Parameters.AddWithValue("@code_da", set_data.code_da)
                cm_2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cm_2.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TestSabt = False
                    Exit Sub
                End Try


                Dim cm_3 As New SqlCommand
                cm_3.Connection = ClsFunction.setcon()
                cm_3.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cm_3.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cm_3.Parameters.AddWithValue("@code_m", 3)
                cm_3.Parameters.AddWithValue("@name_m", Trim("ادارات و سازمانها"))
                cm_3.Parameters.AddWithValue("@sharh", "")
                cm_3.Parameters.AddWithValue("@gofl", False)
                cm_3.Parameters.AddWithValue("@code_a", set_data.code_a)
                cm_3.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cm_3.Parameters.AddWithValue("@code_b", set_data.code_b)
                cm_3.Parameters.AddWithValue("@code_da", set_data.code_da)
                cm_3.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cm_3.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TestSabt = False
                    Exit Sub

                End Try


                Dim cm_4 As New SqlCommand
                cm_4.Connection = ClsFunction.setcon()
                cm_4.CommandText = "insert into groh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cm_4.Parameters.AddWithValue("@salmali", Trim(TextBoxX1.Text))
                cm_4.Parameters.AddWithValue("@code_m", 4)
                cm_4.Parameters.AddWithValue("@name_m", Trim("کارکنان"))
                cm_4.Parameters.AddWithValue("@sharh", "")
                cm_4.Parameters.AddWithValue("@gofl", False)
                cm_4.Parameters.AddWithValue("@code_a", set_data.code_a)
                cm_4.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cm_4.Parameters.AddWithValue("@code_b", set_data.code_b)
                cm_4.Parameters.AddWithValue("@code_da", set_data.code_da)
                cm_4.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    cm_4.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TestSabt = False
                    Exit Sub
                End Try
                ' For NoeMali 3, each of the four groups is linked to moein codes 1 to 3 under
                ' code_g 8 and code_k 15, giving twelve rows. code_h joins g, a two-digit k and a
                ' three-digit m; for example, 8, 15 and 1 give 815001.
                If set_narmafzar.NoeMali = 3 Then

                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','1','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','1','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','1','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")

                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','2','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','2','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','2','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")

                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','3','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','3','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','3','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")

                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','4','8','15','1','0','0','1','815001','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','4','8','15','2','0','0','1','815002','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")
                    objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','4','8','15','3','0','0','1','815003','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')")

                    ' The three moein_hasab accounts just linked are flagged noe_vabaste '1' for
                    ' this period and scope. FunQry is used to run the update, with the period
                    ' code unquoted.
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='8' and code_m='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Trim(TextBoxX1.Text) & "", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='8'and code_m='2' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Trim(TextBoxX1.Text) & " ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='8'and code_m='3'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Trim(TextBoxX1.Text) & "", ClsFunction.DataType.DataTable)
                Else
                    ' Editions other than 3 and 4 get the same twelve links under code_g 9 (915001
                    ' to 915003). Their scope columns are written as '0', while the moein_hasab
                    ' updates below use the real scope. NoeMali 4 gets neither the links nor the
                    ' updates.
                    If set_narmafzar.NoeMali <> 4 Then

                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','1','9','15','1','0','0','1','915001','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','1','9','15','2','0','0','1','915002','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','1','9','15','3','0','0','1','915003','0','0','0','0','0')")

                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','2','9','15','1','0','0','1','915001','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','2','9','15','2','0','0','1','915002','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','2','9','15','3','0','0','1','915003','0','0','0','0','0')")

                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','3','9','15','1','0','0','1','915001','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','3','9','15','2','0','0','1','915002','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','3','9','15','3','0','0','1','915003','0','0','0','0','0')")

                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','4','9','15','1','0','0','1','915001','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','4','9','15','2','0','0','1','915002','0','0','0','0','0')")
                        objDbfunctions.funNonQry(" insert into ertabat_groh_vabaste (salmali, code_groh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy)values('" & Trim(TextBoxX1.Text) & "','4','9','15','3','0','0','1','915003','0','0','0','0','0')")

                        objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='9' and code_m='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Trim(TextBoxX1.Text) & "", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='9'and code_m='2' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Trim(TextBoxX1.Text) & " ", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='15' and code_g='9'and code_m='3'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Trim(TextBoxX1.Text) & "", ClsFunction.DataType.DataTable)
                    End If
                End If
            Else
                ' Exceptions from either sabt_kDeh or sabt_kSh are swallowed, so the period row is
                ' still inserted if they fail.
                Try
                    If set_narmafzar.NoeMali = 3 Then
                        sabt_kDeh()
                    Else
                        sabt_kSh()
                    End If
                Catch ex As Exception
                End Try
            End If
            ' AddLegalSlots runs on both seeding paths before the sal_mali row for this code
            ' exists.
            AddLegalSlots(Trim(TextBoxX1.Text))

            If Fensaro.set_narmafzar.SystemAV = True Then

            End If

            Dim cm_ As New SqlCommand

            cm_.Connection = ClsFunction.setcon()

            ' The period row itself is written only after all the seeding above. name_sal_gabl
            ' takes whatever text ComboBox1 ended with, which may be empty when the scope had no
            ' earlier period.
            cm_.CommandText = "insert into sal_mali(code,name,shoro,payan,name_sal_gabl,code_a,code_sh,code_b,code_da,code_dy)values(@code,@name,@shoro,@payan,@name_sal_gabl,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cm_.Parameters.AddWithValue("@code", Trim(TextBoxX1.Text))
            cm_.Parameters.AddWithValue("@name", Trim(TextBoxX2.Text))
            cm_.Parameters.AddWithValue("@shoro", Trim(TextBoxX3.Text))
            cm_.Parameters.AddWithValue("@payan", Trim(TextBoxX4.Text))
            cm_.Parameters.AddWithValue("@name_sal_gabl", Trim(ComboBox1.Text))
            cm_.Parameters.AddWithValue("@code_a", code_a)
            cm_.Parameters.AddWithValue("@code_sh", code_sh)
            cm_.Parameters.AddWithValue("@code_b", code_b)
            cm_.Parameters.AddWithValue("@code_da", code_da)
            cm_.Parameters.AddWithValue("@code_dy", code_dy)

            ' If this insert fails, the error is shown and the seeded groups and links written
            ' earlier stay in place.
            Try
                cm_.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TestSabt = False
                Exit Sub
            End Try
            Dim dt1 As New DataTable
            ' The first samat row of any scope supplies tayid_karbar, tayid_poshtiban, chap,
            ' new_sanad and the h_ columns for the new scope's row. When samat is empty, the
            ' defaults are 0, 1, 1, 0 and zeros.
            dt1 = objDbfunctions.FunQry(" select * from samat ", ClsFunction.DataType.DataTable)
            Dim cm1 As New SqlCommand

            cm1.Connection = ClsFunction.setcon()
            cm1.CommandText = "insert into samat (name1,name2,name3,name4,samat1,samat2,samat3,samat4,tayid_karbar,tayid_poshtiban,kontrol_boje,kotrol_sh_chek,code_a,code_sh,code_b,code_da,code_dy,kotrol_sh_fish,chap,new_sanad , h_v, h_m, h_p, h_b, h_ch, h_c)values(@name1,@name2,@name3,@name4,@samat1,@samat2,@samat3,@samat4,@tayid_karbar,@tayid_poshtiban,@kontrol_boje,@kotrol_sh_chek,@code_a,@code_sh,@code_b,@code_da,@code_dy,@kotrol_sh_fish,@chap,@new_sanad,@h_v,@h_m,@h_p,@h_b,@h_ch,@h_c)"
            cm1.Parameters.AddWithValue("@name1", "")
            cm1.Parameters.AddWithValue("@name2", "")
            cm1.Parameters.AddWithValue("@name3", "")
            cm1.Parameters.AddWithValue("@name4", "")
            ' The four signature titles are fixed: accountant, financial manager, village head and
            ' chairman of the village council. The names stay empty.
            cm1.Parameters.AddWithValue("@samat1", ": حسابدار")
            cm1.Parameters.AddWithValue("@samat2", ": مدير مالی")
            cm1.Parameters.AddWithValue("@samat3", ": دهيار")
            cm1.Parameters.AddWithValue("@samat4", ": رئيس شوراي اسلامي روستا")
            If dt1.Rows.Count > 0 Then
                cm1.Parameters.AddWithValue("@tayid_karbar", dt1.Rows(0).Item("tayid_karbar"))
                cm1.Parameters.AddWithValue("@tayid_poshtiban", dt1.Rows(0).Item("tayid_poshtiban"))
            Else
                cm1.Parameters.AddWithValue("@tayid_karbar", 0)
                cm1.Parameters.AddWithValue("@tayid_poshtiban", 1)
            End If
            cm1.Parameters.AddWithValue("@kontrol_boje", 2)


            cm1.Parameters.AddWithValue("@kotrol_sh_chek", 0)
            cm1.Parameters.AddWithValue("@code_a", code_a)
            cm1.Parameters.AddWithValue("@code_sh", code_sh)
            cm1.Parameters.AddWithValue("@code_b", code_b)
            cm1.Parameters.AddWithValue("@code_da", code_da)
            cm1.Parameters.AddWithValue("@code_dy", code_dy)
            cm1.Parameters.AddWithValue("@kotrol_sh_fish", 2)
            If dt1.Rows.Count > 0 Then
                cm1.Parameters.AddWithValue("@chap", dt1.Rows(0).Item("chap"))
                cm1.Parameters.AddWithValue("@new_sanad", dt1.Rows(0).Item("new_sanad"))

                cm1.Parameters.AddWithValue("@h_v", dt1.Rows(0).Item("h_v"))
                cm1.Parameters.AddWithValue("@h_m", dt1.Rows(0).Item("h_m"))
                cm1.Parameters.AddWithValue("@h_p", dt1.Rows(0).Item("h_p"))
                cm1.Parameters.AddWithValue("@h_b", dt1.Rows(0).Item("h_b"))
                cm1.Parameters.AddWithValue("@h_ch", dt1.Rows(0).Item("h_ch"))

                ' h_c alone passes through Val, so an empty or null value becomes 0. The other
                ' copied columns are passed exactly as read.
                cm1.Parameters.AddWithValue("@h_c", Val(dt1.Rows(0).Item("h_c").ToString))
            Else
                cm1.Parameters.AddWithValue("@chap", 1)
                cm1.Parameters.AddWithValue("@new_sanad", 0)
                cm1.Parameters.AddWithValue("@h_v", 0)
                cm1.Parameters.AddWithValue("@h_m", 0)
                cm1.Parameters.AddWithValue("@h_p", 0)
                cm1.Parameters.AddWithValue("@h_b", 0)
                cm1.Parameters.AddWithValue("@h_ch", 0)
                cm1.Parameters.AddWithValue("@h_c", 0)
            End If

            ' A failed samat insert is ignored, and the period stays saved without its samat row.
            Try
                cm1.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' For NoeMali 3, start year 1392 loads no coding, and 1393 to 1395 call InsertCoding
            ' with the bare year. Each call passes the numeric period code.
            If set_narmafzar.NoeMali = 3 Then
                If Mid(TextBoxX3.Text, 1, 4) = "1392" Then


                ElseIf Mid(TextBoxX3.Text, 1, 4) = "1393" Then
                    InsertCoding("1393", True, Val(TextBoxX1.Text))


                ElseIf Mid(TextBoxX3.Text, 1, 4) = "1394" Then
                    InsertCoding("1394", True, Val(TextBoxX1.Text))


                ElseIf Mid(TextBoxX3.Text, 1, 4) = "1395" Then
                    InsertCoding("1395", True, Val(TextBoxX1.Text))


                End If

            End If
            ' Coding names follow the workbook names checked earlier: the bare year for NoeMali 3,
            ' "Sha" for NoeMali 1 (or 0 with SystemB), and "Sho" or "ShoB" for NoeMali 5. Years
            ' with no block here load no coding.
            If set_narmafzar.NoeMali = 3 Or set_narmafzar.NoeMali = 2 Or set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 5 Then
                If Mid(TextBoxX3.Text, 1, 4) = "1394" Then


                    ' NoeMali 5 periods starting in 1394 or 1395 load the 1396 coding, as the 1396
                    ' block does.
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1396", True, Val(TextBoxX1.Text))

                    End If
                End If

                If Mid(TextBoxX3.Text, 1, 4) = "1395" Then
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1396", True, Val(TextBoxX1.Text))

                    End If

                End If

                If Mid(TextBoxX3.Text, 1, 4) = "1396" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1396", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Then
                        InsertCoding("Sha1396", True, Val(TextBoxX1.Text))


                    End If
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1396", True, Val(TextBoxX1.Text))


                    End If

                End If


                If Mid(TextBoxX3.Text, 1, 4) = "1397" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1397", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Then
                        InsertCoding("Sha1397", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1397", True, Val(TextBoxX1.Text))

                    End If

                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1398" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1398", True, Val(TextBoxX1.Text))

                    End If
                    ' From 1398 on, NoeMali 2 also loads the "Sha" coding. For 1396 and 1397 it
                    ' loads none.
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 2 Then
                        InsertCoding("Sha1398", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1398", True, Val(TextBoxX1.Text))

                    End If
                End If

                If Mid(TextBoxX3.Text, 1, 4) = "1399" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1399", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 2 Then
                        InsertCoding("Sha1399", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1399", True, Val(TextBoxX1.Text))

                    End If
                End If

                If Mid(TextBoxX3.Text, 1, 4) = "1400" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1400", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 2 Then
                        InsertCoding("Sha1400", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 Then
                        InsertCoding("Sho1400", True, Val(TextBoxX1.Text))

                    End If

                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1401" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1401", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 2 Then
                        InsertCoding("Sha1401", True, Val(TextBoxX1.Text))

                    End If
                    ' From 1401 on, shorab picks between "Sho" and "ShoB". For example, NoeMali 5
                    ' with shorab "1" and a start of 1402/01/01 calls InsertCoding("ShoB1402",
                    ' True, code).
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "0" Then
                        InsertCoding("Sho1401", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "1" Then
                        InsertCoding("ShoB1401", True, Val(TextBoxX1.Text))

                    End If
                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1402" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1402", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 2 Then
                        InsertCoding("Sha1402", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "0" Then
                        InsertCoding("Sho1402", True, Val(TextBoxX1.Text))


                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "1" Then
                        InsertCoding("ShoB1402", True, Val(TextBoxX1.Text))
                    End If

                End If
                If Mid(TextBoxX3.Text, 1, 4) = "1403" Then
                    If set_narmafzar.NoeMali = 3 Then
                        InsertCoding("1403", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Or set_narmafzar.NoeMali = 2 Then
                        InsertCoding("Sha1403", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "0" Then
                        InsertCoding("Sho1403", True, Val(TextBoxX1.Text))

                    End If
                    If set_narmafzar.NoeMali = 5 And Fensaro.set_data.shorab = "1" Then
                        InsertCoding("ShoB1403", True, Val(TextBoxX1.Text))

                    End If

                End If


            End If

            ' The saved values are copied into A_Frm_sal_mali and its sabt is called. Any
            ' exception from it is ignored.
            A_Frm_sal_mali.TextBoxX1.Text = TextBoxX1.Text
            A_Frm_sal_mali.TextBoxX2.Text = TextBoxX2.Text
            A_Frm_sal_mali.TextBoxX3.Text = TextBoxX3.Text
            A_Frm_sal_mali.TextBoxX4.Text = TextBoxX4.Text
            A_Frm_sal_mali.ComboBox1.Text = ComboBox1.Text

            Try
                A_Frm_sal_mali.sabt()
            Catch ex As Exception
            End Try
            ' Only interactive saves refresh the form with db_show and clear it with new1. alldeh
            ' runs leave the fields as they are.
            If alldeh = False Then
                db_show()
                new1()
            End If


        Else
            ' The update branch runs the same overlap query. The result is acted on only after
            ' A_Frm_sal_mali.sabt has already been called, so that call happens even when the
            ' overlap then rejects this save.
            dt = objDbfunctions.FunQry("select payan from sal_mali where  code <> " & Trim(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and ((shoro <= '" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and payan<='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "' and payan>='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "') or (shoro>='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and shoro<='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "')or(shoro<='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and payan>='" & Replace(Trim(TextBoxX4.Text), "'", "''") & "')) ", ClsFunction.DataType.DataTable)
            A_Frm_sal_mali.TextBoxX1.Text = TextBoxX1.Text
            A_Frm_sal_mali.TextBoxX2.Text = TextBoxX2.Text
            A_Frm_sal_mali.TextBoxX3.Text = TextBoxX3.Text
            A_Frm_sal_mali.TextBoxX4.Text = TextBoxX4.Text
            A_Frm_sal_mali.ComboBox1.Text = ComboBox1.Text
            Try
                A_Frm_sal_mali.sabt()
            Catch ex As Exception
            End Try
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ در محدوده دوره های قبلی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TestSabt = False
                TextBoxX3.Focus()
                Exit Sub
            End If

            Dim dt1 As New DataTable
            ' Looks for accounting documents in sanad1 for this period and scope. Their presence
            ' decides whether the dates may still change.
            dt1 = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Val(TextBoxX1.Text) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            ' With no documents, the name, start and end are all updated for this code and scope.
            ' The values are taken untrimmed from the text boxes.
            If dt1.Rows.Count < 1 Then
                cm.CommandText = " update sal_mali set name=@name ,shoro=@shoro,payan=@payan where code='" & TextBoxX1.Text & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@name", TextBoxX2.Text)
                cm.Parameters.AddWithValue("@shoro", TextBoxX3.Text)
                cm.Parameters.AddWithValue("@payan", TextBoxX4.Text)
                Try
                    cm.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TestSabt = False
                    Exit Sub
                End Try
            Else
                ' Once documents exist, the user is told, and only the name is updated, so the
                ' period's dates stay fixed.
                Pmsgbox.ShowMessage(1, "برای سال مالی مورد نظر سند حسابداری ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                cm.CommandText = " update sal_mali set name=@name  where code='" & TextBoxX1.Text & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@name", TextBoxX2.Text)
                Try
                    cm.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TestSabt = False
                    Exit Sub
                End Try
            End If
            ' As on insert, db_show and new1 run only outside alldeh.
            If alldeh = False Then
                db_show()
                new1()


            End If
        End If
        Try
            If DateDiff("d", ShamsiToMiladi(Trim(TextBoxX3.Text)), ShamsiToMiladi(Trim(TextBoxX4.Text))) < 364 Then


            End If
            If DateDiff("d", ShamsiToMiladi(Trim(TextBoxX3.Text)), ShamsiToMiladi(Trim(TextBoxX4.Text))) > 364 Then


            End If
        Catch ex As Exception

        End Try
' A declined confirmation lands here, and so does a normal completion. No further work follows in
' either case.
lododoff:
        If set_narmafzar.NoeMali = 5 Then

            Exit Sub
        End If

    End Sub

End Class
