' Runs a payment form keyed by the code typed in TextBox1. The code currently open is kept in
' TextBox22. When the user moves to another code, the old one is released: its falag is reset,
' incomplete rows in pardakht2 and pardakht3 are deleted, and its pardakht1 header is removed if
' nothing is left. The new code is then claimed through claim_lock and shown. Cheque rows in
' DataGridView2 are checked against hasab_moein and moror_dasta_chek, and sabt_chek1 and
' sabt_chek2 mark cheques as issued or free. Every query runs on Form_voroda.con, filtered by
' codesalmali.
Imports System.Data.SqlClient

Partial Public Class Form_pardakhta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column index of the grid cell last rejected by test_code_bank or test_sh_chek. It is set to
    ''' -1 when the form is reset, meaning no rejected cell.
    ''' </summary>
    Private k As Integer
    ''' <summary>
    ''' Row index that pairs with k. It is set and reset together with k.
    ''' </summary>
    Private j As Integer
    ''' <summary>
    ''' Bank code read from column 1 when an edit starts, kept for the rest of the edit.
    ''' </summary>
    Private code_b As Decimal

    ''' <summary>
    ''' Runs on every change to TextBox1. It first cleans up the previously open code, then opens
    ''' the new code or resets the form for a fresh entry. Last it checks the typed value's range,
    ''' and clearing TextBox1 there re-enters this handler with an empty code.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try

        Catch ex As Exception

        End Try
        ' A difference means the user left the code held in TextBox22, so that code's lock and
        ' half-entered rows are undone before anything else is loaded.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            ' Setting falag to '0' undoes claim_lock, so another session can open this code again.
            cmd.CommandText = " update pardakht1 set falag='0' where code_p=@code_p and salmali=@salmali"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@code_p", TextBox22.Text)
            cmd.Parameters.AddWithValue("@salmali", codesalmali)
            cmd.ExecuteNonQuery()


            Dim cmd1 As SqlCommand
            cmd1 = New SqlCommand
            cmd1.Connection = Form_voroda.con

            ' Drops cheque lines that were never completed: a zero or missing amount, bank name or
            ' cheque number.
            cmd1.CommandText = " delete from  pardakht2  where code_p=@code_p and ( mab_chek='0' or mab_chek is null or name_bank='' or name_bank is null or sh_chek='0' or sh_chek is null) and salmali=@salmali"
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.AddWithValue("@code_p", Trim(TextBox22.Text))
            cmd1.Parameters.AddWithValue("@salmali", codesalmali)
            Try

            Catch ex2 As Exception
            End Try
            cmd1.ExecuteNonQuery()

            Dim cmd3 As New SqlCommand
            cmd3.Connection = Form_voroda.con
            ' Drops pardakht3 rows that were not ticked (entakhab false or null).
            cmd3.CommandText = " delete from  pardakht3  where code_p=@code_p  and ( entakhab='false' or entakhab is null) and salmali=@salmali"
            cmd3.CommandType = CommandType.Text
            cmd3.Parameters.AddWithValue("@code_p", Trim(TextBox22.Text))
            cmd3.Parameters.AddWithValue("@salmali", codesalmali)
            cmd3.ExecuteNonQuery()

            ' The header is deleted only if no pardakht2 or pardakht3 row for the year still
            ' carries its code and it has no cash amount. This must run after the two deletes
            ' above, so that the rows they removed no longer keep the header alive.
            cmd3.CommandText = " delete from  pardakht1  where code_p=@code_p  and salmali=@salmali and (   code_p not in (SELECT code_p   FROM  pardakht2  where     salmali=@salmali) and code_p not in (SELECT  code_p   FROM  pardakht3  where     salmali=@salmali) and (vaghe_nagde='0' or vaghe_nagde is null))  "

            cmd3.CommandType = CommandType.Text
            ' cmd3 is reused, so its old parameters are cleared to avoid declaring the same names
            ' twice.
            cmd3.Parameters.Clear()
            cmd3.Parameters.AddWithValue("@code_p", Trim(TextBox22.Text))
            cmd3.Parameters.AddWithValue("@salmali", codesalmali)
            cmd3.ExecuteNonQuery()
            sabt11()

            ' No code is held until the lookup below stores one again.
            TextBox22.Clear()
        End If

        TextBox10.Clear()

        Dim Da_fact3 As New SqlDataAdapter
        Dim Ds_fact3 As New DataSet
        Da_fact3.SelectCommand = New SqlCommand
        Da_fact3.SelectCommand.Connection = Form_voroda.con
        ' Any row for the typed code in this year means an existing payment, which then has to be
        ' locked before it is shown.
        Da_fact3.SelectCommand.CommandText = "SELECT falag  FROM  pardakht1  where code_p=@code_p and salmali=@salmali"
        Da_fact3.SelectCommand.CommandType = CommandType.Text
        Da_fact3.SelectCommand.Parameters.AddWithValue("@code_p", TextBox1.Text)
        Da_fact3.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        Da_fact3.Fill(Ds_fact3, "sanad_f")
        If (Ds_fact3.Tables("sanad_f").Rows.Count > 0) Then

            ' When another session holds the lock, the form is reset as for a new entry but
            ' TextBox22 stays empty. As a result, this form will never release a lock it does not
            ' own.
            If claim_lock(TextBox1.Text) Then

                factor_forosh1_show()
                db1_show()
                db_show()

                ' Remembering the opened code lets the next change to TextBox1 release it.
                TextBox22.Text = Trim(TextBox1.Text)

            Else
                Pmsgbox.ShowMessage(1, " کد شماره " + TextBox1.Text + " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox9.Text = "302"

                TextBox11.Text = "101"
                Da_fact3.SelectCommand.CommandText = "SELECT code2  FROM  pish_farz  where code1=101 and salmali=@salmali"
                Da_fact3.SelectCommand.CommandType = CommandType.Text
                Da_fact3.SelectCommand.Parameters.Clear()
                Da_fact3.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                Da_fact3.Fill(Ds_fact3, "pish_farz")
                ' A pish_farz row with code1=101 must exist for the year; with none, Rows(0)
                ' throws.
                TextBox8.Text = Trim(Ds_fact3.Tables("pish_farz").Rows(0).Item(0).ToString())
                Ds_fact3 = Nothing
                '-------------------------
                TextBox2.Text = RTrim(Form_main.data1)
                ' The payee prefix and code are copied from an open sales-invoice form first, then
                ' from an open purchase-invoice form. With neither open, the prefix is "302" and
                ' the code is empty.
                If Form_factor_b_forosh_a.Visible Then
                    TextBox9.Text = Form_factor_b_forosh_a.TextBox6.Text
                    TextBox7.Text = Form_factor_b_forosh_a.TextBox7.Text
                Else
                    If Form_factor_kharid_a.Visible Then
                        TextBox9.Text = Form_factor_kharid_a.TextBox6.Text
                        TextBox7.Text = Form_factor_kharid_a.TextBox7.Text
                    Else
                        TextBox9.Text = "302"
                        TextBox7.Clear()
                    End If
                End If
                '-----------------------

                TextBox12.Clear()
                TextBox24.Clear()
                TextBox13.Clear()
                TextBox5.Clear()
                TextBox4.Clear()
                TextBox10.Clear()
                TextBox17.Clear()
                TextBox18.Clear()
                DataGridView1.DataSource = Nothing
                DataGridView2.DataSource = Nothing

                ' -1 in both fields means no cell is waiting to be re-edited.
                k = -1
                j = -1
            End If


        Else
            '------------------------------------------------------
            TextBox9.Text = "302"

            ' The code was not found, so the same defaults are loaded for a new entry. Unlike the
            ' refused-lock branch, TextBox22 takes the typed code at the end, so cleanup covers it
            ' when the user moves on.
            TextBox11.Text = "101"
            Da_fact3.SelectCommand.CommandText = "SELECT code2  FROM  pish_farz  where code1=101 and salmali=@salmali"
            Da_fact3.SelectCommand.CommandType = CommandType.Text
            Da_fact3.SelectCommand.Parameters.Clear()
            Da_fact3.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            Da_fact3.Fill(Ds_fact3, "pish_farz")
            TextBox8.Text = Trim(Ds_fact3.Tables("pish_farz").Rows(0).Item(0).ToString())
            Ds_fact3 = Nothing
            '-----------------------------------------------------
            TextBox2.Text = RTrim(Form_main.data1)
            If Form_factor_b_forosh_a.Visible Then
                TextBox9.Text = Form_factor_b_forosh_a.TextBox6.Text
                TextBox7.Text = Form_factor_b_forosh_a.TextBox7.Text
            Else
                If Form_factor_kharid_a.Visible Then
                    TextBox9.Text = Form_factor_kharid_a.TextBox6.Text
                    TextBox7.Text = Form_factor_kharid_a.TextBox7.Text
                Else
                    TextBox9.Text = "302"
                    TextBox7.Clear()
                End If
            End If

            '-----------------------

            TextBox24.Clear()
            TextBox12.Clear()
            TextBox13.Clear()
            TextBox5.Clear()
            TextBox4.Clear()
            TextBox10.Clear()
            TextBox17.Clear()
            TextBox18.Clear()
            DataGridView1.DataSource = Nothing
            DataGridView2.DataSource = Nothing

            k = -1
            j = -1
            '----------------
            TextBox22.Text = Trim(TextBox1.Text)
            '-------------------

        End If
        '-----------------------------------------------
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" Then

            ' Codes above the current maximum are refused. Empty text and "1" skip this check. For
            ' example, if max_code() returns 40, typing 45 shows the message and empties the box.
            If Val(TextBox1.Text) > max_code() Then

                Pmsgbox.ShowMessage(1, "کد پرداخت بزرگتر از ماکزیمم کد پرداخت های قبل می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Text = ""

            End If

        End If

        '--------------------------
        If Trim(TextBox1.Text) = "0" Then


            ' "0" is dropped without a message.
            TextBox1.Clear()
        End If
        ' Any negative value is cleared, but only values other than -1 show the message first. For
        ' example, -3 warns and -1 clears silently.
        If Val(TextBox1.Text) < 0 And Trim(TextBox1.Text) <> "" Then

            If Val(TextBox1.Text) <> -1 Then

                Pmsgbox.ShowMessage(1, "شماره کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Steps back to the previous saved payment: the largest code_p below the typed code, or below
    ''' max_code() when TextBox1 is empty. With codes 3, 7 and 9 and "9" typed, TextBox1 becomes 7
    ''' and TextChanged loads it. When TextBox10 is empty and TextBox1 and TextBox4 are both filled,
    ''' the step is refused with a message instead.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Commits any cell still being edited before the form moves to another code.
            DataGridView2.EndEdit()

        Catch ex As Exception

        End Try


        If Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or Trim(TextBox4.Text) = "" Then
            Try
                Dim Da_tedad As New SqlDataAdapter
                Dim Ds_tedad As New DataSet
                Da_tedad.SelectCommand = New SqlCommand
                Da_tedad.SelectCommand.Connection = Form_voroda.con
                If Trim(TextBox1.Text) = "" Then
                    Da_tedad.SelectCommand.CommandText = "SELECT max(code_p) FROM  pardakht1  where  code_p < @code_p and salmali=@salmali"
                    Da_tedad.SelectCommand.Parameters.AddWithValue("@code_p", CStr(max_code()))
                Else
                    Da_tedad.SelectCommand.CommandText = "SELECT max(code_p) FROM  pardakht1  where  code_p < @code_p and salmali=@salmali"
                    Da_tedad.SelectCommand.Parameters.AddWithValue("@code_p", TextBox1.Text)

                End If
                Da_tedad.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

                Da_tedad.SelectCommand.CommandType = CommandType.Text
                Da_tedad.Fill(Ds_tedad, "factor_forosh1")
                If (Ds_tedad.Tables("factor_forosh1").Rows.Count > 0) Then

                    ' MAX returns a single NULL row when no lower code exists. CStr then throws,
                    ' the catch swallows it, and TextBox1 keeps its value.
                    TextBox1.Text = CStr(Ds_tedad.Tables("factor_forosh1").Rows(0).Item(0))


                End If
                Ds_tedad = Nothing
            Catch ex4 As Exception

            End Try

        Else
            '----------------------------
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub

    ''' <summary>
    ''' Records the cheque number and bank code of the row before the user changes it. test_sh_chek
    ''' relies on sh_chek to put a refused number back.
    ''' </summary>
    Private Sub DataGridView2_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView2.CellBeginEdit


        sh_chek = 0
        Try
            ' A null cell throws here. The catch then leaves sh_chek at 0 and code_b from the
            ' previous edit.
            sh_chek = CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString())

            ' For example, column 1 text "103005" gives Mid from position 4 = "005", so code_b is
            ' 5.
            code_b = Val(Mid(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString()), 4))



        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A click in column 0 selects the whole current row.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            If DataGridView2.CurrentCell.ColumnIndex = 0 Then
                DataGridView2.CurrentRow.Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the account code in column 1 of the current row. It matches against hasab_moein rows
    ''' with code1=103, each key built by joining the trimmed items 0 and 1, so "103" and "005"
    ''' match "103005". If several rows match, the last one wins. A miss records j and k and blanks
    ''' columns 1 and 2. A hit fills column 2 from item 2 of the matched row.
    ''' </summary>
    Private Function test_code_bank() As Boolean
        Dim valid As Boolean = False
        Dim c As Integer

        Dim Da_tedad As New SqlDataAdapter
        Dim Ds_tedad As New DataSet
        Da_tedad.SelectCommand = New SqlCommand
        Da_tedad.SelectCommand.Connection = Form_voroda.con
        Da_tedad.SelectCommand.CommandText = "SELECT * FROM hasab_moein where code1=103 and  ( salmali=@salmali)"
        Da_tedad.SelectCommand.CommandType = CommandType.Text
        Da_tedad.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        Da_tedad.Fill(Ds_tedad, "hasab_moein")
        '------------------------------
        Dim found As Integer = 0
        For i As Integer = 0 To Ds_tedad.Tables("hasab_moein").Rows.Count - 1
            If Trim(Trim(Ds_tedad.Tables("hasab_moein").Rows(i).Item(0).ToString()) & Trim(Ds_tedad.Tables("hasab_moein").Rows(i).Item(1).ToString())) = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString()) Then
                found = 1
                c = i
            End If
        Next
        If found = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

            Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            j = DataGridView2.CurrentCell.RowIndex
            k = DataGridView2.CurrentCell.ColumnIndex
            DataGridView2.CurrentCell.Selected = True
            DataGridView2.CurrentRow.Cells(1).Value = ""
            DataGridView2.CurrentRow.Cells(2).Value = ""
            valid = False
        Else
            DataGridView2.CurrentRow.Cells(2).Value = Ds_tedad.Tables("hasab_moein").Rows(c).Item(2)
            valid = True

        End If
        '-------------------------------
        Ds_tedad = Nothing
        Return valid
    End Function


    ''' <summary>
    ''' The update only touches a row whose falag is not already '1'. Of two sessions racing for the
    ''' same code, only one gets a nonzero count. A code with no pardakht1 row also returns False.
    ''' </summary>
    Private Function claim_lock(ByVal code_p As String) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update pardakht1 set falag='1' where code_p=@code_p and salmali=@salmali and (falag<>'1' or falag is null)"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_p", code_p)
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        Return cmd.ExecuteNonQuery() > 0
    End Function

    ''' <summary>
    ''' Returns the smallest cheque number still free (vazeat 0 or null) for the current row's bank
    ''' code. Any error is caught and gives 0.
    ''' </summary>
    Private Function max_sh_chek() As Decimal
        Try

            max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek) FROM moror_dasta_chek where  code_b ='" & Val(Mid(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString()), 4)) & "'  and   salmali='" & codesalmali & "' and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString)
        Catch ex As Exception
            max_sh_chek = 0
        End Try

        Return max_sh_chek

    End Function
    ''' <summary>
    ''' Marks cheque sh_chek of row r's bank as issued (vazeat 1), storing the row's amount, its
    ''' date text and the payee. Nothing is written unless column 2 is filled, the amount is nonzero
    ''' and column 5 converts through ShamsiToMiladi to a valid date. The date is stored as the
    ''' unconverted column 5 text.
    ''' </summary>
    Private Sub sabt_chek1(ByVal sh_chek As Decimal, ByVal r As Integer)

        If Trim(DataGridView2.Rows(r).Cells(2).Value.ToString()) <> "" And Val(DataGridView2.Rows(r).Cells(3).Value.ToString()) <> 0 And IsDate(ShamsiToMiladi(DataGridView2.Rows(r).Cells(5).Value.ToString())) = True Then

            Dim Cmd As New SqlCommand

            Cmd.Connection = Form_voroda.con

            Cmd.CommandText = " update moror_dasta_chek set mablag=@mablag,date=@date,code_dar=@code_dar,name_dar=@name_dar,vazeat=@vazeat   where code_b=@code_b and salmali=@salmali and sh_chek=@sh_chek "

            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.AddWithValue("@mablag", Val(DataGridView2.Rows(r).Cells(3).Value.ToString()))
            Cmd.Parameters.AddWithValue("@date", Trim(DataGridView2.Rows(r).Cells(5).Value.ToString()))
            ' The payee code is the two boxes joined, then read as a number. For example, "302"
            ' and "15" give 30215.
            Cmd.Parameters.AddWithValue("@code_dar", Val(TextBox9.Text + TextBox7.Text))
            Cmd.Parameters.AddWithValue("@name_dar", Trim(TextBox6.Text))
            Cmd.Parameters.AddWithValue("@vazeat", "1")
            Cmd.Parameters.AddWithValue("@code_b", CStr(Val(Mid(Trim(DataGridView2.Rows(r).Cells(1).Value.ToString()), 4))))
            Cmd.Parameters.AddWithValue("@salmali", codesalmali)
            Cmd.Parameters.AddWithValue("@sh_chek", CStr(sh_chek))

            Cmd.ExecuteNonQuery()
        End If

    End Sub


    ''' <summary>
    ''' The reverse of sabt_chek1. It zeroes amount and payee, blanks the date and sets vazeat to 0,
    ''' so the cheque counts as free for max_sh_chek and test_sh_chek again.
    ''' </summary>
    Public Sub sabt_chek2(ByVal sh_chek As Decimal, ByVal code_b As Integer)


        Dim Cmd As New SqlCommand

        Cmd.Connection = Form_voroda.con

        Cmd.CommandText = " update moror_dasta_chek set mablag=@mablag,date=@date,code_dar=@code_dar,name_dar=@name_dar ,vazeat=@vazeat  where code_b=@code_b and salmali=@salmali and sh_chek=@sh_chek"

        Cmd.CommandType = CommandType.Text
        Cmd.Parameters.AddWithValue("@mablag", 0)
        Cmd.Parameters.AddWithValue("@date", "")
        Cmd.Parameters.AddWithValue("@code_dar", 0)
        Cmd.Parameters.AddWithValue("@name_dar", "")
        Cmd.Parameters.AddWithValue("@vazeat", 0)
        Cmd.Parameters.AddWithValue("@code_b", CStr(code_b))
        Cmd.Parameters.AddWithValue("@salmali", codesalmali)
        Cmd.Parameters.AddWithValue("@sh_chek", CStr(sh_chek))

        Cmd.ExecuteNonQuery()

    End Sub


    ''' <summary>
    ''' Checks that the cheque number now in column 4 is free for the row's bank. If it is not, the
    ''' cell position is recorded and an error is shown. The number captured in CellBeginEdit is
    ''' then marked as issued again through sabt_chek1 and written back into column 4, and the
    ''' function returns False.
    ''' </summary>
    Private Function test_sh_chek() As Boolean

        Dim usable As Boolean = True
        Dim DT As DataTable


        ' Column 4 must hold a number, because CDec throws here for other text.
        DT = objDbfunctions.FunQry(" SELECT sh_chek FROM moror_dasta_chek where  code_b='" & Val(Mid(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString()), 4)) & "' and salmali='" & codesalmali & "' and sh_chek='" & CDec(DataGridView2.CurrentRow.Cells(4).Value.ToString()) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)

        If DT.Rows.Count < 1 Then

            j = DataGridView2.CurrentCell.RowIndex
            k = DataGridView2.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            sabt_chek1(sh_chek, DataGridView2.CurrentCell.RowIndex)
            DataGridView2.CurrentRow.Cells(4).Value = sh_chek
            usable = False
        End If
        Return usable
    End Function


End Class
