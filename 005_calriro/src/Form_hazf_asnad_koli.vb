' Lets the user pick a range of sanad1 rows by code_s number or by date_s, list them in a grid,
' tick some, and delete the ticked ones from sanad1 and sanad2. The radio buttons choose the mode
' and prefill the range boxes with the min and max values. ButtonX1 fills the grid through
' data_show, Button1 toggles all ticks, and Button2 or F5 runs delet, which checks permission and
' then classifies the selection with shariyed. Every query filters on the same six context values
' read from set_data, so those must be set before the form is used.
Option Compare Text
Imports System.Globalization

Public Class Form_hazf_asnad_koli



    ''' <summary>
    ''' Switches to number mode: enables TextBox1/TextBox2, disables and clears the date boxes, and
    ''' prefills the min and max code_s for the current context. A failed query is swallowed, so the
    ''' boxes keep whatever they held.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' TextBox1 must be assigned first: its TextChanged handler copies its text
                    ' into TextBox2, so assigning the max afterwards is what leaves TextBox2
                    ' holding the upper bound rather than a copy of the min.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()

            End If
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Date-mode counterpart of RadioButton1_CheckedChanged. It prefills min and max date_s, and
    ''' here too the upper box is assigned last because TextBox3_TextChanged overwrites TextBox4.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception
            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()

        End If
    End Sub

    Private Sub AddSanadParameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", "" & set_data.id_salmali)
        cmd.Parameters.AddWithValue("@code_a", "" & set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", "" & set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", "" & set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", "" & set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", "" & set_data.code_dy)
    End Sub

    ''' <summary>
    ''' Builds the select for the current mode, fills table "anbar" and binds the grid through a
    ''' DataView. The grid is cleared first, so any exception leaves it empty. Only columns 0 and 1
    ''' are bound here; column 2 is read elsewhere as a True/False tick.
    ''' </summary>
    Private Sub data_show()
        Try
            Dim styleDate As New DataGridViewCellStyle()
            styleDate.Alignment = DataGridViewContentAlignment.BottomRight

            Dim styleAlt As New DataGridViewCellStyle
            styleAlt.BackColor = Color.WhiteSmoke
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = styleAlt
            DataGridView1.DataSource = Nothing
            Dim dadapteranbar As New SqlClient.SqlDataAdapter
            Dim dsanbar As New DataSet
            dadapteranbar.SelectCommand = New SqlClient.SqlCommand
            dadapteranbar.SelectCommand.Connection = ClsFunction.setcon()
            AddSanadParameters(dadapteranbar.SelectCommand)
            If RadioButton1.Checked Then
                'shomare sand
                dadapteranbar.SelectCommand.CommandText = "SELECT code_s,date_s  FROM sanad1 where salmali=@salmali and  (code_s  between @from_s and @to_s ) and  (sabt_m = 0 or sabt_m is null) and (noe = 0    or noe is null) and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_s not in (select top(1) code_s from sanad2 where sanad1.code_s=code_s and  salmali=@salmali and   (sh_atf >0 ) and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy )"
                ' Number mode skips rows with a nonzero sabt_m or noe, and any code_s that has a
                ' sanad2 row with sh_atf > 0. Val followed by CStr keeps only the leading number,
                ' so "12a" becomes "12" and a blank box becomes "0".
                dadapteranbar.SelectCommand.Parameters.AddWithValue("@from_s", CStr(Val(TextBox1.Text)))
                dadapteranbar.SelectCommand.Parameters.AddWithValue("@to_s", CStr(Val(TextBox2.Text)))
            Else
                'shomare date
                dadapteranbar.SelectCommand.CommandText = "SELECT code_s,date_s  FROM sanad1 where salmali=@salmali and date_s  between @from_s and @to_s and (sabt_m = 0 or sabt_m is null) and noe = 0 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                ' Date mode compares date_s with the trimmed box text. Unlike number mode, it
                ' requires noe = 0 exactly, so a null noe is excluded, and it has no sanad2 check.
                dadapteranbar.SelectCommand.Parameters.AddWithValue("@from_s", Trim(TextBox3.Text))
                dadapteranbar.SelectCommand.Parameters.AddWithValue("@to_s", Trim(TextBox4.Text))
            End If
            dadapteranbar.SelectCommand.CommandType = CommandType.Text
            dadapteranbar.Fill(dsanbar, "anbar")
            DataGridView1.AutoGenerateColumns = False
            ' Sorting the view by code_s shows the grid in number order whatever order the query
            ' returns.
            Dim DVanbar As New DataView(dsanbar.Tables("anbar"))
            DVanbar.Sort = "code_s"
            DataGridView1.DataSource = DVanbar
            DataGridView1.Columns(0).DataPropertyName = "code_s"
            DataGridView1.Columns(1).DataPropertyName = "date_s"
            dsanbar = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_hazf_asnad_koli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Closes the form unless column 20 of the first row of Form_Main_mali_a1.dtab is True
            ' or set_data.code is 110. If that row is missing, the exception is swallowed and the
            ' form stays open.
            If Form_Main_mali_a1.dtab.Rows(0).Item(20) = False And Val(set_data.code) <> 110 Then Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checking RadioButton2 and then RadioButton1 makes sure RadioButton1's CheckedChanged fires
    ''' even if it starts checked. The boxes are then cleared and the min/max code_s are queried
    ''' again, because the clearing wiped what that handler had set.
    ''' </summary>
    Private Sub Form_hazf_asnad_koli_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Try
                RadioButton2.Checked = True
            Catch ex As Exception

            End Try
            Try
                RadioButton1.Checked = True
            Catch ex As Exception

            End Try
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            DataGridView1.DataSource = Nothing
            Try
                TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Although named for TextBox3, this handles TextBox1 and TextBox2 only. Any key that is
    ''' neither a digit nor backspace is replaced with Chr(0), so only digits and backspace are
    ''' accepted.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress

        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then

            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Strips slashes, takes the numeric value and reformats it, e.g. typed "14020105" becomes
        ' 1402/01/05. The caret then moves to the end, and the value is mirrored into TextBox4 so
        ' that one date gives a one-day range until TextBox4 is edited.
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
        TextBox3.SelectionStart = Len(TextBox3.Text)
        TextBox4.Text = TextBox3.Text

    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Same reformatting as TextBox3, without the mirroring.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, "/", "")), "####/##/##")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Converts a "yyyy/mm/dd" Persian-calendar string to a Gregorian short date string in the
    ''' current culture. For example "1402/01/05" is read as year 1402, month 1, day 5 from offsets
    ''' 0, 5 and 8, so the slashes must sit at positions 4 and 7. It returns 0, converted to the
    ''' String "0", for non-numeric text, a length other than 10, or a date the calendar rejects.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String

        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then Return 0

        Try

            If ShamsiDate.Length <> 10 Then Return 0
            Dim objshdate As New System.Globalization.PersianCalendar
            Dim miladi As New DateTime

            miladi = objshdate.ToDateTime(ShamsiDate.Substring(0, 4),
                                          ShamsiDate.Substring(5, 2),
                                          ShamsiDate.Substring(8, 2), 0, 0, 0, 0,
                                          PersianCalendar.PersianEra)
            Return miladi.ToShortDateString
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' The KeyDown handlers form a focus chain, TextBox1→TextBox2→ButtonX1 and
    ''' TextBox3→TextBox4→ButtonX1. Enter or Down moves forward and Up moves back.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox2
        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = ButtonX1
        ElseIf e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
        End If
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox4
        ElseIf e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2

        End If
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = ButtonX1
        ElseIf e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox3
        End If
    End Sub

    ''' <summary>
    ''' Toggles every tick based on the first row alone. If row 0 is ticked, all rows are unticked;
    ''' otherwise all are ticked. For example, row 0 unticked with rows 1–3 ticked ends with all
    ''' four ticked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        If DataGridView1.Rows.Count > 0 Then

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
    ''' Returns 0 if no row is ticked and 1 if every ticked row passes. It returns 2, stopping at
    ''' once, for the first ticked row whose sanad1 id equals 1. For example, ticked rows with ids 7
    ''' and then 1 give 1 and then 2, so the result is 2. Each row runs its own lookup by code_s
    ''' plus the context parameters.
    ''' </summary>
    Private Function shariyed() As Integer
        Dim result As Integer = 0
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(2).Value = True Then

                Dim dadapter As New SqlClient.SqlDataAdapter
                Dim ds As New DataSet
                dadapter.SelectCommand = New SqlClient.SqlCommand
                dadapter.SelectCommand.Connection = ClsFunction.setcon()
                dadapter.SelectCommand.CommandText = " SELECT id  from sanad1 where code_s=@code_s and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                dadapter.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                AddSanadParameters(dadapter.SelectCommand)
                dadapter.SelectCommand.CommandType = CommandType.Text
                dadapter.Fill(ds, "sabt")
                ' A voucher that is no longer in sanad1 is treated as deletable.
                If ds.Tables("sabt").Rows.Count = 0 OrElse Val(ds.Tables("sabt").Rows(0).Item(0).ToString) <> 1 Then
                    result = 1
                Else
                    result = 2
                    Exit For
                End If
                ds = Nothing
            End If
        Next
        Return result
    End Function
    ''' <summary>
    ''' Entry point for deletion, used by both Button2 and F5. Nothing runs without the TestDastrasi
    ''' permission. shariyed then decides the branch: 1 asks for confirmation and deletes, while 0
    ''' and 2 only show an error message.
    ''' </summary>
    Private Sub delet()
        Dim i As Integer
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "حذف") Then
            Exit Sub
        End If

        Select Case shariyed()
            Case 1
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اسناد انتخابی  حذف شوند؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    For i = 0 To DataGridView1.Rows.Count - 1
                        If DataGridView1.Rows(i).Cells(2).Value = True Then
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.Connection = ClsFunction.setcon()
                            cmd.CommandText = " delete from sanad1  where code_s=@code_s and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                            cmd.Parameters.AddWithValue("@code_s", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                            AddSanadParameters(cmd)
                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()

                            ' The sanad2 delete reuses cmd, whose Parameters still hold @code_s
                            ' and the context values, so it targets the same code_s as the sanad1
                            ' delete without adding parameters again.
                            Dim cmd1 As New SqlClient.SqlCommand
                            cmd.Connection = ClsFunction.setcon()
                            cmd.CommandText = " delete from sanad2  where code_s=@code_s and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                            cmd.CommandType = CommandType.Text
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                    ' Reloads the grid with the current range so the deleted rows disappear.
                    data_show()
                End If
            Case 0
                Pmsgbox.ShowMessage(1, "لطفا سند را انتخاب کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Case 2
                Pmsgbox.ShowMessage(1, "از اسناد انتخابی  توسط کاربر دیگری باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Select

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call delet()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        data_show()
    End Sub

    ''' <summary>
    ''' F5 released on any listed control runs the same deletion as Button2.
    ''' </summary>
    Private Sub Button2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonX1.KeyUp, DataGridView1.KeyUp, Button4.KeyUp, Button1.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp, Button2.KeyUp, TextBox4.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp
        Select Case e.KeyCode
            Case Keys.F5
                Call delet()

        End Select
    End Sub

    ''' <summary>
    ''' A lone "0", for example from a min query that returned 0, is cleared. The text is then
    ''' mirrored into TextBox2 so that one number gives a one-row range. Clear raises TextChanged
    ''' again, which copies the empty text as well.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Same "0" clearing as TextBox1, without mirroring.
        If Trim(TextBox2.Text) = "0" Then
            TextBox2.Clear()
        End If
    End Sub
End Class
