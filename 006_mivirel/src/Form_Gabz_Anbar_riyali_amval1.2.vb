' Handles the Save, reverse and delete actions for a warehouse receipt of kind noe='b'. The
' receipt is stored as one header row in g_anbar1 and detail rows in g_anbar2, keyed by code_a
' (TextBox7) and code_g (TextBox1). Saving runs sabt_a: it checks the receipt, drops incomplete
' detail rows through del_k, sets the header's sabt to 1 and calls sabt_havale. Reversing (b_sabt)
' removes linked havale_a2 rows and resets the sabt flags to 0, and del removes an unregistered
' receipt. Each action refuses to run when TextBox1 differs from TextBox22, and each reads
' TextBox10 to decide whether the receipt is already registered. Every query splices
' shartsalmalideh directly before "code_a=", so that string must be empty or end with a connector
' such as "and".
Imports System.Data.SqlClient
Partial Public Class Form_Gabz_Anbar_riyali_amval1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' User name inserted into the refusal message shown when TextBox1 and TextBox22 disagree; this
    ''' file only reads it.
    ''' </summary>
    Dim namekarbar As String

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the code the form treats as opened here; sabt_a, b_sabt and del all compare TextBox1
    ''' against it after trimming.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Registers the receipt. After the fiscal-year, lock and data() checks, it runs sabt1, checks
    ''' for incomplete rows or a duplicate transfer and asks the user to confirm. It then deletes
    ''' incomplete rows, refreshes with db_show, flags the header and calls sabt_havale. Every path
    ''' that does not exit early ends by reloading TextBox6 from g_anbar.
    ''' </summary>
    Private Sub sabt_a()

        ' A False result from the fiscal-year check for the year in Form_main.TextBox5 blocks the
        ' save before any other check runs.
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        If Trim(Me.TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If data() = False Then
            Exit Sub
        End If

        ' Commits any cell still being edited in the grid so sabt1 sees it; an exception here is
        ' ignored and the save continues.
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ''''''''''''''''''''''''''''''''''''''''''''''''
        If Form_moro_asnad_a.b_hasab() = True Then

            ' Only an unregistered receipt, one with TextBox10 blank, is saved; otherwise the code
            ' falls through to the final code_h lookup.
            If Trim(TextBox10.Text) = "" Then

                ' Commas are stripped before counting, so "1,234,567,890,123" becomes 13 digits
                ' and is rejected.
                If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                    Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else

                    sabt1()

                    ' Val stops at the first comma, so the commas are removed first: "1,500"
                    ' becomes 1500, while a blank total gives 0 and stops here.
                    If Val(Replace(TextBox4.Text, ",", "")) = 0 Then
                        Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If


                    If Trim(TextBox4.Text) = "" Then
                        Pmsgbox.ShowMessage(1, " فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If


                    Dim vazeyat_havale As DataTable = New DataTable()

                    Dim tbl2 As New DataTable
                    ' Any row in sabt_asnad with ShAmval='1' makes sh_amval=0 count as missing
                    ' too. del_k applies the same rule, so the rows counted here are the rows it
                    ' deletes.
                    tbl2 = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
                    If tbl2.Rows.Count > 0 Then
                        ' Finds detail rows with a missing or zero mab_v, code_k, tadad or
                        ' sh_darkhast (or sh_amval); for example, a row with tadad=0 matches.
                        vazeyat_havale = objDbfunctions.FunQry(" select *  from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0 or  sh_amval=0 ) and noe='b'", ClsFunction.DataType.DataTable)

                    Else
                        vazeyat_havale = objDbfunctions.FunQry(" select *  from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0  ) and noe='b'", ClsFunction.DataType.DataTable)
                    End If

                    Dim edame As Boolean = True
                    If vazeyat_havale.Rows.Count > 0 Then

                        ' With incomplete rows present, only an explicit No stops the save; Yes
                        ' skips the duplicate-transfer check below.
                        If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then

                            Exit Sub

                        End If
                    Else

                        ' When every row is complete, the receipt is refused if havale_a2 already
                        ' holds the transfer number in TextBox6 for this code_a.
                        vazeyat_havale = objDbfunctions.FunQry("select *   from havale_a2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox6.Text) & "  and noe='b'  ", ClsFunction.DataType.DataTable)
                        If vazeyat_havale.Rows.Count > 0 Then
                            Pmsgbox.ShowMessage(1, "حواله فوق قبلا ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If

                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Else
                            edame = False

                        End If
                    End If

                    If edame Then
                        ' Incomplete rows must be deleted before the total is re-read, so the zero
                        ' check below sees only the rows that remain.
                        del_k()

                        db_show()

                        ' If deleting incomplete rows left nothing, the total is 0, the header is
                        ' not flagged and sabt_havale is not called.
                        If Val(Replace(TextBox4.Text, ",", "")) = 0 Then
                            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If

                        Dim cmd As New SqlCommand
                        ' ExecuteNonQuery does not open the connection, so the shared
                        ' Form_voroda.con must already be open.
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update g_anbar1 set sabt=@sabt where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " "
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt", 1)

                        cmd.ExecuteNonQuery()

                        Dim code_g, code_h As Integer

                        code_g = Val(TextBox1.Text)

                        code_h = Val(TextBox6.Text)

                        ' Clearing first makes sure Text really changes, so TextChanged fires even
                        ' when the number is the same. The codes come back through Val, so " 012"
                        ' is written back as "12".
                        Me.TextBox1.Clear()
                        Me.TextBox1.Text = code_g
                        TextBox6.Text = code_h

                        sabt_havale()
                    End If
                End If
            End If
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tbl As New DataTable
        ' Runs after every branch that did not exit, including when b_hasab is False or the
        ' receipt was already registered. TextBox6 then shows the stored code_h, or is emptied
        ' when no g_anbar row matches.
        tbl = objDbfunctions.FunQry("select code_h from g_anbar where code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b' ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            TextBox6.Text = Val(tbl.Rows(0).Item(0).ToString)


        Else
            TextBox6.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the detail rows that sabt_a counted as incomplete, using the same conditions. It
    ''' then deletes the g_anbar1 header only if no g_anbar2 row is left for this code_g.
    ''' </summary>
    Private Sub del_k()
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        Dim tbl2 As New DataTable
        tbl2 = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
        If tbl2.Rows.Count > 0 Then
            cmd.CommandText = " delete from  g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0 or  sh_amval=0 ) and noe='b' "
        Else
            cmd.CommandText = " delete from  g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(Me.TextBox1.Text) & " and    ( mab_v='0' or mab_v is null  or code_k=0 or code_k is null or tadad=0 or tadad is null or  mab_v=0 or mab_v is null or  sh_darkhast=0  ) and noe='b' "

        End If

        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()
        Dim cmd1 As New SqlCommand
        cmd1.Connection = Form_voroda.con
        ' The NOT IN subquery runs after the first delete, so a receipt whose rows were all
        ' incomplete loses its header as well.
        cmd1.CommandText = " delete from  g_anbar1 where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(Me.TextBox1.Text) & " and    code_g not in (select code_g from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(Me.TextBox1.Text) & " and noe='b' ) "
        cmd1.CommandType = CommandType.Text
        cmd1.ExecuteNonQuery()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub

    ''' <summary>
    ''' Reverses a registered receipt. The guards are the fiscal-year check, the lock check, the
    ''' current fiscal year and no asset used in forosh_amval. After the user confirms, it removes
    ''' linked transfer details, sets havale_a1 and g_anbar1 sabt to 0, clears TextBox10 and enables
    ''' TextBox6.
    ''' </summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Trim(Me.TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then
            Dim tbl1 As New DataTable
            ' The receipt must have a g_anbar row whose salmali equals the year in
            ' Form_main.TextBox5; otherwise reversal is refused.
            tbl1 = objDbfunctions.FunQry(" select * from g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "' and salmali=" & Val(Form_main.TextBox5.Text) & " ", ClsFunction.DataType.DataTable)
            If tbl1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اموال فوق مربوط به این سال مالی نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Refuses the reversal if any sh_amval on this receipt appears in forosh_amval.
            tbl1 = objDbfunctions.FunQry(" select * from g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "'  and sh_amval in ( select sh_amval from  forosh_amval )", ClsFunction.DataType.DataTable)
            If tbl1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برخی از کالاها در فروش اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " + Me.TextBox1.Text + " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                Dim tblh As New DataTable
                ' Transfer rows are linked through sh_gabz, compared as quoted text with single
                ' quotes doubled, rather than through code_h.
                tblh = objDbfunctions.FunQry(" select * from havale_a1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and sh_gabz='" + Replace(Me.TextBox1.Text, "'", "''") + "' ", ClsFunction.DataType.DataTable)
                If tblh.Rows.Count > 0 Then
                    ' The detail rows are removed first, then the havale_a1 header is kept but
                    ' marked unregistered with sabt=0.
                    objDbfunctions.FunQry("delete  from havale_a2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and sh_gabz='" + Replace(Me.TextBox1.Text, "'", "''") + "'  ", ClsFunction.DataType.DataTable)

                    objDbfunctions.FunQry("update   havale_a1 set sabt=0   where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and sh_gabz='" + Replace(Me.TextBox1.Text, "'", "''") + "'  ", ClsFunction.DataType.DataTable)
                End If

                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update g_anbar1 set sabt=@sabt where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g=" & Val(Me.TextBox1.Text) & " "
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@sabt", 0)
                cmd.ExecuteNonQuery()
                TextBox10.Text = ""
                ' Re-enables TextBox6 once the receipt is back in the unregistered state.
                TextBox6.Enabled = True

            End If

        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Dim tbl As New DataTable
        tbl = objDbfunctions.FunQry("select code_h from g_anbar where code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "'and  " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "'  and  noe='b' ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Deletes an unregistered receipt, header first and then details. It refuses when TextBox1
    ''' differs from TextBox22, or when any of its sh_amval values appears in havale_a rows of kind
    ''' 'b'.
    ''' </summary>
    Private Sub del()


        '''''''''''''''''''''
        If Trim(Me.TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & Me.TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '''''''''''''

        If Val(TextBox10.Text) = 0 Then

            Dim tbl As New DataTable
            tbl = objDbfunctions.FunQry(" select * from g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "'  and sh_amval in ( select sh_amval from  havale_a where   noe='b')", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برخی از کالاها در حواله اموال استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim ds As New DataSet()
            Dim da As New SqlDataAdapter()
            da.SelectCommand = New SqlCommand()
            da.SelectCommand.Connection = Form_voroda.con
            ' Unlike sabt_a, code_g is matched as quoted text with single quotes doubled instead
            ' of going through Val.
            da.SelectCommand.CommandText = "SELECT * FROM  g_anbar1  where   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "' "
            da.SelectCommand.CommandType = CommandType.Text
            ' The table name "factor_forosh1" is only a label inside the DataSet; the rows come
            ' from g_anbar1.
            da.Fill(ds, "factor_forosh1")

            If ds.Tables("factor_forosh1").Rows.Count > 0 Then

                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" + Me.TextBox1.Text + "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con

                    ' g_anbar1 and g_anbar2 are deleted as two separate commands with no
                    ' transaction, so a failure between them leaves details without a header.
                    cmd1.CommandText = " delete from g_anbar1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "' "
                    cmd1.CommandType = CommandType.Text
                    cmd1.ExecuteNonQuery()

                    cmd1.CommandText = " delete from g_anbar2 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and noe='b' and code_g='" & Replace(Me.TextBox1.Text, "'", "''") & "' "
                    cmd1.CommandType = CommandType.Text
                    cmd1.ExecuteNonQuery()


                    Me.TextBox1.Text = ""
                    ' TextBox1 is emptied before ne() runs.
                    ne()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " + Me.TextBox1.Text + " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        del()

    End Sub

    ''' <summary>
    ''' Shows a zero as an empty box. Setting Text to "" raises TextChanged again, but the new text
    ''' is not "0", so it does not repeat.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Trim(TextBox3.Text) = "0" Then

            Me.TextBox3.Text = ""

        End If
    End Sub

End Class
