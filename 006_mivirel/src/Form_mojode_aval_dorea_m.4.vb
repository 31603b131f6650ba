' Maintains mojode_aval_dore_m rows that share one code and salmali, shown in DataGridView1 and
' ordered by the r column. TextBox1 holds the current code and TextBox22 the code this form
' opened; every editing or navigation action stops with an error when the two differ. TextBox10
' drives the mode: zero makes the grid editable, and any other value makes it read-only, which the
' print and row handlers read as the registered state. Row insert and delete renumber r directly
' in the database and then call db_show to reload the grid. Closing the form resets falag to '0'
' for the opened code, and Three spells out a number from 0 to 999 in Persian words.
Imports Janus.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class Form_mojode_aval_dorea_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits Number into hundreds, tens and units digits, then appends Persian words for each
    ''' digit, joining them with " و ". The digit array has only three places, so the input is
    ''' expected to be between 0 and 999.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Temp As Long
        Dim ThreeNumb As String = ""
        Dim DleCounter As Long
        ' Index 0 holds the hundreds digit, 1 the tens digit and 2 the units digit.
        Dim TreeDgt(2) As Byte 'ارایه اعشاری 3 عددی ساخته میشود}
        ' Str puts a leading space before a positive number and Trim removes it, so DleCounter is
        ' the digit count, for example 3 for 305.
        DleCounter = Len(Trim(Str(Number)))
        If Number = 0 Then Return "" : Exit Function
        If Number = 100 Then Return "يكصد" : Exit Function
        ' Slots with no matching digit are set to zero so that numbers with one or two digits are
        ' right-aligned in the array.
        If DleCounter = 2 Then TreeDgt(0) = 0
        If DleCounter = 1 Then
            TreeDgt(0) = 0
            TreeDgt(1) = 0
        End If
        ' Walks the digits from the right and stores each one in the array from its end backwards,
        ' so 47 gives {0,4,7}. Each one-character string is converted implicitly to Byte.
        For Temp = 1 To DleCounter 'اعشاری آرایه تبدیل میشود
            TreeDgt(2 - Temp + 1) = Mid(Trim(Str(Number)), DleCounter - Temp + 1, 1)
        Next
        Select Case TreeDgt(0) 'صدگان
            Case 1 : ThreeNumb = "يكصد"
            Case 2 : ThreeNumb = "دويست"
            Case 3 : ThreeNumb = "سيصد"
            Case 4 : ThreeNumb = "چهارصد"
            Case 5 : ThreeNumb = "پانصد"
            Case 6 : ThreeNumb = "ششصد"
            Case 7 : ThreeNumb = "هفتصد"
            Case 8 : ThreeNumb = "هشتصد"
            Case 9 : ThreeNumb = "نهصد"

        End Select
        ' A tens digit of 1 selects a teen word from the units digit, so 15 gives " و پانزده". The
        ' units step below is then skipped for that number.
        Select Case TreeDgt(1) 'دهگان
            Case 1
                Select Case TreeDgt(2)
                    Case 0 : ThreeNumb = ThreeNumb & " و ده"
                    Case 1 : ThreeNumb = ThreeNumb & " و يازده"
                    Case 2 : ThreeNumb = ThreeNumb & " و دوازده"
                    Case 3 : ThreeNumb = ThreeNumb & " و سيزده"
                    Case 4 : ThreeNumb = ThreeNumb & " و چهارده"
                    Case 5 : ThreeNumb = ThreeNumb & " و پانزده"
                    Case 6 : ThreeNumb = ThreeNumb & " و شانزده"
                    Case 7 : ThreeNumb = ThreeNumb & " و هفده"
                    Case 8 : ThreeNumb = ThreeNumb & " و هجده"
                    Case 9 : ThreeNumb = ThreeNumb & " و نوزده"
                End Select
            Case 2 : ThreeNumb = ThreeNumb & " و بيست"
            Case 3 : ThreeNumb = ThreeNumb & " و سي"
            Case 4 : ThreeNumb = ThreeNumb & " و چهل"
            Case 5 : ThreeNumb = ThreeNumb & " و پنجاه"
            Case 6 : ThreeNumb = ThreeNumb & " و شصت"
            Case 7 : ThreeNumb = ThreeNumb & " و هفتاد"
            Case 8 : ThreeNumb = ThreeNumb & " و هشتاد"
            Case 9 : ThreeNumb = ThreeNumb & " و نود"

        End Select
        If TreeDgt(1) <> 1 Then 'یکان
            Select Case TreeDgt(2)
                Case 1 : ThreeNumb = ThreeNumb & " و يك"
                Case 2 : ThreeNumb = ThreeNumb & " و دو"
                Case 3 : ThreeNumb = ThreeNumb & " و سه"
                Case 4 : ThreeNumb = ThreeNumb & " و چهار"
                Case 5 : ThreeNumb = ThreeNumb & " و پنج"
                Case 6 : ThreeNumb = ThreeNumb & " و شش"
                Case 7 : ThreeNumb = ThreeNumb & " و هفت"
                Case 8 : ThreeNumb = ThreeNumb & " و هشت"
                Case 9 : ThreeNumb = ThreeNumb & " و نه"
            End Select
        End If
        ' When the number has no hundreds digit, the text starts with " و ", and Mid from position
        ' 4 strips those three characters. For 25 the text " و بيست و پنج" becomes "بيست و پنج".
        ' For 305 the text is "سيصد و پنج" and is left as it is.
        ThreeNumb = IIf(DleCounter < 3, Mid(ThreeNumb, 4, Len(ThreeNumb) - 3), ThreeNumb)
        Return ThreeNumb
    End Function

    ''' <summary>
    ''' Printing is allowed only while the grid is read-only, that is, after the form has been
    ''' registered. Otherwise a notice is shown and the method returns.
    ''' </summary>
    Private Sub print()
        If DataGridView1.ReadOnly = False Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim rep As New mojode_a_d_m
        rep_set.seting(rep, "", "", "", "")
        ' The report is limited to the current salmali and code. When TextBox1 is empty, no
        ' selection formula is set.
        If TextBox1.Text <> "" Then rep.RecordSelectionFormula = "{mojode_aval_dore_m.salmali}=" & codesalmali & " and {mojode_aval_dore_m.code}=" & TextBox1.Text
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Inserts an empty row at the position of the current grid row, shifting that row and every
    ''' row after it down by one.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        If DataGridView1.ReadOnly = False Then
            Dim cmd, cmd1 As SqlCommand
            If DataGridView1.Rows.Count > 0 Then
                Dim number As Integer = DataGridView1.Rows.Count
                Dim radif_jari As Integer = DataGridView1.CurrentRow.Cells(0).Value
                ' The loop runs from the highest r down to the current row so that each row moves
                ' into a slot that has already been freed. Going upward would make the next update
                ' match the row that was just moved. For example, with 5 rows and the current row
                ' at 3, the updates are 5→6, 4→5 and 3→4, and the new row then takes r=3.
                For i As Integer = number To radif_jari Step -1
                    cmd1 = New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    cmd1.CommandText = " update mojode_aval_dore_m set r=@r " _
                        & " where code=@code and salmali=@salmali and r=@r_old"
                    cmd1.CommandType = CommandType.Text
                    cmd1.Parameters.AddWithValue("@r", (i + 1))
                    cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd1.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd1.Parameters.AddWithValue("@r_old", CStr(i))
                    cmd1.ExecuteNonQuery()
                Next
                cmd = New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into mojode_aval_dore_m(salmali,code,date,code_a,r)values(@salmali,@code,@date,@code_a,@r)"
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                cmd.Parameters.AddWithValue("@date", TextBox2.Text)
                cmd.Parameters.AddWithValue("@code_a", TextBox6.Text)
                ' The new row takes the current row's r value, which the shifting loop has just
                ' left free.
                cmd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                cmd.ExecuteNonQuery()
                db_show()
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current grid row after a Yes/No confirmation, then closes the gap in the r
    ''' numbering.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        If DataGridView1.ReadOnly = False Then
            If DataGridView1.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    Dim dataAdapter As New SqlDataAdapter, cmd As SqlCommand
                    dataAdapter.SelectCommand = New SqlCommand
                    dataAdapter.SelectCommand.Connection = Form_voroda.con
                    Dim DataSet As New DataSet
                    cmd = New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = " delete from mojode_aval_dore_m where r=@r and code=@code and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@r", Convert.ToString(DataGridView1.CurrentRow.Cells(0).Value))
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd.ExecuteNonQuery()
                    Dim dataSet1 As New DataSet
                    Dim cmd1 As SqlCommand
                    Dim number As Integer
                    Dim radif_aval As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1
                    number = DataGridView1.Rows.Count
                    ' The loop runs upward from the row after the deleted one and moves each row
                    ' back by one. For example, deleting r=3 of 5 gives 4→3 and then 5→4, so the
                    ' sequence stays contiguous.
                    For i As Integer = radif_aval To number
                        cmd1 = New SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = " update mojode_aval_dore_m set r=@r " _
                          & " where code=@code and salmali=@salmali and r=@r_old"
                        cmd1.CommandType = CommandType.Text
                        cmd1.Parameters.AddWithValue("@r", (i - 1))
                        cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd1.Parameters.AddWithValue("@r_old", CStr(i))
                        cmd1.ExecuteNonQuery()
                    Next
                    db_show()
                End If
            Else
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' Opens Form_tarif_kala_a as a modal dialog, but only when the code check passes.
    ''' </summary>
    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        Form_tarif_kala_a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens Form_vahad_kala_a as a modal dialog, but only when the same code check passes.
    ''' </summary>
    Private Sub جایگذاریسندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسندToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        Form_vahad_kala_a.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shared function-key map: F4 sabt, F5 del, F2 ne, F8 b_sabt and F6 print. TextBox1 and
    ''' TextBox6 repeat the same map in their own handlers.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button7.KeyUp, BindingNavigator1.KeyUp, TextBox2.KeyUp, TextBox5.KeyUp, TextBox7.KeyUp, TextBox22.KeyUp, TextBox10.KeyUp, MyBase.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    Private Sub TextBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F6 Then print()
    End Sub
    ''' <summary>
    ''' Closing is allowed when the form is registered (TextBox10 is nonzero), when no code is
    ''' entered, or when the grid is empty. In every other case a notice is shown and the close is
    ''' cancelled.
    ''' </summary>
    Private Sub Form_mojode_aval_dore_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        ' Resets falag to '0' for the code held in TextBox22, then clears TextBox22 and sets
        ' TextBox1 to "-1".
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update mojode_aval_dore_m set falag='0' " _
           & " where code=@code and salmali=@salmali"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code", TextBox22.Text)
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        cmd.ExecuteNonQuery()
        TextBox22.Clear()
        TextBox1.Text = "-1"

    End Sub
    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F6 Then print()
    End Sub
    ''' <summary>
    ''' A grid cell value that cannot be converted produces a message asking for numeric input, and
    ''' the edit is cancelled. Any exception raised while doing this is ignored.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Closing through these buttons goes through the FormClosing checks above.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' TextBox10 acts as the registration flag. While it is zero, the grid can be edited except
    ''' columns 0, 2, 3 and 6, and only TextBox6 is enabled. Once it is nonzero, the whole grid is
    ''' read-only and both text boxes are disabled. TextBox2 stays disabled in both states.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Val(TextBox10.Text) = 0 Then
            ' The numbers 0 and 1 are converted implicitly to the Boolean values False and True.
            DataGridView1.ReadOnly = 0
            DataGridView1.Columns(0).ReadOnly = 1
            DataGridView1.Columns(2).ReadOnly = 1
            DataGridView1.Columns(3).ReadOnly = 1
            DataGridView1.Columns(6).ReadOnly = 1
            TextBox2.Enabled = 0
            TextBox6.Enabled = 1
        Else
            DataGridView1.ReadOnly = 1
            TextBox2.Enabled = 0
            TextBox6.Enabled = 0

        End If
    End Sub
    ''' <summary>
    ''' Moves to the lowest code in the current salmali after the same code and registration checks
    ''' that apply on close. If the query throws, TextBox1 is cleared.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code)  FROM  mojode_aval_dore_m  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Moves to the highest code in the current salmali, using the same guards and the same error
    ''' handling as the first-record button.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  mojode_aval_dore_m  where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same registration check as the F6 key, because both go through print.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        print()
    End Sub

    ''' <summary>
    ''' Opens Form_tarif_anbar_a1 as a modal dialog. Unlike the other menu items, it does not check
    ''' the code first.
    ''' </summary>
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged

    End Sub
End Class
