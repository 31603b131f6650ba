' Lets the user tick cheque rows in a grid and tie them to a numbered collection voucher. The
' voucher is a daryaft1kh row with Noe=2 and code_dy='1', scoped by the year and the set_data
' codes. Typing or navigating to a number in TextBoxX1 runs DgShowKoli, which reloads that
' voucher's header, stores its payer codes in the form fields and calls ButtonX1_Click. Ticking a
' row runs Entekhab, which creates the header if it is missing and writes the voucher number into
' the cheque's IdVo, while unticking resets IdVo to 0; both branches recount the ticked rows into
' t2 and t1. On load, four updates carry link ids forward from the previous year, and while
' TextBoxX1 is disabled the New button and closing the form are refused.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_AsnadVosola
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Payer account codes of the loaded voucher: DgShowKoli fills them from daryaft1kh and
    ''' Entekhab writes them into a newly inserted header, so a header created before any voucher
    ''' was loaded gets whatever they hold, initially 0.
    ''' </summary>
    Public code_gb, code_kb, code_mb, code_tb, code_t2b As Integer

    Private Sub tt1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tt1.TextChanged
        ' Strips slashes, reads the digits as a number and regroups them, so typing 14020315 shows
        ' 1402/03/15; assigning Text raises TextChanged again, but the formatted text reformats to
        ' itself, so the repetition stops there.
        tt1.Text = Format(Val(Replace(tt1.Text, "/", "")), "####/##/##")
        ' Puts the caret back at the end after Text is replaced, so further typing appends.
        tt1.SelectionStart = Len(tt1.Text)

    End Sub

    Private Sub tt2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tt2.TextChanged
        ' Same date mask and caret handling as tt1.
        tt2.Text = Format(Val(Replace(tt2.Text, "/", "")), "####/##/##")
        tt2.SelectionStart = Len(tt2.Text)
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' A disabled TextBoxX1 marks a voucher still being edited; the message names its number
        ' and Reset is not reached.
        If Not TextBoxX1.Enabled Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Reset()
    End Sub


    Private Sub Form_Kh_AsnadSarrsidShodeh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the form open, with the same message as the New button, for as long as
        ' TextBoxX1 stays disabled.
        If Me.TextBoxX1.Enabled = False Then
            e.Cancel = True
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else

        End If
    End Sub

    Private Sub Form_Kh_AsnadSarrsidShodeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Function-key shortcuts call the toolbar handlers directly with no sender or arguments;
        ' each check compares the same key, so at most one fires per press.
        If e.KeyCode = Keys.F2 Then NewToolStripButton_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F5 Then ToolStripButton1_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F8 Then ToolStripButton3_Click(Nothing, Nothing)
        If e.KeyCode = Keys.F4 Then SaveToolStripButton_Click(Nothing, Nothing)
    End Sub

    Private Sub Form_Kh_AsnadVosola_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For current-year cheque rows whose IdKh is 0, copies IdKh from the previous year's row
        ' with the same sh_chek and sh_jari, the unqualified columns binding to alias a; isnull
        ' keeps 0 when no such row exists, and SQL Server rejects the subquery if more than one
        ' row matches.
        objDbfunctions.FunQry("update daryaft2 set  IdKh =isnull((select IdKh from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdKh) where  (salmali = '" & set_data.id_salmali & "') AND IdKh=0", ClsFunction.DataType.DataTable)
        ' The same carry-forward for IdDa, IdVo and IdNe in this and the next two statements, each
        ' touching only rows where that column is still 0.
        objDbfunctions.FunQry("update daryaft2 set  IdDa =isnull((select IdDa from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdDa) where  (salmali = '" & set_data.id_salmali & "') AND IdDa=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdVo =isnull((select IdVo from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdVo) where  (salmali = '" & set_data.id_salmali & "') AND IdVo=0", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update daryaft2 set  IdNe =isnull((select IdNe from  daryaft2 as a where salmali=daryaft2.salmali-1 and daryaft2.sh_chek=sh_chek and daryaft2.sh_jari=sh_jari  ),IdNe) where  (salmali = '" & set_data.id_salmali & "') AND IdNe=0", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub Form_Kh_AsnadSarrsidShodeh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Reset()
    End Sub
    ''' <summary>
    ''' Next free voucher number in the current scope: the aggregate yields one row even with no
    ''' vouchers, then max is NULL, Val of its empty text is 0 and the result is 1; with a maximum
    ''' of 17 it returns 18.
    ''' </summary>
    Private Function max_code() As Integer
        Dim t As New DataTable
        t = objDbfunctions.FunQry("SELECT max(code_d) as [max] FROM  daryaft1kh  where  Noe=2 and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='1'   ", ClsFunction.DataType.DataTable)

        If t.Rows.Count > 0 Then
            Return Val(t.Rows(0).Item(0).ToString) + 1
        Else
            Return 1
        End If
    End Function
    Private Sub Entekhab()
        Try
            Try
                ' Moves the current row to -3 and back and puts the cursor on column 0 before the
                ' tick value is read; any error here is swallowed so the selection logic still
                ' runs.
                Dim satr As Integer = DataGridView1.Row
                DataGridView1.Row = -3
                DataGridView1.Row = satr

                DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(0)
            Catch ex As Exception
            End Try


            ' Only the checkbox column in column 0 acts; clicks elsewhere in the grid do nothing.
            If Not DataGridView1.CurrentColumn.Index = 0 Then Exit Sub
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = False Then

                ' Unticked: the cheque whose Id sits in cell 35 loses its voucher link.
                objDbfunctions.FunQry("update  daryaft2 set  IdVo='0'  where Id='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)

                Dim kol, tedad As Double
                kol = 0 : tedad = 0
                If DataGridView1.RowCount > 0 Then
                    ' Totals are recounted from every row, not adjusted, e.g. ticked amounts
                    ' 1500000 and 250000 give t2 = 2 and t1 = 1,750,000 in the current culture's
                    ' grouping.
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(i).Cells(0).Value = True Then
                            ' Both paths sum column 4.
                            kol += Val(DataGridView1.GetRow(i).Cells(4).Value.ToString)
                            tedad += 1
                        End If
                    Next
                End If
                t2.Text = tedad
                t1.Text = kol.ToString("N0")


            End If
            ' Ticked: the header for the number in TextBoxX1 is looked up first, so the link
            ' written below points at a header row that exists or was just inserted.
            If DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = True Then
                Dim t As New DataTable
                t = objDbfunctions.FunQry("select code_d from daryaft1kh where   Noe=2 and  code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "'  and code_dy='1'  ", ClsFunction.DataType.DataTable)
                If t.Rows.Count < 1 Then
                    Dim ex As New SqlCommand
                    ex.Connection = ClsFunction.setcon()
                    ' The header is inserted with parameters: payer codes from the fields, date
                    ' and description from the form, zero sanad and falag, and zeros or empty
                    ' strings for the income, cash, slip and debt columns.
                    ex.CommandText = "insert into daryaft1kh(Noe,salmali,code_d,date,sharh,sanad,falag,nagde,code_g_daryaftkonande,code_k_daryaftkonande,code_m_daryaftkonande,code_t_daryaftkonande,code_t2_daryaftkonande,code_gv_daryaftkonande,code_zv_daryaftkonande,code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,code_gv_daramad,code_zv_daramad,mablag_nagd,sh_phish,shomare_parvand1, shomarePlak, date_fish, kolbadahi, tasgit ,  code_a, code_sh, code_b, code_da, code_dy)values(@Noe,@salmali,@code_d,@date,@sharh,@sanad,@falag,@nagde,@code_g_daryaftkonande,@code_k_daryaftkonande,@code_m_daryaftkonande,@code_t_daryaftkonande,@code_t2_daryaftkonande,@code_gv_daryaftkonande,@code_zv_daryaftkonande,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@code_gv_daramad,@code_zv_daramad,@mablag_nagd,@sh_phish,@shomare_parvand1, @shomarePlak, @date_fish, @kolbadahi, @tasgit ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    ex.Parameters.AddWithValue("@Noe", "2")
                    ex.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    ' A blank number box takes the next free number from max_code; otherwise the
                    ' typed number is used.
                    If Trim(TextBoxX1.Text) = "" Then
                        ex.Parameters.AddWithValue("@code_d", max_code)
                    Else
                        ex.Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
                    End If
                    ex.Parameters.AddWithValue("@date", TextBoxX2.Text)
                    ex.Parameters.AddWithValue("@sharh", t3.Text)
                    ex.Parameters.AddWithValue("@sanad", "0")
                    ex.Parameters.AddWithValue("@falag", "0")
                    ex.Parameters.AddWithValue("@nagde", False)
                    ex.Parameters.AddWithValue("@code_g_daryaftkonande", code_gb)
                    ex.Parameters.AddWithValue("@code_k_daryaftkonande", code_kb)
                    ex.Parameters.AddWithValue("@code_m_daryaftkonande", code_mb)
                    ex.Parameters.AddWithValue("@code_t_daryaftkonande", code_tb)
                    ex.Parameters.AddWithValue("@code_t2_daryaftkonande", code_t2b)
                    ex.Parameters.AddWithValue("@code_gv_daryaftkonande", 0)
                    ex.Parameters.AddWithValue("@code_zv_daryaftkonande", 0)
                    ex.Parameters.AddWithValue("@code_g_daramad", 0)
                    ex.Parameters.AddWithValue("@code_k_daramad", 0)
                    ex.Parameters.AddWithValue("@code_m_daramad", 0)
                    ex.Parameters.AddWithValue("@code_t_daramad", 0)
                    ex.Parameters.AddWithValue("@code_t2_daramad", 0)
                    ex.Parameters.AddWithValue("@code_gv_daramad", 0)
                    ex.Parameters.AddWithValue("@code_zv_daramad", 0)
                    ex.Parameters.AddWithValue("@mablag_nagd", 0)
                    ex.Parameters.AddWithValue("@sh_phish", "")
                    ex.Parameters.AddWithValue("@shomarePlak", "")
                    ex.Parameters.AddWithValue("@date_fish", "")
                    ex.Parameters.AddWithValue("@kolbadahi", 0)
                    ex.Parameters.AddWithValue("@tasgit", "")
                    ex.Parameters.AddWithValue("@shomare_parvand1", "")
                    ex.Parameters.AddWithValue("@code_a", set_data.code_a)
                    ex.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    ex.Parameters.AddWithValue("@code_b", set_data.code_b)
                    ex.Parameters.AddWithValue("@code_da", set_data.code_da)
                    ex.Parameters.AddWithValue("@code_dy", "1")

                    Try

                        ' A failed insert is shown, and the link step below does not run.
                        ex.ExecuteNonQuery()
                        If Trim(TextBoxX1.Text) = "" Then
                            ' Shows the number just assigned before the link update reads the box:
                            ' inserting 18 makes max_code return 19, so the box shows 18.
                            TextBoxX1.Text = max_code() - 1
                        End If
                    Catch exx As Exception
                        Pmsgbox.ShowMessage(1, exx.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If

                ' Links the cheque to the number in the box.
                objDbfunctions.FunQry("update  daryaft2 set  IdVo='" & Val(TextBoxX1.Text) & "'  where Id='" & Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
                Dim kolb, tedadb As Double
                kolb = 0 : tedadb = 0
                If DataGridView1.RowCount > 0 Then
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.GetRow(i).Cells(0).Value = True Then
                            kolb += Val(DataGridView1.GetRow(i).Cells(4).Value.ToString)
                            tedadb += 1
                        End If
                    Next
                End If
                t2.Text = tedadb
                t1.Text = kolb.ToString("N0")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mouse release on a cell and Space in the grid both route to Entekhab, so a tick made either
    ''' way is written at once.
    ''' </summary>
    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Entekhab()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Space Then
            Entekhab()
        Else
        End If
    End Sub
    Private Sub DgShowKoli()
        Dim t As New DataTable

        ' Loads the voucher whose number is in TextBoxX1 within the current scope; a blank box
        ' looks up number 0.
        t = objDbfunctions.FunQry("select * from daryaft1kh where    Noe=2 and   code_d='" & Val(TextBoxX1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='1' ", ClsFunction.DataType.DataTable)

        If t.Rows.Count > 0 Then
            TextBoxX2.Text = t.Rows(0).Item("date").ToString.Trim
            t3.Text = t.Rows(0).Item("sharh").ToString.Trim
            t4.Text = t.Rows(0).Item("sanad").ToString.Trim
            code_gb = Val(t.Rows(0).Item("code_g_daryaftkonande").ToString.Trim)
            code_kb = Val(t.Rows(0).Item("code_k_daryaftkonande").ToString.Trim)
            code_mb = Val(t.Rows(0).Item("code_m_daryaftkonande").ToString.Trim)
            code_tb = Val(t.Rows(0).Item("code_t_daryaftkonande").ToString.Trim)
            code_t2b = Val(t.Rows(0).Item("code_t2_daryaftkonande").ToString.Trim)

            ' ButtonX1_Click runs only after the header fields and payer codes are filled.
            ButtonX1_Click(Nothing, Nothing)

        Else
            ' No voucher with that number: the form falls back to today's date from set_data,
            ' empty boxes, an unbound grid and cleared totals, so a new number starts blank.
            TextBoxX2.Text = set_data.date_roze
            t3.Text = "" : t4.Text = ""
            DataGridView1.DataSource = Nothing
            t1.Clear() : t2.Clear()
        End If
    End Sub
    Private Sub TextBoxX1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX1.KeyPress
        ' Typing a digit over a fully selected box replaces the number instead of appending to it;
        ' Option Compare Text governs this string comparison.
        If Trim(TextBoxX1.SelectedText) = Trim(TextBoxX1.Text) And IsNumeric(e.KeyChar) Then TextBoxX1.Clear()
        ' Only digits and backspace get through; any other character is replaced in KeyChar so the
        ' box holds just a number.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(Keys.Back) Then e.KeyChar = ""
    End Sub

    Private Sub TextBoxX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyUp

        ' Every key release, arrows included, reloads the voucher for the current number.
        DgShowKoli()

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try

        Catch ex As Exception

        End Try
        ' Leaving is refused while ticked cheques are counted in t2 but t4 holds no sanad number;
        ' the next and previous buttons use the same check.
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Jumps to the highest voucher number in scope and loads it; any exception empties the
            ' number box instead.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where    Noe=2 and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)

            DgShowKoli()

        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try

        Catch ex As Exception

        End Try
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Next voucher: the smallest number above the current one.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT min(code_d) FROM  daryaft1kh  where   Noe=2 and  code_d>'" & Val(TextBoxX1.Text) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()

        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try

        Catch ex As Exception

        End Try
        If Val(t2.Text) <> 0 And Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' Previous voucher: the largest number below the current one.
            TextBoxX1.Text = Val(objDbfunctions.FunQry("SELECT max(code_d) FROM  daryaft1kh  where   Noe=2 and  code_d<'" & Val(TextBoxX1.Text) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='1'  ", ClsFunction.DataType.Int16).ToString)
            DgShowKoli()

        Catch ex As Exception
            TextBoxX1.Clear()
        End Try
    End Sub
End Class
