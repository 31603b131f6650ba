' Drives a receipt voucher screen whose rows live in the daryaft1 table, keyed by the voucher code
' in TextBox1 together with a fiscal-year value. Toolbar buttons jump to the lowest or highest
' code for the current codesalmali, but only after checking that the form on screen is not left
' unsaved. Pressing Enter in TextBox1 creates the row through insert_a if no matching row exists,
' and function keys there call the save, delete, new, post and print routines. Every database call
' goes through the shared connection Form_voroda.con or through objDbfunctions.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Partial Public Class Form_daryaft_a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Holds the result of the most recent existence lookup in insert_a, and each call replaces it
    ''' with a new table.
    ''' </summary>
    Dim dt As DataTable

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click

        ' Opening the ledger view is refused while TextBox1 differs from TextBox22, and the
        ' message reports the code as opened by another user.
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " کد شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Try
                ' Both parts of the account code must be present, and they are joined without a
                ' separator, so "11" and "05" become "1105".
                If Not Trim(TextBox9.Text) = "" And Not Trim(TextBox7.Text) = "" And Not Trim(TextBox7.Text) = "" Then
                    Form_dafaterhesbdari_a.TextBox49.Text = Trim(TextBox9.Text) + Trim(TextBox7.Text)
                    ' TextBox49 and dafatr are set on the ledger form before ShowDialog, so both
                    ' are in place when the modal form opens.
                    Form_dafaterhesbdari_a.dafatr = 1
                    Form_dafaterhesbdari_a.ShowDialog()
                Else
                    Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Catch ex As Exception
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid's default error dialog with a request for numeric input, and CancelEdit
    ''' puts back the cell's previous value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Clearing the first part of the paying account also clears its second part, so no stale half
    ''' code is left behind.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If Trim(TextBox9.Text) = "" Then
            TextBox7.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each committed cell change runs sabt2 at once, and any error it throws is swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        Try
            sabt2()
        Catch ex As Exception
        End Try

    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Enter moves focus on to TextBox13 and then runs sabt1, while Up goes back to TextBox12.
    ''' </summary>
    Private Sub TextBox21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = TextBox13
            sabt1()

        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox12
        End If
    End Sub

    ''' <summary>
    ''' Same pairing as TextBox9 and TextBox7, applied to the receiving account code.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        If Trim(TextBox11.Text) = "" Then
            TextBox8.Text = ""
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Navigation is blocked only when TextBox10 is blank while TextBox1 and TextBox4 both hold
        ' text. For example, code "12" with TextBox4 filled and TextBox10 empty shows the
        ' not-saved message and stops.
        If Not Trim(TextBox10.Text) = "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' The lowest code_d within the current codesalmali becomes the voucher code, and Val
            ' turns non-numeric text into 0. If the query throws, the box is cleared.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daryaft1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)

        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If Not Trim(TextBox10.Text) = "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Same guard as the first-record button, but moves to the highest code_d, which is the
            ' latest voucher.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)

        Catch ex As Exception
            TextBox1.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts a header row only when no row exists yet for this code and fiscal year, so pressing
    ''' Enter again on an existing voucher never duplicates it.
    ''' </summary>
    Private Sub insert_a()

        Dim da As New SqlDataAdapter("SELECT * FROM  daryaft1  where code_d=@code_d and salmali=@salmali ", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@code_d", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        dt = New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            ' A failed lookup exits without a message and inserts nothing.
            Exit Sub
        End Try
        If dt.Rows.Count < 1 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into daryaft1(salmali,code_d,date,code_pay_k,code_pay_m,code_daryaft_k,code_daryaft_m,vaghe_nagde,chek,sharh,code_f_f,code_f_b_kh,falag)" & _
            "values(@salmali,@code_d,@date,@code_pay_k,@code_pay_m,@code_daryaft_k,@code_daryaft_m,@vaghe_nagde,@chek,@sharh,@code_f_f,@code_f_b_kh,@falag)"
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd.Parameters.AddWithValue("@code_d", TextBox1.Text)
            cmd.Parameters.AddWithValue("@date", TextBox2.Text)
            cmd.Parameters.AddWithValue("@code_pay_k", TextBox9.Text)
            cmd.Parameters.AddWithValue("@code_pay_m", TextBox7.Text)
            cmd.Parameters.AddWithValue("@code_daryaft_k", TextBox11.Text)
            cmd.Parameters.AddWithValue("@code_daryaft_m", TextBox8.Text)
            ' Thousands separators are removed before conversion, so "1,250,000" is stored as
            ' 1250000, while text that is not a number yields 0.
            cmd.Parameters.AddWithValue("@vaghe_nagde", Val(Replace(TextBox12.Text, ",", "")))
            ' New rows always start with chek and falag set to True and both code_f fields set to
            ' 0.
            cmd.Parameters.AddWithValue("@chek", True)
            cmd.Parameters.AddWithValue("@sharh", TextBox13.Text)
            cmd.Parameters.AddWithValue("@code_f_f", 0)
            cmd.Parameters.AddWithValue("@code_f_b_kh", 0)
            cmd.Parameters.AddWithValue("@falag", True)
            Try
                ' ExecuteNonQuery needs the shared connection to be open already. Any failure is
                ' reported to the user, and the voucher stays unsaved.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each key release first runs any matching shortcut. Then, when Enter is released and TextBox1
    ''' holds a code, insert_a runs, creating the voucher row if it does not exist
    ''' yet.
    ''' </summary>
    Private Sub TextBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        ' Each shortcut is tested on its own, so exactly one of these routines runs for a given
        ' function key.
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F2 Then
            ne1()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
        ' Trim makes a box holding only spaces count as empty, so Enter does nothing there.
        If Trim(TextBox1.Text) = "" Or e.KeyCode <> Keys.Enter Then
        Else
            insert_a()
        End If
    End Sub
End Class
