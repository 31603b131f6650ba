' Registers, un-registers and deletes the record identified by t1 in fiscal year codesalmali. The
' record is stored as a header row in Darkhastkharid1 and detail rows in Darkhastkharid2. Toolbar
' clicks route to sabt_a, b_sabt and del, and each first compares t1 with TextBox22, refusing to
' act when they differ. TextBox10 carries the registered state, and its TextChanged handler locks
' or unlocks the grid and fields, so registering and un-registering both end by reloading the
' record or changing TextBox10. Rows in g_anbar2 that point at the record block both
' un-registering and deleting. The remaining handlers keep numeric boxes comma-formatted, and Adad
' spells a number out in Persian words.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.AdvTree
Imports System.Drawing.Printing

Partial Public Class Form_DarkhastKharid2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both boxes must be non-empty before sabt_a registers the record; it moves focus to whichever
    ''' one is empty.
    ''' </summary>
    Friend WithEvents t6 As Fensaro.TextboxX_chekadAll
    Friend WithEvents t4 As Fensaro.TextboxX_chekadAll

    ''' <summary>
    ''' Name shown in the conflict message when t1 and TextBox22 disagree.
    ''' </summary>
    Dim namekarbar As String

    ''' <summary>
    ''' Checks run in a fixed order: fiscal year open, t1 matching TextBox22, data(), date, b_hasab,
    ''' total size and required fields. Then comes confirmation, removal of incomplete detail rows,
    ''' and finally sabt=1 on the header. Any check that fails before the confirmation shows a
    ''' message and changes nothing in the database.
    ''' </summary>
    Private Sub sabt_a()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If
        Try
            ' Commits a cell still in edit mode so its value reaches the grid's data source before
            ' validation; any exception from EndEdit is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' A mismatch between t1 and TextBox22 aborts with a message naming namekarbar.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then

            Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If data() = False Then
            Exit Sub
        End If
        ' The Shamsi date in th must convert through ShamsiToMiladi to a valid Gregorian date.
        If IsDate(ShamsiToMiladi(th.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ حواله را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab() = True Then

        Else
            Exit Sub

        End If

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' An empty TextBox10 means the record is not yet registered; otherwise the else branch
        ' only reports that it already is.
        If Trim(TextBox10.Text) = "" Then
            ' Commas are removed before counting, so only digits count: "1,234,567,890,123" has 13
            ' digits and is rejected, while 12 digits pass.
            If Len(Trim(Replace(t10.Text, ",", "", 1))) > 12 Then
                Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' sabt1 runs before the required-field checks below, so t9 is tested as it stands
            ' after that call.
            sabt1()
            If Trim(t9.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Trim(t4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا درخواست کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t4.Focus()
                Exit Sub
            End If
            If Trim(t6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا مصرف کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Focus()
                Exit Sub
            End If
            Dim satrha_nages As New DataTable
            Dim q1 As String
            ' A detail row is incomplete when code_k or tadad is zero or NULL.
            q1 = " select * from  Darkhastkharid2 where  code_g=" & Val(t1.Text) & " and  " & _
                   "  (  code_k=0 or code_k is null or tadad=0 or tadad is null  )  and salmali='" & codesalmali & "'"

            satrha_nages = objDbfunctions.FunQry(q1, ClsFunction.DataType.DataTable)
            If satrha_nages.Rows.Count > 0 Then
                Dim satrha_kamel As DataTable
                ' Complete rows need both code_k and tadad non-zero; NULLs fail the <> test in
                ' SQL, so they are excluded too. If only incomplete rows exist, there is nothing
                ' left to register.
                satrha_kamel = FillTable(" select * from  Darkhastkharid2 where  code_g=@p0 and  " & _
                   "  code_k<>0 and tadad<>0  and salmali=@p1", Val(t1.Text), If(codesalmali, ""))
                If satrha_kamel.Rows.Count = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Warns that incomplete rows will be deleted; answering No leaves everything
                ' unchanged.
                If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            Else
                If Not Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            ' Deletion happens only after confirmation. With no detail rows at all, del_k also
            ' removes the header.
            del_k()
            db_show()

            ' t9 is tested again after del_k and db_show, so a zero value stops here after
            ' incomplete rows have already been removed.
            If Val(Replace(t9.Text, ",", "", 1)) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = Form_voroda.con
            ' Only the header is marked registered; detail rows are not updated.
            cmd.CommandText = " update Darkhastkharid1 set sabt=@sabt where   code_g=@code_g and salmali=@salmali"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@sabt", 1)
            cmd.Parameters.AddWithValue("@code_g", Val(t1.Text))
            cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            cmd.ExecuteNonQuery()
            Dim ccount As Integer
            ' Val normalises the code, e.g. " 015" becomes 15. Clearing first makes t1's text
            ' change on both assignments even when the value is the same.
            ccount = Val(t1.Text)
            t1.Clear()
            t1.Text = ccount
            ' The request is opened again as registered (TextBox10), as Enter in its number opens it.
            insert1_aval()
        Else

            Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If


    End Sub

    ''' <summary>
    ''' Incomplete detail rows for the current code and year are deleted first. The header is then
    ''' deleted only if no detail rows remain. The order matters, because the header test reads
    ''' Darkhastkharid2 after the first delete.
    ''' </summary>
    Private Sub del_k()
        Dim cmd1 As New SqlClient.SqlCommand
        cmd1.Connection = Form_voroda.con
        cmd1.CommandText = " delete from  Darkhastkharid2 where  code_g=@code_g and  " & _
            "  (  code_k=0 or code_k is null or tadad=0 or tadad is null   )  and salmali=@salmali"
        cmd1.CommandType = CommandType.Text
        cmd1.Parameters.AddWithValue("@code_g", Val(t1.Text))
        cmd1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd1.ExecuteNonQuery()
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = Form_voroda.con
        cmd.CommandText = " delete from  Darkhastkharid1 where    code_g=@code_g and  " & _
        "  code_g not in (select code_g from Darkhastkharid2 where   code_g=@code_g  and  salmali=@salmali) and salmali=@salmali"

        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_g", Val(t1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub
    ''' <summary>
    ''' Returns a registered record to editing. This is blocked when a g_anbar2 row refers to it
    ''' through code_gKh and salmaliKh; otherwise sabt is set to 0 after confirmation.
    ''' </summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then

            Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' A TextBox10 value of "-1" counts as not registered here, although the TextBox10 handler
        ' treats -1 as locked.
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then

            Dim gabzha As New DataTable
            gabzha = objDbfunctions.FunQry("select code_g from g_anbar2 where  code_gKh=" & Val(t1.Text) & " and salmaliKh='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
            If gabzha.Rows.Count > 0 Then
                ' Only the first referencing entry is named in the message.
                Pmsgbox.ShowMessage(1, "درخواست فوق در قبض انبار" & Val(gabzha.Rows(0).Item(0).ToString) & "استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim cmd As New SqlClient.SqlCommand

                cmd.Connection = Form_voroda.con

                cmd.CommandText = " update Darkhastkharid1 set sabt=@sabt where  code_g=@code_g and salmali=@salmali"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@sabt", 0)
                cmd.Parameters.AddWithValue("@code_g", Val(t1.Text))
                cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd.ExecuteNonQuery()
                ' Clearing TextBox10 raises its TextChanged handler, which sees Val = 0 and
                ' re-enables the grid and fields.
                TextBox10.Text = ""

            End If
        Else


            Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If


    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Deletes an unregistered record together with its detail rows and its zamayemA entry. Unlike
    ''' sabt_a and b_sabt, it does not call test_bastan_salmali.
    ''' </summary>
    Private Sub del()

        If Trim(t1.Text) <> Trim(TextBox22.Text) Then

            Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Val of "" or "0" is 0, so only unregistered records reach the delete; "-1" gives -1 and
        ' falls to the registered message.
        If Val(TextBox10.Text) = 0 Then

            Dim wwwwwe As New DataTable
            wwwwwe = objDbfunctions.FunQry("select * from g_anbar2 where salmaliKh='" & codesalmali & "' and code_gKh='" & Val(t1.Text) & "' ", ClsFunction.DataType.DataTable)
            If wwwwwe.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Dim da1ta1 As New SqlDataAdapter
            Dim ds1ta1 As New DataSet

            da1ta1.SelectCommand = New SqlClient.SqlCommand

            da1ta1.SelectCommand.Connection = Form_voroda.con
            da1ta1.SelectCommand.CommandText = "SELECT * FROM  Darkhastkharid1  where  code_g=@code_g and salmali=@salmali"
            da1ta1.SelectCommand.CommandType = CommandType.Text
            da1ta1.SelectCommand.Parameters.AddWithValue("@code_g", t1.Text)
            da1ta1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ' The DataSet table name is just a label; the rows come from Darkhastkharid1.
            da1ta1.Fill(ds1ta1, "factor_forosh1")

            If ds1ta1.Tables("factor_forosh1").Rows.Count > 0 Then


                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd2 As New SqlClient.SqlCommand

                    cmd2.Connection = Form_voroda.con
                    cmd2.CommandText = " delete from Darkhastkharid1 where  code_g=@code_g and salmali=@salmali"
                    cmd2.CommandType = CommandType.Text
                    cmd2.Parameters.AddWithValue("@code_g", t1.Text)
                    cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

                    cmd2.ExecuteNonQuery()

                    ' cmd2 keeps the parameters from the header delete, so the detail delete uses
                    ' the same code and year.
                    cmd2.CommandText = " delete from Darkhastkharid2 where  code_g=@code_g and salmali=@salmali"
                    cmd2.CommandType = CommandType.Text

                    cmd2.ExecuteNonQuery()


                    ' Removes the zamayemA row of Noe '11' for this code and year whose other
                    ' reference codes are all '0'.
                    objDbfunctions.FunQry("delete  from zamayemA where  Noe='11' and code_s =" & Val(t1.Text) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

                    t1.Text = ""
                    ne()

                End If

            Else


                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If

            ds1ta1 = Nothing
        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    ''' <summary>
    ''' A lone "0" is blanked; assigning "" raises TextChanged once more, and that call changes
    ''' nothing.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged

        If Trim(t8.Text) = "0" Then
            t8.Text = ""
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        ' Val stops at the first comma, so commas are stripped before reformatting. Typing a digit
        ' after "12,345" gives "12,3456", which becomes 123456 and then "123,456". At most two
        ' decimals are kept, so 12.345 shows as "12.35".
        t9.Text = Format(Val(Replace(t9.Text, ",", "", 1)), "###,###,###,###,###,#.##")

        ' Assigning Text moves the caret; this puts it back at the end so typing continues after
        ' the last digit.
        t9.SelectionStart = Len(t9.Text)

        If Trim(t9.Text) = "0.00" Then
            t9.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Any non-zero value, including -1, locks the grid and header fields; an empty box or 0
    ''' unlocks them.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Trim(TextBox10.Text) = "0" Then
            TextBox10.Text = ""
        End If


        If Val(TextBox10.Text) <> 0 Then


            DataGridView1.ReadOnly = True


            t2.Enabled = False

            th.Enabled = False

            t7.Enabled = False
            ttt1.Enabled = False
            ttt2.Enabled = False
            t3.Enabled = False



            t5.Enabled = False



            TextBox1.Enabled = False


            TextBox2.Enabled = False


        Else

            DataGridView1.ReadOnly = False
            ' Even when the grid is editable, columns 0, 1, 2, 4 and 8 stay read-only.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True

            t7.Enabled = True
            ttt1.Enabled = True
            ttt2.Enabled = True

            t2.Enabled = True

            th.Enabled = True

            t3.Enabled = True

            t5.Enabled = True


            TextBox1.Enabled = True


            TextBox2.Enabled = True


        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t10.TextChanged


        ' Same comma handling as t9 but with no decimal places, so a fraction is rounded to a
        ' whole number: "1234.6" shows as "1,235".
        t10.Text = Format(Val(Replace(t10.Text, ",", "", 1)), "###,###,###,###,###,###")

        t10.SelectionStart = Len(t10.Text)

    End Sub
    ''' <summary>
    ''' Lets through digits, backspace (Chr(8)) and commas; any other key is replaced with Chr(0).
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        '''''''''''''''''''اعداد''''''''''''''''''''
        If Not (IsNumeric(e.KeyChar)) And (e.KeyChar <> Chr(8)) And (e.KeyChar <> ",") Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Splits the number into five three-digit groups, trillions down to units. Three words each
    ''' non-zero group, and the groups are joined with " و ". Zero returns the word for zero, and
    ''' more than 15 characters from Str return a fixed "too large" text.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        Dim f As Boolean
        Dim x As Byte
        Dim y As Double()
        Dim Temp As String
        Dim Len1 As Byte
        Dim Len2 As Byte

        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If

        ReDim y(0 To 4)
        ' Str puts a leading space before a non-negative number, which Trim removes before the
        ' length is measured.
        Temp = Trim(Str(Number))
        Len1 = Len(Temp)

        If Len1 > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If
        ' Left-padding to 15 characters fixes each group's position: characters 1-3 hold trillions
        ' and 13-15 hold units.
        For x = 1 To 15 - Len1
            Temp = "0" & Temp
        Next x

        ' Only the groups the original length needs are read, rounding up: Int(7/3+0.99)=3. For
        ' 1234567 the padded text is 000000001234567, giving y(4)=567, y(3)=234 and y(2)=1; the
        ' other entries stay 0 and are skipped.
        For x = 1 To Int(Len1 / 3 + 0.99)

            y(4 - x + 1) = Val(Mid(Temp, 3 * (5 - x) + 1, 3))

        Next x

        ' f records whether a group has been written, so " و " goes only between groups. For
        ' 1234567 the result is Three(1) million, then و Three(234) thousand, then و Three(567).
        f = False
        Temp = ""
        For x = 0 To 4

            If y(x) <> 0 Then
                Select Case x
                    Case 0
                        Temp = Temp & Three(y(x)) & " تريليون"
                        f = True

                    Case 1
                        Temp = Temp & IIf(f, " و ", "") & Three(y(x)) & " ميليارد"
                        f = True

                    Case 2
                        Temp = Temp & IIf(f, " و ", "") & Three(y(x)) & " ميليون"
                        f = True

                    Case 3
                        Temp = Temp & IIf(f, " و ", "") & Three(y(x)) & " هزار"
                        f = True

                    Case 4
                        ' The units group adds no scale word and, being last, has no need to set
                        ' f.
                        Temp = Temp & IIf(f, " و ", "") & Three(y(x))

                End Select
            End If
        Next x

        Adad = Temp
    End Function
End Class
