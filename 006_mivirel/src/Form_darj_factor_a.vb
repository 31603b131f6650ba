' Shifts a run of invoice numbers upward so that blank invoices can later be entered in the gap.
' The user types a start number and a count. The tab selected on Form_moro_anbarmval picks one of
' four invoice header tables, along with its detail, voucher and related tables. Button1 first
' calls shariyed and stops if any invoice at or above the start number has falag '1'. It then
' checks the six-digit limit and moves every later number up by the count in one transaction on
' Form_voroda.con. Closing the form resets TextBox5 on Form_moro_anbarmval to 1.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Public Class Form_darj_factor_a
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each time the form is shown, the inputs are cleared and focus goes to the start number, so
    ''' values from an earlier opening never carry over.
    ''' </summary>
    Private Sub Form_darj_sanad_khali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.ActiveControl = TextBox1
        TextBox1.Clear()
        TextBox3.Clear()


        Try

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Handles both the start number and the count. Any typed character that is not a digit or
    ''' backspace is swallowed by replacing it with Chr(0), so the later Val calls read plain
    ''' integers.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And (e.KeyChar <> vbBack) Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    ''' <summary>
    ''' Enter or Down moves from the start number to the count, giving keyboard-only entry in the
    ''' order start number, count, then Button1.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox3
        End If

        If e.KeyCode = Keys.F1 Then


        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves on to Button1, and Up goes back to the start number.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Button1
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
        End If
        If e.KeyCode = Keys.F1 Then


        End If
    End Sub

    ''' <summary>
    ''' Returns 2 when at least one invoice of the selected kind, numbered at or above the start
    ''' number in the current salmali, has falag '1', and 1 otherwise. Button1 subtracts 1 and uses
    ''' the result to choose its Select Case branch. The range is &gt;= while the renumbering below
    ''' uses &gt;, so the invoice at the start number itself also counts as a blocker here.
    ''' </summary>
    Private Function shariyed() As Integer

        Dim buton As Integer = 0
        Dim dataad As New SqlDataAdapter
        Dim datast As New DataSet
        dataad.SelectCommand = New SqlCommand
        dataad.SelectCommand.Connection = Form_voroda.con
        ' A Nothing codesalmali is passed as an empty string instead of a null parameter.
        dataad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' The start number goes through Val and back to text, so "0012" is sent as "12" and an
        ' empty box as "0".
        dataad.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))

        ' The selected tab must be one of the four names checked below, or no query text gets set.
        ' Each branch reads the same flag from a different header table and number column.
        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem1" Then


            dataad.SelectCommand.CommandText = "SELECT falag  FROM  factor_kharid1 where salmali=@salmali and  " & _
             "(code_f  >= @code) and falag='1'    "

        End If

        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem2" Then


            dataad.SelectCommand.CommandText = "SELECT falag  FROM  factor_b_kharid1 where salmali=@salmali and  " & _
             "(code_f_b  >= @code) and falag='1'    "

        End If

        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem3" Then


            dataad.SelectCommand.CommandText = "SELECT falag  FROM  factor_forosh1 where salmali=@salmali and  " & _
             "(code_f_f  >= @code) and falag='1'    "

        End If

        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem4" Then


            dataad.SelectCommand.CommandText = "SELECT falag  FROM  factor_b_forosh1 where salmali=@salmali and  " & _
             "(code_f_b_f  >= @code) and falag='1'    "
        End If

        dataad.SelectCommand.CommandType = CommandType.Text
        ' Fill opens and closes the connection itself if it is closed. Only the row count matters
        ' here, not the values read.
        dataad.Fill(datast, "anbar")
        If datast.Tables("anbar").Rows.Count > 0 Then

            buton = 2


        Else

            buton = 1

        End If

        datast = Nothing


        Return buton

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' shariyed() - 1 maps "no flagged invoice" to Case 0 (go ahead) and "flagged invoice
        ' found" to Case 1 (refuse).
        Select Case shariyed() - 1

            Case 0
                ' Both boxes must be non-blank; otherwise the else branch shows an input error and
                ' nothing changes.
                If Trim(TextBox1.Text) <> "" And Trim(TextBox3.Text) <> "" Then

                    ' Nothing is renumbered unless the user answers Yes to the confirmation.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور های خالی درج شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly) = Windows.Forms.DialogResult.Yes Then


                        Dim dataad As New SqlDataAdapter
                        Dim datast As New DataSet
                        dataad.SelectCommand = New SqlCommand
                        dataad.SelectCommand.Connection = Form_voroda.con
                        dataad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        ' These parameters are shared by whichever tab branch below fills the
                        ' adapter.
                        dataad.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(TextBox1.Text)))

                        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem1" Then
                            Dim max_code As Integer

                            ' The current highest number in this salmali is fetched. Any exception
                            ' from the lookup leaves max_code at 0, so the limit check then looks
                            ' only at the count.
                            Try
                                max_code = Val(objDbfunctions.FunQry("select max(code_f) from factor_kharid1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)

                            Catch ex As Exception
                                max_code = 0
                            End Try
                            ' Numbers are kept to six digits. For example, a maximum of 999998
                            ' with a count of 5 gives 1000003, which is rejected. Exit Select then
                            ' skips the success message and leaves the form open.
                            If max_code + Val(TextBox3.Text) > 999999 Then
                                Pmsgbox.ShowMessage(1, "شماره فاکتور از شش رقم بیشتر می شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
                                Exit Select
                            End If

                            ' Only numbers strictly above the start number are moved, in ascending
                            ' order. The invoice at the start number keeps its number, and the gap
                            ' opens right after it.
                            dataad.SelectCommand.CommandText = "SELECT code_f  FROM factor_kharid1 where salmali=@salmali and  " & _
             "(code_f  > @code) order by code_f   "

                            dataad.SelectCommand.CommandType = CommandType.Text
                            dataad.Fill(datast, "anbar")
                            If datast.Tables("anbar").Rows.Count > 0 Then
                                ' BeginTransaction needs Form_voroda.con to be open already. All
                                ' updates for all rows then either commit together or are rolled
                                ' back together.
                                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                                Try
                                ' The rows are walked from the highest number down, so each target
                                ' number is already free. Example: start 4, count 2, existing 5,
                                ' 6, 7. Moving 7 to 9, then 6 to 8, then 5 to 7 never lands on a
                                ' number still in use, and 5 and 6 end up free. Going upward would
                                ' move 5 to 7 while 7 still exists.
                                For i = datast.Tables("anbar").Rows.Count - 1 To 0 Step -1

                                    Dim com As New SqlCommand
                                    com.Connection = Form_voroda.con
                                    com.Transaction = tr
                                    ' The new number is the old number plus the count, e.g. "7"
                                    ' with count 2 becomes "9".
                                    com.Parameters.AddWithValue("@new", CStr(Val(Trim(datast.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)))
                                    com.Parameters.AddWithValue("@old", Trim(datast.Tables("anbar").Rows(i).Item(0).ToString))
                                    ' The same three parameters serve all the updates for this
                                    ' row, and only CommandText changes between them.
                                    com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                                    com.CommandText = " update factor_kharid1 set code_f=@new where code_f=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    ' The detail rows follow their header to the new number so the
                                    ' lines stay attached.
                                    com.CommandText = " update factor_kharid2 set code_f=@new where code_f=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    ' The noe_atf literal limits this to voucher rows tied to this
                                    ' invoice kind, so vouchers for other kinds with the same
                                    ' number are left alone.
                                    com.CommandText = " update sanad2 set sh_atf=@new where sh_atf=@old and noe_atf='خريد' and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    ' factor_b_kharid2 rows that point to this purchase invoice
                                    ' through code_f are renumbered too. They are matched on the
                                    ' same salmali in both salmali and salmali_f_kh.
                                    com.CommandText = " update factor_b_kharid2 set code_f=@new where code_f=@old and salmali=@salmali and salmali_f_kh=@salmali "

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()
                                Next
                                tr.Commit()
                                Catch
                                    tr.Rollback()
                                    Throw
                                End Try
                            End If
                            ' Only this branch resets TextBox5 right after the shift. FormClosed
                            ' resets it again for every tab when Me.Close runs below.
                            Form_moro_anbarmval.TextBox5.Clear()
                            Form_moro_anbarmval.TextBox5.Text = 1
                        End If
                        ' Same steps as the first branch, on factor_b_kharid1 and its detail and
                        ' voucher rows, using column code_f_b. This branch has no fourth table to
                        ' update.
                        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem2" Then
                            Dim max_code As Integer
                            Try

                                max_code = Val(objDbfunctions.FunQry("select max(code_f_b) from factor_b_kharid1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)

                            Catch ex As Exception

                                max_code = 0

                            End Try

                            If max_code + Val(TextBox3.Text) > 999999 Then
                                Pmsgbox.ShowMessage(1, "شماره فاکتور از شش رقم بیشتر می شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                                Exit Select
                            End If
                            dataad.SelectCommand.CommandText = "SELECT code_f_b  FROM factor_b_kharid1 where salmali=@salmali and  " & _
             "(code_f_b  > @code) order by code_f_b   "

                            dataad.SelectCommand.CommandType = CommandType.Text
                            dataad.Fill(datast, "anbar")
                            If datast.Tables("anbar").Rows.Count > 0 Then
                                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                                Try
                                For i = datast.Tables("anbar").Rows.Count - 1 To 0 Step -1

                                    Dim com As New SqlCommand
                                    com.Connection = Form_voroda.con
                                    com.Transaction = tr
                                    com.Parameters.AddWithValue("@new", CStr(Val(Trim(datast.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)))
                                    com.Parameters.AddWithValue("@old", Trim(datast.Tables("anbar").Rows(i).Item(0).ToString))
                                    com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                                    com.CommandText = " update factor_b_kharid1 set code_f_b=@new where code_f_b=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    com.CommandText = " update factor_b_kharid2 set code_f_b=@new where code_f_b=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    ' This voucher match uses the literal for this invoice kind,
                                    ' which differs from the one in the first branch.
                                    com.CommandText = " update sanad2 set sh_atf=@new where sh_atf=@old and noe_atf='بر خريد' and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                Next
                                tr.Commit()
                                Catch
                                    tr.Rollback()
                                    Throw
                                End Try
                            End If
                        End If
                        ' Same steps on factor_forosh1 with column code_f_f. Like the first
                        ' branch, it also updates a fourth table that refers back by code_f.
                        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem3" Then
                            Dim max_code As Integer
                            Try

                                max_code = Val(objDbfunctions.FunQry("select max(code_f_f) from factor_forosh1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)

                            Catch ex As Exception

                                max_code = 0

                            End Try

                            If max_code + Val(TextBox3.Text) > 999999 Then
                                Pmsgbox.ShowMessage(1, "شماره فاکتور از شش رقم بیشتر می شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                                Exit Select
                            End If
                            dataad.SelectCommand.CommandText = "SELECT code_f_f  FROM factor_forosh1 where salmali=@salmali and  " & _
             "(code_f_f  > @code) order by code_f_f   "
                            dataad.SelectCommand.CommandType = CommandType.Text
                            dataad.Fill(datast, "anbar")
                            If datast.Tables("anbar").Rows.Count > 0 Then
                                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                                Try
                                For i = datast.Tables("anbar").Rows.Count - 1 To 0 Step -1

                                    Dim com As New SqlCommand
                                    com.Connection = Form_voroda.con
                                    com.Transaction = tr
                                    com.Parameters.AddWithValue("@new", CStr(Val(Trim(datast.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)))
                                    com.Parameters.AddWithValue("@old", Trim(datast.Tables("anbar").Rows(i).Item(0).ToString))
                                    com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                                    com.CommandText = " update factor_forosh1 set code_f_f=@new where code_f_f=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    com.CommandText = " update factor_forosh2 set code_f_f=@new where code_f_f=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    com.CommandText = " update sanad2 set sh_atf=@new where sh_atf=@old and noe_atf='فروش' and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()


                                    ' factor_b_forosh2 rows that refer to this invoice through
                                    ' code_f, in the same salmali and salmali_f_f, are moved along
                                    ' with it.
                                    com.CommandText = " update factor_b_forosh2 set code_f=@new where code_f=@old and salmali=@salmali and salmali_f_f=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                Next
                                tr.Commit()
                                Catch
                                    tr.Rollback()
                                    Throw
                                End Try
                            End If
                        End If
                        ' Same steps on factor_b_forosh1 with column code_f_b_f, updating header,
                        ' detail and voucher rows only.
                        If Form_moro_anbarmval.TabControl1.SelectedTab.Name = "TabItem4" Then
                            Dim max_code As Integer
                            Try

                                max_code = Val(objDbfunctions.FunQry("select max(code_f_b_f) from factor_b_forosh1 where salmali=" & codesalmali & "", ClsFunction.DataType.Int16).ToString)

                            Catch ex As Exception

                                max_code = 0

                            End Try

                            If max_code + Val(TextBox3.Text) > 999999 Then
                                Pmsgbox.ShowMessage(1, "شماره فاکتور از شش رقم بیشتر می شود", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                                Exit Select
                            End If
                            dataad.SelectCommand.CommandText = "SELECT code_f_b_f  FROM factor_b_forosh1 where salmali=@salmali and  " & _
                             "(code_f_b_f  > @code) order by code_f_b_f   "
                            dataad.SelectCommand.CommandType = CommandType.Text
                            dataad.Fill(datast, "anbar")
                            If datast.Tables("anbar").Rows.Count > 0 Then
                                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                                Try
                                For i = datast.Tables("anbar").Rows.Count - 1 To 0 Step -1

                                    Dim com As New SqlCommand
                                    com.Connection = Form_voroda.con
                                    com.Transaction = tr
                                    com.Parameters.AddWithValue("@new", CStr(Val(Trim(datast.Tables("anbar").Rows(i).Item(0).ToString)) + Val(TextBox3.Text)))
                                    com.Parameters.AddWithValue("@old", Trim(datast.Tables("anbar").Rows(i).Item(0).ToString))
                                    com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                                    com.CommandText = " update factor_b_forosh1 set code_f_b_f=@new where code_f_b_f=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    com.CommandText = " update factor_b_forosh2 set code_f_b_f=@new where code_f_b_f=@old and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                    com.CommandText = " update sanad2 set sh_atf=@new where sh_atf=@old and noe_atf='بر فروش' and salmali=@salmali"

                                    com.CommandType = CommandType.Text
                                    com.ExecuteNonQuery()

                                Next
                                tr.Commit()
                                Catch
                                    tr.Rollback()
                                    Throw
                                End Try
                            End If
                        End If
                        ' Reached only when no branch left through Exit Select or an exception.
                        ' The form then closes, which runs the FormClosed reset.
                        Pmsgbox.ShowMessage(1, "فاکتور خالی ایجاد شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

                        Me.Close()
                    End If

                Else
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
                End If
            ' shariyed found a flagged invoice at or above the start number. An error is shown and
            ' no rows are touched.
            Case 1
                Pmsgbox.ShowMessage(1, "از فاکتورهای بعد از شماره " & Trim(TextBox1.Text) & "  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Runs however the form is closed (either close button or after success), and sets TextBox5 on
    ''' Form_moro_anbarmval back to 1.
    ''' </summary>
    Private Sub Form_darj_sanad_khali_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Form_moro_anbarmval.TextBox5.Clear()
        Form_moro_anbarmval.TextBox5.Text = 1

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub
End Class
