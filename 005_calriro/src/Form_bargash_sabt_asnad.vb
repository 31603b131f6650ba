' Lets the user pick vouchers in sanad1 with sabt_m = 1, barasi = 0, tayid = 0 and sabt_g <> 1,
' either by a voucher-number range or by a date range, and sets their sabt_m back to 0. The range
' boxes are pre-filled with the scope's smallest and largest values when the form is shown and
' whenever the mode changes. ButtonX1 loads the matching rows into the grid, whose third column
' holds a per-row tick. Button3 or F8 runs b_sabt, which checks access, classifies the ticked rows
' through shariyed, asks for confirmation, updates each ticked voucher, reloads the grid and calls
' the main form. Every query is limited to the same six set_data scope values, either concatenated
' into FunQry text or bound through AddSanadParameters.
Option Compare Text
Imports System.Data.SqlClient
Public Class Form_bargash_sabt_asnad
    Dim con As New SqlConnection(Trim((Form_Main_mali_a1.TextBox1.Text)))

    ''' <summary>
    ''' Number-range mode. CheckedChanged also fires when the button is unchecked, so the body only
    ''' acts when it is checked. It enables the number boxes, then disables and blanks the date
    ''' boxes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' TextBox1 must be filled before TextBox2, because TextBox1_TextChanged copies
                    ' its text into TextBox2. For example, with a minimum of 5 and a maximum of
                    ' 40, TextBox2 briefly shows "5" and is then overwritten with "40". If either
                    ' lookup throws, the empty Catch leaves whatever the boxes held.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                          set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                          set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Date-range mode, which mirrors the number mode. The same ordering rule applies here: setting
    ''' TextBox3 copies its formatted text into TextBox4 through TextBox3_TextChanged, so the
    ''' maximum has to be written second.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                TextBox3.Text = objDbfunctions.FunQry("select min(date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                          set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max(date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                      set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Resets the form each time it is shown. Checking RadioButton1 can raise its own handler,
    ''' which already runs the min/max lookup. The lookup is then repeated here, so the number boxes
    ''' hold the scope's range whether or not the event fired.
    ''' </summary>
    Private Sub Form_bargash_sabt_asnad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.ActiveControl = TextBox1
        RadioButton1.Checked = True
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        DataGridView1.DataSource = Nothing
        Try
            TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                         set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & _
                                                  set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
        Catch ex As Exception

        End Try
        Me.ActiveControl = TextBox1
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Attached to TextBox1 and TextBox2 despite its name. Any key that is not a digit or backspace
    ''' is swallowed by replacing it with Chr(0).
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Keyboard navigation: Enter or Down moves forward through the range boxes toward ButtonX1,
    ''' and Up moves back.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox2
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = ButtonX1
        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox4
        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = ButtonX1
        End If

        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox3
        End If
    End Sub
    ''' <summary>
    ''' Converts a Persian-calendar string laid out as yyyy/MM/dd into a Gregorian short-date string
    ''' in the current culture. It reads characters 0-3 as the year, 5-6 as the month and 8-9 as the
    ''' day. Any failure returns 0, which becomes "0" through the String return type.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' Rejects input that has non-digits once the slashes are removed. Separately, the length
        ' must be exactly 10, and a month or day out of range makes ToDateTime throw, which the
        ' Catch turns into 0.
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        End If
        Try
            If Not ShamsiDate.Length = 10 Then
                Return (0)
            End If
            Dim objmiladi As New Globalization.PersianCalendar()
            Dim Sanviani_date = objmiladi.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, Globalization.PersianCalendar.PersianEra)
            Return Sanviani_date.ToShortDateString
        Catch ex As Exception
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' Binds the six scope values that every parameterised query here filters on. Appending ""
    ''' turns a Nothing value into an empty string.
    ''' </summary>
    Private Sub AddSanadParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali & "")
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the current mode's range. Only vouchers still flagged sabt_m = 1 with
    ''' the other status flags clear are listed, so vouchers reverted by b_sabt drop out on the next
    ''' reload.
    ''' </summary>
    Private Sub data_show()
        Dim dataAdapter As New SqlDataAdapter()
        Dim record As New DataSet()
        Dim Yek_Datagridview_Style As New DataGridViewCellStyle
        Yek_Datagridview_Style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim style As New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView1.DataSource = Nothing
        dataAdapter.SelectCommand = New SqlCommand()
        dataAdapter.SelectCommand.Connection = ClsFunction.setcon()
        If RadioButton1.Checked Then
            dataAdapter.SelectCommand.CommandText = "SELECT code_s,date_s  FROM sanad1 where salmali=@salmali and  (code_s  between @az and @ta ) and sabt_m = 1  and barasi = 0   and tayid = 0  and sabt_g <> 1 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            ' Val reads the leading number of the text and gives 0 for empty text. For example,
            ' "12a" becomes "12", and an empty TextBox1 becomes "0".
            dataAdapter.SelectCommand.Parameters.AddWithValue("@az", CStr(Val(TextBox1.Text)))
            dataAdapter.SelectCommand.Parameters.AddWithValue("@ta", CStr(Val(TextBox2.Text)))
        Else
            dataAdapter.SelectCommand.CommandText = "SELECT code_s,date_s  FROM sanad1 where salmali=@salmali and date_s  between @az and @ta and sabt_m = 1  and barasi = 0   and tayid = 0 and sabt_g  <> 1 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            ' Date bounds are passed as the trimmed box text, in the ####/##/## form that the
            ' TextChanged handlers enforce.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@az", Trim(TextBox3.Text))
            dataAdapter.SelectCommand.Parameters.AddWithValue("@ta", Trim(TextBox4.Text))
        End If
        AddSanadParameters(dataAdapter.SelectCommand)
        dataAdapter.SelectCommand.CommandType = CommandType.Text
        dataAdapter.Fill(record, "anbar")
        ' AutoGenerateColumns is off, so the grid keeps its designer columns. Columns 0 and 1 are
        ' bound to code_s and date_s, while column 2, the tick read by Button1, shariyed and
        ' b_sabt, has no data binding.
        Me.DataGridView1.AutoGenerateColumns = False
        Dim view As DataView = New DataView(record.Tables("anbar"))
        ' Wrapping the table in a DataView lets the rows display ordered by voucher number,
        ' whatever order the query returned them in.
        view.Sort = "code_s"
        DataGridView1.DataSource = view

        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date_s"
        record = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Strips slashes and reformats the digits as ####/##/##. For example, typing "12345678"
        ' shows "1234/56/78". The caret is moved to the end because replacing Text resets it.
        ' Reformatting an already formatted value yields the same string.
        Me.TextBox3.Text = Format$(Val(Replace(Me.TextBox3.Text, "/", "")), "####/##/##")
        Me.TextBox3.SelectionStart = Len(Me.TextBox3.Text)

        ' Keeps the end date equal to the start date until the user edits TextBox4.
        TextBox4.Text = TextBox3.Text
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Me.TextBox4.Text = Format$(Val(Replace(Me.TextBox4.Text, "/", "")), "####/##/##")
        Me.TextBox4.SelectionStart = Len(Me.TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Toggles every row's tick according to the first row. If row 0 is ticked, all rows are
    ''' unticked; otherwise all rows are ticked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            If DataGridView1.Rows(0).Cells(2).Value = True Then
                For i = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i).Cells(2).Value = False
                Next
            Else
                For i = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i).Cells(2).Value = True
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Classifies the ticked rows before any update. It returns 0 when no ticked row finds its
    ''' voucher in sanad1, and 1 when at least one is found and none reads an id of 1. It returns 2
    ''' as soon as a ticked voucher's first id equals 1, stopping the scan.
    ''' </summary>
    Private Function shariyed() As Integer
        shariyed = 0
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(2).Value = True Then
                Dim da As New SqlDataAdapter
                Dim ds As New DataSet
                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = ClsFunction.setcon()
                ' Looks the voucher up by its number within the same six-value scope.
                da.SelectCommand.CommandText = " SELECT id  from sanad1 where code_s=@code_s" _
                    & " and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                AddSanadParameters(da.SelectCommand)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sabt")
                ' Only the first row returned for the voucher number is read; an empty result
                ' skips the row.
                If ds.Tables("sabt").Rows.Count = 0 Then
                    Continue For
                End If
                If Val(ds.Tables("sabt").Rows(0).Item(0).ToString) <> 1 Then
                    shariyed = 1
                Else
                    shariyed = 2
                    Exit For
                End If

                ds = Nothing
            End If
        Next
    End Function

    ''' <summary>
    ''' Reverts the ticked vouchers by setting sabt_m to 0. It returns silently when
    ''' set_data.TestDastrasi denies the access right named by the three strings.
    ''' </summary>
    Private Sub b_sabt()
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "اصلاح") Then
            Exit Sub
        End If
        Try
            ' Clearing the current cell ends any pending grid edit, so a checkbox the user has
            ' just clicked is included when the ticks are read. Failures here are ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
            ' The update runs only for result 1 and after the user answers Yes. Result 0 shows the
            ' selection error, and result 2 shows the other error message without changing
            ' anything.
            Select Case shariyed()
                Case 1
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید اسناد انتخابی برگشت ثبت داده شوند؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        For i = 0 To DataGridView1.Rows.Count - 1
                            If DataGridView1.Rows(i).Cells(2).Value = True Then
                                Dim Com As New SqlCommand
                                Com.Connection = ClsFunction.setcon()
                                ' Issues one UPDATE per ticked row, each keyed by voucher number
                                ' plus the scope values. There is no batching, so rows already
                                ' updated stay updated if a later one throws.
                                Com.CommandText = " update sanad1 set sabt_m = 0 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                                Com.Parameters.AddWithValue("@code_s", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                                AddSanadParameters(Com)
                                Com.CommandType = CommandType.Text
                                Com.ExecuteNonQuery()
                            End If
                        Next
                        ' Reloading removes the reverted vouchers, because they no longer match
                        ' sabt_m = 1. The main form is then called with a detail record whose key
                        ' fields are all empty strings.
                        data_show()
                        Dim kol As New Form_Main_mali_a1.MyDetailSanad
                        kol.code_s = ""
                        kol.salmali = ""
                        kol.code_da = ""
                        kol.code_dy = ""
                        kol.code_a = ""
                        kol.code_sh = ""
                        kol.code_b = ""
                        Form_Main_mali_a1.ersalsamanekeshvar(kol, True)
                    End If
                Case 0
                    Pmsgbox.ShowMessage(1, "لطفا سند را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Case 2
                    Pmsgbox.ShowMessage(1, "از اسناد انتخابی  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Select

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' F8 on any of these controls starts the same revert as Button3.
    ''' </summary>
    Private Sub Button3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyDown, RadioButton2.KeyDown, RadioButton1.KeyDown, Button1.KeyDown, Button2.KeyDown, DataGridView1.KeyDown
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        data_show()
    End Sub

    ''' <summary>
    ''' A lone "0" is cleared from the start number. The start value is copied into TextBox2 so a
    ''' single number acts as a one-voucher range until TextBox2 is edited.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
        TextBox2.Text = TextBox1.Text

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Also attached to the KeyUp of every input, button and grid on the form, so F8 released on
    ''' any of them calls b_sabt.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, Button1.KeyUp, Button2.KeyUp, Button3.KeyUp, DataGridView1.KeyUp, RadioButton1.KeyUp, RadioButton2.KeyUp, ButtonX1.KeyUp
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
    End Sub
End Class
