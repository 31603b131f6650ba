' Creates, saves and deletes a document whose header row lives in havale_a1 and whose line rows
' live in havale_a2, both matched on noe 'b', code_a from TextBox7 and the document code in
' TextBox1. Pressing Enter in TextBox3 runs insert and then sabt1 to create the rows. The save
' button runs sabt_a, which validates the document, deletes incomplete lines and sets sabt to 1.
' The delete button runs del, which removes the header, its lines and the matching zamayemA rows.
' Both paths refuse to write unless TextBox1 equals TextBox22, and they treat a non-empty TextBox9
' as an already saved document.
Imports System.Data.SqlClient

Partial Public Class Form_Havale_Anbar_riyali_amval
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Inserted into the "opened by user" error shown when TextBox1 and TextBox22 disagree.
    ''' </summary>
    Dim namekarbar As String

    ''' <summary>
    ''' Moves the grid cursor on Enter, sends Tab to the save button, then calls check_tadad. The
    ''' moves run one after another and each test reads the cell left by the previous one. Any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' When i is 0, or the cursor is on row 0, step one column right, but only
                    ' while the target column is below 9.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' With i = 1 the cursor moves up a row as it moves right. For example, row 2
                    ' column 3 becomes row 1 column 4, and the check below then skips it to column
                    ' 6.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    Else
                        ' With i = 1, leaving column 8 wraps to column 3 of the same row. With i =
                        ' 0, column 8 has no right-hand target and the cursor stays put.
                        If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 9 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(3)
                        End If
                    End If
                    ' Column 5 is never landed on by Enter, because column 4 jumps straight to 6.
                    If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' A pending target in row j, column k overrides the moves above. Setting j
                    ' back to -1 makes the jump happen once only.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If
            End If
            ' Tab drops the grid selection so keyboard focus can go to the save button on the
            ' navigator.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If

        Catch ex As Exception
        End Try
        ' Runs even after an error, so the form always takes focus back at the end.
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Does nothing once the grid has rows. With a blank code it creates a new document with a
    ''' generated code. With a typed code it adds the header and the first line only if each is
    ''' missing.
    ''' </summary>
    Private Sub insert()
        ' New document: the first line row, with r = 1, is written before the header.
        If Trim(TextBox1.Text) = "" And DataGridView1.Rows.Count < 1 Then
            Dim cmdinsert As New SqlCommand

            cmdinsert.Connection = Form_voroda.con

            cmdinsert.CommandText = "insert into havale_a2(salmali,code_h,r,code_a,noe)values(@salmali,@code_h,@r,@code_a,@noe)"
            cmdinsert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            ' max_code() is called separately for each insert and again afterwards. TextBox1 shows
            ' the code as one less than its value after both inserts.
            cmdinsert.Parameters.AddWithValue("@code_h", max_code())
            cmdinsert.Parameters.AddWithValue("@r", 1)
            cmdinsert.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            cmdinsert.Parameters.AddWithValue("@noe", "b")
            cmdinsert.ExecuteNonQuery()


            Dim cmdinsert2 As New SqlCommand

            cmdinsert2.Connection = Form_voroda.con

            cmdinsert2.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,noe)values(@salmali,@code_h,@date,@sharh,@code_a,@noe)"
            cmdinsert2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmdinsert2.Parameters.AddWithValue("@code_h", max_code())
            cmdinsert2.Parameters.AddWithValue("@date", TextBox2.Text)
            cmdinsert2.Parameters.AddWithValue("@sharh", TextBox3.Text)
            cmdinsert2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            cmdinsert2.Parameters.AddWithValue("@noe", "b")
            Try
                cmdinsert2.ExecuteNonQuery()
            Catch ex As Exception
                ' The command still holds the parameter values from the earlier insert, including
                ' the code_h it used. This delete therefore removes exactly the line row that was
                ' just added.
                cmdinsert.CommandText = "delete from havale_a2 where salmali=@salmali and code_h=@code_h and r=@r and code_a=@code_a and noe=@noe"
                cmdinsert.ExecuteNonQuery()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End Try

            ' Set only when both inserts succeed. On failure TextBox1 stays blank, so the next
            ' Enter tries again as a new document.
            TextBox1.Text = max_code() - 1


        ElseIf DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) <> "" Then


            ' Existing code typed by the user while the grid is empty.
            Dim dtcode As DataTable
            With modPublic.objDbfunctions
                ' shartsalmalideh is placed directly before code_a, so any condition it holds must
                ' end with its own connective.
                dtcode = .FunQry(" SELECT code_h FROM  havale_a1 where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "'  ", ClsFunction.DataType.DataTable)
            End With
            ' The header is inserted only when no header exists for this code, with falag1 set to
            ' 1. A failure here is ignored, and the line check below still runs.
            If dtcode.Rows.Count < 1 Then
                Dim cmdinsert2 As New SqlCommand

                cmdinsert2.Connection = Form_voroda.con

                cmdinsert2.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag1,noe)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@noe)"
                cmdinsert2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmdinsert2.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                cmdinsert2.Parameters.AddWithValue("@date", TextBox2.Text)
                cmdinsert2.Parameters.AddWithValue("@sharh", TextBox3.Text)
                cmdinsert2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                cmdinsert2.Parameters.AddWithValue("@falag", 1)
                cmdinsert2.Parameters.AddWithValue("@noe", "b")
                Try
                    cmdinsert2.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If
            With modPublic.objDbfunctions
                dtcode = .FunQry(" SELECT code_h FROM  havale_a2 where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "'  ", ClsFunction.DataType.DataTable)
            End With
            ' TextBox22 is set to the code and db_show is called only when this line insert
            ' succeeds. Without that, the ownership check in the callers keeps failing for this
            ' code.
            If dtcode.Rows.Count < 1 Then

                Dim cmdinsert As New SqlCommand

                cmdinsert.Connection = Form_voroda.con

                cmdinsert.CommandText = "insert into havale_a2(salmali,code_h,r,code_a,noe)values(@salmali,@code_h,@r,@code_a,@noe)"
                cmdinsert.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmdinsert.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                cmdinsert.Parameters.AddWithValue("@r", 1)
                cmdinsert.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                cmdinsert.Parameters.AddWithValue("@noe", "b")
                Try
                    cmdinsert.ExecuteNonQuery()
                    TextBox22.Text = Trim(TextBox1.Text)
                    db_show()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
                End Try

            End If

        End If

    End Sub
    ''' <summary>
    ''' Writes only the header, with falag set to 1. On success it sets TextBox22 so the code counts
    ''' as opened here. Errors are ignored.
    ''' </summary>
    Private Sub insert_aval()
        Dim cmdinsert2 As New SqlCommand

        cmdinsert2.Connection = Form_voroda.con

        cmdinsert2.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag,noe)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@noe)"
        cmdinsert2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmdinsert2.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
        cmdinsert2.Parameters.AddWithValue("@date", TextBox2.Text)
        cmdinsert2.Parameters.AddWithValue("@sharh", TextBox3.Text)
        cmdinsert2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        cmdinsert2.Parameters.AddWithValue("@falag", 1)
        cmdinsert2.Parameters.AddWithValue("@noe", "b")
        Try
            cmdinsert2.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Up returns focus to TextBox2. Enter creates or completes the document and then puts the
    ''' cursor in the first grid cell if any rows are loaded.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' A brand-new document gets past this check only when TextBox1 and TextBox22 are both
            ' blank.
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
            Else


                ' insert must run before sabt1. On an existing code, insert is what sets TextBox22
                ' and calls db_show.
                Call insert()
                Call sabt1()
                If DataGridView1.Rows.Count > 0 Then

                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Focus()


                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletes the whole document after the ownership check, the saved-state check, the
    ''' entagal_amval2 reference check and a Yes/No confirmation.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
        Else


            ' A non-empty TextBox9 means sabt_a has saved the document, so deletion is refused.
            If TextBox9.Text = "" Then

                Dim dt2 As New DataTable
                With modPublic.objDbfunctions
                    ' Single quotes in the code are doubled before it goes into the query. If any
                    ' line's sh_amval appears in entagal_amval2.IdAmval, deletion stops.
                    dt2 = .FunQry(" select sh_amval from havale_a2 where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h='" & Replace(TextBox1.Text, "'", "''") & "' and  sh_amval in (select IdAmval from entagal_amval2) ", ClsFunction.DataType.DataTable)
                End With
                If dt2.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "از اموال فوق در انتقال اموال استفاده شده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    Exit Sub
                End If




                Dim adp As New SqlDataAdapter
                Dim ds As New DataSet


                adp.SelectCommand = New SqlCommand
                adp.SelectCommand.Connection = Form_voroda.con
                adp.SelectCommand.CommandText = "SELECT *  FROM  havale_a1  where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=@code_h "
                adp.SelectCommand.Parameters.AddWithValue("@code_h", TextBox1.Text)
                adp.SelectCommand.CommandType = CommandType.Text
                ' The dataset table name is only a label. The header lookup decides between the
                ' confirmation and the "not found" message.
                adp.Fill(ds, "factor_forosh1")

                If ds.Tables("factor_forosh1").Rows.Count > 0 Then

                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" + TextBox1.Text + "حذف شود؟", "پیغام ", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.Yes Then

                        Dim com As New SqlCommand
                        com.Connection = Form_voroda.con
                        com.Parameters.AddWithValue("@code_h", TextBox1.Text)

                        ' One command runs both deletes, so the single @code_h parameter serves
                        ' each statement. The header is deleted first, then the lines.
                        com.CommandText = " delete from havale_a1 where noe='b' and    " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=@code_h "
                        com.CommandType = CommandType.Text
                        com.ExecuteNonQuery()


                        com.CommandText = " delete from havale_a2 where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=@code_h "
                        com.CommandType = CommandType.Text
                        com.ExecuteNonQuery()

                        ' Also deletes the zamayemA rows with Noe '9' for this code under the
                        ' codesalmali year, where every other code column is '0'.
                        modPublic.objDbfunctions.FunQry("delete  from zamayemA where  Noe='9' and code_s =" & Val(TextBox1.Text) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)


                        ' TextBox1 is cleared before ne() runs.
                        TextBox1.Text = ""
                        ne()
                    End If

                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
                End If
                ds = Nothing
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت شده است", "پیغام ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete toolbar button.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call del()


    End Sub


    ''' <summary>
    ''' Saves the document. Every guard must pass first: the year check, the ownership check,
    ''' data(), Form_moro_asnad_a.b_hasab() and a non-zero total.
    ''' </summary>
    Private Sub sabt_a()
        If Not ClsFunction.test_bastan_salmali(CInt(Val(Form_main.TextBox5.Text))) Then
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " + TextBox1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If
        If Not data() Then
            Exit Sub
        End If
        If Not Form_moro_asnad_a.b_hasab() Then
            Exit Sub
        End If
        Try
            ' Commits any pending cell edit so the values in the grid are current before the
            ' checks.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Val stops at the first comma, so "12,500" reads as 12 here. Only a total whose leading
        ' digits are zero fails this check.
        If Val(TextBox4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If
        If Trim(TextBox9.Text) = "" Then


            ' Digits are counted after removing commas. "1,234,567,890,123" has 13 digits and is
            ' rejected.
            If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If


            Call sabt1()
            Dim dt As New DataTable
            Dim dt2 As New DataTable


            ' When sabt_asnad has a row with ShAmval '1', a line with sh_amval = 0 also counts as
            ' incomplete.
            dt2 = modPublic.objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                ' Only code_h_k and tadad are tested for NULL. For the other columns, only a
                ' stored 0 marks the line as incomplete.
                dt = modPublic.objDbfunctions.FunQry("select * from havale_a2 where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and    (  code_h_k=0 or code_h_k is null or tadad=0 or tadad is null or code_m_m=0 or code_m_t=0 or sh_gabz=0  or  sh_amval=0)", ClsFunction.DataType.DataTable)

            Else
                dt = modPublic.objDbfunctions.FunQry("select * from havale_a2 where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and    (  code_h_k=0 or code_h_k is null or tadad=0 or tadad is null or code_m_m=0 or code_m_t=0 or sh_gabz=0  )", ClsFunction.DataType.DataTable)


            End If


            If dt.Rows.Count > 0 Then
                ' If any line is incomplete, the user must agree that those lines will be deleted.
                ' Otherwise a plain confirmation is asked.
                If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            Else
                If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If


            Dim com As New SqlCommand
            com.Connection = Form_voroda.con
            ' The setting is read again, and the delete uses the same condition that was shown in
            ' the prompt.
            dt2 = modPublic.objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where ShAmval='1' ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                com.CommandText = " delete from  havale_a2 where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and    (  code_h_k=0 or code_h_k is null or tadad=0 or tadad is null or code_m_m=0 or code_m_t=0 or sh_gabz=0  or  sh_amval=0) "

            Else
                com.CommandText = " delete from  havale_a2 where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and    (  code_h_k=0 or code_h_k is null or tadad=0 or tadad is null or code_m_m=0 or code_m_t=0 or sh_gabz=0  ) "

            End If
            com.CommandType = CommandType.Text
            com.ExecuteNonQuery()
            db_show()
            ' Checked again, with commas removed, after the incomplete lines are gone and db_show
            ' has run. A zero total stops the save before sabt is set.
            If Val(Replace(TextBox4.Text, ",", "")) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If


            Dim cmdinsert2 As New SqlCommand
            cmdinsert2.Connection = Form_voroda.con
            ' Marks the header as saved.
            cmdinsert2.CommandText = " update havale_a1 set sabt=@sabt where noe='b' and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " "
            cmdinsert2.CommandType = CommandType.Text
            cmdinsert2.Parameters.AddWithValue("@sabt", 1)
            cmdinsert2.ExecuteNonQuery()


            ' The saved state is held in TextBox9, so del and later saves refuse this document.
            TextBox9.Text = 1



        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " + TextBox1.Text + " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)

        End If
    End Sub

    ''' <summary>
    ''' Save toolbar button.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Call sabt_a()


    End Sub
End Class
