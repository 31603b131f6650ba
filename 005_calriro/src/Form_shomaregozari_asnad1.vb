' Lists the sanad1 records (code_s and date_s) that match the current salmali and five code
' fields, and takes two numeric entries with keyboard navigation between them. When the form is
' shown, it styles the grid and calls bar, which clears and focuses the inputs before reloading
' the list. shariyed runs a second query on the same filters to check whether any record's code_s
' is at or above the number typed in TextBox1.
Option Compare Text

Partial Public Class Form_shomaregozari_asnad1
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        ' IsNumeric on the typed character lets digits and backspace through and discards every
        ' other character. The check runs per keystroke, so pasted text is not filtered here.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter or Down moves focus forward through the chain TextBox1, TextBox2, ButtonX1, and Up
        ' in TextBox2 steps back.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox2
        If e.KeyCode = Keys.F1 Then

        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = ButtonX1
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox1
    End Sub
    Private Sub bar()
       
        TextBox1.Clear()
         TextBox2.Clear()
 
        TextBox1.Focus()

        Dim dt_bar1_list As New DataTable
        Dim da_list As New SqlClient.SqlDataAdapter
        da_list.SelectCommand = New SqlClient.SqlCommand
        da_list.SelectCommand.Connection = ClsFunction.setcon()
        ' Rows are ordered by code_s, so the grid shows the numbers in ascending order, and each
        ' filter value is sent as a string through CStr.
        da_list.SelectCommand.CommandText = "select code_s,date_s from sanad1 where salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by code_s "
        da_list.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        da_list.SelectCommand.Parameters.AddWithValue("@code_a", CStr(code_a))
        da_list.SelectCommand.Parameters.AddWithValue("@code_sh", CStr(code_sh))
        da_list.SelectCommand.Parameters.AddWithValue("@code_b", CStr(code_b))
        da_list.SelectCommand.Parameters.AddWithValue("@code_da", CStr(code_da))
        da_list.SelectCommand.Parameters.AddWithValue("@code_dy", CStr(code_dy))
        da_list.SelectCommand.CommandType = CommandType.Text
        da_list.Fill(dt_bar1_list)

        ' Unbinding first and turning off AutoGenerateColumns keeps only the designer's columns.
        ' Columns 0 and 1 are then mapped by index, so the grid must keep code_s and date_s
        ' columns in that order.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt_bar1_list

        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date_s"


        ' Clearing CurrentCell leaves no row selected after loading, and any exception from doing
        ' so is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Form_shomaregozari_asnad_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim alternateCellStyle As New DataGridViewCellStyle()
        alternateCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = alternateCellStyle

        bar()

        If code <> 110 Then

        End If
       
    End Sub
    Private Function shariyed() As Integer

        shariyed = 0

        Dim da_ As New SqlClient.SqlDataAdapter
        Dim ds_ As New DataSet
        da_.SelectCommand = New SqlClient.SqlCommand
        da_.SelectCommand.Connection = ClsFunction.setcon()
        ' Only rows with id greater than 0 count, and code_s is compared against the typed number,
        ' not matched exactly.
        da_.SelectCommand.CommandText = "SELECT id  FROM sanad1 where salmali=@salmali and  (code_s  >= @code_s) and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and id > 0    "
        da_.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        ' Val reads the leading number of the text. For example, "25" becomes 25, so any matching
        ' row with code_s of 25 or more makes the result 2.
        da_.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da_.SelectCommand.Parameters.AddWithValue("@code_a", CStr(code_a))
        da_.SelectCommand.Parameters.AddWithValue("@code_sh", CStr(code_sh))
        da_.SelectCommand.Parameters.AddWithValue("@code_b", CStr(code_b))
        da_.SelectCommand.Parameters.AddWithValue("@code_da", CStr(code_da))
        da_.SelectCommand.Parameters.AddWithValue("@code_dy", CStr(code_dy))
        da_.SelectCommand.CommandType = CommandType.Text
        da_.Fill(ds_, "anbar")
        ' The function returns 2 when at least one such row exists and 1 when none does. It starts
        ' at 0, which no completed query leaves in place.
        If ds_.Tables("anbar").Rows.Count > 0 Then
            shariyed = 2
        Else
            shariyed = 1
        End If


        ds_ = Nothing


    End Function
End Class
