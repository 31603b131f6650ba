' Edits, registers and deletes one transfer document between two warehouses, whose rows live in
' entegal_anbar under the code in TextBox1 and codesalmali. Grid edits go through CellEndEdit,
' which normalizes quantity (column 4) and unit price (column 5), checks stock and digit limits,
' computes the total in column 6 and calls sabt2. CellValueChanged then re-reads the document's
' quantity and amount sums into TextBox5 and TextBox4, which reformat themselves with separators.
' sabt sets sabt=1 on the document's rows and runs sabt1, b_sabt sets it back to 0, and del
' removes the document; all three first require TextBox1 to match TextBox22. Failed checks store
' the offending cell's row and column in the shared j and k, and Adad spells a number out in
' words.
Imports Fensaro
Imports System.Data.SqlClient


Partial Public Class Form_entegal_anbar_r1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quantity written back into column 4 when an entry would push stock below zero and negative
    ''' stock is not allowed.
    ''' </summary>
    Dim mojode As Long

    ''' <summary>
    ''' Runs the row checks in a fixed order: sign, item code, missing values, stock, digit limits,
    ''' then the column 6 total and sabt2. Each failed check resets the value and records its cell
    ''' in j and k.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Try
                ' Val reads only the leading number, and Abs drops the sign, so "-12abc" becomes
                ' 12. An empty cell throws on ToString, and the Catch leaves the cell unchanged.
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

        ' i becomes 0 when the edited row is the last row of the grid and 1 otherwise.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_kala()

        End If
        ''''check tadad

        If DataGridView1.CurrentCell.ColumnIndex = 4 AndAlso Val(DataGridView1.CurrentRow.Cells(4).Value.ToString()) = 0 Then
            ' A zero or empty quantity records the cell position and shows an error message.
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

        ' When the unit price is edited while the row total is still zero, only the cell position
        ' is recorded; no message is shown here.
        If DataGridView1.CurrentCell.ColumnIndex = 5 AndAlso Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If

        check_tadad()


        Dim dastresi_m As SqlDataAdapter = New SqlDataAdapter
        Dim mojode_m As DataSet = New DataSet
        dastresi_m.SelectCommand = New SqlCommand
        dastresi_m.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            ' Reads the setting that allows or forbids negative stock. The code later reads only
            ' the first row of the result.
            dastresi_m.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            dastresi_m.SelectCommand.CommandType = CommandType.Text
            dastresi_m.Fill(mojode_m, "anbar")

            check_tadad()


            ' TextBox21 is read after both the Arabic comma and the ASCII comma are removed; a
            ' negative value means this quantity would make the stock negative.
            If Val(TextBox21.Text.Replace("،", "").Replace(",", "")) < 0 Then
                ' The bit column converts to the string "False" when negative stock is forbidden.
                ' In that case the quantity reverts to mojode. Otherwise the entry stays and only
                ' an information message is shown.
                If mojode_m.Tables("anbar").Rows(0)(0).ToString = "False" Then

                    DataGridView1.CurrentRow.Cells(4).Value = mojode

                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    check_tadad()
                Else
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
            mojode_m = Nothing

        End If
        If DataGridView1.CurrentCell.ColumnIndex = 5 AndAlso Val(DataGridView1.CurrentRow.Cells(5).Value.ToString()) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Try
            ' Caps the unit price at 99,999,999,999.99, which is eleven integer digits. Because
            ' And evaluates both sides, an empty cell throws on ToString, and the empty Catch
            ' skips the check.
            If DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentCell.Value.ToString()) > 99999999999.99 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(5).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If
        Catch ex As Exception
        End Try
        Try
            ' Caps the quantity at 9,999,999.99, which is seven integer digits. It uses the same
            ' And and Try pattern as the price check.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentCell.Value.ToString()) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If
        Catch ex As Exception
        End Try

        ' Multiplies price and quantity after rounding each to two decimals, then rounds the
        ' product to a whole number using round-half-to-even. For example, price 1250.5 times
        ' quantity 3 gives 3751.5, which is stored as 3752.
        DataGridView1.CurrentRow.Cells(6).Value = Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value)), 2) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(4).Value)), 2))
        ' Caps the row total at twelve digits. When the cap is exceeded, the edited cell and the
        ' total are both zeroed.
        If Val(DataGridView1.CurrentRow.Cells(6).Value.ToString()) > 999999999999 Then

            Pmsgbox.ShowMessage(1, "مبلغ  کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(6).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
        ' sabt2 runs only after every correction above has been applied to the row.
        sabt2()

    End Sub
    ''' <summary>
    ''' Strips commas and reformats the quantity sum with thousands separators, so "1234567" shows
    ''' as "1,234,567". Setting Text raises this event again, but the second pass produces the same
    ''' string, which ends the repetition. The caret is moved to the end, and a plain "0" is cleared
    ''' so a zero sum shows as blank.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then
            TextBox5.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Applies the same comma reformatting and zero clearing to the amount sum that
    ''' CellValueChanged writes here.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then
            TextBox4.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Deletes rows of the current document that have no amount (zero or NULL) or no code_k (empty
    ''' or NULL). This is the same incomplete-row test sabt uses to warn before registering. If
    ''' codesalmali is Nothing, an empty string is sent instead.
    ''' </summary>
    Private Sub del_k()
        Dim command_del2 As SqlCommand = New SqlCommand
        command_del2.Connection = Form_voroda.con
        command_del2.CommandText = " delete from  entegal_anbar  where code=@code and  (mablag_k=0 or mablag_k is null or code_k='' or code_k is null) and salmali=@salmali"
        command_del2.CommandType = CommandType.Text
        command_del2.Parameters.AddWithValue("@code", Val(Me.TextBox1.Text))
        command_del2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        command_del2.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Deletion is refused when TextBox1 differs from TextBox22 or when the grid is read-only,
    ''' which the message treats as an already registered form. The user must confirm before
    ''' anything is deleted.
    ''' </summary>
    Private Sub del()
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If DataGridView1.ReadOnly = False Then
            Dim dastresi_sh As SqlDataAdapter = New SqlDataAdapter
            Dim davar_sh As DataSet = New DataSet
            dastresi_sh.SelectCommand = New SqlCommand
            dastresi_sh.SelectCommand.Connection = Form_voroda.con
            dastresi_sh.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar  where code=@code and salmali=@salmali"
            dastresi_sh.SelectCommand.CommandType = CommandType.Text
            dastresi_sh.SelectCommand.Parameters.AddWithValue("@code", Me.TextBox1.Text)
            dastresi_sh.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            dastresi_sh.Fill(davar_sh, "factor_kh1")
            If davar_sh.Tables("factor_kh1").Rows.Count > 0 Then
                Dim q_res As DialogResult
                q_res = Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & Me.TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                If q_res = DialogResult.Yes Then

                    Dim command_del2 As SqlCommand = New SqlCommand
                    command_del2.Connection = Form_voroda.con
                    command_del2.CommandText = " delete from entegal_anbar where code=@code and salmali=@salmali"
                    command_del2.CommandType = CommandType.Text
                    command_del2.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                    command_del2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    command_del2.ExecuteNonQuery()
                    ' Also removes zamayemA rows of type '6' that belong to this code and year and
                    ' whose code_a, code_sh, code_b, code_da and code_dy are all '0'. ne() then
                    ' runs on the cleared form.
                    modPublic.objDbfunctions.FunQry("delete  from zamayemA where  Noe='6' and code_s =" & Val(Me.TextBox1.Text) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                    TextBox1.Text = ""
                    ne()
                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            davar_sh = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    ''' <summary>
    ''' Calls sabt2 before querying, so the sums include the value just changed. SUM always returns
    ''' one row; when the document has no rows, the NULLs become empty strings, and the text-box
    ''' handlers turn those into 0 and then blank. The local mojode shadows the field of the same
    ''' name.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            sabt2()
            Dim dastresi As SqlDataAdapter = New SqlDataAdapter
            Dim mojode As DataSet = New DataSet

            dastresi.SelectCommand = New SqlCommand
            dastresi.SelectCommand.Connection = Form_voroda.con
            dastresi.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entegal_anbar where code=@code and salmali=@salmali"
            dastresi.SelectCommand.CommandType = CommandType.Text
            dastresi.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))
            dastresi.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            dastresi.Fill(mojode, "factor_kh921")
            If Not mojode.Tables("factor_kh921").Rows.Count = 0 Then
                TextBox5.Text = Trim(mojode.Tables("factor_kh921").Rows(0)(0).ToString)
                TextBox4.Text = Trim(mojode.Tables("factor_kh921").Rows(0)(1).ToString)
            End If
            mojode = Nothing
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Registration requires, in order: a TextBox1 and TextBox22 match, data() returning True, the
    ''' b_hasab flag, TextBox10 not "1", non-empty TextBox3, TextBox7 and TextBox4, and different
    ''' numeric values in TextBox6 and TextBox8.
    ''' </summary>
    Private Sub sabt()
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If data() = False Then Exit Sub
        If Form_moro_asnad_a.b_hasab = True Then
            If Not Trim(Me.TextBox10.Text) = "1" Then
                If Trim(Me.TextBox3.Text) <> "" And Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox4.Text) <> "" Then
                    If Val(Me.TextBox6.Text) = Val(Me.TextBox8.Text) Then
                        Pmsgbox.ShowMessage(1, "انبار مبدا و مقصد نمی توانند با هم برابر باشند", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    Dim davar_mojod_u As DataTable = New DataTable


                    ' Uses the same incomplete-row condition as del_k. When such rows exist, the
                    ' user is told they will be removed and must still agree to register.
                    davar_mojod_u = modPublic.objDbfunctions.FunQry(" select * from  entegal_anbar  where code=" & Val(Me.TextBox1.Text) & " and  (mablag_k=0 or mablag_k is null or code_k='' or code_k is null) and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)

                    If davar_mojod_u.Rows.Count > 0 Then
                        If Pmsgbox.ShowMessage(1, "اطلاعات ناقص می باشد در صورت ثبت سطرهای ناقص حذف خواهد شد آیا ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

                    Else

                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                    End If
                    Dim command_sabt As SqlCommand = New SqlCommand
                    command_sabt.Connection = Form_voroda.con
                    ' The flag is set before sabt1 runs, so sabt1 sees the document as registered.
                    ' If sabt1 throws, the same command is reused with @sabt set to 0 to undo the
                    ' flag.
                    command_sabt.CommandText = " update entegal_anbar set sabt=@sabt where code=@code and salmali=@salmali"
                    command_sabt.CommandType = CommandType.Text
                    command_sabt.Parameters.AddWithValue("@sabt", 1)
                    command_sabt.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                    command_sabt.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    command_sabt.ExecuteNonQuery()

                    Try
                        ' A failure in sabt1 clears the sabt flag again and is reported.
                        sabt1()
                    Catch ex As Exception
                        command_sabt.Parameters("@sabt").Value = 0
                        command_sabt.ExecuteNonQuery()
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                    ' Incomplete rows are removed only after sabt1 succeeds. After that, the grid
                    ' is reloaded and TextBox10 is set to "1" to mark the form as registered.
                    del_k()
                    db_show()
                    TextBox10.Text = "1"

                Else
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Else
                Pmsgbox.ShowMessage(1, " فرم شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverses registration with the same guards, but only when TextBox10 is 1. It clears the
    ''' flag, calls sabt1 without error handling, and sets TextBox10 to "0". An empty TextBox1 does
    ''' nothing.
    ''' </summary>
    Private Sub b_sabt()
        If Not Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab = True Then
            If Not Me.TextBox1.Text = "" Then
                If Val(Me.TextBox10.Text) = 1 Then
                    Dim q_res As DialogResult
                    q_res = Pmsgbox.ShowMessage(1, "آیا فرم شماره" & Me.TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    If q_res = DialogResult.Yes Then

                        Dim command_sabt As SqlCommand = New SqlCommand
                        command_sabt.Connection = Form_voroda.con
                        command_sabt.CommandText = " update entegal_anbar set sabt=@sabt where code=@code and salmali=@salmali"
                        command_sabt.CommandType = CommandType.Text
                        command_sabt.Parameters.AddWithValue("@sabt", 0)
                        command_sabt.Parameters.AddWithValue("@code", Me.TextBox1.Text)
                        command_sabt.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        command_sabt.ExecuteNonQuery()
                        sabt1()

                        TextBox10.Text = "0"
                    End If

                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
    ''' <summary>
    ''' Spells a number out in words, one three-digit group at a time. Zero and numbers longer than
    ''' 15 characters return fixed words instead.
    ''' </summary>
    Function Adad(ByVal Number As Double) As String

        Dim Group(5) As Double
        Dim C As Boolean
        Dim idx As Byte
        Dim dahe_kasr As Byte
        Dim Temp As String
        Dim Len_Number As Byte
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If
        ' Str adds a leading space to positive numbers, and Trim removes it so the length counts
        ' only the digits.
        Temp = Trim(Str(Number))


        Len_Number = Len(Temp)

        If Len_Number > 15 Then
            Adad = "بسيار بزرگ"
            Exit Function
        End If

        ' Left-pads the text with zeros to exactly 15 characters, so group boundaries fall every
        ' three characters from the left.
        For idx = 1 To 15 - Len_Number
            Temp = "0" + Temp
        Next

        ' Computes the group count as the length divided by three, rounded up. A length of 7 gives
        ' Int(2.333 + 0.99) = 3, and a length of 15 gives 5.
        dahe_kasr = Int(Len_Number / 3 + 0.99)

        For idx = 1 To dahe_kasr
            ' Fills the groups from the right. For 1234567, padded to "000000001234567", this
            ' gives Group(5)=567, Group(4)=234 and Group(3)=1.
            Group(5 - idx + 1) = Val(Mid(Temp, 3 * (5 - idx) + 1, 3))
        Next
        C = False : Temp = "" : idx = 0
        ' Walks the groups from the highest to the lowest, appending the words from
        ' Form_entegal_anbar_m.Three for each nonzero group with its trillion, billion, million or
        ' thousand word. C becomes True after the first group is written, and from then on the " و
        ' " joiner is placed before each later group.
        Do
            If Not Group(idx) = 0 Then
                Select Case idx
                    Case 1 : _
                       Temp = Temp + Form_entegal_anbar_m.Three(Group(idx)) + " تريليون" : _
                       C = True
                    Case 2 : _
                       Temp = Temp + IIf(C, " و ", "") + _
                       Form_entegal_anbar_m.Three(Group(idx)) + " ميليارد" : _
                       C = True
                    Case 3 : _
                       Temp = Temp + IIf(C, " و ", "") + _
                       Form_entegal_anbar_m.Three(Group(idx)) + " ميليون" : _
                       C = True
                    Case 4 : _
                       Temp = Temp + IIf(C, " و ", "") + _
                       Form_entegal_anbar_m.Three(Group(idx)) + " هزار" : _
                       C = True
                    Case 5 : _
                       Temp = Temp + IIf(C, " و ", "") + _
                       Form_entegal_anbar_m.Three(Group(idx))
                End Select

            End If
            idx = idx + 1


        Loop Until idx = 6
        Adad = Temp

    End Function

End Class
