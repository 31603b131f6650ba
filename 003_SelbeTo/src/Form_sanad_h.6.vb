' Copies voucher rows, filters grid keystrokes, formats amount boxes and spells amounts in Persian
' words for a voucher-entry form. The paste action reads the rows of the voucher numbered
' copy_code_s through FillSanad2, then appends them to the voucher in TextBox1 after its highest
' row number r. Both lookups and the inserts use the same year and the code_a, code_sh, code_b,
' code_da and code_dy fields. tabdel_harf spells the amount in TextBox5 by giving its last three
' digits to Three and the rest to Adad, which in turn calls Three for each three-digit group. The
' grid's EditingControlShowing handler attaches validatecell to the editing control, and both read
' the shared chek field from column 12 of the current row.
Imports SelbeTo.modPublic
Imports System.Data.SqlClient


Partial Public Class Form_sanad_h
    Inherits System.Windows.Forms.Form

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click

        ' Commits any pending grid edit before the paste; an exception from the commit is
        ' swallowed so the paste still runs.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' A checked CheckBox2 marks the voucher in TextBox1 as already registered, so nothing is
        ' pasted and the user is told so.
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Pasting needs a grid row, a target voucher number, a source voucher number of at least 1
        ' and copy_r not above zero; Or evaluates all four tests, with no short-circuit.
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Or copy_code_s < 1 Or copy_r > 0 Then
            Exit Sub
        End If
        Dim dt As New DataTable
        ' Source rows come back ordered by r so they keep their order when renumbered below.
        dt = FillSanad2("SELECT * FROM  sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  order by r", copy_code_s)
    
        Dim lastRow As Integer
        ' MAX over no rows returns NULL, whose text is empty and whose Val is 0, so a target
        ' voucher with no rows yet leaves lastRow at 0 and the insert block is skipped.
        lastRow = Val(Trim(FillSanad2("SELECT max (r) FROM  sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", Val(TextBox1.Text)).Rows(0)(0).ToString))
        If dt.Rows.Count > 0 And lastRow > 0 Then

            ' Rows are numbered after the target's highest r; with lastRow 5 and three source rows
            ' they get r 6, 7 and 8. Each insert is its own command with no transaction, so a
            ' failure part way keeps the rows already written.
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim command As New SqlCommand
                command.Connection = set_data.con
                command.CommandText = _
                         "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh)"
                command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                command.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
                command.Parameters.AddWithValue("@r", lastRow + i + 1)
                ' Columns 3 to 12 are read by position, so the sanad2 column order must match
                ' these indexes; the last three fields are read by name.
                command.Parameters.AddWithValue("@code_h", Trim(dt.Rows(i)(3).ToString()))
                command.Parameters.AddWithValue("@code_g", Val(dt.Rows(i)(4).ToString()))
                command.Parameters.AddWithValue("@code_k", Val(dt.Rows(i)(5).ToString()))
                command.Parameters.AddWithValue("@code_m", Val(dt.Rows(i)(6).ToString()))
                command.Parameters.AddWithValue("@code_t", Val(dt.Rows(i)(7).ToString()))
                command.Parameters.AddWithValue("@code_mh", Val(dt.Rows(i)(8).ToString()))
                command.Parameters.AddWithValue("@sharh_articl", Trim(dt.Rows(i)(9).ToString()))
                ' CDec needs both amount columns to hold text convertible to Decimal.
                command.Parameters.AddWithValue("@mab_bad", CDec(dt.Rows(i)(10).ToString()))
                command.Parameters.AddWithValue("@mab_bas", CDec(dt.Rows(i)(11).ToString()))
                command.Parameters.AddWithValue("@code_h_m", Trim(dt.Rows(i)(12).ToString()))
                ' shomare and sh_fish are set to 0 on every pasted row instead of copying the
                ' source values.
                command.Parameters.AddWithValue("@shomare", 0)

                ' These filter fields are the same ones FillSanad2 binds, so pasted rows land in
                ' the same partition the lookups read.
                command.Parameters.AddWithValue("@code_a", code_a)
                command.Parameters.AddWithValue("@code_sh", code_sh)
                command.Parameters.AddWithValue("@code_b", code_b)
                command.Parameters.AddWithValue("@code_da", code_da)
                command.Parameters.AddWithValue("@code_dy", code_dy)
                command.Parameters.AddWithValue("@sh_fish", 0)
                command.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i)("code_t2").ToString()))
                command.Parameters.AddWithValue("@code_goroh", Val(dt.Rows(i)("code_goroh").ToString()))
                command.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(i)("code_zirgoroh").ToString()))
                command.ExecuteNonQuery()
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Binds the same seven parameters to any query text, so a caller's SQL must use exactly these
    ''' names. code_s is Object so both copy_code_s and the Double from Val can be passed.
    ''' </summary>
    Private Function FillSanad2(ByVal sql As String, ByVal code_s As Object) As DataTable
        Dim command As New SqlCommand(sql, set_data.con)
        command.Parameters.AddWithValue("@code_s", code_s)
        command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        command.Parameters.AddWithValue("@code_a", code_a)
        command.Parameters.AddWithValue("@code_sh", code_sh)
        command.Parameters.AddWithValue("@code_b", code_b)
        command.Parameters.AddWithValue("@code_da", code_da)
        command.Parameters.AddWithValue("@code_dy", code_dy)
        Dim table As New DataTable
        Using adapter As New SqlDataAdapter(command)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
    End Sub
    ''' <summary>
    ''' Spells the part of Number from thousands upward: digits are padded to 15 and split into
    ''' groups for trillion, billion, million and thousand, each spelled by Three and joined with "
    ''' و ". The last three digits are never read, which is why tabdel_harf replaces them with "000"
    ''' and spells them itself.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        If Number = 0 Then
            Adad = "صفر"
            Exit Function
        End If
        Dim Temp(4) As Double
        Dim Smn As String
        ' Str puts a leading space before a positive number, so Trim is needed for the digit
        ' count.
        Smn = Trim(Str(Number))
        Dim i, j As Byte
        Dim tedad_ragham As Byte
        tedad_ragham = Len(Smn)
        ' 15 is the padded width; longer numbers return the "very large" text.
        If tedad_ragham > 15 Then
            Adad = "بسیار بزرگ"
            Exit Function
        End If
        For i = 1 To 15 - tedad_ragham
            Smn = "0" & Smn
        Next i
        Try
            ' Int(n/3 + 0.99) rounds the digit count up to whole groups, and offsets start at the
            ' thousands group: i=1 reads positions 10-12 into Temp(4), i=4 reads 1-3 into Temp(1).
            ' With 13 or more digits, i=5 gives Mid a start below 1, which throws and is caught,
            ' leaving Temp(0) at 0. For 1234000, padded "000000001234000", Temp(4)=234 and
            ' Temp(3)=1.
            For i = 1 To Int(tedad_ragham / 3 + 0.99)
                Temp(5 - i) = Val(Mid(Smn, 3 * (4 - i) + 1, 3))
            Next i
        Catch ex As Exception
        End Try
        ' T records whether a group was already written, so " و " goes only between groups.
        ' Temp(0) falls to Case -1 and Case 4 is never reached, since i stops at 4 there.
        Dim T As Boolean
        T = False
        Smn = ""
        For i = 0 To 4
            If Temp(i) <> 0 Then
                Select Case i - 1
                    Case 0
                        Smn = Smn & Three(Temp(i)) & " تریلیون"
                        T = True
                    Case 1
                        Smn = Smn & IIf(T = True, " و ", "") & Three(Temp(i)) & " میلیارد"
                        T = True
                    Case 2
                        Smn = Smn & IIf(T = True, " و ", "") & Three(Temp(i)) & " میلیون"
                        T = True
                    Case 3
                        Smn = Smn & IIf(T = True, " و ", "") & Three(Temp(i)) & " هزار"
                        T = True
                    Case 4
                        Smn = Smn & IIf(T = True, " و ", "") & Three(Temp(i))
                End Select
            End If
        Next
        Adad = Smn
    End Function

    ''' <summary>
    ''' Spells a value from 0 to 999: digits are right-aligned into arr as hundreds, tens and ones.
    ''' The hundreds word comes first, then tens and ones words each prefixed with " و ", and a tens
    ''' digit of 1 picks a teen word that replaces the ones word. Zero returns empty text, which
    ''' callers test for; more than three digits index arr below 0 and throw.
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Dim Smn As String = ""
        Dim i As Long
        Dim arr(2) As Byte
        Dim tedad_ragham As Long
        tedad_ragham = Len(Trim(Str(Number)))
        If Number = 0 Then
            Three = ""
            Exit Function
        End If
        If Number = 100 Then
            Three = "یكصد"
            Exit Function
        End If
        If tedad_ragham = 2 Then arr(0) = 0
        If tedad_ragham = 1 Then
            arr(0) = 0
            arr(1) = 0
        End If
        ' arr(3 - i) takes the i-th digit from the right, so 45 gives arr = 0, 4, 5.
        For i = 1 To tedad_ragham
            arr(2 - i + 1) = Mid(Trim(Str(Number)), tedad_ragham - i + 1, 1)
        Next i
        ''''Factor Seri aval tou dar hale sade khaniist
        Select Case arr(0)
            Case 1
                Smn = "یكصد"
            Case 2
                Smn = "دویست"
            Case 3
                Smn = "سیصد"
            Case 4
                Smn = "چهارصد"
            Case 5
                Smn = "پانصد"
            Case 6
                Smn = "ششصد"
            Case 7
                Smn = "هفتصد"
            Case 8
                Smn = "هشتصد"
            Case 9
                Smn = "نهصد"
        End Select
        '''''Factor Seri dovom Tou Dar Hale Sade Khani Nist
        Select Case arr(1)
            Case 1
                Select Case arr(2)
                    Case 0
                        Smn = Smn & " و ده"
                    Case 1
                        Smn = Smn & " و یازده"
                    Case 2
                        Smn = Smn & " و دوازده"
                    Case 3
                        Smn = Smn & " و سیزده"
                    Case 4
                        Smn = Smn & " و چهارده"
                    Case 5
                        Smn = Smn & " و پانزده"
                    Case 6
                        Smn = Smn & " و شانزده"
                    Case 7
                        Smn = Smn & " و هفده"
                    Case 8
                        Smn = Smn & " و هجده"
                    Case 9
                        Smn = Smn & " و نوزده"
                End Select
            Case 2
                Smn = Smn & " و بیست"
            Case 3
                Smn = Smn & " و سی"
            Case 4
                Smn = Smn & " و چهل"
            Case 5
                Smn = Smn & " و پنجاه"
            Case 6
                Smn = Smn & " و شصت"
            Case 7
                Smn = Smn & " و هفتاد"
            Case 8
                Smn = Smn & " و هشتاد"
            Case 9
                Smn = Smn & " و نود"
        End Select
        ''''Factor Seri Sevom Tou Dar Hale Sade Khani Ast
        If arr(1) <> 1 Then
            Select Case arr(2)
                Case 1
                    Smn = Smn & " و یك"
                Case 2
                    Smn = Smn & " و دو"
                Case 3
                    Smn = Smn & " و سه"
                Case 4
                    Smn = Smn & " و چهار"
                Case 5
                    Smn = Smn & " و پنج"
                Case 6
                    Smn = Smn & " و شش"
                Case 7
                    Smn = Smn & " و هفت"
                Case 8
                    Smn = Smn & " و هشت"
                Case 9
                    Smn = Smn & " و نه"
            End Select
        End If
        ' With fewer than three digits there is no hundreds word, so Smn starts with the
        ' 3-character " و "; Mid from 4 drops it, turning " و چهل و پنج" into "چهل و پنج".
        Smn = IIf(tedad_ragham < 3, Mid(Smn, 4, Len(Smn) - 3), Smn)
        Three = Smn
    End Function
    ''' <summary>
    ''' Spells the TextBox5 amount plus " ریال". Above three characters, the rest with "000"
    ''' appended goes to Adad and the last three go to Three, joined by " و " unless they are all
    ''' zero; 1234567 gives the million and thousand words, then " و پانصد و شصت و هفت ریال". Three
    ''' or fewer characters go only to Three, so 0 yields just the unit word.
    ''' </summary>
    Public Function tabdel_harf() As String
        tabdel_harf = ""
        If Len(Trim(TextBox5.Text)) > 3 Then
            ' The three-character string converts to Three's Integer parameter, so "045" is read
            ' as 45.
            If Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) = "" Then
                tabdel_harf = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " ریال"
            Else
                tabdel_harf = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) & " ریال"
            End If
        Else
            tabdel_harf = Three(Trim(Val(TextBox5.Text))) & " ریال"
        End If
    End Function
    Private Sub print_mostagim()
    End Sub
    Private Sub print()

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Call print_mostagim()

    End Sub

    Private Sub دفترحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub بودجهمصوبToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub متممبودجهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub مشخصاتچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub چاپچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so column 6 is restricted only when the row's column 12 flag is
    ''' true, while columns 1, 2, 4 and 5 always are. In those columns only Enter (13), Backspace
    ''' (8) and digit characters pass; any other key is marked handled and dropped.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Try
            ' A column 12 value that cannot convert to Boolean, such as DBNull, counts as false.
            chek = CType(Me.DataGridView1.CurrentRow.Cells(12).Value, Boolean)
        Catch ex As Exception
            chek = False
        End Try
        If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 6 And chek = True Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses its editing control across cells, so the handler is removed before being
    ''' added to keep a single subscription, and removed for other columns so they accept any key.
    ''' Removing a handler that is not attached does nothing.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing

        Try
            chek = CType(Me.DataGridView1.CurrentRow.Cells(12).Value, Boolean)
        Catch ex As Exception
            chek = False
        End Try
        If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 6 And chek = True Or DataGridView1.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
            AddHandler e.Control.KeyPress, AddressOf Me.validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
            RemoveHandler e.Control.KeyPress, AddressOf Me.validatecell
        End If
    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        ' Keys.Escape has value 27, the character code the Escape key produces.
        If Asc(e.KeyChar) = Keys.Escape Then
            db_show()
        End If

    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged

        ' Skipping empty text keeps CDec from failing on it. The custom format has no decimal
        ' part, so fractions are rounded away, and the caret is moved to the end so typing
        ' continues after the reformatted digits.
        If Trim(Replace(TextBoxX2.Text, ",", "")) = "" Then Exit Sub
        TextBoxX2.Text = Format(CDec(Replace(TextBoxX2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)

    End Sub
    Private Sub print_s()

    End Sub
    
    Private Sub سندهزینهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        print_s()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Call print()

    End Sub
    ''' <summary>
    ''' Commits the pending grid edit; any exception from the commit is ignored.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click

    End Sub

    Private Sub عطفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        ' A lone "-" is left alone so a negative amount can be typed, since CDec cannot convert
        ' it.
        If Trim(Replace(TextBoxX3.Text, ",", "")) = "" Or Trim(Replace(TextBoxX3.Text, ",", "")) = "-" Then Exit Sub
        TextBoxX3.Text = Format(CDec(Replace(TextBoxX3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
        ' A formatted zero is cleared, and the next empty test then skips the sign check.
        If Trim(TextBoxX3.Text) = "0" Then
            TextBoxX3.Clear()

        End If
        If Trim(Replace(TextBoxX3.Text, ",", "")) = "" Then Exit Sub

        ' Negative amounts are shown in red, all others in black.
        If CDec(Replace(TextBoxX3.Text, ",", "")) < 0 Then
            TextBoxX3.ForeColor = Color.Red
        Else
            TextBoxX3.ForeColor = Color.Black
        End If
    End Sub
    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Enter

    End Sub

    Private Sub رسیدچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
