' Part of a Windows Forms class that drives an editable grid backed by the tables
' SoratjalaseTahvil1 and SoratjalaseTahvil2. Two helpers compute the next free number for a header
' record and for a row, each one more than the stored maximum. The grid's edit events lock or
' unlock columns and filter keystrokes in numeric columns. TextBox10 is shared state: while it
' holds a non-zero value, CellEnter makes the grid read-only, and `ne` resets the form by writing
' "0" back into it.
Imports calriro.Pmsgbox
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column fields are declared WithEvents; the code below addresses columns by grid index (3, 10
    ''' to 15), not by these field names.
    ''' </summary>
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column68 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column69 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column70 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column72 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column67 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Function max_code() As Integer
        Try
            ' The next header number is the largest code_g for this code_a and noe 'b', plus one.
            ' If the query returns no value, Val gives 0, so the result is 1; a stored max of 7
            ' gives 8. shartsalmalideh is joined straight before "code_a=", so it must be empty or
            ' end in a connector such as AND for the SQL to parse.
            Return Val(objDbfunctions.FunQry("SELECT max(code_g) as [max] FROM SoratjalaseTahvil1  where   " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "' and  noe='b'", ClsFunction.DataType.Int32)) + 1
        Catch ex As Exception
            ' Any failure of the query or the conversion falls back to 1, so callers always get a
            ' positive number.
            Return 1
        End Try
    End Function
    Public Function max_r() As Integer
        Try
            ' Same scheme one level down: the next row number r within the header picked by
            ' TextBox7 (code_a) and TextBox1 (code_g). Non-numeric text in either box becomes 0
            ' through Val.
            Return Val(objDbfunctions.FunQry("SELECT max(r) as [max] FROM SoratjalaseTahvil2  where   " & shartsalmalideh & "  code_a='" & Val(TextBox7.Text) & "' and code_g='" & Val(TextBox1.Text) & "' and  noe='b'", ClsFunction.DataType.Int32)) + 1
        Catch ex As Exception
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' KeyPress filter attached to the grid's editing control; it blocks keys only while the
    ''' current cell is in column 11 or 14.
    ''' </summary>
    Private Sub validatecell(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        If (DataGridView1.CurrentCell.ColumnIndex = 11) Or (DataGridView1.CurrentCell.ColumnIndex = 14) Then
            ' Enter (13) and Backspace (8) pass so editing can still be committed or corrected;
            ' any other character must be a digit, otherwise e.Handled drops it.
            If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one editing control across cells, so the KeyPress handler has to be
    ''' re-synced each time editing starts, or the filter would carry over into other columns.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing

        If (DataGridView1.CurrentCell.ColumnIndex = 11) Or (DataGridView1.CurrentCell.ColumnIndex = 14) Or (DataGridView1.CurrentCell.ColumnIndex = 13) Then
            ' Each RemoveHandler detaches a single subscription. Two calls clear up to two earlier
            ' attachments, so after AddHandler the handler runs once per key.
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell

        Else
            ' In other columns the filter is detached so free text can be typed.
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell

        End If


    End Sub

    ''' <summary>
    ''' Sets per-column edit rights each time a cell is entered; the rules depend on TextBox10 and
    ''' on the current row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If Val(TextBox10.Text) <> 0 Then
                DataGridView1.ReadOnly = True
            Else
                ' A row whose column 1 holds a positive value has columns 3, 10 and 11 locked; a
                ' row with a blank or zero value there keeps them editable. For example, "5" locks
                ' them and "" unlocks them.
                If Val(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value)) > 0 Then
                    DataGridView1.Columns(3).ReadOnly = True
                    DataGridView1.Columns(10).ReadOnly = True
                    DataGridView1.Columns(11).ReadOnly = True
                Else
                    DataGridView1.Columns(3).ReadOnly = False
                    DataGridView1.Columns(10).ReadOnly = False
                    DataGridView1.Columns(11).ReadOnly = False
                End If

                ' Whatever the row, columns 13 and 14 stay editable and columns 12 and 15 stay
                ' read-only.
                DataGridView1.Columns(13).ReadOnly = False
                DataGridView1.Columns(14).ReadOnly = False
                DataGridView1.Columns(12).ReadOnly = True
                DataGridView1.Columns(15).ReadOnly = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        enter_moshkhat()
    End Sub

    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' Copies the horizontal offset of DataGridView1 onto DataGridView2, so the two grids
        ' scroll sideways together.
        DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub ne()

        ' While TextBox1 is disabled, the reset is skipped entirely.
        If TextBox1.Enabled = False Then

            Exit Sub
        End If
        ' The form is reset only when TextBox10 is non-zero, TextBox1 is blank, or the grid has no
        ' rows; any other state leads to the message below.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox2.Enabled = True
            TextBox1.Clear()
            ' After the reset, TextBox2 is re-filled from Form_main.data1 with trailing spaces
            ' trimmed, and it takes focus with its text selected.
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox15.Clear()
            TextBox22.Clear()
            TextBox9.Clear()
            t1.Text = ""
            t2.Text = ""
            t3.Text = ""
            t4.Text = ""
            t5.Text = ""
            t6.Text = ""
            t7.Clear()
            ActiveControl = TextBox2
            ' Writing "0" here means later CellEnter calls apply the per-column rules again
            ' instead of locking the whole grid.
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing
            TextBox2.SelectAll()
            TextBox6.Clear()
            ' i and j go back to -1 together with the cleared fields.
            i = -1

            j = -1
        Else
            ' Shows a right-aligned information message that includes the number in TextBox1, and
            ' leaves every field as it was.
            Pmsgbox.ShowMessage(1, "فرم شماره " + TextBox1.Text + " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub
End Class
