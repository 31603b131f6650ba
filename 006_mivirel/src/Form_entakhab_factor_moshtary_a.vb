' Lets the user pick a posted sales invoice and copies its lines into the return invoice open in
' Form_factor_b_forosh_a. On Shown, the grid lists invoices of the financial year named in that
' form's ComboBox1 that are dated no later than its TextBox2. They are chosen either by
' code1/code2 or, when CheckBox1 is checked, from among cash invoices. Double-click, Enter, F12 or
' the toolbar button all run close1, which clears earlier copied or empty return lines, inserts
' the picked invoice's lines with zero quantity and amount, copies header fields back and closes.
' Both steps read the other form's controls and the shared Form_voroda.con, so that form must be
' open and filled first.
Imports System.Data.SqlClient

Public Class Form_entakhab_factor_moshtary_a
    ''انشعاب
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Close()
    End Sub
#Region " fensaro "
    '----------------------------------
    Private Sub close1()
        ' Does nothing when the list is empty, so every trigger is harmless when there is no
        ' invoice to pick.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            Dim icode1, i As Integer
            icode1 = Form_factor_b_forosh_a.DataGridView1.RowCount
            '----------------------------------
            Dim com As New SqlCommand
            ' ExecuteNonQuery needs the shared connection already open, unlike Fill, which opens
            ' and closes a closed connection by itself.
            com.Connection = Form_voroda.con
            ' Clears return lines that have no return amount, and also lines with a non-empty
            ' code_f. Lines copied by an earlier pick are therefore replaced rather than added
            ' twice, while priced lines with an empty code_f stay.
            com.CommandText = " delete from  factor_b_forosh2  where code_f_b_f=" & Val(Form_factor_b_forosh_a.TextBox1.Text) & " and   (mablag_k=0 or mablag_k is null or code_f <> '' ) and salmali=@salmali"
            com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            com.CommandType = CommandType.Text
            com.ExecuteNonQuery()
            '----------------------------------
            Form_factor_b_forosh_a.DataGridView1.DataSource = Nothing
            '----------------------------------
            Dim da, da1 As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ''--------------------------------------------
            da.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
            ' The year code is looked up by the name shown in the other form; the later Rows(0)
            ' reads assume the name matches a row.
            da.SelectCommand.Parameters.AddWithValue("@name", Trim(Form_factor_b_forosh_a.ComboBox1.Text))
            da.Fill(ds, "sal_mali")
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.CommandText = "SELECT * FROM  factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali order by r "
            ' Cells(1) is bound to code_f_f, the number of the invoice picked in this form's grid.
            da.SelectCommand.Parameters.AddWithValue("@code_f_f", Convert.ToString(DataGridView2.CurrentRow.Cells(1).Value))
            da.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(ds.Tables("sal_mali").Rows(0)(0)))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh221")
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.CommandText = "SELECT * FROM  factor_b_forosh2 where code_f_b_f=@code_f_b_f and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_f_b_f", Form_factor_b_forosh_a.TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            ' Reads the lines left after the delete, so the new row numbers continue after them.
            da.Fill(ds, "code_f_b")
            da.SelectCommand.Parameters.Clear()
            da.SelectCommand.CommandText = "SELECT  darsad,tachphiph,code_b,darsad_b,tachphiph_b FROM  factor_forosh1 where code_f_f=@code_f_f and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_f_f", Convert.ToString(DataGridView2.CurrentRow.Cells(1).Value))
            da.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(ds.Tables("sal_mali").Rows(0)(0)))
            da.SelectCommand.CommandType = CommandType.Text
            ' Only the first row of this header query is read below, so the picked invoice must
            ' have a row in factor_forosh1.
            da.Fill(ds, "code_f1")
            '----------------------------------
            ' Numbers continue the kept lines. With 3 as the highest kept number and 2 copied
            ' ones, r becomes 4 and 5.
            Dim max_r As Integer = CInt(Val(ds.Tables("code_f_b").Compute("Max(r)", "").ToString))
            For i = 0 To ds.Tables("factor_kh221").Rows.Count - 1
                Dim com2 As New SqlCommand
                com2.Connection = Form_voroda.con
                ' The column positions read below follow the column order of factor_forosh2 as
                ' returned by SELECT *, so reordering that table shifts the copied fields.
                com2.CommandText = "insert into factor_b_forosh2 " & " ( salmali,code_f_b_f,r,code_f,code_k,name_k,code_a,name_a,vahad,tadad,mablag_v,mablag_k ,code_k_g,code_k_k)values( @salmali,@code_f_b_f,@r,@code_f,@code_k,@name_k,@code_a,@name_a,@vahad,@tadad,@mablag_v,@mablag_k ,@code_k_g,@code_k_k)"
                com2.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
                com2.Parameters.AddWithValue("@code_f_b_f", Form_factor_b_forosh_a.TextBox1.Text)
                com2.Parameters.AddWithValue("@r", (max_r + i + 1))
                com2.Parameters.AddWithValue("@code_f", Val(ds.Tables("factor_kh221").Rows(i)(1).ToString))
                com2.Parameters.AddWithValue("@code_k", Val(ds.Tables("factor_kh221").Rows(i)(3).ToString))
                com2.Parameters.AddWithValue("@name_k", (ds.Tables("factor_kh221").Rows(i)(4).ToString))
                com2.Parameters.AddWithValue("@code_a", Val(ds.Tables("factor_kh221").Rows(i)(5).ToString))
                com2.Parameters.AddWithValue("@name_a", (ds.Tables("factor_kh221").Rows(i)(6).ToString))
                com2.Parameters.AddWithValue("@vahad", (ds.Tables("factor_kh221").Rows(i)(7).ToString))
                ' Quantity and return amount start at 0 for the user to fill in; until then these
                ' lines have mablag_k 0 and are removed by the next pick's delete.
                com2.Parameters.AddWithValue("@tadad", 0)
                com2.Parameters.AddWithValue("@mablag_v", Val(ds.Tables("factor_kh221").Rows(i)(9).ToString))
                com2.Parameters.AddWithValue("@mablag_k", 0)
                com2.Parameters.AddWithValue("@code_k_g", Val(ds.Tables("factor_kh221").Rows(i)(11).ToString))
                com2.Parameters.AddWithValue("@code_k_k", Val(ds.Tables("factor_kh221").Rows(i)(12).ToString))

                com2.ExecuteNonQuery()
            Next i
            '----------------------------------
            Dim s5 As String
            s5 = Form_factor_b_forosh_a.TextBox1.Text
            '-------------------------
            Form_factor_b_forosh_a.TextBox29.Clear()
            Form_factor_b_forosh_a.TextBox29.Text = s5
            '----------------------------------
            Form_factor_b_forosh_a.TextBox12.Text = Trim(ds.Tables("code_f1").Rows(0)(0).ToString)
            Form_factor_b_forosh_a.TextBox21.Text = Trim(ds.Tables("code_f1").Rows(0)(2).ToString)
            Form_factor_b_forosh_a.TextBox23.Text = Trim(ds.Tables("code_f1").Rows(0)(3).ToString)
            Try
                Form_factor_b_forosh_a.TextBox12.Text = Trim(ds.Tables("code_f1").Rows(0)(0).ToString)
            Catch ex As Exception

            End Try

            Try
                ' Moves the cursor to column 6 of the row that lies as many rows from the end as
                ' lines were copied, which is the first copied line when those lines sit at the
                ' end; any error, such as an out-of-range index, is ignored.
                Form_factor_b_forosh_a.DataGridView1.CurrentCell = Form_factor_b_forosh_a.DataGridView1.Rows(Form_factor_b_forosh_a.DataGridView1.Rows.Count - ds.Tables("factor_kh221").Rows.Count).Cells(6)
            Catch ex As Exception

            End Try
            '----------------------------------
            ds = Nothing
            ' Closing ends the pick; the other form keeps the values set above.
            Me.Close()
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        close1()
    End Sub
    '----------------------------------
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            ' Selects the whole row so the highlight follows the current cell; the guard avoids
            ' reading CurrentRow in an empty grid.
            DataGridView2.CurrentRow.Selected = True
        End If
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Enter confirms the current row, the same as a double-click.
        If e.KeyCode = Keys.Return Then
            close1()
        End If
    End Sub
    '----------------------------------
    Private Sub Form21efator_moshtary_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        '--------------------------------------------
        da.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
        da.SelectCommand.Parameters.AddWithValue("@name", Trim(Form_factor_b_forosh_a.ComboBox1.Text))
        da.Fill(ds, "sal_mali")
        da.SelectCommand.Parameters.Clear()
        '----------------------------------
        If Not (Form_factor_b_forosh_a.CheckBox1.Checked) Then
            ' Without CheckBox1, invoices must match the codes in TextBox6 and TextBox7 and have a
            ' nonzero sanad; Val turns the text into a number, so an empty box searches for 0.
            da.SelectCommand.CommandText = "SELECT code_f_f , date FROM factor_forosh1 " & " where ( salmali=@salmali ) and code1=" & Val(Form_factor_b_forosh_a.TextBox6.Text) & " and code2=" & Val(Form_factor_b_forosh_a.TextBox7.Text) & "  and sanad <> 0  and sanad is not null  and date<=@date "

        Else
            '----------------------------------
            da.SelectCommand.CommandText = "SELECT code_f_f , date FROM factor_forosh1 " & " where ( salmali=@salmali ) and nagde='true' and sanad <>''  and sanad is not null and date<=@date  "
        End If
        da.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(ds.Tables("sal_mali").Rows(0)(0)))
        ' Both branches use these two parameters, so they are added once, after the command text
        ' is chosen.
        da.SelectCommand.Parameters.AddWithValue("@date", Trim(Form_factor_b_forosh_a.TextBox2.Text))

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh1")
        '----------------------------------
        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        Dim dv As New DataView(ds.Tables("factor_kh1"))
        ' Sorting by code_f_f fixes the order that the row numbers below follow.
        dv.Sort = "code_f_f"
        DataGridView2.DataSource = dv

        ' AutoGenerateColumns is off, so only columns 1 and 2 are bound; column 0 is left for the
        ' row number.
        DataGridView2.Columns(1).DataPropertyName = "code_f_f"
        DataGridView2.Columns(2).DataPropertyName = "date"
        '----------------------------------
        ds = Nothing
        '----------------------------------
        Dim rightStyle As New DataGridViewCellStyle
        rightStyle.Alignment = DataGridViewContentAlignment.BottomRight
        Dim changeBackColor As New DataGridViewCellStyle
        changeBackColor.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = changeBackColor

        Dim DataGridViewCellStyle3 As New DataGridViewCellStyle
        DataGridViewCellStyle3.Format = "c"
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleRight

        '----------------------------------
        If DataGridView2.RowCount > 0 Then
            Dim i As Integer
            For i = 0 To DataGridView2.RowCount - 1
                ' Numbers rows from 1 in sorted order; with three invoices, column 0 shows 1, 2
                ' and 3.
                DataGridView2.Rows(i).Cells(0).Value = i + 1
            Next i
        End If
        Me.ActiveControl = DataGridView2
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    '----------------------------------
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        close1()

    End Sub

    ''' <summary>
    ''' One handler serves key release on both the navigator and the grid; F12 confirms the pick.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, DataGridView2.KeyUp
        If e.KeyCode = Keys.F12 Then
            close1()
        End If
    End Sub
#End Region
End Class
