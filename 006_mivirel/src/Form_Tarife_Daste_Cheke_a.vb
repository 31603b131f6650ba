' Maintains check-book records in dasta_chek and one row per leaf in moror_dasta_chek, always
' scoped by the bank code in TextBox1 and the year value codesalmali. Typing a bank code resolves
' its name from hasab_moein into TextBox2 and lists that bank's books in the grid. Typing a book
' code in TextBox3 loads that book's name, start number and count into TextBox4 to TextBox6. sabt
' validates the fields, checks existing leaves for use, range overlap and name clashes, then
' inserts or updates the book and regenerates its leaves through sabt_k, while del removes both.
' F2, F4 and F5 on most controls, and the toolbar buttons, route to new, save and delete; after a
' save, delete or new, the bank code is kept and max_code proposes the next free book code.
Imports mivirel.modPublic
Public Class Form_Tarife_Daste_Cheke_a
    Dim p, p1 As Int64
    ''' <summary>
    ''' Shared close handler for Button4 and ToolStripButton2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F1 opens the picker form modally. Once it closes, max_code proposes the next book code
        ' for whatever bank code TextBox1 then holds.
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_bank_pardakht_a.ShowDialog()
            max_code()
            TextBox4.Focus()
        End If
        ' Leaving TextBox1 with Enter or Down is allowed only once TextBox2 holds a resolved name,
        ' so a bank code with no hasab_moein match cannot be carried forward.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                Me.ActiveControl = TextBox3
                TextBox3.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "بانک موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up steps back to TextBox1. Enter or Down moves on to TextBox4 only when a book code is
    ''' present.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox3.Text) <> "" Then
                Me.ActiveControl = TextBox4
                TextBox4.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' TextBox6 is the last field in the chain, so a non-blank count hands focus to the navigator's
    ''' save button instead of another text box.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox5
            TextBox5.SelectAll()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox6.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Typed-key filter for TextBox1, TextBox3 and TextBox6: any character that is neither a digit
    ''' nor backspace is blanked out. Pasted text is not filtered here; the TextChanged handlers
    ''' below still reject values under 1.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox3.KeyPress, TextBox6.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Rebinds the grid to this bank's books for the year, sorted by code_d. With a blank TextBox1,
    ''' Val gives 0 and the query runs with code_b=0.
    ''' </summary>
    Private Sub db_show()
        ' Detaching first lets the grid drop the old view before the new one is bound.
        DataGridView1.DataSource = Nothing
        Dim adp As New SqlClient.SqlDataAdapter
        Dim dst As New DataSet
        adp.SelectCommand = New SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        adp.SelectCommand.CommandText = "SELECT *FROM dasta_chek where salmali=@salmali and code_b=" & Val(TextBox1.Text) & " "
        adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(dst, "anbar")
        ' Autogeneration is off, so only the designer's first five columns show, and they are
        ' bound by index below; reordering the designer columns changes what each one displays.
        DataGridView1.AutoGenerateColumns = False
        Dim dv As New DataView(dst.Tables("anbar"))
        dv.Sort = "code_d"
        DataGridView1.DataSource = dv

        DataGridView1.Columns.Item(0).DataPropertyName = "code_d"
        DataGridView1.Columns.Item(1).DataPropertyName = "name_d"
        DataGridView1.Columns.Item(2).DataPropertyName = "sh_sh"
        DataGridView1.Columns.Item(3).DataPropertyName = "sh_pa"
        DataGridView1.Columns.Item(4).DataPropertyName = "tadad"

        dst = Nothing
        ' Leaves no cell current after a reload, so no row appears selected until the user picks
        ' one. Any exception from this is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clearing TextBox1 fires TextBox1_TextChanged, which reruns the name lookup and db_show for
    ''' code 0 and blanks TextBox3 to TextBox6. The grid is then unbound at the end so it stays
    ''' empty.
    ''' </summary>
    Private Sub reset()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox5.Clear()
        TextBox4.Clear()
        TextBox6.Clear()
        TextBox1.Focus()
        DataGridView1.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Loads the grid's current row into the six fields by re-querying dasta_chek with code_d from
    ''' the first grid cell and the current bank code.
    ''' </summary>
    Private Sub clik()
        Try
            ' Throws when there is no current row; the error is swallowed and the second block
            ' then fails the same way, so nothing is loaded.
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        Try
            If DataGridView1.CurrentRow.Selected = True Then
                Dim adp As New SqlClient.SqlDataAdapter
                Dim dst As New DataSet
                adp.SelectCommand = New SqlClient.SqlCommand
                adp.SelectCommand.Connection = Form_voroda.con
                adp.SelectCommand.CommandText = "SELECT *FROM dasta_chek where salmali=@salmali and code_d =" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " and code_b=" & Val(TextBox1.Text) & ""
                adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                adp.SelectCommand.CommandType = CommandType.Text
                adp.Fill(dst, "anbar")
                ' Fields are filled from columns 0 to 5 by position. If the stored bank code
                ' differs in text from TextBox1, its TextChanged fires first and blanks TextBox3
                ' to TextBox6, which the next lines refill. Setting TextBox3 likewise reloads
                ' TextBox4 to TextBox6 through TextBox3_TextChanged before they are set again
                ' here.
                TextBox1.Text = Trim(dst.Tables("anbar").Rows(0).Item(0).ToString)
                TextBox2.Text = Trim(dst.Tables("anbar").Rows(0).Item(1).ToString)
                TextBox3.Text = Trim(dst.Tables("anbar").Rows(0).Item(2).ToString)
                TextBox4.Text = Trim(dst.Tables("anbar").Rows(0).Item(3).ToString)
                TextBox5.Text = Trim(dst.Tables("anbar").Rows(0).Item(4).ToString)
                TextBox6.Text = Trim(dst.Tables("anbar").Rows(0).Item(5).ToString)
                dst = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Proposes the next book code as the highest code_d for this bank and year plus one, for
    ''' example existing codes 1, 2 and 5 give 6. If the query result's text is not numeric, Val
    ''' yields 0 and the proposal is 1. The result goes into TextBox3, not the return value, and
    ''' that fires TextBox3_TextChanged, which blanks TextBox4 to TextBox6 when no book has that
    ''' code.
    ''' </summary>
    Function max_code() As Integer
        TextBox3.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM dasta_chek where salmali='" & codesalmali & "' and code_b =" & Val(TextBox1.Text) & "", ClsFunction.DataType.Int64).ToString) + 1
    End Function
    ''' <summary>
    ''' TextBox1 is not in the shared key handler below, so the F-keys are handled again here. The
    ''' next book code is recomputed on key release while a bank name is resolved and no book code is set.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If Trim(TextBox2.Text) <> "" AndAlso Trim(TextBox3.Text) = "" Then
            max_code()
        End If
        ' Emptying the bank code clears the whole form and the grid.
        If Trim(TextBox1.Text) = "" Then
            reset()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        ' F2 starts a new book for the same bank: the code survives reset and the next code is
        ' proposed. A bank code of 0 or blank just leaves the form cleared.
        If e.KeyCode = Keys.F2 Then
            Dim code_b As String = TextBox1.Text
            reset()
            If Val(code_b) > 0 Then
                TextBox1.Text = code_b
                max_code()
                TextBox4.Focus()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
    End Sub
    ''' <summary>
    ''' Writes one moror_dasta_chek row per leaf. Leaf numbers run from the start number s in
    ''' TextBox5 to s+n-1, where n is the count in TextBox6. The r values continue after the bank's
    ''' current highest r for the year across all its books. For example, s=1001, n=3 and a max r of
    ''' 10 give sh_chek 1001, 1002 and 1003 with r 11, 12 and 13.
    ''' </summary>
    Private Sub sabt_k()
        Dim sh_last As Int32 = Val(objDbfunctions.FunQry(" SELECT max(r) FROM moror_dasta_chek where  code_b ='" & Val(TextBox1.Text) & "'    and   salmali='" & codesalmali & "'", ClsFunction.DataType.Int64).ToString)
        Dim adad As Int64 = Val(TextBox5.Text)
        ' Each row is a separate ExecuteNonQuery. If one throws, the rows already written stay and
        ' the exception leaves this method and sabt.
        For i = 0 To Val(TextBox6.Text) - 1
            Dim ins1 As New SqlClient.SqlCommand
            ins1.Connection = Form_voroda.con
            ins1.CommandText = "insert into moror_dasta_chek(code_b,name_b,code_d,name_d,sh_chek,salmali,r)values(@code_b,@name_b,@code_d,@name_d,@sh_chek,@salmali,@r)"
            ins1.Parameters.AddWithValue("@code_b", Val(TextBox1.Text))
            ins1.Parameters.AddWithValue("@name_b", Trim(TextBox2.Text))
            ins1.Parameters.AddWithValue("@code_d", Val(TextBox3.Text))
            ins1.Parameters.AddWithValue("@name_d", Trim(TextBox4.Text))
            ins1.Parameters.AddWithValue("@sh_chek", adad + i)
            ins1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            ins1.Parameters.AddWithValue("@r", i + sh_last + 1)
            ins1.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Checks fields in a fixed order: bank name, book code, book name, start number, then a count
    ''' of at least 1. Only the first failing field gets a message and focus. Then come the leaf-use
    ''' check, the 15-digit bound, the overlap check, the duplicate-name check and the confirmation.
    ''' </summary>
    Private Sub sabt()
        If Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "بانک مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            TextBox1.Select()
        ElseIf Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد دسته چک را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            TextBox3.Select()
        ElseIf Trim(TextBox4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام دسته چک را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            TextBox4.Select()

        ElseIf Trim(TextBox5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره شروع را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox5.Focus()
            TextBox5.Select()
        ElseIf Val(TextBox6.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Focus()
            TextBox6.Select()
        Else
            Dim dt As New DataTable
            ' Leaves of this book whose vazeat is set and not '0' block the save. The block
            ' applies only when the first column of the first returned row is positive.
            dt = objDbfunctions.FunQry("SELECT *  FROM moror_dasta_chek where  code_b ='" & Val(TextBox1.Text) & "'  and code_d ='" & Val(TextBox3.Text) & "'  and   salmali='" & codesalmali & "' and (vazeat <> '0' and vazeat is not null) ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Val(dt.Rows(0).Item(0).ToString) > 0 Then
                    Pmsgbox.ShowMessage(1, "دسته چک فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            ' The bound compares start plus count, not the last leaf, against fifteen nines in
            ' Decimal. So start 999999999999990 with count 10 gives 1000000000000000 and is
            ' rejected, and the highest last leaf this check lets through is 999999999999998.
            If CDec(Val(TextBox5.Text)) + CDec(Val(TextBox6.Text)) > 999999999999999 Then
                Pmsgbox.ShowMessage(1, "شماره چک بزرگتر از 15 رقم می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
            Else
                ' Looks for leaves of other books of the same bank and year inside the new range,
                ' inclusive at both ends; start 500 with count 50 searches 500 to 549. As above,
                ' the first column of the first row must be positive to block the save.
                dt = objDbfunctions.FunQry("SELECT *  FROM moror_dasta_chek where   code_b ='" & Val(TextBox1.Text) & "'  and code_d <>'" & Val(TextBox3.Text) & "'  and   salmali='" & codesalmali & "' and (sh_chek between " & Val(TextBox5.Text) & " and " & Val(TextBox5.Text) + Val(TextBox6.Text) - 1 & " ) ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0).Item(0).ToString) > 0 Then
                        Pmsgbox.ShowMessage(1, "شماره دسته چک فوق در محدوده شماره های قبلی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                ' The book name must be unique among the bank's other books for the year. Any
                ' matching row rejects the save and returns focus to TextBox4.
                Dim adpName As New SqlClient.SqlDataAdapter
                adpName.SelectCommand = New SqlClient.SqlCommand
                adpName.SelectCommand.Connection = Form_voroda.con
                adpName.SelectCommand.CommandText = "SELECT name_d FROM dasta_chek where    code_b ='" & Val(TextBox1.Text) & "'  and code_d <>'" & Val(TextBox3.Text) & "'and  name_d =@name_d  and   salmali=@salmali"
                adpName.SelectCommand.CommandType = CommandType.Text
                adpName.SelectCommand.Parameters.AddWithValue("@name_d", Trim(TextBox4.Text))
                adpName.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                dt = New DataTable
                adpName.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "نام دسته چک قبلا تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox4.Focus()
                    TextBox4.Select()
                Else
                    Dim code_b As String
                    If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim dt1 As New DataTable

                        ' Whether this bank, book and year already has a row decides between
                        ' insert and update. Both branches store sh_pa as the last leaf number,
                        ' start plus count minus one, computed in Decimal.
                        dt1 = objDbfunctions.FunQry("SELECT code_b from dasta_chek  where code_b ='" & Val(TextBox1.Text) & "'  and code_d ='" & Val(TextBox3.Text) & "'  and   salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count < 1 Then
                            Dim ins As New SqlClient.SqlCommand
                            ins.Connection = Form_voroda.con
                            ins.CommandText = "insert into dasta_chek(code_b,name_b,code_d,name_d,sh_sh,tadad,salmali,sh_pa)values(@code_b,@name_b,@code_d,@name_d,@sh_sh,@tadad,@salmali,@sh_pa)"
                            ins.Parameters.AddWithValue("@code_b", Val(TextBox1.Text))
                            ins.Parameters.AddWithValue("@name_b", Trim(TextBox2.Text))
                            ins.Parameters.AddWithValue("@code_d", Val(TextBox3.Text))
                            ins.Parameters.AddWithValue("@name_d", Trim(TextBox4.Text))
                            ins.Parameters.AddWithValue("@sh_sh", Trim(TextBox5.Text))
                            ins.Parameters.AddWithValue("@tadad", Val(TextBox6.Text))
                            ins.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            ins.Parameters.AddWithValue("@sh_pa", CDec(Val(TextBox5.Text)) + CDec(Val(TextBox6.Text)) - 1)
                            ins.ExecuteNonQuery()
                            sabt_k()
                        Else
                            ' On update, all of the book's leaf rows are deleted before the header
                            ' changes. sabt_k then recreates every leaf, with r numbered after the
                            ' highest r left among the bank's other leaves.
                            objDbfunctions.FunQry(" delete from moror_dasta_chek where code_d='" & Val(TextBox3.Text) & "' and code_b='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                            Dim ins As New SqlClient.SqlCommand
                            ins.Connection = Form_voroda.con
                            ins.CommandText = " update dasta_chek set name_d=@name_d,sh_sh=@sh_sh,tadad=@tadad,sh_pa=@sh_pa where  code_d='" & Val(TextBox3.Text) & "' and code_b='" & Val(TextBox1.Text) & "' and salmali=@salmali"
                            ins.CommandType = CommandType.Text
                            ins.Parameters.AddWithValue("@name_d", Trim(TextBox4.Text))
                            ins.Parameters.AddWithValue("@sh_sh", Trim(TextBox5.Text))
                            ins.Parameters.AddWithValue("@tadad", Val(TextBox6.Text))
                            ins.Parameters.AddWithValue("@sh_pa", CDec(Val(TextBox5.Text)) + CDec(Val(TextBox6.Text)) - 1)
                            ins.Parameters.AddWithValue("@salmali", codesalmali)
                            ins.ExecuteNonQuery()
                            sabt_k()
                        End If
                        ' Keeps the bank code across reset. Writing it back re-resolves the name
                        ' and refreshes the grid through TextBox1_TextChanged, and max_code then
                        ' proposes the next book code.
                        code_b = TextBox1.Text
                        reset()
                        TextBox1.Text = code_b
                        max_code()
                        TextBox4.Focus()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the book and its leaves for this bank and year. Deletion is
    ''' refused when any leaf with vazeat above 0 has a mablag above 0.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "بانک مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            TextBox1.Select()

        ElseIf Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد دسته چک را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            TextBox3.Select()
        Else
            Dim dt As New DataTable
            ' Each leaf that has a positive vazeat is checked for a positive mablag. The first one
            ' found stops the delete before the confirmation is shown.
            dt = objDbfunctions.FunQry("SELECT mablag  FROM moror_dasta_chek where  code_b ='" & Val(TextBox1.Text) & "'  and code_d ='" & Val(TextBox3.Text) & "'  and   salmali='" & codesalmali & "' and vazeat>0 ", ClsFunction.DataType.DataTable)
            For Each r As DataRow In dt.Rows
                If Val(r.Item(0).ToString) > 0 Then
                    Pmsgbox.ShowMessage(1, "دسته چک فوق قبلا استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox3.Focus()
                    TextBox3.Select()
                    Exit Sub
                End If
            Next
            If Pmsgbox.ShowMessage(1, " آیا می خواهید کد دسته چک " & TextBox3.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' The book row and its leaves are removed in two separate statements, header
                ' first.
                objDbfunctions.FunQry(" delete from dasta_chek where code_d='" & Val(TextBox3.Text) & "' and code_b='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from moror_dasta_chek where code_d='" & Val(TextBox3.Text) & "' and code_b='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                ' Same bank-code carry-over as after a save, so the user lands on a fresh book for
                ' the same bank.
                Dim code_b As String = TextBox1.Text
                reset()
                TextBox1.Text = code_b
                max_code()
                TextBox4.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' A non-blank value below 1, such as "0" or "00", is cleared with a message. The Clear
        ' re-enters this handler with blank text before the rest below runs.
        If Val(TextBox1.Text) < 1 And Trim(TextBox1.Text) <> "" Then
            TextBox1.Clear()
            Pmsgbox.ShowMessage(1, "شماره کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Try
            ' Resolves the bank name from hasab_moein using code1=103 and the bank code as code2.
            ' Any exception from the lookup leaves TextBox2 empty, which then blocks Enter
            ' navigation, save and delete.
            TextBox2.Text = Trim(objDbfunctions.FunQry("SELECT name2 FROM hasab_moein where salmali='" & codesalmali & "' and code1=103 and code2 =" & Val(TextBox1.Text) & "", ClsFunction.DataType.string).ToString)
        Catch ex As Exception
            TextBox2.Text = ""
        End Try
        ' Every change of bank code refreshes the grid and blanks the book fields, so values from
        ' the previous bank never carry over. Blanking TextBox3 also fires its TextChanged lookup.
        db_show()
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
    End Sub
    ''' <summary>
    ''' Arrow keys in the grid load the new current row. The grid's KeyUp is also wired to the
    ''' shared F-key handler, so both run on each release.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        clik()
    End Sub
    ''' <summary>
    ''' Clicking any cell loads that row's book into the fields.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        clik()
    End Sub
    ''' <summary>
    ''' Middle link of the Enter/Up chain: Up goes back to the book code, and Enter or Down goes on
    ''' to the start number only when a name is present.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox4.Text) <> "" Then
                Me.ActiveControl = TextBox5
                TextBox5.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up returns to the book name; Enter or Down moves to the count only when a start number is
    ''' present.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox4
            TextBox4.SelectAll()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox5.Text) <> "" Then
                Me.ActiveControl = TextBox6
                TextBox6.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Rejects non-blank values below 1, the same rule as for the bank code.
        If Val(TextBox3.Text) < 1 And Trim(TextBox3.Text) <> "" Then
            TextBox3.Clear()
            Pmsgbox.ShowMessage(1, "شماره کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' Looks up the typed book code for this bank and year and fills the name, start and count
        ' from columns 3 to 5, or blanks them when the code is new. A blank code is queried as
        ' code_d=0 because of Val. Errors are ignored.
        Try
            Dim adp As New SqlClient.SqlDataAdapter
            Dim dst As New DataSet
            adp.SelectCommand = New SqlClient.SqlCommand
            adp.SelectCommand.Connection = Form_voroda.con
            adp.SelectCommand.CommandText = "SELECT *FROM dasta_chek where salmali=@salmali and code_d =" & Val(TextBox3.Text) & " and code_b=" & Val(TextBox1.Text) & ""
            adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(dst, "anbar")
            If dst.Tables("anbar").Rows.Count > 0 Then
                TextBox4.Text = Trim(dst.Tables("anbar").Rows(0).Item(3).ToString)
                TextBox5.Text = Trim(dst.Tables("anbar").Rows(0).Item(4).ToString)
                TextBox6.Text = Trim(dst.Tables("anbar").Rows(0).Item(5).ToString)
            Else
                TextBox4.Text = ""
                TextBox5.Text = ""
                TextBox6.Text = ""
            End If
            dst = Nothing
        Catch ex As Exception
        End Try
        If Trim(TextBox3.Text) = "0" Then
            TextBox3.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Runs reset every time the form is shown, so it always opens empty with focus on the bank
    ''' code, and sets alternate grid rows to WhiteSmoke.
    ''' </summary>
    Private Sub Form_Tarife_Daste_Cheke_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim dtv As New DataGridViewCellStyle
        dtv.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dtv
    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' The count must be at least 1 once something is typed, matching the count check in sabt.
        If Val(TextBox6.Text) < 1 And Trim(TextBox6.Text) <> "" Then
            TextBox6.Clear()
            Pmsgbox.ShowMessage(1, "شماره کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Same digit-or-backspace filter as TextBox1_KeyPress, attached separately for the start
    ''' number.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' F-key dispatch for the other text boxes, Button4 and the grid: F4 saves, F2 starts a new
    ''' book for the same bank, F5 deletes. Unlike TextBox1_KeyUp it does no code recomputation or
    ''' blank check.
    ''' </summary>
    Private Sub TextBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button4.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, DataGridView1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            Dim code_b As String = TextBox1.Text
            reset()
            If Val(code_b) > 0 Then
                TextBox1.Text = code_b
                max_code()
                TextBox4.Focus()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' The start number must be at least 1 once something is typed.
        If Val(TextBox5.Text) < 1 And Trim(TextBox5.Text) <> "" Then
            TextBox5.Clear()
            Pmsgbox.ShowMessage(1, "شماره کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Toolbar save; it goes through the same validation chain as F4.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    ''' <summary>
    ''' Toolbar new, identical to F2: clears the form but keeps a positive bank code and proposes
    ''' the next book code.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Dim code_b As String = TextBox1.Text
        reset()
        If Val(code_b) > 0 Then
            TextBox1.Text = code_b
            max_code()
            TextBox4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Toolbar delete, identical to F5.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        del()
    End Sub
    ''' <summary>
    ''' Repeats the F4/F2/F5 dispatch for when focus sits on the navigator, which is where TextBox6
    ''' sends it.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F2 Then
            Dim code_b As String = TextBox1.Text
            reset()
            If Val(code_b) > 0 Then
                TextBox1.Text = code_b
                max_code()
                TextBox4.Focus()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
    End Sub
End Class
