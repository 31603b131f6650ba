''' <summary>
''' A lookup window that lists voucher headers for the current fiscal-year code and the store code
''' taken from Form_Havale_Anbar_riyali.TextBox7, and hands the chosen voucher number back to that
''' form. ComboBox1 picks which table, or which subset, db_show reads. ComboBox2 and TextBox1 build
''' a WHERE fragment in s, and searchValue is a bound parameter when the fragment needs one. Every
''' change to those controls reloads the grid. Selecting a row runs entakhab, which copies a voucher
''' found only in havale_a_m into havale_a1 and havale_a2 before writing its number back and
''' closing.
''' </summary>
Public Class Form_entakhab_havale_magdari
    ''' <summary>
    ''' Filter fragment placed in front of the fixed conditions, so it is either empty or ends in "
    ''' and ".
    ''' </summary>
    Dim s As String
    Dim searchValue As String


    ''' <summary>
    ''' Escape closes without returning a value, and F12 selects the current row.
    ''' </summary>
    Private Sub Form_entakhab_gabz_magdari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. The query text depends on which ComboBox1 item
    ''' is shown, and the filter s is spliced into the WHERE clause.
    ''' </summary>
    Private Sub db_show()
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con


        Select Case Trim(ComboBox1.Text)
            Case Trim(ComboBox1.Items(0))
                ' First option lists vouchers present in havale_a_m but not yet in havale_a for
                ' the same year and store. The inner subquery ignores s, so the filter narrows
                ' only the outer rows.
                da.SelectCommand.CommandText = " SELECT  DISTINCT  code_h,date,code_m_m,name_m   FROM  havale_a_m   where " & s & "  salmali=@salmali and code_a=@code_a " & " " & " and   code_h not in ( SELECT  code_h   FROM  havale_a   where " & " " & " salmali=@salmali and code_a=@code_a )" & " order by code_h"
            Case Trim(ComboBox1.Items(1))
                da.SelectCommand.CommandText = " SELECT  DISTINCT  code_h,date,code_m_m,name_m   FROM  havale_a   where " & s & "  salmali=@salmali and code_a=@code_a" & " order by code_h"
            Case Trim(ComboBox1.Items(2))
                da.SelectCommand.CommandText = " SELECT  DISTINCT  code_h,date,code_m_m,name_m   FROM  havale_a_m   where " & s & "  salmali=@salmali and code_a=@code_a" & " order by code_h"
        End Select

        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.Parameters.AddWithValue("@code_a", Form_Havale_Anbar_riyali.TextBox7.Text)
        ' searchValue is only assigned for the date and name options and can hold an older value,
        ' so it is bound only when the fragment refers to it.
        If InStr(s, "@search") > 0 Then
            da.SelectCommand.Parameters.AddWithValue("@search", searchValue)
        End If

        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "hasab_moein")

        ' The grid keeps its designer columns and is mapped by index below, so it must have at
        ' least four columns.
        DataGridView1.AutoGenerateColumns = False

        ' Clearing the source first makes the grid drop the previous table before binding the new
        ' one.
        DataGridView1.DataSource = Nothing

        DataGridView1.DataSource = ds.Tables("hasab_moein")

        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(2).DataPropertyName = "code_m_m"
        DataGridView1.Columns(3).DataPropertyName = "name_m"

        ds = Nothing

    End Sub
    Private Sub Form_entakhab_gabz_magdari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        s = ""
        ' Setting ComboBox1.Text can raise ComboBox1_TextChanged, which also calls db_show, so the
        ' grid may load more than once here.
        ComboBox1.Text = Trim(ComboBox1.Items(0))
        ComboBox2.Text = Trim(ComboBox2.Items(0))
        TextBox1.Clear()

        db_show()

        Dim dataGridViewCellStyle1 As New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.BottomRight}
        Dim defaultCellStyle As New DataGridViewCellStyle With {.BackColor = Color.WhiteSmoke}
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultCellStyle

        Dim dataGridViewCellStyle2 As New DataGridViewCellStyle With {.Format = "c", .Alignment = DataGridViewContentAlignment.MiddleRight}

        ActiveControl = DataGridView1


        ' Selecting the first row lets Enter or F12 act immediately. With no rows there is no
        ' current row, and entakhab reports the resulting error.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.Rows(0).Selected = True
        End If


    End Sub

    ''' <summary>
    ''' Changing the source clears the search text first, so the reload runs without a stale filter.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        TextBox1.Clear()
        db_show()
    End Sub

    Private Sub ComboBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.TextChanged
        ' Clearing the text raises TextBox1_TextChanged, which resets s and reloads the grid when
        ' the box held text.
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Numeric columns are inlined through Val, which reads only the leading number: "12a" gives "
    ''' code_h like '%12%'  and ", and "abc" gives '%0%'. Date and name searches use the trimmed
    ''' text as a parameter. If ComboBox2 matches no item, s keeps its previous value.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s = ""
        Else
            Select Case Trim(ComboBox2.Text)
                Case Trim(ComboBox2.Items(0))
                    s = " code_h like '%" & Val(TextBox1.Text) & "%' " & " " & " and "
                Case Trim(ComboBox2.Items(1))
                    searchValue = "%" & Trim(TextBox1.Text) & "%"
                    s = " date like @search" & " and "
                Case Trim(ComboBox2.Items(2))
                    s = " code_m_m like '%" & Val(TextBox1.Text) & "%'" & " and "
                Case Trim(ComboBox2.Items(3))
                    searchValue = "%" & Trim(TextBox1.Text) & "%"
                    s = " name_m like @search" & " and "
            End Select
        End If

        db_show()
    End Sub
    Private Sub entakhab()
        ' Any error is shown in a message. The form then stays open and the caller's field is not set, but
        ' rows already inserted remain. This includes an empty grid, where CurrentRow is Nothing.
        Try
            Dim dt, dt1 As New DataTable
            ' If the voucher already exists in havale_a, nothing is copied and only the number is
            ' handed back.
            dt = objDbfunctions.FunQry(" select * from  havale_a where code_h=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) _
            & " and   salmali='" & Replace(codesalmali, "'", "''") & "' and code_a='" & Replace(Form_Havale_Anbar_riyali.TextBox7.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ' Lines are read ordered by r. The header values date, code_m_m and sharh come
                ' from the first line.
                dt1 = objDbfunctions.FunQry(" select date,code_m_m,sharh,r,tadad,code_k_k,code_m_k,code_h_k from  havale_a_m where code_h=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) _
                & " and   salmali='" & Replace(codesalmali, "'", "''") & "' and code_a='" & Replace(Form_Havale_Anbar_riyali.TextBox7.Text, "'", "''") & "' order by r", ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    ' The salmali value here comes from Form_main.TextBox5, whereas the lookups
                    ' above use codesalmali.
                    cmd.CommandText = "insert into havale_a1 (salmali,code_h,code_a,date,falag,sum_k,code_k_m,code_m_m,sharh,code_h_m)values(@salmali,@code_h,@code_a,@date,@falag,@sum_k,@code_k_m,@code_m_m,@sharh,@code_h_m)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_h", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", Val(Form_Havale_Anbar_riyali.TextBox7.Text))
                    cmd.Parameters.AddWithValue("@date", Trim(dt1.Rows(0).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@falag", 0)
                    cmd.Parameters.AddWithValue("@sum_k", 0)
                    cmd.Parameters.AddWithValue("@code_k_m", 102)
                    cmd.Parameters.AddWithValue("@code_m_m", Val(dt1.Rows(0).Item(1).ToString))
                    cmd.Parameters.AddWithValue("@sharh", Trim(dt1.Rows(0).Item(2).ToString))
                    ' Concatenates 102 with the code_m_m digits, so code_m_m 345 becomes "102345",
                    ' which Val turns into 102345.
                    cmd.Parameters.AddWithValue("@code_h_m", Val(102 & Val(dt1.Rows(0).Item(1).ToString)))
                    cmd.ExecuteNonQuery()

                    Dim i As Integer
                    Dim MabV As Double

                    ' Each line resets Form_kardaks_kalaa1 with new1 and loads its codes and the
                    ' first line's date. It then calls kardaks and reads m_v_m as the value for
                    ' that line.
                    For i = 0 To dt1.Rows.Count - 1

                        Form_kardaks_kalaa1.new1()
                        Form_kardaks_kalaa1.TextBox6.Text = Val(Form_Havale_Anbar_riyali.TextBox7.Text)
                        Form_kardaks_kalaa1.c_g_k = Val(dt1.Rows(i).Item(5).ToString)
                        Form_kardaks_kalaa1.c_m_k = Val(dt1.Rows(i).Item(6).ToString)
                        Form_kardaks_kalaa1.TextBox13.Text = Trim(dt1.Rows(0).Item(0).ToString)
                        Form_kardaks_kalaa1.TextBox4.Text = ""

                        Form_kardaks_kalaa1.kardaks()
                        MabV = Form_kardaks_kalaa1.m_v_m

                        Dim cmd1 As New SqlClient.SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = "insert into havale_a2  (salmali,code_h,code_a,r,tadad,mab_v,code_k_k,code_m_k,code_h_k)  values(@salmali,@code_h,@code_a,@r,@tadad,@mab_v,@code_k_k,@code_m_k,@code_h_k) "

                        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd1.Parameters.AddWithValue("@code_h", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_a", Val(Form_Havale_Anbar_riyali.TextBox7.Text))
                        cmd1.Parameters.AddWithValue("@r", Val(dt1.Rows(i).Item(3).ToString))
                        cmd1.Parameters.AddWithValue("@tadad", Val(dt1.Rows(i).Item(4).ToString))
                        ' Math.Round with no mode rounds midpoints to the nearest even digit.
                        cmd1.Parameters.AddWithValue("@mab_v", Math.Round(MabV, 2))
                        cmd1.Parameters.AddWithValue("@code_k_k", Val(dt1.Rows(i).Item(5).ToString))
                        cmd1.Parameters.AddWithValue("@code_m_k", Val(dt1.Rows(i).Item(6).ToString))
                        cmd1.Parameters.AddWithValue("@code_h_k", Val(dt1.Rows(i).Item(7).ToString))
                        cmd1.ExecuteNonQuery()
                    Next
                End If
            End If


            ' The number is written back whether or not rows were copied. Close runs only if every
            ' step above succeeded.
            Form_Havale_Anbar_riyali.TextBox1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            Close()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub
    ''' <summary>
    ''' Double-click, Enter in the grid, the toolbar button and F12 all run the same selection.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            entakhab()
        End If
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        entakhab()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Closes without setting the caller's field.
        Me.Close()
    End Sub
End Class
